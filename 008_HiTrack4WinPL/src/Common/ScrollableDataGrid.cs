using System.Windows.Forms;




namespace HiTrack_4_Win_PL.Common

{
  public class ScrollableDataGrid : System.Windows.Forms.DataGrid

  {

    /// <summary> 

    /// This method scrolls the relevant row to top of grid without changing current selection

    /// and does not steal focus from current control

    /// </summary>

    public void ScrollToRow(int RowNumber)

    {

        // Without a data source there are no rows, so the call does nothing.
        if (this.DataSource != null)

        {

            // Mono's grid scrolls past its last page, leaving the rows above out of sight with no
            // scroll bar to bring them back; as on .NET, it scrolls no further than the last page.
            if (!VertScrollBar.Visible) return;
            RowNumber = System.Math.Min(RowNumber, VertScrollBar.Maximum - VertScrollBar.LargeChange + 1);

            // A synthetic scroll event with RowNumber as its new value is passed to the protected
            // handler.
            ScrollEventArgs e = new ScrollEventArgs(ScrollEventType.SmallIncrement, RowNumber);

            GridVScrolled(this, e);

        }



    }



    /// <summary>

    /// Exposes a reference to the Protected VertScrollBar

    /// </summary>

    public System.Windows.Forms.ScrollBar VerticalScrollBar

    {

        get { return VertScrollBar; }

    }



    /// <summary>

    /// Exposes a reference to the Protected HorizScrollBar

    /// </summary>

    public System.Windows.Forms.ScrollBar HorizontalScrollBar

    {

        get { return HorizScrollBar; }

    }

  }

}

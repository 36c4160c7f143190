using System.Windows.Forms;

namespace HiTrack_4_MergeCompanion.Common {
	public class ScrollableDataGrid : DataGrid  {


		public void ScrollToRow(int RowNumber) {
			if (this.DataSource != null) {
				// GridVScrolled is the grid's own scroll handler, so passing RowNumber as the new
				// value moves the view there; with no data source there are no rows to scroll to.
				this.GridVScrolled(this, new ScrollEventArgs(ScrollEventType.SmallIncrement, RowNumber));
			}
		}

		public ScrollBar VerticalScrollBar {
			get { //Allow access to scoll bars
				// VertScrollBar is protected in DataGrid, so this exposes it outside.
				return this.VertScrollBar;
			}
		}

		public ScrollBar HorizontalScrollBar {
			get { //Allow access to scoll bars
				return this.HorizScrollBar;
			}
		}

	}
}

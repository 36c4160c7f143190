using System;
using System.Drawing.Printing;
using System.Windows.Forms;
using System.Drawing;
using System.Collections;

namespace HiTrack_4_Win_PL.Common
{
    /// <summary>
    /// Classes to render HI*TRACK reports and datagrids for printing.
    /// </summary>
    public class DataGridPrinter
    {
        #region fields

        #region constants

        private const int constRowScalar = 10;
        private const int constSpaceBetweenHeaderAndReport = 8;

        #endregion constants

        #region private variables

        private System.Drawing.Printing.PrintDocument HTPrintDocument; //The HTDataGridDocument for this printer.
        private System.Data.DataView dvSourceData; //The filtered source Data for this printer.
        private DataGridNoActiveCellColumn[] HTColumns; //The columns that are used for this printer -- these are cloned and changed and can be modified
        private DataGridNoActiveCellColumn[] OriginalColumns; //The columns that are used for this printer -- these are the original columns which can never be updated once set

        /// <summary>
        /// PageWidth
        /// </summary>
        public int PageWidth;

        /// <summary>
        /// PageHeight
        /// </summary>
        public int PageHeight;

        /// <summary>
        /// TopMargin
        /// </summary>
        public int TopMargin;

        /// <summary>
        /// BottomMargin
        /// </summary>
        public int BottomMargin;

        /// <summary>
        /// LeftMargin
        /// </summary>
        public int LeftMargin;

        /// <summary>
        /// RightMargin
        /// </summary>
        public int RightMargin;

        /// <summary>
        /// ColumnTotalWidth
        /// </summary>
        public int ColumnTotalWidth;

        /// <summary>
        /// ResizedColumnTotalWidth
        /// </summary>
        public int ResizedColumnTotalWidth;

        private int TitleHeaderHeight; //Calculated height of title header (not including column headings or cell rows)

        private System.Drawing.Graphics MainG;

        /// <summary>
        /// RowIndex
        /// </summary>
        public int RowIndex = 0;

        /// <summary>
        /// PageIndex
        /// </summary>
        public int PageIndex = 1;

        private int PageTotal = 0;

        private System.Drawing.SolidBrush ForeBrush = new System.Drawing.SolidBrush(Color.Black);
        private System.Drawing.SolidBrush BackBrush = new System.Drawing.SolidBrush(Color.White);
        private System.Drawing.SolidBrush AlternatingBackBrush = new System.Drawing.SolidBrush(Color.LightGray);
        private System.Drawing.Pen LinePen = new Pen(Color.Black, 1);

        /// <summary>
        /// ColumnHeaderFont
        /// </summary>
        public System.Drawing.Font ColumnHeaderFont = new Font("Arial", 10, FontStyle.Bold);
        
        /// <summary>
        /// TitleHeaderFontLarge
        /// </summary>
        public System.Drawing.Font TitleHeaderFontLarge = new Font("Times NewRoman", 10, FontStyle.Bold);

        /// <summary>
        /// TitleHeaderFont
        /// </summary>
        public System.Drawing.Font TitleHeaderFont = new Font("Times NewRoman", 8, FontStyle.Bold);

        /// <summary>
        /// CellFont
        /// </summary>
        public System.Drawing.Font CellFont = new Font("Arial", 10);

        private string strTitle = string.Empty; //Separate Title and Criteria List because for each page, HI*TRACK logo+generation date is printed at top

        private ArrayList strCriteriaList = new ArrayList();

        /// <summary>
        /// Status code that signifies how we want to print the title header.
        /// Currently used to print criteria list and column criteria list over two lines for each page, and only on the first page of a report -- allows full widths for tables
        /// </summary>
        public int PrintTitleStatus = (int)PrintTitleHeaderStatus.EveryPage;

        private enum PrintTitleHeaderStatus
        {
            /// <summary>
            /// Print title header on every page
            /// </summary>
            EveryPage = 0,

            /// <summary>
            /// Print title header only on first page
            /// </summary>
            FirstPageOnly = 1,

            /// <summary>
            /// Do not print title on any pages
            /// </summary>
            NoPages = 2
        };

        /// <summary>
        /// Flag to specify that the title header was printed by the last call to DrawDataGrid.  This is to allow proper handling to interleave pages where we print title and where
        /// we don't.
        /// </summary>
        public bool bPrintTitleHeader = true;

        private System.Drawing.StringFormat CellFormat = new StringFormat(); //Used to format strings that are actually cell values
        private int VisibleColumns = 0; //Number of visible columns -- used for widths, etc.
        private bool bFreshPrint = true; //Flag to indicate whether we're on the first page or not -- primarily for recalculation of widths
        #endregion private variables

        #endregion fields

        #region methods

        /// <summary>
        /// Constructor for Datagrid printer class.  Uses a HI*TRACK print document and a CurrencyManager (explained below) and
        /// an actual HTDataGridTableStyle (HTDataGridTableStyle is used in the ChildTableStyleCollection of any HTDataGrid object) to figure out the columns of the DataGridPrinter.
        /// If any printing changes are to be made (other than the ones that are accessible in the DataGridPrinter class, like PrintTitleParameters, Fonts, Colors) they must
        /// be done first in HTDataGridTableStyle.FinalizeColumnStyles(), or after that, somewhere before DGP.Initialize().
        /// </summary>
        /// <param name="MyPrintDocument">The HTDataGridDocument object of the main application.</param>
        /// <param name="HTCurrencyManager">HTCurrencyManager is built from binding the datasource to the HTDataGrid (control), and the Currency Manager is used to retrieve the actual
        /// object in HTDataGrid.DataSource.  In our applications, we're using System.Data.DataViewManager, System.Windows.Forms.BindingSource, and System.Data.DataView as the
        /// three data source types we use to bind a HTDataGrid to.  At the time of creation of the DataGridPrinter class, the DataSource (and therefore List) property of HTCurrencyManager is the
        /// the fully set-up DataViewManager, DataView, and BindingSource for the DataGridPrinter to use toward its creation of printer objects.</param>
        /// <param name="MyStyle">HTDataGridTableStyle object that defines how the columns are styled on the printout.  Includes the columns in this interpreted version of the
        /// data grid, the unchanged versions of those columns, and the font, fore, and back colors for the printing.</param>
        public DataGridPrinter(ref System.Drawing.Printing.PrintDocument MyPrintDocument, ref System.Windows.Forms.CurrencyManager HTCurrencyManager, System.Windows.Forms.DataGridTableStyle MyStyle)
        {
            //Initialize, should always be valid pointers coming in
            //The Binding manager source may be either a data view manager, a data view, or a binding source
            
            
            switch (HTCurrencyManager.List.GetType().FullName)
            {
                // The match is on the exact full type name, so a subclass of any of these types
                // falls through to the default branch.
                case "System.Data.DataViewManager":
                    //Get base view for source data
                    dvSourceData = (((System.Data.DataViewManager)HTCurrencyManager.List).CreateDataView(((System.Data.DataViewManager)HTCurrencyManager.List).DataSet.Tables[0]));
                    break;
                case "System.Data.DataView":
                    dvSourceData = (System.Data.DataView)HTCurrencyManager.List;
                    break;
                case "System.Windows.Forms.BindingSource":
                    System.Windows.Forms.BindingSource bs = (System.Windows.Forms.BindingSource)HTCurrencyManager.List;
                    // The list inside the BindingSource is cast straight to DataView, so a
                    // BindingSource bound to anything other than a DataView throws here.
                    dvSourceData = (System.Data.DataView)bs.List;
                    break;
                default:
                    MessageBox.Show("DataGridPrinter initialization error:\n\nCode for properly casting data type " + HTCurrencyManager.List.GetType().FullName + " is not defined in the switch statement of the DataGridPrinter constructor.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    // Returning here leaves the source view and both column arrays null, so any
                    // later Initialize or DrawDataGrid call on this printer will fail.
                    return;
            }
            
            //Instantiate HTColumns using HTDataGridTableStyle MyStyle to define it, create two sets -- one for adjusting columns and one pristine for future referencing (fonts too, but those are not dependent on the pristine and can't be manipulated, so we don't create a new one for them)
            HTColumns = new DataGridNoActiveCellColumn[MyStyle.GridColumnStyles.Count];
            OriginalColumns = new DataGridNoActiveCellColumn[MyStyle.GridColumnStyles.Count];

            //Set Document, make sure its page is the appropreate orientation, store column information, reset calculated width
            HTPrintDocument = MyPrintDocument;
            ColumnTotalWidth = 0;
            for (int i = 0; i < MyStyle.GridColumnStyles.Count; i++)
            {
                // Both arrays receive the very same column object at each index, so a width change
                // made through HTColumns is also seen through OriginalColumns.
                HTColumns[i] = OriginalColumns[i] = new DataGridNoActiveCellColumn();
                HTColumns[i].Width = OriginalColumns[i].Width = MyStyle.GridColumnStyles[i].Width;
                HTColumns[i].HeaderText = OriginalColumns[i].HeaderText = MyStyle.GridColumnStyles[i].HeaderText;
                HTColumns[i].MappingName = OriginalColumns[i].MappingName = MyStyle.GridColumnStyles[i].MappingName;
                HTColumns[i].Alignment = OriginalColumns[i].Alignment = MyStyle.GridColumnStyles[i].Alignment;
                ColumnTotalWidth += HTColumns[i].Width;
            }
            // All columns start out visible; CalculateColumns later lowers this count when the
            // grid is wider than the printable page.
            VisibleColumns = MyStyle.GridColumnStyles.Count;
        }
        
        #region properties

        /// <summary>
        /// Proprety to calculate the Column Header Height based on the ColumnHeaderFont size
        /// </summary>
        public int ColumnHeaderHeight
        {
            get
            {
                return (int)ColumnHeaderFont.SizeInPoints + constRowScalar;
            }
        }
        
        /// <summary>
        /// Proprety to calculate a cell's (and therefore a row's) height based on the CellFont size
        /// </summary>
        public int RowHeight
        {
            get
            {
                return (int)CellFont.SizeInPoints + constRowScalar;
            }
        }

        /// <summary>
        /// Property to calculate the Title Header Height from the calculate title header height function, or 0 if the Flag bPrintTitleHeader is turned off
        /// </summary>
        public int HeaderHeight
        {
            get
            {
                if (bPrintTitleHeader)
                    return TitleHeaderHeight;
                else
                    return 0;
            }
        }

        /// <summary>
        /// Property that returns the calculated page total (See CalculatePageTotal for more information)
        /// </summary>
        public int NumberOfPages
        {
            get
            {
                return PageTotal;
            }
        }
        #endregion properties

        #region private functions
        private void CalculatePageTotal()
        {
            // An empty view still counts as one page, so the title block and column headings print
            // with no rows under them.
            if (this.dvSourceData.Count == 0)
            {
                PageTotal = 1;
                return;
            }
            
            // This is the number of rows that fit on a page that carries the title block. Example:
            // page height 1100, margins 100 and 100, header 80, column heading 20, row 20 gives
            // (1100 - 200 - 80 - 20) / 20 = 40 rows.
            int rows = (PageHeight - TopMargin - BottomMargin - HeaderHeight - ColumnHeaderHeight) / RowHeight;
            // This is the number of rows that fit on a page with no title block. With the same
            // figures it gives (1100 - 200 - 20) / 20 = 44 rows.
            int rowpageperblaheight = (PageHeight - TopMargin - BottomMargin - ColumnHeaderHeight) / RowHeight;
            PageTotal = 0;
            // If the header or margins leave no room for even one row, the total stays 0 rather
            // than dividing by zero.
            if (rows == 0 || rowpageperblaheight == 0)
                return;

            switch (PrintTitleStatus)
            {
                case (int)PrintTitleHeaderStatus.EveryPage:
                    // This is a ceiling division. Example: 100 rows at 40 per page gives 2 pages
                    // plus a remainder of 20, so 3 pages.
                    PageTotal = dvSourceData.Count / rows;
                    if (dvSourceData.Count % rows > 0)
                        PageTotal++;
                    break;
                case (int)PrintTitleHeaderStatus.FirstPageOnly:
                    if (dvSourceData.Count < rows)
                        PageTotal = 1;
                    else
                    {
                        // The first page holds rows at the titled rate and every later page at the
                        // untitled rate. Example: 100 rows gives (100 - 40) / 44 + 1 = 2, and the
                        // remainder of 16 makes it 3 pages.
                        PageTotal = (dvSourceData.Count - rows) / rowpageperblaheight + 1;
                        if ((dvSourceData.Count - rows) % rowpageperblaheight > 0)
                            PageTotal++;
                    }
                    break;
                case (int)PrintTitleHeaderStatus.NoPages:
                    PageTotal = dvSourceData.Count / rowpageperblaheight;
                    if (dvSourceData.Count % rowpageperblaheight > 0)
                        PageTotal++;
                    break;
                default:
                    // PageTotal stays 0 in this branch, so the title block prints "of 0".
                    System.Windows.Forms.MessageBox.Show("An invalid case number '" + PrintTitleStatus + "' was set for PrintTitleStatus in the DataGridPrinter.\n\nExecuation will continue, but the page total will not be calculated.");
                    break;
            }
        }

        #region setting parameters functions

        /// <summary>
        /// Overrideable function (when overloaded in other classes) to set the title header parameters.  This version of set title parameters allows you to set the title and
        /// the criteria list as two separate variables.
        /// </summary>
        /// <param name="Title">The "Title" of the title header.</param>
        /// <param name="CriteriaList">The list of criteria to be added to the title</param>
        public void SetTitleHeaderParameters(string Title, ArrayList CriteriaList)
        {
            strTitle = Title;
            strCriteriaList = CriteriaList;
        }

        /// <summary>
        /// Overrideable function (when overloaded in other classes) to set the printing colors.
        /// </summary>
        /// <param name="ForeColor">Printing colors: the foreground is the color that the text will be printed in</param>
        /// <param name="BackColor">Printing colors: the background is used to "color code" the columns</param>
        /// <param name="AlternatingRowColor">Printing colors: the alternating row is an option for use in the future to change the background color of each alternating row in the
        /// report -- a color around 10% gray would be most useful </param>
        /// <param name="GridLineColor">Printing colors: Grid line color is used to allow column and cell borders to be visible (so if you want to see the color representation
        /// of columns, pick a grid color besides black or white, else it does not matter).</param>
        public void SetPrintColors(Color ForeColor, Color BackColor, Color AlternatingRowColor, Color GridLineColor)
        {
            ForeBrush = new SolidBrush(ForeColor);
            BackBrush = new SolidBrush(BackColor);
            AlternatingBackBrush = new SolidBrush(AlternatingRowColor);
            LinePen = new Pen(GridLineColor, 1);
        }

        #endregion

        private void CalculateHeaderHeight()
        {
            // The boxed criteria list needs two title-font line heights per entry plus padding.
            // Example: 3 entries in 8 point type gives 3 * 16 + 10 = 58.
            int max1 = (int)(strCriteriaList.Count * (TitleHeaderFont.SizeInPoints * 2)) + constRowScalar;
            // This is the height of the left-hand text block: four large-font units plus four
            // small-font units. With 10 and 8 point fonts it gives 40 + 32 = 72.
            int max2 = (int)(TitleHeaderFontLarge.SizeInPoints * 4 + TitleHeaderFont.SizeInPoints * 4);
            int max = (max1 > max2) ? max1 : max2;
            // The taller of the two blocks sets the height, plus a gap before the column headings.
            // Example: max(58, 72) + 8 = 80.
            TitleHeaderHeight =  max  + constSpaceBetweenHeaderAndReport;
        }

        private void DrawTitleHeader()
        {
            string text = "HI*TRACK Version 4.6.4";
            //calculate header information
            System.Drawing.RectangleF TitleHeaderRectangle = new RectangleF(0, 0, 0, 0);
            TitleHeaderRectangle.X = LeftMargin;
            TitleHeaderRectangle.Y = TopMargin;
            TitleHeaderRectangle.Width = PageWidth - LeftMargin - RightMargin;
            
            int max2 = (int)(TitleHeaderFontLarge.SizeInPoints * 4 + TitleHeaderFont.SizeInPoints * 4);
            // This estimates the width of the left-hand title text from its longer line, using 0.8
            // of the large font's point size per character. The criteria box is then limited so it
            // does not overlap that text.
            int max1 = (text.Length > strTitle.Length) ? (int)(text.Length * (TitleHeaderFontLarge.SizeInPoints * 0.8)) : (int)(strTitle.Length * (TitleHeaderFontLarge.SizeInPoints * 0.8));
   
            Rectangle CriteriaListBox = new Rectangle(0, 0, 0, 0);
            if ((strCriteriaList != null) && (strCriteriaList.Count > 0))
            {
                foreach (string str in strCriteriaList)
                {
                    // Width is estimated as one point-size unit per character instead of a
                    // measured string width.
                    if (str.Length * TitleHeaderFont.SizeInPoints > CriteriaListBox.Width)
                        CriteriaListBox.Width = (int)(str.Length * TitleHeaderFont.SizeInPoints);
                }
                CriteriaListBox.Width += constRowScalar;

                //This is a problem   BIG   time - the width is being calculated and putting the criteria list on top of the title, if the correct width can't be set
                //so we only set the widht of the criteria list to the optimal widht MINUS the width of the Title.  Yay for numerical errors!!
                if (CriteriaListBox.Width > PageWidth - LeftMargin - RightMargin - max1)
                    CriteriaListBox.Width = PageWidth - LeftMargin - RightMargin - max1;
                CriteriaListBox.Height = (int)(strCriteriaList.Count * (TitleHeaderFont.SizeInPoints * 2)) + constRowScalar;
                // The box is right-aligned against the right margin.
                CriteriaListBox.X = PageWidth - RightMargin - CriteriaListBox.Width;
                CriteriaListBox.Y = TopMargin;
            }
            TitleHeaderRectangle.Height = (CriteriaListBox.Height > max2) ? CriteriaListBox.Height: max2 ;
            // This replaces the value set by CalculateHeaderHeight with one based on the box
            // actually drawn. Later pages and the row layout use this value, but the page total
            // was already computed from the earlier value.
            TitleHeaderHeight = (int)TitleHeaderRectangle.Height + constSpaceBetweenHeaderAndReport;

            //draw output into header
            System.Drawing.RectangleF CurrentRectangle = new RectangleF(0, 0, 0, 0);

            CurrentRectangle.X = LeftMargin;
            CurrentRectangle.Y = TopMargin;
            CurrentRectangle.Width = TitleHeaderFontLarge.SizeInPoints * text.Length;
            CurrentRectangle.Height = TitleHeaderFontLarge.SizeInPoints * 2;
            MainG.DrawString(text, TitleHeaderFontLarge, ForeBrush, CurrentRectangle);
            // The title is trimmed in place, so the trimmed value persists for every later page.
            strTitle = strTitle.Trim();
            if (strTitle != string.Empty)
            {
            	text = strTitle;
            	CurrentRectangle.Y += CurrentRectangle.Height;
		        CurrentRectangle.Width = TitleHeaderFontLarge.SizeInPoints * text.Length;
		        MainG.DrawString(text, TitleHeaderFontLarge, ForeBrush, CurrentRectangle);
            }
            text = "Generated on " + System.DateTime.Now.ToShortDateString();
            CurrentRectangle.Y += CurrentRectangle.Height;
            CurrentRectangle.Width = TitleHeaderFont.SizeInPoints * text.Length;
            CurrentRectangle.Height = TitleHeaderFont.SizeInPoints * 2;
            MainG.DrawString(text, TitleHeaderFont, ForeBrush, CurrentRectangle);
            text = "Page " + PageIndex + " of " + NumberOfPages;
            CurrentRectangle.Y += CurrentRectangle.Height;
            CurrentRectangle.Width = TitleHeaderFont.SizeInPoints * text.Length;
            MainG.DrawString(text, TitleHeaderFont, ForeBrush, CurrentRectangle);
            
            //Draw criteria list
            CurrentRectangle.X = CriteriaListBox.X + 5;
            CurrentRectangle.Y = CriteriaListBox.Y + 5;
            CurrentRectangle.Height = TitleHeaderFont.SizeInPoints * 2;
            // CellFormat is shared with the column-heading and row drawing code, which set their
            // own trimming and alignment before use. The ellipsis trimming set here therefore
            // applies only to the criteria entries.
            CellFormat.Alignment = StringAlignment.Near;
            CellFormat.Trimming = StringTrimming.EllipsisCharacter;
            CellFormat.FormatFlags = StringFormatFlags.NoWrap | StringFormatFlags.LineLimit;
            foreach (string str in strCriteriaList)
            {
                text = '\u25CF' + " " + str;
                CurrentRectangle.Width = TitleHeaderFont.SizeInPoints * text.Length;
                // The 5 units subtracted here match the 5-unit inset used for the text position,
                // so each entry stays inside the box border.
                if (CurrentRectangle.Width > CriteriaListBox.Width - 5)
                    CurrentRectangle.Width = CriteriaListBox.Width - 5;
                MainG.DrawString(text, TitleHeaderFont, ForeBrush, CurrentRectangle, CellFormat);
                CurrentRectangle.Y += CurrentRectangle.Height;
            }
            // A box is drawn even when there are no criteria; its size is then 0 by 0.
            MainG.DrawRectangle(LinePen, CriteriaListBox);
        }

        private void DrawColumnHeaders()
        {
            CellFormat.Trimming = StringTrimming.Character;
            CellFormat.FormatFlags = StringFormatFlags.NoWrap | StringFormatFlags.LineLimit;
            CellFormat.Alignment = StringAlignment.Center;
            int lastcolwidth = LeftMargin;

	    System.Drawing.Rectangle HeaderColumnBordersTop = new Rectangle(0, 0, 0, 0);

            HeaderColumnBordersTop.Y = TopMargin + HeaderHeight;
            HeaderColumnBordersTop.Height = ColumnHeaderHeight;

             // The line spans ResizedColumnTotalWidth, the fitted width of the visible columns,
             // not the full page width.
             MainG.DrawLine(LinePen, lastcolwidth, HeaderColumnBordersTop.Y, ResizedColumnTotalWidth + lastcolwidth, HeaderColumnBordersTop.Y);

            // Only the first VisibleColumns columns are drawn; columns past the page edge are
            // dropped, not wrapped onto another page.
            for (int i = 0; i < VisibleColumns; i++)
            {
                HeaderColumnBordersTop.X = lastcolwidth;
		HeaderColumnBordersTop.Width = HTColumns[i].Width;
                MainG.DrawString(HTColumns[i].HeaderText.ToString(), ColumnHeaderFont, ForeBrush, HeaderColumnBordersTop, CellFormat);
                lastcolwidth += HTColumns[i].Width;                
            }
        }

        /// <summary>
        /// Returns true when the page filled before the last row was drawn, which means another
        /// page is needed. RowIndex carries the position across calls, so it must be reset before
        /// the same data is printed again.
        /// </summary>
        private bool DrawRows()
        {
            //reprint of header not needed here
            int datacont = TopMargin + HeaderHeight;
            // This is the height left for data rows once the margins, the title area and the
            // column headings are taken off.
            int LeftOverHeight = PageHeight - TopMargin - BottomMargin - ColumnHeaderHeight - HeaderHeight;
            try
            {
                CellFormat.Trimming = StringTrimming.Character;
                CellFormat.FormatFlags = StringFormatFlags.NoWrap | StringFormatFlags.LineLimit;

                int rowtoprint = RowIndex;
                System.Drawing.Rectangle tempcellrect = new Rectangle(0,0,0,0);
                for (int i = rowtoprint; i < dvSourceData.Count; i++)
                {
                    int lastcolwidth = LeftMargin;
                    // Each row sits one row height below the previous one; the +1 leaves the first
                    // slot for the column headings. This spacing uses the cell font size, so the
                    // slot equals ColumnHeaderHeight only when both fonts are the same size.
                    tempcellrect.Y = (int)(TopMargin + HeaderHeight + (RowIndex - rowtoprint + 1) * (CellFont.SizeInPoints + constRowScalar));
                    tempcellrect.Height = RowHeight;

                    // This compares the two brush objects, not their colors, so a background and
                    // alternate background given the same color are still treated as different.
                    if (AlternatingBackBrush != BackBrush)
                    {
                        // Parity follows the absolute row index in the view, so shading continues
                        // unbroken across page breaks.
                        if (i % 2 != 0)
                            MainG.FillRectangle(AlternatingBackBrush, lastcolwidth, tempcellrect.Y, ResizedColumnTotalWidth, tempcellrect.Height);
                    }
                    MainG.DrawLine(LinePen, lastcolwidth, tempcellrect.Y, ResizedColumnTotalWidth + lastcolwidth, tempcellrect.Y);
                    for (int j = 0; j < VisibleColumns; j++)
                    {
                        tempcellrect.X = lastcolwidth;
                        tempcellrect.Width = HTColumns[j].Width;
                        switch (HTColumns[j].Alignment)
                        {
                            case HorizontalAlignment.Center:
                                CellFormat.Alignment = StringAlignment.Center;
                                break;
                            case HorizontalAlignment.Right:
                                CellFormat.Alignment = StringAlignment.Far;
                                break;
                            default:
                                CellFormat.Alignment = StringAlignment.Near;
                                break;
                        }

                        if (dvSourceData.Table.Columns[HTColumns[j].MappingName].DataType == System.Type.GetType("System.DateTime"))
                        {
                            // A null date leaves the cell blank instead of printing an empty
                            // value.
                            if (dvSourceData[i][HTColumns[j].MappingName] != System.DBNull.Value)
                            {
                                System.DateTime temp = (System.DateTime)dvSourceData[i][HTColumns[j].MappingName];
                                MainG.DrawString(temp.ToShortDateString(), CellFont, ForeBrush, tempcellrect, CellFormat);
                            }
                        }
                        else
                            MainG.DrawString(dvSourceData[i][HTColumns[j].MappingName].ToString(), CellFont, ForeBrush, tempcellrect, CellFormat);

                        // This records the bottom of the last cell drawn, so the vertical grid
                        // lines stop at the last printed row.
                        datacont = tempcellrect.Bottom;

                        lastcolwidth += HTColumns[j].Width;                       
                    }
                    RowIndex++;
                    LeftOverHeight -= tempcellrect.Height;
                    
                    // The page ends once the remaining height cannot hold one more row. RowIndex
                    // has already advanced, so the next call starts at the next row.
                    if (LeftOverHeight < tempcellrect.Height)
                    {
                        MainG.DrawLine(LinePen, LeftMargin, tempcellrect.Y + tempcellrect.Height, ResizedColumnTotalWidth + LeftMargin, tempcellrect.Y + tempcellrect.Height);
                        DrawVerticalGridLines(datacont);
                        return true;
                    }
                }
                MainG.DrawLine(LinePen, LeftMargin, tempcellrect.Y + tempcellrect.Height, ResizedColumnTotalWidth + LeftMargin, tempcellrect.Y + tempcellrect.Height);
                DrawVerticalGridLines(datacont);
                return false;
            }
            catch (Exception ex)
            {
                // The error is reported and false is returned, which ends the print job instead of
                // asking for more pages.
                MessageBox.Show("An error occurred when printing:\n\n" + ex.Message.ToString());
                return false;
            }
        }

        private void DrawVerticalGridLines(int BottomY)
        {
            // When the grid line color equals the background color the lines would not be visible,
            // so they are not drawn.
            if (BackBrush.Color == LinePen.Color)
                return;
            int lastcolwidth = LeftMargin;

            for (int j = 0; j < VisibleColumns; j++)
            {
                MainG.DrawLine(LinePen, lastcolwidth, TopMargin + HeaderHeight, lastcolwidth, BottomY);
                lastcolwidth += HTColumns[j].Width;
            }
            // This draws the closing right-hand border after the last visible column.
            MainG.DrawLine(LinePen, lastcolwidth, TopMargin + HeaderHeight, lastcolwidth, BottomY);
        }

        private int CalculateColumns()
        {
            //Ok, this is IMPORTANT.  This function should/could (ideally) only update the widths that could possibly go wrong.  In other words, it updates all of the column widths and
            //since the widths are being increaed arbitrarily for what would appear to be no apparent reason, this is bad.

            //Early error checking
            ColumnTotalWidth = 0;

            // Printing with no columns is stopped with an error message for the user.
            if (OriginalColumns == null || OriginalColumns.Length < 1)
            {
                throw new System.Exception("Nothing selected to print.  Please try updating the list with different criteria.  (No columns in data source.)");
            }

            //Restore Columns
            HTColumns = new DataGridNoActiveCellColumn[OriginalColumns.Length];
            
            for (int i = 0; i < OriginalColumns.Length; i++)
            {
                HTColumns[i] = new DataGridNoActiveCellColumn();
                HTColumns[i].Width = OriginalColumns[i].Width;
                HTColumns[i].HeaderText = OriginalColumns[i].HeaderText;
                HTColumns[i].MappingName = OriginalColumns[i].MappingName;
                HTColumns[i].Alignment = OriginalColumns[i].Alignment;
                ColumnTotalWidth += HTColumns[i].Width;
            }

            // Paper size is always given in portrait order, so width and height are swapped for
            // landscape.
            if (!HTPrintDocument.DefaultPageSettings.Landscape)
            {
                PageWidth = HTPrintDocument.DefaultPageSettings.PaperSize.Width;
                PageHeight = HTPrintDocument.DefaultPageSettings.PaperSize.Height;
            }
            else
            {
                PageWidth = HTPrintDocument.DefaultPageSettings.PaperSize.Height;
                PageHeight = HTPrintDocument.DefaultPageSettings.PaperSize.Width;
            }

            TopMargin = HTPrintDocument.DefaultPageSettings.Margins.Top;
            BottomMargin = HTPrintDocument.DefaultPageSettings.Margins.Bottom;
            LeftMargin = HTPrintDocument.DefaultPageSettings.Margins.Left;
            RightMargin = HTPrintDocument.DefaultPageSettings.Margins.Right;
            
            int leftoverwidth = PageWidth - LeftMargin - RightMargin;
            ResizedColumnTotalWidth = 0;
            if (ColumnTotalWidth > leftoverwidth)//gotta resize
            {
                int i = 0;
                // Each column, in order, grows by 10% of its width, until the printable width runs
                // out. Example: 600 available and widths 300, 300, 200 gives 330 for the first
                // column, then the second is cut to the remaining 270, and the third is dropped.
                while (leftoverwidth > 0)
                {//10% of current width
                    HTColumns[i].Width += (int)(HTColumns[i].Width * 0.1);
                    if (leftoverwidth - HTColumns[i].Width < 0)
                        HTColumns[i].Width = leftoverwidth;
                    leftoverwidth -= HTColumns[i].Width;
                    i++;
                    if (i == HTColumns.Length)
                    {
                        break;
                    }
                }
                // Only the columns that got width are drawn. In the example above this is 2.
                VisibleColumns = i;
                ResizedColumnTotalWidth = PageWidth - LeftMargin - RightMargin - leftoverwidth;
            }
            else
            {
                // Spare width is split evenly. The remainder of the integer division stays unused.
                // Example: 700 available, 650 total and 3 columns gives 16 each, leaving 2 spare.
                int i = (leftoverwidth - ColumnTotalWidth) / HTColumns.Length;
                foreach (DataGridNoActiveCellColumn column in HTColumns)
                {
                    column.Width += i;
                    ResizedColumnTotalWidth += column.Width;
                }
                VisibleColumns = HTColumns.Length;
                leftoverwidth = 0;
            }
            
            // The page total depends on HeaderHeight, which in turn depends on bPrintTitleHeader
            // at this moment.
            CalculatePageTotal();
            return NumberOfPages;
        }
                
        #endregion private functions

        #region public functions
        
        /// <summary>
        /// Reacquires the calculated column widths and resets printer
        /// </summary>
        public void Initialize(string Title, ArrayList CriteriaList)
        {
            SetTitleHeaderParameters(Title, CriteriaList);
            Reinitialize();
        }
        
        /// <summary>
        /// Reacquires the calculated column widths and resets printer
        /// </summary>
        public void Reinitialize()
        {
            // The header height must be known before CalculateColumns runs, because the page total
            // uses it.
            CalculateHeaderHeight();
            //reset columns
            CalculateColumns();
            // This clearing makes DrawDataGrid recompute the layout only when Initialize or
            // Reinitialize has not already been called.
            bFreshPrint = false;
        }
              
        /// <summary>
        /// Actual drawing function for page.
        /// </summary>
        /// <param name="PrintTitleHeader">Flag which determines if the title header is printed in this page or not.  Note that in any case, the header area will be blank.</param>
        public bool DrawDataGrid(ref System.Drawing.Graphics g, bool PrintTitleHeader) //reprint
        {
            MainG = g;
            // The flag is set before any height is used, so HeaderHeight is 0 on pages without a
            // title block and the rows move up into that space.
            bPrintTitleHeader = PrintTitleHeader;
            if (bFreshPrint)
            {
                Reinitialize();
            }
            
            try
            {
                if (PrintTitleHeader)
                    DrawTitleHeader();
                DrawColumnHeaders();
                return DrawRows();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message.ToString());
                return false;
            }
        }

        #endregion public functions

        #endregion methods
    }
}

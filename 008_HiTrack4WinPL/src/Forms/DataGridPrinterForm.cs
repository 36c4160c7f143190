/*
 * Shows a print preview of tabular data and prints it, using one PrintDocument that the preview
 * control, the page setup dialog and the print dialog all share. Each constructor turns its source
 * (a CurrencyManager, a DataGrid or a DataGridView) into a CurrencyManager and table style, then
 * hands them to the DataGridPrinter that draws the pages. The form keeps the page-position state
 * that the PrintPage handler reads and advances: PageIndex and RowIndex on the printer, plus
 * PagesPrinted and PageCount for progress. That state is reset before every preview rebuild and
 * every print pass. Changing the header choice or the page setup redraws the preview with the new
 * settings.
 */
using System;
using System.Drawing;
using System.Drawing.Printing;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;

using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
	public partial class DataGridPrinterForm : System.Windows.Forms.Form
	{
		/// <summary>
		/// Pages expected in the current run, used for the page selector range, the job length
		/// check and the progress bar; when printing a page range it holds only the size of that
		/// range.
		/// </summary>
		private int PageCount = 0;
		/// <summary>
		/// Counts pages in the current run for the progress bar; it starts at 1 and goes up after
		/// each drawn page.
		/// </summary>
		private int PagesPrinted = 0;

		private String strStateText = String.Empty;
		/// <summary>
		/// Passed to DrawDataGrid for each page; the PrintPage handler recomputes it after every
		/// page from the header choice.
		/// </summary>
		private bool bPrintTitleHeader = true;
		/// <summary>
		/// Stays false if no valid printer was found or the job length was rejected; callers read
		/// it through IsReady.
		/// </summary>
		private Boolean bIsReady = false;

		private System.Windows.Forms.PrintDialog dlgPrint;
		private System.Windows.Forms.PageSetupDialog dlgPageSetup;
		private System.Windows.Forms.Panel pnlButtons;
		private System.Windows.Forms.Button btnPageSetup;
		private System.Windows.Forms.Button btnPrint;
		private System.Windows.Forms.Button btnZoomIn;
		private System.Windows.Forms.Button btnZoomOut;
		private System.Windows.Forms.PrintPreviewControl HTPrintPreview;
		private System.Drawing.Printing.PrintDocument HTPrintDocument;
		private HiTrack_4_Win_PL.Common.DataGridPrinter dgPrinter;
		private System.Windows.Forms.Button btnClose;
        private System.Windows.Forms.ComboBox ddlHeaderSelect;
		private System.Windows.Forms.Label label2;
		private HiTrack_4_Win_PL.Controls.PageSelector pageSelector1;




		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		/// <summary>
		/// Each constructor builds the controls first and then loads the data, so the form may
		/// already be closed when the constructor returns.
		/// </summary>
		public DataGridPrinterForm(ref System.Windows.Forms.CurrencyManager HTCurrencyManager,System.Windows.Forms.DataGridTableStyle MyStyle, String Title,System.Collections.ArrayList CriteriaList)
		{
			Initialize();
			bIsReady = SetDataSource(ref HTCurrencyManager, MyStyle,Title,CriteriaList);
		}

		public DataGridPrinterForm(ref System.Windows.Forms.CurrencyManager HTCurrencyManager,System.Windows.Forms.DataGridTableStyle MyStyle, String Title,System.Data.DataSet CriteriaList)
		{
			Initialize();
			bIsReady = SetDataSource(ref HTCurrencyManager, MyStyle,Title,CriteriaList);
		}


		public DataGridPrinterForm(ref System.Windows.Forms.DataGrid MyDataGrid,System.Windows.Forms.DataGridTableStyle MyStyle, String Title,System.Collections.ArrayList CriteriaList)
		{
			Initialize();
			bIsReady = SetDataSource(ref MyDataGrid, MyStyle,Title,CriteriaList);
		}

		public DataGridPrinterForm(ref System.Windows.Forms.DataGrid MyDataGrid,System.Windows.Forms.DataGridTableStyle MyStyle, String Title,System.Data.DataSet CriteriaList)
		{
			Initialize();
			bIsReady = SetDataSource(ref MyDataGrid, MyStyle,Title,CriteriaList);
		}

		public DataGridPrinterForm(ref System.Windows.Forms.DataGridView MyDataGridView,String Title,System.Collections.ArrayList CriteriaList)
		{
            Initialize();
			bIsReady = SetDataSource(ref MyDataGridView,Title,CriteriaList);
		}

		
		private void Initialize()
		{
			InitializeComponent();

			SetupUI();
			
			// set up events
			this.Resize += new EventHandler(DataGridPrinterForm_Resize);
            // These handlers are attached after SetupUI sets the header choice to index 0.
            // Attaching them earlier would run RegeneratePreview before dgPrinter exists.
            this.ddlHeaderSelect.SelectedIndexChanged += new EventHandler(ddlHeaderSelect_SelectedIndexChanged);

			this.pageSelector1.eValueChanged += new HiTrack_4_Win_PL.Controls.PageSelector.ValueChanged(pageSelector1_eValueChanged);

		}

		private void SetupUI()
		{
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.ShowInTaskbar = false;
			// All three controls use the same document, so page setup changes show up in the
			// preview and in the printout.
			this.dlgPageSetup.Document = this.HTPrintDocument;
			this.dlgPrint.Document = this.HTPrintDocument;
			this.HTPrintPreview.Document = this.HTPrintDocument;
			this.HTPrintDocument.DefaultPageSettings.Landscape = true;
			// PrintDocument margins are in hundredths of an inch, so this gives half an inch on
			// each side.
			this.HTPrintDocument.DefaultPageSettings.Margins = new Margins(50,50,50,50);
			// StandardPrintController prints without the default page status dialog; progress
			// appears on the main form's progress bar instead.
			this.HTPrintDocument.PrintController = new StandardPrintController();
			this.HTPrintPreview.StartPage = 0;
            
            CommonFunctions.ApplyButtonTemplate(ref btnPageSetup);
            CommonFunctions.ApplyButtonTemplate(ref btnPrint);
            CommonFunctions.ApplyButtonTemplate(ref btnZoomIn);
            CommonFunctions.ApplyButtonTemplate(ref btnZoomOut);
            CommonFunctions.ApplyButtonTemplate(ref btnClose);
			this.ddlHeaderSelect.SelectedIndex = 0;
			this.pnlButtons.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
			// Replaces the zoom set in the designer; the zoom buttons step up or down from 0.8.
			this.HTPrintPreview.Zoom = .8;
		}


		#region Properties

		public Boolean IsReady
		{
			get
			{
				return bIsReady;
			}
		}

		public int NumberOfPages
		{
			get
			{
				// Only valid once a SetDataSource call has created dgPrinter.
				return dgPrinter.NumberOfPages;
			}
		}

		#endregion

		#region DataSource setter methods

		/// <summary>
		/// Every other overload ends up here. It takes the printer settings from the print dialog,
		/// lets the printer calculate its pages, sets the page selector to 1..PageCount and then
		/// checks the job length. It returns false, after closing the form, if no printer is valid
		/// or the user declines the job.
		/// </summary>
		private bool SetDataSource(ref System.Windows.Forms.CurrencyManager HTCurrencyManager,System.Windows.Forms.DataGridTableStyle MyStyle, String Title,System.Collections.ArrayList CriteriaList)
		{
			// A null criteria list is treated as empty.
			if (CriteriaList == null)
				CriteriaList = new System.Collections.ArrayList();

            dgPrinter = new HiTrack_4_Win_PL.Common.DataGridPrinter(ref HTPrintDocument, ref HTCurrencyManager, MyStyle);


			this.HTPrintDocument.PrinterSettings = this.dlgPrint.PrinterSettings; 
			this.HTPrintDocument.PrinterSettings.DefaultPageSettings.Landscape = true;

			if (this.HTPrintDocument.PrinterSettings.IsValid==false)
			{
				MessageBox.Show("You do not have a printer installed!\n\nPlease use the Printers Control Panel to make sure that a printer is installed and that you have permission to access it.","HI*TRACK");
				this.Close();
				return false;
			}

			strStateText = "Generating Preview Page: ";

			dgPrinter.Initialize(Title,CriteriaList);

			// dgPrinter.Initialize must run before this line, because it produces the page count.
			pageSelector1.MaximumPage = PageCount = dgPrinter.NumberOfPages;
			pageSelector1.MinimumPage = 1;
			pageSelector1.Value = 1;

			if (!CheckAndPromptUserOnJobLength())
			{
				Close();
				return false;
			}

			return true;
		}

		/// <summary>
		/// The DataSet must hold exactly one table with exactly one column; otherwise an exception
		/// is thrown. Each row's single value becomes one criteria entry, kept in row order.
		/// </summary>
		private bool SetDataSource(ref System.Windows.Forms.CurrencyManager HTCurrencyManager,System.Windows.Forms.DataGridTableStyle MyStyle, String Title,System.Data.DataSet CriteriaList)
		{
			System.Collections.ArrayList MyList = new System.Collections.ArrayList();
			if (CriteriaList.Tables.Count != 1)
			{
				throw (new Exception("There can be only one table"));
			}
			if (CriteriaList.Tables[0].Columns.Count !=1)
			{
				throw (new Exception("There can be only one column"));
			}
			foreach(System.Data.DataRow oRow in CriteriaList.Tables[0].Rows)
			{
				MyList.Add(oRow[0]);
			}

			return SetDataSource(ref HTCurrencyManager, MyStyle,Title,MyList);
		}
		
		
		

		/// <summary>
		/// Uses the CurrencyManager that the grid's BindingContext keeps for its DataSource, so the
		/// printout follows the grid's current binding.
		/// </summary>
		private bool SetDataSource(ref System.Windows.Forms.DataGrid MyDataGrid,System.Windows.Forms.DataGridTableStyle MyStyle, String Title,System.Collections.ArrayList CriteriaList)
		{
			System.Windows.Forms.CurrencyManager HTCurrencyManager = (System.Windows.Forms.CurrencyManager)MyDataGrid.BindingContext[MyDataGrid.DataSource];
			return SetDataSource(ref HTCurrencyManager, MyStyle,Title,CriteriaList);
		}
		
		private bool SetDataSource(ref System.Windows.Forms.DataGrid MyDataGrid,System.Windows.Forms.DataGridTableStyle MyStyle, String Title,System.Data.DataSet CriteriaList)
		{
			System.Windows.Forms.CurrencyManager HTCurrencyManager = (System.Windows.Forms.CurrencyManager)MyDataGrid.BindingContext[MyDataGrid.DataSource];
			return SetDataSource(ref HTCurrencyManager, MyStyle,Title,CriteriaList);
		}


		/// <summary>
		/// Copies the grid into a new DataTable of strings made from each cell's FormattedValue,
		/// skipping hidden columns. Column names come from the header text. For example, grid
		/// columns A (visible), B (hidden), C (visible) give a table with two columns, A and C.
		/// With no rows the table has no columns.
		/// </summary>
		private bool SetDataSource(ref System.Windows.Forms.DataGridView MyDataGridView,String Title,System.Collections.ArrayList CriteriaList)
		{
			DataTable MyTable = new DataTable();
			int i;
			if (MyDataGridView.Rows.Count >0)
			{
				for(i = 0; i < MyDataGridView.Rows[0].Cells.Count; i++)
				{
                    if (MyDataGridView.Rows[0].Cells[i].Visible)
					    MyTable.Columns.Add(MyDataGridView.Rows[0].Cells[i].OwningColumn.HeaderText,typeof(String));
				}
			}
			for (int RowIndex = 0; RowIndex < MyDataGridView.Rows.Count; RowIndex++)
			{
				DataRow NewRow = MyTable.NewRow();
				int ColumnIndex = 0;
				for(i = 0; i < MyDataGridView.Rows[0].Cells.Count; i++)
				{
                    // The ColumnIndex bound keeps a row from writing past the columns created from
                    // row 0's visibility.
                    if (MyDataGridView.Rows[RowIndex].Cells[i].Visible && ColumnIndex < MyTable.Columns.Count)
					    NewRow[ColumnIndex++] = MyDataGridView.Rows[RowIndex].Cells[i].FormattedValue.ToString();
				}
				MyTable.Rows.Add(NewRow);
			}

			System.Windows.Forms.BindingSource MyBindingSource = new System.Windows.Forms.BindingSource(MyTable,string.Empty);
			System.Windows.Forms.CurrencyManager HTCurrencyManager = MyBindingSource.CurrencyManager;
			// The style created from the CurrencyManager gets one column style per table column.
			// Alignment and width are then copied over from the matching visible grid column.
			System.Windows.Forms.DataGridTableStyle MyStyle = new System.Windows.Forms.DataGridTableStyle(HTCurrencyManager);
			// Style column i is matched to the i-th visible grid column, since hidden columns are
			// not copied.
			int GridColumnIndex = 0;
			for(i=0;i<MyStyle.GridColumnStyles.Count;i++)
			{
				// For the example above, style column 1 skips hidden column B and reads its
				// settings from grid column C.
				while (!MyDataGridView.Columns[GridColumnIndex].Visible)
					GridColumnIndex++;
				HorizontalAlignment TempAlign = HorizontalAlignment.Left;
                System.Windows.Forms.DataGridViewContentAlignment MyColummnAlign = MyDataGridView.Columns[GridColumnIndex].DefaultCellStyle.Alignment;
				// The alignment name is matched by text. For example, MiddleCenter gives Center,
				// TopRight gives Right, and anything else, including NotSet, gives Left.
				if (MyColummnAlign.ToString().IndexOf("Center") > -1) 
					TempAlign = HorizontalAlignment.Center;
				else if (MyColummnAlign.ToString().IndexOf("Right") > -1) 
					TempAlign = HorizontalAlignment.Right;

				MyStyle.GridColumnStyles[i].Alignment = TempAlign;				
				MyStyle.GridColumnStyles[i].Width = MyDataGridView.Columns[GridColumnIndex].Width;
				GridColumnIndex++;
			}

			return SetDataSource(ref HTCurrencyManager, MyStyle,Title,CriteriaList);
		}

		#endregion


		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing ) 
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Private Methods

		/// <summary>
		/// Zero pages cancels the job, and so does more than 4000. From 1001 to 4000 pages the user
		/// is asked to confirm. For example, 1000 pages passes with no prompt, and 1001 asks first.
		/// </summary>
		private bool CheckAndPromptUserOnJobLength()
		{
			if (PageCount < 1)
			{
				MessageBox.Show("The print job will be canceled becuase HiTrack has determined that it will not be able to correctly print a page.\n\nThis scenario may occur if the margins are set high enough that no data can be printed on the page, or if there is no data to print.","HI*TRACK");
				return false;
			}
			else if (PageCount > 4000)
			{
                MessageBox.Show("This print job will be " + PageCount + " pages long.\n\nHiTrack cannot currently handle a print job longer than 4000 pages.  Your print job will be canceled.","HI*TRACK");
				return false;
			}
			else
			{
				if (PageCount > 1000)
				{
					if( MessageBox.Show("This print job will be " + PageCount + " pages long.\n\nA print job this large may take a long time to generate.\n\nDo you want to continue?","HI*TRACK",MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
					{
						return false;
					}
				}
				return true;
			}
		}

		/// <summary>
		/// Rebuilds the preview after a header or page setup change. Page 1, row 0 and the progress
		/// counter are reset before InvalidatePreview. This matters because the preview renders by
		/// running the document's PrintPage handler again, which continues from whatever PageIndex
		/// and RowIndex hold.
		/// </summary>
		private void RegeneratePreview()
		{
			// Only the No Pages choice turns the header off before the first page. After that, the
			// PrintPage handler decides for each later page.
			if (ddlHeaderSelect.SelectedIndex == (int)PrintTitleHeaderStatus.NoPages)
				bPrintTitleHeader = false;
			else
				bPrintTitleHeader = true;
			dgPrinter.PageIndex = 1;
			PagesPrinted = 1;
			strStateText = "Generating Preview Page: ";
			dgPrinter.Reinitialize();

			pageSelector1.MaximumPage = PageCount = dgPrinter.NumberOfPages;
			pageSelector1.MinimumPage = 1;
			pageSelector1.Value = 1;

			dgPrinter.RowIndex = 0;
			
			if (!CheckAndPromptUserOnJobLength())
			{
				Close();
			}
			else
				HTPrintPreview.InvalidatePreview();
		}
		#endregion

		#region Control Event Handlers

		/// <summary>
		/// Prints one job per requested copy. The copy count is read and then set to 1 on the
		/// dialog's settings, which were just given to the document. Each pass resets the page and
		/// row positions, so every copy starts over from the chosen first page.
		/// </summary>
		private void btnPrint_Click(object sender, System.EventArgs e)
		{
			dlgPrint.PrinterSettings = this.HTPrintDocument.PrinterSettings;
			dlgPrint.PrinterSettings.FromPage = 1;
			dlgPrint.PrinterSettings.ToPage = PageCount;

			if(dlgPrint.ShowDialog() == System.Windows.Forms.DialogResult.OK)
			{
				strStateText = "Printing Page: ";
				HTPrintDocument.PrinterSettings = dlgPrint.PrinterSettings;
				int CopyCount = dlgPrint.PrinterSettings.Copies;
				dlgPrint.PrinterSettings.Copies = 1;
				for (int j = 0;j < CopyCount;j++)
				{
					if (ddlHeaderSelect.SelectedIndex == (int)PrintTitleHeaderStatus.NoPages)
						bPrintTitleHeader = false;
					else
						bPrintTitleHeader = true;
					PageCount = dgPrinter.NumberOfPages;
					// For a page range, drawing starts at FromPage and PageCount becomes the range
					// size; for example, pages 3 to 5 give PageCount 3 for the progress bar. The
					// PrintPage handler stops after ToPage.
					if (dlgPrint.PrinterSettings.PrintRange == System.Drawing.Printing.PrintRange.SomePages)
					{
						dgPrinter.PageIndex = dlgPrint.PrinterSettings.FromPage;
						PageCount = dlgPrint.PrinterSettings.ToPage - dlgPrint.PrinterSettings.FromPage + 1;
					}
					else
						dgPrinter.PageIndex = 1;
					dgPrinter.RowIndex = 0;
					PagesPrinted = 1;
					try
					{
						HTPrintDocument.Print();
					}
					catch
					{
						// A failed Print call shows a message and the loop goes on to the next
						// copy. The form closes after all passes.
						HiTrack_4_Win_PL.Common.CommonUtilityMethods.DisplayMessageOnError("An error occured when sending the print job to the print queue.\n\nThis problem occurs when Windows cannot communicate with your printer.\n\nPossible Solutions:\n1) Make sure your printer is turned on and plugged into the computer. If you have a networked printer, make sure the printer is available on the network and that you have access rights to it.\n2) Check the settings for your printer in the Windows Printers Control Panel.");
					}

				}
				Close();
			}
		}

		private void btnPageSetup_Click(object sender, System.EventArgs e)
		{
			dlgPageSetup.PrinterSettings = HTPrintDocument.PrinterSettings;
			dlgPageSetup.PageSettings = HTPrintDocument.DefaultPageSettings;
			
			if (dlgPageSetup.ShowDialog() == DialogResult.OK)
			{
				// The dialog's settings go back to the document, and the page layout is recomputed
				// because margins or orientation can change the page count.
				HTPrintDocument.DefaultPageSettings = dlgPageSetup.PageSettings;
				HTPrintDocument.PrinterSettings = dlgPageSetup.PrinterSettings;
				RegeneratePreview();
			}
		}
		
		private void btnZoomIn_Click(object sender, System.EventArgs e)
		{
			HTPrintPreview.Zoom += .1;
			// Zooming in re-enables Zoom Out after it was disabled near zero.
			btnZoomOut.Enabled = true;
		}

		private void btnZoomOut_Click(object sender, System.EventArgs e)
		{
			HTPrintPreview.Zoom -= .1;
			// The zoom is rounded to one decimal before the test. Starting from 0.8, the eighth
			// click brings it to about 0 and Zoom Out is disabled.
			if (Decimal.Round((decimal)HTPrintPreview.Zoom,1) < (decimal).1)
				btnZoomOut.Enabled = false;
		}

		/// <summary>
		/// DrawDataGrid draws one page and reports whether it drew one. When it returns false,
		/// HasMorePages keeps its default and printing stops. After each page only Every Page
		/// (index 0) keeps the header, so First Page Only prints it just on page 1. With a page
		/// range the job ends once PageIndex passes ToPage.
		/// </summary>
		private void HTPrintDocument_PrintPage(object sender, System.Drawing.Printing.PrintPageEventArgs e)
		{
			Graphics g = e.Graphics;
            if (dgPrinter.DrawDataGrid(ref g, bPrintTitleHeader)== true)
			{
				dgPrinter.PageIndex++;
				PagesPrinted++;
				MainForm.htNav.HTProgBar.SetProgressBarInfo(this.strStateText,PagesPrinted,PageCount);
				if (ddlHeaderSelect.SelectedIndex == 0)
					bPrintTitleHeader = true;
				else
					bPrintTitleHeader = false;
				if(dlgPrint.PrinterSettings.PrintRange == System.Drawing.Printing.PrintRange.SomePages && dgPrinter.PageIndex > dlgPrint.PrinterSettings.ToPage)
					e.HasMorePages = false;
				else
					e.HasMorePages = true;
			}
		}

		private void btnClose_Click(object sender, System.EventArgs e)
		{
			this.Close();
		}

		private void HTPrintDocument_BeginPrint(object sender, System.Drawing.Printing.PrintEventArgs e)
		{
			// called right before the first page is printed
			// usefull for setting a print duration or progress stuff
			MainForm.htNav.HTProgBar.SetProgressBarInfo(strStateText,PagesPrinted,PageCount);
			MainForm.ShowUserWaitUI(true);
		}

		private void HTPrintDocument_EndPrint(object sender, System.Drawing.Printing.PrintEventArgs e)
		{
			// called near the end of the print process
			// usefull for wrapping up printer stuff
			MainForm.ShowUserWaitUI(false);
		}

		private void DataGridPrinterForm_Resize(object sender, System.EventArgs e)
		{
            // Keeps the page selector centered horizontally in the client area while leaving its
            // vertical position unchanged.
            this.pageSelector1.Location = new System.Drawing.Point((this.ClientRectangle.Width - this.pageSelector1.Width) / 2, this.pageSelector1.Location.Y);
		}

		private void ddlHeaderSelect_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// The combo index is passed straight through as the header status; the combo items are
			// in the same order as PrintTitleHeaderStatus.
			dgPrinter.PrintTitleStatus = this.ddlHeaderSelect.SelectedIndex;
			dgPrinter.bPrintTitleHeader = true;
			this.RegeneratePreview();
		}
		#endregion

		#region "Enums"

		/// <summary>
		/// Values match the item order of ddlHeaderSelect, so a SelectedIndex can be cast to this
		/// enum and compared with it directly.
		/// </summary>
		private enum PrintTitleHeaderStatus											
		{
			EveryPage=0,
			FirstPageOnly=1,
			NoPages=2
		}

		#endregion

		#region Page Selector Event Handlers
		private void pageSelector1_eValueChanged(int NewValue)
		{
			// The page selector counts from 1, while the preview's StartPage counts from 0.
			this.HTPrintPreview.StartPage = NewValue - 1;
		}
		#endregion
	}
}

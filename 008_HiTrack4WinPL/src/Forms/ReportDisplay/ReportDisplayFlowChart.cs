/*
 * Shows a flow chart report as HTML in a WebBrowser, one page per entry of the facility combo box,
 * and lets the user drill down into a grid of babies, print, or export to PDF.
 * InitializeFlowChartDisplay must run first: it stores the report engine and filled data set and
 * binds the combo, and each selection change goes through RenderFlowChartPage, which writes the
 * page to a temporary .htm file in the Reports folder and navigates to it. The Navigating handler
 * lets .htm loads through but cancels any other link, reading its last path segment as a
 * drill-down type and filling the grid view. Printing every page reuses the same path: the
 * bPrintingAll flag makes DocumentCompleted print each page and step the combo to the next one.
 */
using System;
using System.Diagnostics;
using System.Collections;
using System.Collections.Specialized;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Text;
using System.Windows.Forms;

using System.Data;
using System.Runtime.InteropServices;

using HiTrack_4_Reports;

using HiTrack_4.BusinessLayer;

namespace HiTrack_4_Win_PL.Forms.ReportDisplay
{
    public partial class ReportDisplayFlowChart : System.Windows.Forms.Form
    {
        #region Private variables and Windows API Declarations

        /// <summary>
        /// Index to restore once printing every page finishes; stays -1 until a print-all run
        /// begins.
        /// </summary>
        private int iOriginalSelectedFacilityIndex = -1;

        /// <summary>
        /// Set once SetupGridStyle has built the grid columns, so later drill-downs rebind data
        /// without rebuilding the columns.
        /// </summary>
        bool bGridStyleGenerated = false;
        /// <summary>
        /// Set by RenderFlowChartPage just before its first Navigate; the Navigating handler
        /// refuses to act while it is false.
        /// </summary>
        bool bInitialized = false;
        /// <summary>
        /// Whether several facility pages exist; controls the facility selector's visibility and
        /// whether print and export offer an all-pages choice.
        /// </summary>
        bool bGroupMultiple = false;
        /// <summary>
        /// While true, each completed page load is printed and the combo advances to the next
        /// facility.
        /// </summary>
        bool bPrintingAll = false;

        /// <summary>
        /// Position of the hidden "baby_id" column in the arrays built by SetupColumnParameters;
        /// GetSelectedBabyIDs and GetAllBabyIDs read baby IDs from this cell.
        /// </summary>
        private const int CBabyIDColumnIndex = 4;
        private System.Windows.Forms.DataGridViewTextBoxColumn[] DataGridColumns;
        private System.Windows.Forms.BindingSource HTBindingSource;

        /// <summary>
        /// Engine supplied by the caller; produces page HTML and drill-down tables for a facility
        /// ID.
        /// </summary>
        private FlowChartReport HTFlowChartReportEngine;
        private DSFlowChart dsFlowChartFilledDataSet;
        private HiTrack_4_Win_PL.Controls.BabyBasketCtl HTBabyBasketCtl;
        /// <summary>
        /// Path of the page currently shown; empty until the first render, and deleted before the
        /// next render and on close.
        /// </summary>
        private string HTMLFilePath = string.Empty;

        private Panel pnlButtons;
        private Button btnPrint;
        private Button btnCloseBrowserPanel;
        private WebBrowser brsrFlowChartDisplay;
        private Panel pnlFlowChartBabies;
        private DataGridView dgFlowChartBabies;
        private Label lblTitle;
        private Panel pnlGroupOptions;
        private Label lblFacility;
        private ComboBox ddlFacility;
        private Button btnPDFExport;
        
        #endregion

        #region PInvoke Declarations

        /// <summary>
        /// Win32 call used on close to trim the process working set.
        /// </summary>
        [DllImport("KERNEL32.DLL", EntryPoint = "SetProcessWorkingSetSize", SetLastError = true, CallingConvention = CallingConvention.StdCall)]
        internal static extern bool SetProcessWorkingSetSize(IntPtr pProcess, int dwMinimumWorkingSetSize, int dwMaximumWorkingSetSize);

        [DllImport("KERNEL32.DLL", EntryPoint = "GetCurrentProcess", SetLastError = true, CallingConvention = CallingConvention.StdCall)]
        internal static extern IntPtr GetCurrentProcess();
        #endregion

        #region Form functions

        /// <summary>
        /// The drill-down panel is switched to fill the form, overriding its designer position so
        /// that when shown it covers the browser area below the button bar.
        /// </summary>
        public ReportDisplayFlowChart()
        {
            InitializeComponent();

            BackColor = HiTrack_4_Win_PL.Common.CommonFunctions.GetHITRACKColor(HiTrack_4_Win_PL.Common.CommonFunctions.HITRACKColors.formbackground);
            HiTrack_4_Win_PL.Common.CommonFunctions.ApplyButtonTemplate(ref btnCloseBrowserPanel);
            HiTrack_4_Win_PL.Common.CommonFunctions.ApplyButtonTemplate(ref btnPrint);
            HiTrack_4_Win_PL.Common.CommonFunctions.ApplyButtonTemplate(ref btnPDFExport);
            lblTitle.Font = HiTrack_4_Win_PL.Common.CommonFunctions.GetHITRACKFont(HiTrack_4_Win_PL.Common.CommonFunctions.HITRACKFonts.flowchart_title);
            pnlFlowChartBabies.Dock = DockStyle.Fill;
        }

        /// <summary>
        /// Returns false after showing the error when any step throws, and true otherwise; the
        /// engine and data set must be stored before the combo is bound, because binding the list
        /// selects a facility and the selection-change handler renders a page from them.
        /// </summary>
        public bool InitializeFlowChartDisplay(ref FlowChartReport FlowChartEngine, ref DSFlowChart FlowChartFilledDataSet, bool GroupMultiple)
        {
            try
            {
                HTFlowChartReportEngine = FlowChartEngine;
                dsFlowChartFilledDataSet = FlowChartFilledDataSet;
                bGroupMultiple = GroupMultiple;

                // A new basket control is created on every call and docked at the right of the
                // drill-down panel.
                HTBabyBasketCtl = new HiTrack_4_Win_PL.Controls.BabyBasketCtl();

                pnlGroupOptions.Visible = bGroupMultiple;

                ddlFacility.DisplayMember = "NAME";
                ddlFacility.ValueMember = "ID";
                // The combo binds to a copy of the "g_or_f" table, so its list is separate from
                // the data set table that PDF export walks; an empty table makes setting index 0
                // throw, which the catch reports.
                ddlFacility.DataSource = FlowChartFilledDataSet.Tables["g_or_f"].Copy();
                ddlFacility.SelectedIndex = 0;

                HTBabyBasketCtl.Dock = DockStyle.Right;
                pnlFlowChartBabies.Controls.Add(HTBabyBasketCtl);

                // The grid is docked left, so it gets the form width less the basket width and a
                // 10-pixel gap.
                dgFlowChartBabies.Width = (this.Width - HTBabyBasketCtl.Width - 10);
            }
            catch (Exception exc)
            {
                MessageBox.Show("An error occurred when initializing the Flow Chart Display." + "\n\n" + "Details:" + "\n\n" + exc.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }

            return true;
        }

        /// <summary>
        /// Replaces the shown page: deletes the previous temporary file, asks the engine for the
        /// HTML of the given facility, writes it under a new name and navigates the browser to it.
        /// </summary>
        private void RenderFlowChartPage(Guid g_or_f_id)
        {
            if (File.Exists(HTMLFilePath))
            {
                // A failed delete is ignored, since a new file name is used below anyway.
                try
                {
                    File.Delete(HTMLFilePath);
                }
                catch
                { }
            }

            string strHTMLOutput = HTFlowChartReportEngine.FormatProcessedDataForHTMLOutput(ref dsFlowChartFilledDataSet,
                                                                                             g_or_f_id,
                                                                                            false,
                                                                                            Application.StartupPath + @"\Reports\FlowChart.css",
                                                                                            Application.StartupPath + @"\Reports\FlowChart.gif");
            
            if (!Directory.Exists(Application.StartupPath + @"\Reports\")) Directory.CreateDirectory(Application.StartupPath + @"\Reports\");
            // Name is the current file time plus the combo index, for example "<filetime>_2.htm"
            // for the third facility, so each render gets a fresh file.
            HTMLFilePath = Application.StartupPath + @"\Reports\" + DateTime.Now.ToFileTime() + "_" + ddlFacility.SelectedIndex + ".htm";

            StreamWriter htmlFile = new System.IO.StreamWriter(HTMLFilePath);
            htmlFile.Write(strHTMLOutput);
            htmlFile.Close();

            // Must be set before Navigate, because the Navigating handler it triggers checks this
            // flag.
            bInitialized = true;

            brsrFlowChartDisplay.Navigate(HTMLFilePath);
        }

        /// <summary>
        /// Builds a list of Guids from the hidden baby ID cell of each selected grid row; a cell
        /// whose text is not a Guid makes the Guid constructor throw.
        /// </summary>
        public ArrayList GetSelectedBabyIDs()
        {
            DataGridViewRow dgRow;
            ArrayList alSelectedBabies = new ArrayList(dgFlowChartBabies.SelectedRows.Count);

            for (int i = 0; i < dgFlowChartBabies.SelectedRows.Count; i++)
            {
                dgRow = dgFlowChartBabies.SelectedRows[i];
                alSelectedBabies.Add(new Guid(dgRow.Cells[CBabyIDColumnIndex].Value.ToString()));
            }

            return alSelectedBabies;
        }

        /// <summary>
        /// Same as GetSelectedBabyIDs but over every row in the grid, in the grid's current order.
        /// </summary>
        public ArrayList GetAllBabyIDs()
        {
            DataGridViewRow dgRow;
            ArrayList alAllBabies = new ArrayList(dgFlowChartBabies.Rows.Count);

            for (int i = 0; i < dgFlowChartBabies.Rows.Count; i++)
            {
                dgRow = dgFlowChartBabies.Rows[i];
                alAllBabies.Add(new Guid(dgRow.Cells[CBabyIDColumnIndex].Value.ToString()));
            }

            return alAllBabies;
        }

        /// <summary>
        /// Builds the five grid columns, applies the shared small grid template and marks the style
        /// as generated; returns the template's result, or false if any step throws.
        /// </summary>
        private bool SetupGridStyle()
        {
            try
            {
                int columncount = 5;

                // *** Initialize column styles and widths ***
                DataGridColumns = new System.Windows.Forms.DataGridViewTextBoxColumn[columncount];
                SetupColumnParameters(ref DataGridColumns);

                // *** Apply DataGrid template ***
                bool RetVal = HiTrack_4_Win_PL.Common.CommonFunctions.ApplyDataGridViewTemplateSmall(ref dgFlowChartBabies, ref DataGridColumns);

                // *** set misc. properties ***
                this.dgFlowChartBabies.BackgroundColor = HiTrack_4_Win_PL.Common.CommonFunctions.GetHITRACKColor(HiTrack_4_Win_PL.Common.CommonFunctions.HITRACKColors.appbackground);
                this.dgFlowChartBabies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;

                bGridStyleGenerated = true;

                return RetVal;
            }
            catch
            {
                return false;
            }
        }


        /// <summary>
        /// Fills the column array from the parallel caption, data member and width arrays below,
        /// entry by entry at the same index; an array longer than six shows a message and returns
        /// with the columns unset.
        /// </summary>
        private void SetupColumnParameters(ref System.Windows.Forms.DataGridViewTextBoxColumn[] MyColumns)
        {
            if (MyColumns.Length > 6)
            {
                MessageBox.Show("More columns (" + MyColumns.Length + ") were passed to SetupColumnParameters than were expected", "ScreeningForm.cs");
                return;
            }

            // *** Setup Column Parameters ***			
            string[] ColumnCaptions = { "Baby Name", "Medical ID", "Birth Date", "Responsible Facility", "id" };
            // Data member names must match the columns of the drill-down table returned by
            // GetDrillDownBabies for binding to fill the cells.
            string[] ColumnDataMemberNames = { "name", "medical_id", "birth_datetime", "responsible_facility_name", "baby_id" };
            // The id column gets width 0 and is also hidden below; it exists only to carry the
            // baby ID.
            int[] ColumnWidths = { 200, 150, 170, 250, 0 };

            for (int col = 0; col < MyColumns.Length; col++)
            {
                MyColumns[col] = new System.Windows.Forms.DataGridViewTextBoxColumn();

                MyColumns[col].ReadOnly = true;
                MyColumns[col].HeaderText = ColumnCaptions[col];
                MyColumns[col].DisplayIndex = col;
                MyColumns[col].DataPropertyName = ColumnDataMemberNames[col];
                MyColumns[col].Width = ColumnWidths[col];

                // Only "Birth Date" ends with "Date", so only that column is centered.
                if (ColumnCaptions[col].EndsWith("Date")) MyColumns[col].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
            }

            // ensure that the BabyID column is hidden
            MyColumns[CBabyIDColumnIndex].Visible = false;

            // freeze the Baby Name column so that it remains visible when making unit selections
            MyColumns[0].Frozen = true;
        }

        /// <summary>
        /// Switches between the flow chart view and the baby grid view; the grid panel's visibility
        /// is what the Close/Back and Print handlers use to tell which view is showing.
        /// </summary>
        private void SwapViews(bool ShowFlowChart, string Title)
        {
            lblTitle.Text = Title;

            if (ShowFlowChart)
            {
                btnPDFExport.Visible = true;
                btnCloseBrowserPanel.Text = "Close";

                pnlFlowChartBabies.Visible = false;
                // The facility selector comes back only when there are several pages.
                pnlGroupOptions.Visible = bGroupMultiple;
            }
            else
            {
                btnPDFExport.Visible = false;
                // In the grid view the Close button becomes "Back", and its click handler returns
                // to the chart instead of closing the form.
                btnCloseBrowserPanel.Text = "Back";

                pnlFlowChartBabies.Visible = true;

                pnlGroupOptions.Visible = false;

                // The grid panel fills the same area as the browser, so it must be brought in
                // front to cover it.
                pnlFlowChartBabies.BringToFront();
            }

        }

        /// <summary>
        /// Loads the babies for a drill-down type and the selected facility, builds the grid style
        /// on first use, binds the table and switches to the grid view; any exception is shown to
        /// the user and the view stays unchanged.
        /// </summary>
        private void BindDrillDownDataGridView(FlowChartReport.FlowChartDrillDownTypes Type)
        {
            try
            {
                DataTable DrillDownBabies = HTFlowChartReportEngine.GetDrillDownBabies(Type, new Guid(ddlFacility.SelectedValue.ToString()));

                bool bReturnVal = true;
                if (!bGridStyleGenerated) bReturnVal = SetupGridStyle();

                if (!bReturnVal)
                {
                    MessageBox.Show("An unexpected error occurred when trying to display baby data.", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return;
                }

                HTBindingSource = new BindingSource(DrillDownBabies, string.Empty);
                dgFlowChartBabies.DataSource = HTBindingSource;

                dgFlowChartBabies.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells);

                // Sorts ascending by the first column, Baby Name.
                dgFlowChartBabies.Sort(dgFlowChartBabies.Columns[0], ListSortDirection.Ascending);

                // Title carries the row count, for example "Flow Chart: <drill-down title> (12)"
                // for twelve babies.
                SwapViews(false, "Flow Chart: " + FlowChartReport.GetDrillDownTitle(Type) + " (" + DrillDownBabies.Rows.Count + ")");
            }
            catch (Exception exc)
            {
                MessageBox.Show("An unexpected error occurred when trying to display baby data." + "\n\n" + "Details:" +
                    "\n" + exc.Message, "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        /// <summary>
        /// Injects FlowChart.css into the loaded document through the MSHTML DOM: a new style sheet
        /// is created after the existing ones and its text is set to the file contents; a missing
        /// file shows a message and nothing is injected.
        /// </summary>
        private void AddCSSStyles()
        {
            if (!File.Exists(Application.StartupPath + @"\Reports\FlowChart.css"))
            {
                MessageBox.Show("The FlowChart.css file was not found in the Reports subfolder. It may be necessary to reinstall HI*TRACK." + "\n\n" +
                "The Flow Chart will not display properly.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            try
            {
                if (brsrFlowChartDisplay.Document != null)
                {
                    mshtml.IHTMLDocument2 doc = (mshtml.IHTMLDocument2)brsrFlowChartDisplay.Document.DomDocument;
                    int length = doc.styleSheets.length;

                    // Create style sheet
                    mshtml.IHTMLStyleSheet ss = doc.createStyleSheet("", length + 1);

                    // Read in the stylesheet from the external file
                    TextReader tr = new StreamReader(Application.StartupPath + @"\Reports\FlowChart.css");
                    string cssSheet = tr.ReadToEnd();
                    ss.cssText = cssSheet;
                    tr.Close();
                }
            }
            catch (Exception exc)
            {
                MessageBox.Show(exc.Message);
            }
        }

        /// <summary>
        /// Lets the browser load .htm pages and pages with an empty path; any other link is a
        /// drill-down, whose last path segment is the numeric type, for example ".../3" opens
        /// drill-down type 3.
        /// </summary>
        private void brsrFlowChartDisplay_Navigating(object sender, WebBrowserNavigatingEventArgs e)
        {
            if (!bInitialized)
            {
                MessageBox.Show("ReportDisplayFlowChart was not initialized properly. This is a programming bug!");
                return;
            }

            if (e.Url.AbsolutePath == string.Empty || e.Url.AbsolutePath.EndsWith(".htm"))
            {
                e.Cancel = false;
            }
            else
            {
                // we will be navigating to a drill-down list, so cancel the navigation
                e.Cancel = true;

                // A last segment that is not a 16-bit integer makes Convert.ToInt16 throw.
                int iDrillDownType = Convert.ToInt16(e.Url.AbsolutePath.Substring(e.Url.AbsolutePath.LastIndexOf('/') + 1));
                FlowChartReport.FlowChartDrillDownTypes DrillDownType = (FlowChartReport.FlowChartDrillDownTypes)iDrillDownType;

                BindDrillDownDataGridView(DrillDownType);
            }
        }

        /// <summary>
        /// In the grid view this returns to the chart; in the chart view it closes the form.
        /// </summary>
        private void btnCloseBrowserPanel_Click(object sender, EventArgs e)
        {
            if (pnlFlowChartBabies.Visible)
                SwapViews(true, "Flow Chart");
            else
                this.Close();
        }

        /// <summary>
        /// Opens the browser's print preview for the page now shown.
        /// </summary>
        private void PrintSingleBrowserView()
        {
            brsrFlowChartDisplay.ShowPrintPreviewDialog();
        }

        /// <summary>
        /// Prints the grid through a DataGridPrinterForm sized like this form, shown only when it
        /// reports IsReady and disposed after the dialog closes.
        /// </summary>
        private void PrintGridView()
        {
            DataGridPrinterForm dgp = new DataGridPrinterForm(ref dgFlowChartBabies, lblTitle.Text, null);
            if (dgp.IsReady)
            {
                dgp.Size = new Size(this.Width, this.Height);
                dgp.ShowDialog();

                dgp.Dispose();
            }
        }

        /// <summary>
        /// Returns the name a new PrinterSettings takes by default, or an empty string if that
        /// throws; callers treat empty as no printer set up.
        /// </summary>
        private string GetWindowsDefaultPrinterName()
        {
            try
            {
                PrinterSettings ps = new PrinterSettings();
                return ps.PrinterName;
            }
            catch
            {
                return String.Empty;
            }
        }

        /// <summary>
        /// Returns the chosen path, or an empty string when the dialog is cancelled.
        /// </summary>
        private string LaunchPDFSaveDialog()
        {
            SaveFileDialog SaveDialog = new SaveFileDialog();
            SaveDialog.DefaultExt = "pdf";
            SaveDialog.Filter = "PDF files|*.pdf|All files|*.*";
            SaveDialog.Title = "Save As PDF File";

            if (SaveDialog.ShowDialog() == DialogResult.OK)
                return SaveDialog.FileName;
            else
                return string.Empty;
        }

        /// <summary>
        /// In the grid view prints the grid; in the chart view prints one page, or with several
        /// pages lets the user pick all pages, the current page or cancel.
        /// </summary>
        private void btnPrint_Click(object sender, EventArgs e)
        {
            if (!pnlFlowChartBabies.Visible)
            {
                if (bGroupMultiple)
                {
                    DialogResult response = MessageBox.Show("Do you want to print all of the Facility Flow Chart pages?" + "\n\n" +
                        "YES: Print all Facility Flow Chart pages" + "\n\n" + "NO: Print only the current Flow Chart page" + "\n\n" + "CANCEL: Cancel the Print operation", "HI*TRACK 4", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question);

                    switch (response)
                    {
                        case DialogResult.Yes:
                            // Printing all pages uses Print() from DocumentCompleted, which goes
                            // to the default printer, so one must exist and the user confirms its
                            // name.
                            string PrinterName = GetWindowsDefaultPrinterName();
                            if (PrinterName == string.Empty)
                            {
                                MessageBox.Show("A printer has not been setup on this computer." + "\n\n" +
                                                "Use Control Panel to setup a printer, then try again.", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
                                break;
                            }

                            PrintDialog PrintDlg = new PrintDialog();
                            if (MessageBox.Show("All of the Flow Chart pages will be printed on the Windows default printer \"" + PrinterName + "\"." + "\n\n" + "Proceed?", "HI*TRACK 4", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                            {
                                MainForm.ShowUserWaitUI(true);
                                
                                bPrintingAll = true;
                                iOriginalSelectedFacilityIndex = ddlFacility.SelectedIndex;
                                // Starts the run at index 0; if index 0 is already selected,
                                // setting it would raise no change event, so the handler is called
                                // directly to render and so trigger DocumentCompleted.
                                if (ddlFacility.SelectedIndex != 0) ddlFacility.SelectedIndex = 0; else ddlFacility_SelectedIndexChanged(null, null);
                            }
                            break;
                        case DialogResult.No:
                            PrintSingleBrowserView();
                            break;
                    }
                }
                else
                    PrintSingleBrowserView();
            }
            else
                PrintGridView();

        }

        /// <summary>
        /// Drives the print-all run: each page that finishes loading is printed and the combo moves
        /// on, which renders the next page and raises this event again; with three facilities,
        /// indexes 0, 1 and 2 are printed, then the original index is restored.
        /// </summary>
        private void brsrFlowChartDisplay_DocumentCompleted(object sender, WebBrowserDocumentCompletedEventArgs e)
        {
            if (bPrintingAll)
            {
                brsrFlowChartDisplay.Print();

                if (ddlFacility.SelectedIndex < ddlFacility.Items.Count - 1)
                {
                    ddlFacility.SelectedIndex += 1;
                }
                else
                {
                    // Cleared before restoring the index, so reloading the original page does not
                    // print it again.
                    bPrintingAll = false;
                    
                    ddlFacility.SelectedIndex = iOriginalSelectedFacilityIndex;

                    MainForm.ShowUserWaitUI(false);
                }
            }
        }

        /// <summary>
        /// Each selection change re-renders the chart for the selected facility ID.
        /// </summary>
        private void ddlFacility_SelectedIndexChanged(object sender, EventArgs e)
        {
            RenderFlowChartPage(new Guid(ddlFacility.SelectedValue.ToString()));
        }

        /// <summary>
        /// Drags the selected rows to a drop target with the Copy effect; a click that hits no row
        /// gives a RowY of -1, so no drag starts.
        /// </summary>
        private void dgFlowChartBabies_MouseDown(object sender, MouseEventArgs e)
        {
            // start drag
            DataGridView.HitTestInfo dghit = dgFlowChartBabies.HitTest(e.X, e.Y);  //get the info about where on the grid is the mouse
            Boolean bDragEnabled = dghit.RowY > 1;  //Ensure the mouse is on a row
            if (bDragEnabled)
            {
                this.DoDragDrop(dgFlowChartBabies.SelectedRows, DragDropEffects.Copy);  //DoDragDrop(data object, DragDropEffect)
            }
        }

        /// <summary>
        /// Writes one temporary HTML file per chosen facility into the Reports folder, converts
        /// them together into one PDF with wkhtmltopdf.exe through ExportHTMLToPDF, offers to open
        /// the result, and then deletes the temporary files.
        /// </summary>
        private void btnPDFExport_Click(object sender, EventArgs e)
        {
            StringCollection strcolAllFacilityIDs = new StringCollection();

            if (bGroupMultiple)
            {
                switch (MessageBox.Show("Do you want to export all of the Facility Flow Chart pages?" + "\n\n" +
                        "YES: Export all Facility Flow Chart pages into one PDF file" + "\n\n" + "NO: Export only the current Flow Chart page" + "\n\n" + "CANCEL: Cancel the PDF Export operation", "HI*TRACK 4", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question))
                {
                    case DialogResult.Yes:
                        // All pages are taken in the row order of the data set's "g_or_f" table.
                        foreach (DataRow drFacility in dsFlowChartFilledDataSet.Tables["g_or_f"].Rows)
                            strcolAllFacilityIDs.Add(drFacility["ID"].ToString());
                        break;
                    case DialogResult.No:
                        strcolAllFacilityIDs.Add(ddlFacility.SelectedValue.ToString());
                        break;
                    // Cancel, or any other answer, exports nothing.
                    default:
                        return;
                }
            }
            else
            {
                strcolAllFacilityIDs.Add(ddlFacility.SelectedValue.ToString());
            }
            
            StringCollection strcolFacilityChartHTMLFileNamesForPDFCreation = new StringCollection();
            StringBuilder sbFacilityChartHTMLFileNamesForPDFCreation = new StringBuilder();
            
            string strHTMLOutput = string.Empty;
            string strHTMLFileName;
            StreamWriter swHTML;

            for (int i = 0; i < strcolAllFacilityIDs.Count; i++)
            {
                strHTMLOutput = HTFlowChartReportEngine.FormatProcessedDataForHTMLOutput(ref dsFlowChartFilledDataSet,
                                                                                         new Guid(strcolAllFacilityIDs[i]),
                                                                                        false,
                                                                                        Application.StartupPath + @"\Reports\FlowChart.css",
                                                                                        Application.StartupPath + @"\Reports\FlowChart.gif");

                // The loop index in the name keeps the files distinct even when the file time
                // repeats within the loop, for example "<filetime>_0.htm" and "<filetime>_1.htm".
                strHTMLFileName = DateTime.Now.ToFileTime() + "_" + i + ".htm";

                swHTML = new System.IO.StreamWriter(Application.StartupPath + @"\Reports\" + strHTMLFileName);
                swHTML.Write(strHTMLOutput);
                swHTML.Close();

                strcolFacilityChartHTMLFileNamesForPDFCreation.Add(strHTMLFileName);

                // The converter receives the file names as one space-separated string, relative to
                // the Reports folder passed with it.
                sbFacilityChartHTMLFileNamesForPDFCreation.Append(strHTMLFileName + " ");
            }
            //Create PDF
            string PDFFileName = LaunchPDFSaveDialog();
            if (PDFFileName.Trim() == string.Empty) return;

            string tmpStrErrMsg = "";

            MainForm.ShowUserWaitUI(true);
            // On failure ExportHTMLToPDF fills tmpStrErrMsg, which is shown to the user; the wait
            // UI is turned off on both paths.
            if (HiTrack_4.BusinessLayer.Common.ExportHTMLToPDF(Application.StartupPath + @"\Reports\", sbFacilityChartHTMLFileNamesForPDFCreation.ToString(), PDFFileName, Application.StartupPath + @"\Reports\wkhtmltopdf.exe", ref tmpStrErrMsg))
            {
                MainForm.ShowUserWaitUI(false);
                if (MessageBox.Show("PDF File Exported Successfully." + "\n\n" + "Do you want to view the PDF?", "HI*TRACK 4", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) == DialogResult.Yes)    // ask if user wants to view file
                {
                    try
                    {
                        HiTrack_4_Win_PL.Common.CommonFunctions.OpenOnDesktop(PDFFileName);
                    }
                    catch (Exception exc)
                    {
                        MessageBox.Show("An error occurred when trying to view the PDF file.  Make sure you have a PDF viewing program installed." + "\n\n" + "Details:\n\n" + exc.Message, "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    }
                }
            }
            else
            {
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("An error occurred when saving the PDF file.\n\nDetails: " + tmpStrErrMsg, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            // clean up temp files
            foreach (string tmpFileName in strcolFacilityChartHTMLFileNamesForPDFCreation)
            {
                // Delete errors are ignored, so a locked file just stays in the folder.
                try
                {
                    if (File.Exists(Application.StartupPath + @"\Reports\" + tmpFileName))
                        File.Delete(Application.StartupPath + @"\Reports\" + tmpFileName);
                }
                catch { }
            }
        }

        /// <summary>
        /// Deletes the last rendered page, disposes the browser and trims the working set, ignoring
        /// any error from these steps; the baby basket UI on the main form is refreshed afterwards
        /// whether they succeed or not.
        /// </summary>
        private void ReportDisplayFlowChart_FormClosed(object sender, FormClosedEventArgs e)
        {
            try
            {
                File.Delete(HTMLFilePath);

                if (brsrFlowChartDisplay != null) brsrFlowChartDisplay.Dispose();
                brsrFlowChartDisplay = null;

                IntPtr intPtr = GetCurrentProcess();
                // Passing -1 for both sizes tells Windows to remove as many pages as it can from
                // the process working set.
                SetProcessWorkingSetSize(intPtr, -1, -1);
            }
            catch
            {
            }

            // make sure to check the UI to ensure that "Babies in Baby Basket" is displayed if there are 
            // babies in the Baby Basket
            MainForm.htNav.MainForm.frmRightDocked.RefreshBabyBasketUI();
        }
        #endregion

    }
}

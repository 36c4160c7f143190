/*
 * Builds a report selection screen with one tab per DataTable from
 * ReportCommon.GetReportCompleteList. Each tab holds a read-only grid bound to its table, and a
 * description pane sits beside the tabs. Grids are found again by "DataGridView_" plus the
 * selected tab's text, so tab captions and grid names must stay equal. Moving the current cell
 * fills the description, and changing tabs decides which of New, Copy, Delete and Select are
 * shown. Double-click, Select or Return passes the hidden ReportID cell to
 * InvokeReportSelectionCriteriaScreen, which maps the numbers 1 to 20 to fixed screens and treats
 * any other value as a GUID. The selected tab index is kept in the session, so reopening the form
 * returns to the same tab.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Text;
using System.Linq;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Reports;
using Microsoft.Win32;


namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Report Criteria selection Screen
    /// </summary>
    public class ReportList : TemplateForm
    {
        /// <summary>
        /// Index of the data set table that UpdateUDRListGrid rebinds after a copy; it is read only
        /// there.
        /// </summary>
        private int UDR_TABLE_INDEX = 4;

        private System.Windows.Forms.Button btnSelect;
        private System.Windows.Forms.Button btnDeleteUDR;
        private System.Windows.Forms.Button btnNewUDR;
        private System.Windows.Forms.Panel pnlMainReportButtons;
        private TabControl tabControlReportList;
        private SplitContainer splitContainer1;
        private TextBox txtReportDescription;
        private Label label1;
        private System.Windows.Forms.Button btnCopyUDR;
        /// <summary>
        /// Every category grid is bound straight to one table of this set, so rows removed from a
        /// table disappear from its grid. UpdateUDRListGrid replaces the whole set, while the other
        /// grids stay bound to tables of the earlier set.
        /// </summary>
        private DataSet dsReportCompleteList;

        private System.ComponentModel.IContainer components = null;
        
        /// <summary>
        /// Class constructor
        /// </summary>
        public ReportList()
        {
            // SetupUI has to run first because it creates the tab pages and hooks the
            // SelectedIndexChanged handler.
            SetupUI();                                  // Setup the Main User Interface
            tabControlReportList.SelectedIndex = MainForm.Session.ReportListSelectedTabIndex;
            // Called directly because a restored index equal to the current one raises no change
            // event, and the buttons and description would otherwise stay in their hidden
            // defaults.
            tabControlReportList_SelectedIndexChanged(null,null);

        }// [Constructor] ReportList


        /// <summary>
        /// Setup all of the user interface elements
        /// </summary>
        private void SetupUI()
        {
            InitializeComponent();

            MainForm.htNav.TitleHeader = "Report Selection";
            // The count is zeroed because this screen lists no records of its own.
            MainForm.htNav.TitleHeaderCount = 0;

            // Loaded once here; each table becomes one tab, in the order the tables appear in the
            // set.
            dsReportCompleteList = ReportCommon.GetReportCompleteList(MainForm.Session.DataConnection.ConnectString);

            //
            // Remove outpatient report definition from report list if the user dos not have relevant access rights
            //
            if (!MainForm.Session.User.AccessRights.ListContains("CDC Report") && dsReportCompleteList.Tables.Count > 2)
            {
                // this is the CDC report
                DataRow[] drArray = dsReportCompleteList.Tables[2].Select("ReportID=" + 16);
                // Only the first matching row is removed; Select returns an empty array when no
                // row has that ID.
                if (drArray.Length > 0)
                {
                    // Delete followed by AcceptChanges removes the row from the table for good, so
                    // the bound grid never shows it and no pending deletion is left in the set.
                    drArray[0].Delete();
                    dsReportCompleteList.Tables[2].AcceptChanges();
                }
            }

            // Remove the early intervention report from the report list if the user does not have the relevant access rights
            if (!MainForm.Session.User.AccessRights.ListContains("Intervention") && dsReportCompleteList.Tables.Count > 2)
            {
                // Uses the same pattern as above, applied to the first table and the row whose
                // ReportID is 6.
                DataRow[] drArray = dsReportCompleteList.Tables[0].Select("ReportID=" + 6);
                if (drArray.Length > 0)
                {
                    drArray[0].Delete();
                    dsReportCompleteList.Tables[0].AcceptChanges();
                }
            }
            
            string reportCategoryDescription;
            DataGridViewTextBoxColumn[] tempDataGridTextColumnsArray;
            foreach (DataTable dtReportCategory in dsReportCompleteList.Tables)
            {
                // The caption comes from the first row's category description. An empty table gets
                // the literal "User Defined Reports", which is exactly the text the tab handler
                // tests, so an empty table is handled as the user defined tab.
                if (dtReportCategory.Rows.Count > 0)
                    reportCategoryDescription = dtReportCategory.Rows[0]["Report_Category_Description"].ToString();
                else
                    reportCategoryDescription = "User Defined Reports";
                // Two slots, for the title and the hidden ID; SetupColumnParameters refuses a
                // longer array.
                tempDataGridTextColumnsArray = new DataGridViewTextBoxColumn[2];
                SetupColumnParameters(ref tempDataGridTextColumnsArray, reportCategoryDescription);
                DataGridView dgDynamicReportCategory = new DataGridView();
                // The grid name is built from the same caption as the tab text at the TabPage
                // creation below, which is what lets every Controls.Find lookup in this form match
                // it.
                dgDynamicReportCategory.Name = "DataGridView_" + reportCategoryDescription;
                CommonFunctions.ApplyDataGridViewTemplate(ref dgDynamicReportCategory, ref tempDataGridTextColumnsArray);
                dgDynamicReportCategory.AllowUserToAddRows = false;
                dgDynamicReportCategory.Dock = DockStyle.Fill;
                dgDynamicReportCategory.ReadOnly = true;
                dgDynamicReportCategory.AllowUserToResizeRows = false;
                dgDynamicReportCategory.MultiSelect = false;
                // All grids share these two handlers, which recover the grid by casting sender.
                dgDynamicReportCategory.CurrentCellChanged += new EventHandler(dgDynamicReportCategory_CurrentCellChanged);
                dgDynamicReportCategory.DoubleClick += new EventHandler(dgDynamicReportCategory_DoubleClick);
                // The grid binds to the DataTable itself, so the DataPropertyName values
                // Report_Title and ReportID must exist as columns in every category table.
                dgDynamicReportCategory.DataSource = dtReportCategory;
                
                TabPage tempTabPage = new TabPage(reportCategoryDescription);
                tempTabPage.Name = "TabPage_" + reportCategoryDescription;
                tempTabPage.Controls.Add(dgDynamicReportCategory);
                tabControlReportList.TabPages.Add(tempTabPage);
            }

            // Each button stays hidden until the tab handler decides what the selected tab allows.
            btnCopyUDR.Visible = btnDeleteUDR.Visible = btnNewUDR.Visible = false;        //by default none of the btns are visible
            btnCopyUDR.Click += new EventHandler(btnCopyUDR_Click);
            // Hooked only after every page exists, so the handler never runs while tabs are still
            // being added.
            tabControlReportList.SelectedIndexChanged += new EventHandler(tabControlReportList_SelectedIndexChanged);

            CommonFunctions.ApplyTabControlTemplate(ref tabControlReportList);
            CommonFunctions.ApplyButtonTemplate(ref btnDeleteUDR);
            CommonFunctions.ApplyButtonTemplate(ref btnNewUDR);
            CommonFunctions.ApplyButtonTemplate(ref btnCopyUDR);
            CommonFunctions.ApplyButtonTemplate(ref btnSelect);
        }// SetupUI

        private void btnCopyUDR_Click(object sender, EventArgs e)
        {
            try
            {
                // The search is recursive but limited to the selected tab; when nothing matches,
                // the click does nothing.
                Control[] selectedGrid = tabControlReportList.SelectedTab.Controls.Find("DataGridView_" + tabControlReportList.SelectedTab.Text, true);
                if (selectedGrid.Length > 0)
                {
                    DataGridView dgSelectedGrid = (DataGridView)selectedGrid[0];
                    HiTrack_4_Reports.UserDefinedReportGenerator rptGenerator = new UserDefinedReportGenerator(MainForm.Session.DataConnection.ConnectString);
                    // Cells[1] is the hidden ID column. With no current cell, Y is -1 and the row
                    // lookup throws; a value that is not a GUID also throws. Either error ends in
                    // the message box below.
                    rptGenerator.DuplicateUDR(new Guid(dgSelectedGrid.Rows[dgSelectedGrid.CurrentCellAddress.Y].Cells[1].Value.ToString()));

                    // Reload the updated dataset from the backend every time the button is clicked
                    UpdateUDRListGrid(dgSelectedGrid);
                    // Re-runs the tab logic on the rebound grid, which re-selects the first row
                    // and refreshes the description; the sender argument is ignored there.
                    tabControlReportList_SelectedIndexChanged(dgSelectedGrid, null); //refresh the screen
                }
            }
            catch (Exception exc)
            {
                MessageBox.Show("HI*TRACK was unable to copy the selected User Defined Report.\n\nError Details: " + exc.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        /// <summary>
        /// Reloads every category table from the database but rebinds only the grid passed in. The
        /// access-rights row removals done in SetupUI are not repeated on the new set.
        /// </summary>
        private void UpdateUDRListGrid(DataGridView udr_grid)
        {
            //reload the updated dataset from the db
            dsReportCompleteList = ReportCommon.GetReportCompleteList(MainForm.Session.DataConnection.ConnectString); 
            // The grid gets whichever table sits at UDR_TABLE_INDEX in the reloaded set.
            udr_grid.DataSource = dsReportCompleteList.Tables[UDR_TABLE_INDEX]; //set the data source to this grid
        }

        /// <summary>
        /// When the user chages the current grid cell, update the description
        /// </summary>
        private void dgDynamicReportCategory_CurrentCellChanged(object sender, EventArgs e)
        {
            try
            {
                DataGridView selectedGrid = (DataGridView)sender;
                // CurrentCellAddress is (-1, -1) when the grid has no current cell, for example
                // while it is empty or being rebound.
                if (selectedGrid.CurrentCellAddress.Y >= 0 && selectedGrid.CurrentCellAddress.X>=0)
                    txtReportDescription.Text = ReportCommon.GetReportDescription(selectedGrid.Rows[selectedGrid.CurrentCellAddress.Y].Cells[1].Value.ToString());
                else
                    txtReportDescription.Text = "";

                // Set the report decription paragraph to the contents of the id value
                if (txtReportDescription.Text == "User Defined Report")
                {
                    // The description lookup returns the literal "User Defined Report" for user
                    // reports, and that marker is what leads here to the GUID stored in the ID
                    // cell.
                    Guid userDefinedReportId = new Guid(selectedGrid.Rows[selectedGrid.CurrentCellAddress.Y].Cells[1].Value.ToString());      //the 2nd column contains the Id

                    //create a little generator in order to load in the current values
                    UserDefinedReportGenerator currentGenerator;
                    currentGenerator = new UserDefinedReportGenerator(MainForm.Session.DataConnection.ConnectString);
                    // The saved definition is loaded for the session's user and facility, and its
                    // options arrive as a DataTable of option_name and option_value rows.
                    var loadedReport = currentGenerator.LoadUDR(MainForm.Session.User.Id, MainForm.Session.Facility.Id, userDefinedReportId);

                    //Get the description/title                          
                    var rows = loadedReport.ReportOptions.Select("option_name='Title'");
                    rows = loadedReport.ReportOptions.Select("option_name='Description'");
                    // The marker text is replaced only when exactly one Description option exists.
                    // With zero or two matching rows, "User Defined Report" stays in the pane.
                    if (rows.Length == 1)
                        txtReportDescription.Text = rows[0]["option_value"].ToString();
                }              
            }
            catch
            {
                // Any failure, such as a bad GUID or a failed lookup, only blanks the pane, so
                // moving between rows is never interrupted.
                txtReportDescription.Text = string.Empty;
            }
        }


        /// <summary>
        /// When the tab has changed, if it is the UserDefined tab , show the Btn New
        /// </summary>
        private void tabControlReportList_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Stored first, so the tab is remembered even if later steps fail.
            MainForm.Session.ReportListSelectedTabIndex = tabControlReportList.SelectedIndex;
            // This is the custom tab
            if (tabControlReportList.SelectedTab.Text == "User Defined Reports")
            {
                btnNewUDR.Visible = true;
                // Emptiness is judged on the last table in the data set, not on the selected
                // grid's own rows.
                if (dsReportCompleteList.Tables[dsReportCompleteList.Tables.Count - 1].Rows.Count == 0)
                {
                    //n the event that there are no existing udr's, disable select and copy
                    btnCopyUDR.Visible = btnSelect.Visible = btnDeleteUDR.Visible = false;
                    // With nothing to select, the pane shows guidance instead of a description.
                    txtReportDescription.Text = "Click 'New' to create a new User Defined Report";
                }
                else
                {
                    // There are records in the custom report definition table
                    btnCopyUDR.Visible = btnSelect.Visible = btnDeleteUDR.Visible = true;
                    // Choosing the first row also fills the description pane for it.
                    SelectFirstRowOnCurrentGrid();
                }
            }
            else
            {
                // Fixed report tabs can only be opened, never created, copied or deleted.
                btnNewUDR.Visible = false;
                btnCopyUDR.Visible = btnDeleteUDR.Visible = false;
                btnSelect.Visible = true;
                SelectFirstRowOnCurrentGrid();
            }
        }
        
        /// <summary>
        /// Method that will open a report criteria screen that corresponds to the current grid row
        /// </summary>
        private void dgDynamicReportCategory_DoubleClick(object sender, EventArgs e)
        {

            // Get the datagridview from the sender
            DataGridView dgTableClicked = (DataGridView)sender;
            // Y is -1 when no row is current; btnSelect_Click also arrives here, with a null
            // EventArgs.
            if (dgTableClicked.CurrentCellAddress.Y < 0)
                return;

            // The ID is read now, while the row still exists, so the deferred call below needs
            // nothing from the grid.
            string report_id = dgTableClicked.Rows[dgTableClicked.CurrentCellAddress.Y].Cells[1].Value.ToString(); //the 2nd column contains the Id
            // Opened once the grid's double-click is over: the launcher replaces this form, and
            // Mono's grid goes on using itself after its DoubleClick handlers return.
            BeginInvoke((MethodInvoker)delegate { InvokeReportSelectionCriteriaScreen(report_id); });
          
        }


        /// <summary>
        /// Sets up the Column Paramaters (sets up the column headers and width parameters for the DataGridView)
        /// </summary>
        /// <param name="MyColumns">DataGridViewTextBoxColumn</param>
        private void SetupColumnParameters(ref DataGridViewTextBoxColumn[] MyColumns, string ReportTitle)
        {
            // Only two headers and property names are defined below, so a longer array is reported
            // and left unfilled.
            if (MyColumns.Length > 2)
            {
                MessageBox.Show("More columns (" + MyColumns.Length + ") were passed to SetupColumnParameters than were expected", "ScreeningForm.cs");
                return;
            }

            string[] headerText = { ReportTitle, "Report ID" };
            string[] dataPropertyName = { "Report_Title", "ReportID" };
            int[] width = { 478, 0, 0 };
            for (int i = 0; i < MyColumns.Length; i++)
            {
                MyColumns[i] = new DataGridViewTextBoxColumn();
                MyColumns[i].ReadOnly = true;
                MyColumns[i].HeaderText = headerText[i];
                MyColumns[i].DisplayIndex = i;
                MyColumns[i].DataPropertyName = dataPropertyName[i];
                // Math.Max stops a width from falling below the column's MinimumWidth. The hidden
                // ID column asks for 0 and gets MinimumWidth, which defaults to 5.
                MyColumns[i].Width = Math.Max(width[i], MyColumns[i].MinimumWidth);
                // This applies only when the category caption used as the first header ends in
                // "Date".
                if (headerText[i].EndsWith("Date"))
                    MyColumns[i].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
            }
            // The column is hidden but still bound, so Cells[1] carries the ID that every handler
            // reads.
            MyColumns[1].Visible = false;   // We do not want ReportID to be visable
        }// [Function] SetupColumnParameters


        /// <summary>
        /// When a tab has changed, select the first row in the selected grid
        /// </summary>
        private void SelectFirstRowOnCurrentGrid()
        {
            // Uses the same naming rule as SetupUI to find the selected tab's grid.
            Control[] selectedGrid = tabControlReportList.SelectedTab.Controls.Find("DataGridView_" + tabControlReportList.SelectedTab.Text, true);
            if (selectedGrid.Length > 0)
            {
                DataGridView dgSelectedGrid = (DataGridView)selectedGrid[0];
                if (dgSelectedGrid.Rows.Count > 0)
                {
                    // Setting CurrentCell moves the selection to the top row, column 0.
                    dgSelectedGrid.CurrentCell = dgSelectedGrid.Rows[0].Cells[0];
                    // Called directly so the description updates even when that cell was already
                    // current and no change event fires.
                    dgDynamicReportCategory_CurrentCellChanged(dgSelectedGrid, new EventArgs());
                }
            }
        }


        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // Only the designer container is disposed here; the dynamically added grids and tab
            // pages are child controls of the form.
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }               
            }
            base.Dispose(disposing);
        }

        
        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            btnSelect = new System.Windows.Forms.Button();
            pnlMainReportButtons = new System.Windows.Forms.Panel();
            btnCopyUDR = new System.Windows.Forms.Button();
            btnDeleteUDR = new System.Windows.Forms.Button();
            btnNewUDR = new System.Windows.Forms.Button();
            tabControlReportList = new System.Windows.Forms.TabControl();
            splitContainer1 = new System.Windows.Forms.SplitContainer();
            label1 = new System.Windows.Forms.Label();
            txtReportDescription = new System.Windows.Forms.TextBox();
            MainPanel.SuspendLayout();
            pnlMainReportButtons.SuspendLayout();
            splitContainer1.Panel1.SuspendLayout();
            splitContainer1.Panel2.SuspendLayout();
            splitContainer1.SuspendLayout();
            SuspendLayout();
            // 
            // MainPanel
            // 
            MainPanel.Controls.Add(pnlMainReportButtons);
            MainPanel.Controls.Add(splitContainer1);
            MainPanel.Padding = new System.Windows.Forms.Padding(10);
            MainPanel.Size = new System.Drawing.Size(992, 366);
            // 
            // btnSelect
            // 
            btnSelect.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            btnSelect.Location = new System.Drawing.Point(897, 12);
            btnSelect.Name = "btnSelect";
            btnSelect.Size = new System.Drawing.Size(75, 23);
            btnSelect.TabIndex = 2;
            btnSelect.Text = "Select";
            btnSelect.Click += new System.EventHandler(btnSelect_Click);
            // 
            // pnlMainReportButtons
            // 
            pnlMainReportButtons.Controls.Add(btnCopyUDR);
            pnlMainReportButtons.Controls.Add(btnDeleteUDR);
            pnlMainReportButtons.Controls.Add(btnNewUDR);
            pnlMainReportButtons.Controls.Add(btnSelect);
            pnlMainReportButtons.Location = new System.Drawing.Point(7, 313);
            pnlMainReportButtons.Name = "pnlMainReportButtons";
            pnlMainReportButtons.Size = new System.Drawing.Size(980, 46);
            pnlMainReportButtons.TabIndex = 4;
            // 
            // btnCopyUDR
            // 
            btnCopyUDR.Location = new System.Drawing.Point(87, 12);
            btnCopyUDR.Name = "btnCopyUDR";
            btnCopyUDR.Size = new System.Drawing.Size(75, 23);
            btnCopyUDR.TabIndex = 6;
            btnCopyUDR.Text = "Copy";
            // 
            // btnDeleteUDR
            // 
            btnDeleteUDR.Location = new System.Drawing.Point(168, 12);
            btnDeleteUDR.Name = "btnDeleteUDR";
            btnDeleteUDR.Size = new System.Drawing.Size(75, 23);
            btnDeleteUDR.TabIndex = 5;
            btnDeleteUDR.Text = "Delete";
            btnDeleteUDR.Click += new System.EventHandler(btnDeleteUDR_Click);
            // 
            // btnNewUDR
            // 
            btnNewUDR.Location = new System.Drawing.Point(6, 12);
            btnNewUDR.Name = "btnNewUDR";
            btnNewUDR.Size = new System.Drawing.Size(75, 23);
            btnNewUDR.TabIndex = 3;
            btnNewUDR.Text = "New";
            btnNewUDR.Click += new System.EventHandler(btnNewUDR_click);
            // 
            // tabControlReportList
            // 
            tabControlReportList.Dock = System.Windows.Forms.DockStyle.Fill;
            tabControlReportList.Location = new System.Drawing.Point(0, 0);
            tabControlReportList.Name = "tabControlReportList";
            tabControlReportList.SelectedIndex = 0;
            tabControlReportList.Size = new System.Drawing.Size(490, 300);
            tabControlReportList.TabIndex = 5;
            tabControlReportList.KeyDown += new System.Windows.Forms.KeyEventHandler(tabControlReportList_KeyDown);
            // 
            // splitContainer1
            // 
            splitContainer1.Location = new System.Drawing.Point(7, 10);
            splitContainer1.Name = "splitContainer1";
            // 
            // splitContainer1.Panel1
            // 
            splitContainer1.Panel1.Controls.Add(tabControlReportList);
            // 
            // splitContainer1.Panel2
            // 
            splitContainer1.Panel2.Controls.Add(label1);
            splitContainer1.Panel2.Controls.Add(txtReportDescription);
            splitContainer1.Size = new System.Drawing.Size(980, 300);
            splitContainer1.SplitterDistance = 490;
            splitContainer1.TabIndex = 6;
            // 
            // label1
            // 
            label1.AutoSize = true;
            label1.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            label1.Location = new System.Drawing.Point(5, 4);
            label1.Name = "label1";
            label1.Size = new System.Drawing.Size(110, 14);
            label1.TabIndex = 1;
            label1.Text = "Report Description";
            // 
            // txtReportDescription
            // 
            txtReportDescription.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            txtReportDescription.Font = new System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            txtReportDescription.Location = new System.Drawing.Point(5, 23);
            txtReportDescription.Multiline = true;
            txtReportDescription.Name = "txtReportDescription";
            txtReportDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            txtReportDescription.Size = new System.Drawing.Size(478, 274);
            txtReportDescription.TabIndex = 0;
            txtReportDescription.KeyPress += new System.Windows.Forms.KeyPressEventHandler(txtReportDescription_KeyPress);
            // 
            // ReportList
            // 
            AcceptButton = btnSelect;
            AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            ClientSize = new System.Drawing.Size(1012, 376);
            Name = "ReportList";
            MainPanel.ResumeLayout(false);
            pnlMainReportButtons.ResumeLayout(false);
            splitContainer1.Panel1.ResumeLayout(false);
            splitContainer1.Panel2.ResumeLayout(false);
            splitContainer1.Panel2.PerformLayout();
            splitContainer1.ResumeLayout(false);
            ResumeLayout(false);
        }

        /// <summary>
        /// Select and the form's AcceptButton, Enter, both reuse the double-click path, so they get
        /// the same guards and deferred navigation.
        /// </summary>
        private void btnSelect_Click(object sender, EventArgs e)
        {
           
            Control[] selectedGrid = tabControlReportList.SelectedTab.Controls.Find("DataGridView_" + tabControlReportList.SelectedTab.Text,true);
            if (selectedGrid.Length > 0)
            {
                DataGridView dgSelectedGrid = (DataGridView)selectedGrid[0];
                dgDynamicReportCategory_DoubleClick(dgSelectedGrid, null);
            }
        }

        /// <summary>
        /// Used to invoke the screen to allow the user to select reporting options.  This method is used to eliminate duplicate code.
        /// </summary>
        /// <param name="reportid">Report ID</param>
        private void InvokeReportSelectionCriteriaScreen(string reportid)
        {
            // Matching is by exact string. For example, "7" opens the amplification screen and
            // "07" falls through to the GUID branch.
            switch (reportid)
            {
                case "1":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.InpScrnReport);
                    break;
                case "2":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.OutpScrnReport);
                    break;
                case "3":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.PhysicianReport);
                    break;
                case "4":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.HearingLossReport);
                    break;
                case "5":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.RiskIndicatorReport);
                    break;
                case "6":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.EarlyIntReport);
                    break;
                case "7":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.AmplificationReport);
                    break;
                case "8":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.NeedOutpReport);
                    break;
                case "9":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.NeedDxReport);
                    break;
                case "10":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.FlowChartReport);
                    break;
                case "11":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.ScreenerProfileReport);
                    break;
                case "12":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.MilestonesReport);
                    break;
                case "13":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.TechnologySummaryReport);
                    break;
                case "14":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.HospitalSummaryReport);
                    break;
                case "15":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.QuarterlyReport);
                    break;
                case "16":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.CDCReport);
                    break;
                case "17":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.DuplicateMedicalIdRpt);
                    break;
                case "18":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.ProbableDuplicateRpt);
                    break;
                case "19":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.CustomDuplicateRpt);
                    break;
                case "20":
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.LabTestingReport);
                    break;
                default:
                    try
                    {
                        // new Guid throws FormatException for strings such as "21", which ends in
                        // the message below instead of navigating.
                        Guid reportId = new Guid(reportid);      //eventually, the 2nd column needs to contain the Id. This is to handle that
                        ReportLauncherUserDefinedReportForm reportForm = new ReportLauncherUserDefinedReportForm(reportId);
                        // The launcher form is built here and handed to the navigator, unlike the
                        // fixed reports, which the navigator creates from an action.
                        MainForm.htNav.ChangeCurrentFormToForm(reportForm, Navigator.NavigationAction.UserDefinedReport);
                    }
                    catch (Exception exc)
                    {
                        MessageBox.Show("HI*TRACK was unable to load the selected report.\n\nError Details: " + exc.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    }
                    break;
            }
        }
        
        /// <summary>
        /// Method used to execute on cancel btn click
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            // The navigator is sent to the baby list action.
            MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.BabyList);
        }//[Method]btnCancel_Click

                
        /// <summary>
        /// Called when New btn is clicked
        /// </summary>
        private void btnNewUDR_click(object sender, EventArgs e)
        {   
            // No ID is passed, so the navigator opens the user defined report screen without an
            // existing definition.
            MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.UserDefinedReport);    
        }

        /// <summary>
        /// Called when the delete (UDR) is clicked 
        /// </summary>
        private void btnDeleteUDR_Click(object sender, EventArgs e)
        {           
            // Do a make sure that this is a UDR report
            if (tabControlReportList.SelectedTab.Text != "User Defined Reports")
                return;
            
            // Confirm from the user that the user wants to delete the currently select UDR
            if (!CommonUtilityMethods.GetConfirmationFromUser("Are you sure you want to permanently delete the selected User Defined Report definition?"))
            {
                return;
            }

            // Find currently selected grid
            try
            {
                // Looks up the grid by the same "DataGridView_" plus tab text rule.
                Control[] selectedGrid = tabControlReportList.SelectedTab.Controls.Find("DataGridView_" + tabControlReportList.SelectedTab.Text, true);
                if (selectedGrid.Length > 0)
                {
                    DataGridView dgSelectedGrid = (DataGridView)selectedGrid[0];
                    // The stored definition is deleted before the local row. If this throws, the
                    // row stays in the grid and the message below appears.
                    SettingsRetriver.DeleteSettings(new Guid(dgSelectedGrid.Rows[dgSelectedGrid.CurrentCellAddress.Y].Cells[1].Value.ToString()), MainForm.Session.DataConnection.ConnectString);
                    
                    // Update datasource
                    DataTable rptDataTable = (DataTable)dgSelectedGrid.DataSource;
                    // The bound table row is taken from the current grid row, so the grid's sort
                    // order does not matter. The table is not reloaded from the database here.
                    rptDataTable.Rows.Remove(((DataRowView)dgSelectedGrid.Rows[dgSelectedGrid.CurrentCellAddress.Y].DataBoundItem).Row); //removes the current row
                    // Re-runs the tab logic, which shows the empty-state text and hides Copy,
                    // Select and Delete once the last table has no rows.
                    tabControlReportList_SelectedIndexChanged(dgSelectedGrid, null); //refresh the screen
                }
            }
            catch (Exception exc)
            {
                MessageBox.Show("HI*TRACK was unable to delete the selected User Defined Report.\n\nError Details: " + exc.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        /// <summary>
        /// Called when a key is pressed on the dgReport
        /// Currently unused
        /// </summary>
        private void dgReportList_KeyPress(object sender, KeyPressEventArgs e)
        {
        }

        /// <summary>
        /// Called when the dgReport is clicked
        /// Currently unused
        /// </summary>
        private void dgReportList_Click(object sender, EventArgs e)
        {
        }

        private void txtReportDescription_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Typed characters are discarded, so the description box can be read and scrolled but
            // not edited by typing.
            e.Handled = true;
        }

        private void tabControlReportList_KeyDown(object sender, KeyEventArgs e)
        {
            // PerformClick does nothing on a hidden button, so Return has no effect while Select
            // is hidden. Delete is forwarded only when the Delete button is shown on the user
            // defined tab.
            if (e.KeyCode == System.Windows.Forms.Keys.Return)
                btnSelect.PerformClick();
            else if (e.KeyCode == System.Windows.Forms.Keys.Delete)
                if (btnDeleteUDR.Visible)
                    btnDeleteUDR.PerformClick();
        }

    }
}

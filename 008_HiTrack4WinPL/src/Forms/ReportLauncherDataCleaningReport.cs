/*
 * Collects filter criteria and runs one of three duplicate-record reports: duplicate medical id,
 * probable duplicates, or a custom duplicate search on fields the user picks. The constructor
 * builds the controls, creates one report object per kind and wires the settings manager;
 * SetViewMode then fixes the list index, and that index picks the branch in btnGenerate_Click. The
 * first two reports go to a Crystal Reports viewer or to an exported file, while the custom report
 * fills an in-form grid through CDupGridBindingSource. That binding source is the state shared by
 * printing, CSV and XML export, session baby selection and GetAllBabyIDsFromCustomDups. The SQL
 * filter and the criteria description are rebuilt from the general and extra condition controls on
 * each Generate.
 */
#region Using directives

using System;
using System.Collections;
using System.Data;
using System.Drawing;

using System.Windows.Forms;

using HiTrack_4;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;

using HiTrack_4_Reports;
using HiTrack_4_Reports.Exceptions;
using HiTrack_4_Reports.Reports;

using CrystalDecisions.CrystalReports.Engine;


#endregion

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Summary description for ReportLauncherDataCleaningReport.
    /// </summary>
    public class ReportLauncherDataCleaningReport : HiTrack_4_Win_PL.Forms.ReportLaucherBaseForm
    {
        /// <summary>
        /// Supplies the general SQL filter and the criteria rows; it is hidden while the advanced
        /// criteria panel is shown.
        /// </summary>
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition reportGeneralCondition;
        private Button btnGenerate;
        private Button btnCancel;
        /// <summary>
        /// Its selected index (0, 1 or 2) decides which report btnGenerate_Click runs, in the same
        /// order as the DATACLEANING_TYPE values.
        /// </summary>
        private ListBox lstBxReports;
        private Label label1;
        /// <summary>
        /// Each report object is built once in Initialize with the session connection string and
        /// reused on every Generate.
        /// </summary>
        private DuplicateMedicalIdReport duplicateMedIdRpt;
        private ProbableDuplicatesReport probableDup;
        /// <summary>
        /// Also passed, as an IReport, to reportExtraCondition1 so the advanced criteria editor
        /// works against the custom duplicates report.
        /// </summary>
        private CustomDuplicatesReport customDup;
        private Panel pnlUserSpecified;
        /// <summary>
        /// Wraps the table returned by customDup.MatchFields(); Tables[0] is bound to the checked
        /// list and later searched by id to turn checked values into field names.
        /// </summary>
        private DataSet match_fields;
        private Label label2;

        #region Designer Stuff

        private System.ComponentModel.IContainer components = null;
        private Label label3;
        private HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox chkListFieldsToMatchOn;
        private Panel pnlDataGrid; 
        private DataGridView dgdResult;
        private Panel pnlResultSave;
        private Button btnSaveCSV;
        private Button btnSaveToXML;
        private Button btnPrint;
        private Button btnSwitch;
        private Panel panel1;
        private Label lblMatchedResultsHeader;
        /// <summary>
        /// Holds the custom duplicate result table; print, CSV and XML export, session baby sync
        /// and GetAllBabyIDsFromCustomDups all read from it, so it is empty until a custom report
        /// has run.
        /// </summary>
        private System.Windows.Forms.BindingSource CDupGridBindingSource = new System.Windows.Forms.BindingSource();
        private System.Windows.Forms.SaveFileDialog saveFileDialog1;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid reportExtraConditionGrid1;
        private Panel panelAdvCriteria;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition reportExtraCondition1;
        /// <summary>
        /// Set after the first showPanelAdvCriteria call so initializeVariables runs only once from
        /// that path.
        /// </summary>
        private bool isAdvCriteriaSetUp = false;
        private HiTrack_4_Win_PL.Controls.PulsingButtonCtl btnBabyBasket;

        /// <summary>
        /// Disposes the designer component container when disposing is true, then defers to the
        /// base form.
        /// </summary>
        protected override void Dispose( bool disposing )
        {
            if ( disposing )
            {
                if(components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose( disposing );
        }

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ReportLauncherDataCleaningReport));
            this.reportGeneralCondition = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition();
            this.btnGenerate = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.lstBxReports = new System.Windows.Forms.ListBox();
            this.label1 = new System.Windows.Forms.Label();
            this.pnlUserSpecified = new System.Windows.Forms.Panel();
            this.label2 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.chkListFieldsToMatchOn = new HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox();
            this.pnlDataGrid = new System.Windows.Forms.Panel();
            this.dgdResult = new System.Windows.Forms.DataGridView();
            this.pnlResultSave = new System.Windows.Forms.Panel();
            this.btnBabyBasket = new HiTrack_4_Win_PL.Controls.PulsingButtonCtl();
            this.btnSaveCSV = new System.Windows.Forms.Button();
            this.btnSaveToXML = new System.Windows.Forms.Button();
            this.btnPrint = new System.Windows.Forms.Button();
            this.btnSwitch = new System.Windows.Forms.Button();
            this.panel1 = new System.Windows.Forms.Panel();
            this.lblMatchedResultsHeader = new System.Windows.Forms.Label();
            this.saveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
            this.reportExtraConditionGrid1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid();
            this.panelAdvCriteria = new System.Windows.Forms.Panel();
            this.reportExtraCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition();
            this.MainPanel.SuspendLayout();
            this.pnlUserSpecified.SuspendLayout();
            this.pnlDataGrid.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dgdResult)).BeginInit();
            this.pnlResultSave.SuspendLayout();
            this.panel1.SuspendLayout();
            this.panelAdvCriteria.SuspendLayout();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.pnlDataGrid);
            this.MainPanel.Controls.Add(this.panelAdvCriteria);
            this.MainPanel.Controls.Add(this.reportExtraConditionGrid1);
            this.MainPanel.Controls.Add(this.pnlUserSpecified);
            this.MainPanel.Controls.Add(this.label1);
            this.MainPanel.Controls.Add(this.lstBxReports);
            this.MainPanel.Controls.Add(this.btnCancel);
            this.MainPanel.Controls.Add(this.btnGenerate);
            this.MainPanel.Controls.Add(this.reportGeneralCondition);
            // 
            // reportGeneralCondition
            // 
            this.reportGeneralCondition.BirthFacility = new System.Guid("00000000-0000-0000-0000-000000000000");
            this.reportGeneralCondition.DateFilterOption = "birth_datetime";
            this.reportGeneralCondition.EndDateForProcessing = new System.DateTime(2004, 11, 4, 15, 21, 44, 750);
            this.reportGeneralCondition.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.reportGeneralCondition.IncludeGroupBy = true;
            this.reportGeneralCondition.IPScreeningSite = new System.Guid("00000000-0000-0000-0000-000000000000");
            this.reportGeneralCondition.Location = new System.Drawing.Point(16, 16);
            this.reportGeneralCondition.Name = "reportGeneralCondition";
            this.reportGeneralCondition.Nursery = new System.Guid("00000000-0000-0000-0000-000000000000");
            this.reportGeneralCondition.Size = new System.Drawing.Size(568, 461);
            this.reportGeneralCondition.StartDateForProcessing = new System.DateTime(2004, 8, 6, 0, 0, 0, 0);
            this.reportGeneralCondition.TabIndex = 0;
            this.reportGeneralCondition.TestTypeFilterOption = "all";
            // 
            // btnGenerate
            // 
            this.btnGenerate.Location = new System.Drawing.Point(16, 428);
            this.btnGenerate.Name = "btnGenerate";
            this.btnGenerate.Size = new System.Drawing.Size(75, 23);
            this.btnGenerate.TabIndex = 1;
            this.btnGenerate.Text = "Generate";
            this.btnGenerate.Click += new System.EventHandler(this.btnGenerate_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.btnCancel.Location = new System.Drawing.Point(309, 428);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 23);
            this.btnCancel.TabIndex = 2;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // lstBxReports
            // 
            this.lstBxReports.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lstBxReports.ItemHeight = 16;
            this.lstBxReports.Items.AddRange(new object[] {
            "Duplicate Medical Id",
            "Probable Duplicates",
            "User Specified Duplicates"});
            this.lstBxReports.Location = new System.Drawing.Point(392, 40);
            this.lstBxReports.Name = "lstBxReports";
            this.lstBxReports.Size = new System.Drawing.Size(170, 68);
            this.lstBxReports.TabIndex = 3;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new System.Drawing.Point(392, 20);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(110, 16);
            this.label1.TabIndex = 4;
            this.label1.Text = "Select a Report:";
            // 
            // pnlUserSpecified
            // 
            this.pnlUserSpecified.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.pnlUserSpecified.Controls.Add(this.label2);
            this.pnlUserSpecified.Controls.Add(this.label3);
            this.pnlUserSpecified.Controls.Add(this.chkListFieldsToMatchOn);
            this.pnlUserSpecified.Location = new System.Drawing.Point(391, 16);
            this.pnlUserSpecified.Name = "pnlUserSpecified";
            this.pnlUserSpecified.Size = new System.Drawing.Size(408, 378);
            this.pnlUserSpecified.TabIndex = 8;
            // 
            // label2
            // 
            this.label2.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(12, 10);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(364, 32);
            this.label2.TabIndex = 5;
            this.label2.Text = "Use the list below to indicate which fields will be used to find duplicates.";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label3.Location = new System.Drawing.Point(12, 66);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(167, 16);
            this.label3.TabIndex = 6;
            this.label3.Text = "Report babies that share:";
            // 
            // chkListFieldsToMatchOn
            // 
            this.chkListFieldsToMatchOn.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
            this.chkListFieldsToMatchOn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.chkListFieldsToMatchOn.CheckOnClick = true;
            this.chkListFieldsToMatchOn.DataSource = null;
            this.chkListFieldsToMatchOn.Font = new System.Drawing.Font("Arial", 10.0F, System.Drawing.FontStyle.Bold);
            this.chkListFieldsToMatchOn.Location = new System.Drawing.Point(15, 89);
            this.chkListFieldsToMatchOn.Name = "chkListFieldsToMatchOn";
            this.chkListFieldsToMatchOn.Size = new System.Drawing.Size(372, 272);
            this.chkListFieldsToMatchOn.TabIndex = 3;
            // 
            // pnlDataGrid
            // 
            this.pnlDataGrid.Controls.Add(this.dgdResult);
            this.pnlDataGrid.Controls.Add(this.pnlResultSave);
            this.pnlDataGrid.Controls.Add(this.panel1);
            this.pnlDataGrid.Location = new System.Drawing.Point(360, 475);
            this.pnlDataGrid.Margin = new System.Windows.Forms.Padding(8);
            this.pnlDataGrid.Name = "pnlDataGrid";
            this.pnlDataGrid.Padding = new System.Windows.Forms.Padding(5);
            this.pnlDataGrid.Size = new System.Drawing.Size(533, 267);
            this.pnlDataGrid.TabIndex = 9;
            this.pnlDataGrid.Visible = false;
            // 
            // dgdResult
            // 
            this.dgdResult.AllowUserToAddRows = false;
            this.dgdResult.AllowUserToDeleteRows = false;
            this.dgdResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dgdResult.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dgdResult.Location = new System.Drawing.Point(5, 35);
            this.dgdResult.Name = "dgdResult";
            this.dgdResult.ReadOnly = true;
            this.dgdResult.Size = new System.Drawing.Size(523, 195);
            this.dgdResult.TabIndex = 0;
            // 
            // pnlResultSave
            // 
            this.pnlResultSave.Controls.Add(this.btnBabyBasket);
            this.pnlResultSave.Controls.Add(this.btnSaveCSV);
            this.pnlResultSave.Controls.Add(this.btnSaveToXML);
            this.pnlResultSave.Controls.Add(this.btnPrint);
            this.pnlResultSave.Controls.Add(this.btnSwitch);
            this.pnlResultSave.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlResultSave.Location = new System.Drawing.Point(5, 230);
            this.pnlResultSave.Name = "pnlResultSave";
            this.pnlResultSave.Padding = new System.Windows.Forms.Padding(8, 0, 8, 8);
            this.pnlResultSave.Size = new System.Drawing.Size(523, 32);
            this.pnlResultSave.TabIndex = 4;
            // 
            // btnBabyBasket
            // 
            this.btnBabyBasket.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(242)))), ((int)(((byte)(230)))), ((int)(((byte)(211)))));
            this.btnBabyBasket.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel);
            this.btnBabyBasket.Location = new System.Drawing.Point(6, 5);
            this.btnBabyBasket.Name = "btnBabyBasket";
            this.btnBabyBasket.PulseEnabled = false;
            this.btnBabyBasket.PulseRate = 2;
            this.btnBabyBasket.Size = new System.Drawing.Size(83, 20);
            this.btnBabyBasket.TabIndex = 3;
            this.btnBabyBasket.Text = "Baby Basket";
            this.btnBabyBasket.UseVisualStyleBackColor = false;
            // 
            // btnSaveCSV
            // 
            this.btnSaveCSV.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.btnSaveCSV.Location = new System.Drawing.Point(65, 4);
            this.btnSaveCSV.Name = "btnSaveCSV";
            this.btnSaveCSV.Size = new System.Drawing.Size(85, 23);
            this.btnSaveCSV.TabIndex = 2;
            this.btnSaveCSV.Text = "Save As CSV";
            // 
            // btnSaveToXML
            // 
            this.btnSaveToXML.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.btnSaveToXML.Location = new System.Drawing.Point(171, 4);
            this.btnSaveToXML.Name = "btnSaveToXML";
            this.btnSaveToXML.Size = new System.Drawing.Size(85, 23);
            this.btnSaveToXML.TabIndex = 1;
            this.btnSaveToXML.Text = "Save As XML";
            // 
            // btnPrint
            // 
            this.btnPrint.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.btnPrint.Location = new System.Drawing.Point(299, 4);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(85, 23);
            this.btnPrint.TabIndex = 0;
            this.btnPrint.Text = "Print";
            // 
            // btnSwitch
            // 
            this.btnSwitch.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.btnSwitch.Location = new System.Drawing.Point(427, 4);
            this.btnSwitch.Name = "btnSwitch";
            this.btnSwitch.Size = new System.Drawing.Size(85, 23);
            this.btnSwitch.TabIndex = 0;
            this.btnSwitch.Text = "Cancel";
            this.btnSwitch.Click += new System.EventHandler(this.btnSwitch_Click);
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.lblMatchedResultsHeader);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel1.Location = new System.Drawing.Point(5, 5);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(523, 30);
            this.panel1.TabIndex = 5;
            // 
            // lblMatchedResultsHeader
            // 
            this.lblMatchedResultsHeader.AutoSize = true;
            this.lblMatchedResultsHeader.Font = new System.Drawing.Font("Arial", 8.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblMatchedResultsHeader.Location = new System.Drawing.Point(3, 6);
            this.lblMatchedResultsHeader.Name = "lblMatchedResultsHeader";
            this.lblMatchedResultsHeader.Size = new System.Drawing.Size(173, 15);
            this.lblMatchedResultsHeader.TabIndex = 6;
            this.lblMatchedResultsHeader.Text = "Records found with matching";
            // 
            // saveFileDialog1
            // 
            this.saveFileDialog1.DefaultExt = "xml";
            this.saveFileDialog1.Filter = "XML files|*.xml|All files|*.*";
            this.saveFileDialog1.Title = "Save Results to XML File";
            // 
            // reportExtraConditionGrid1
            // 
            this.reportExtraConditionGrid1.Location = new System.Drawing.Point(16, 475);
            this.reportExtraConditionGrid1.Name = "reportExtraConditionGrid1";
            this.reportExtraConditionGrid1.Size = new System.Drawing.Size(788, 188);
            this.reportExtraConditionGrid1.TabIndex = 11;
            // 
            // panelAdvCriteria
            // 
            this.panelAdvCriteria.Controls.Add(this.reportExtraCondition1);
            this.panelAdvCriteria.Location = new System.Drawing.Point(909, 16);
            this.panelAdvCriteria.Name = "panelAdvCriteria";
            this.panelAdvCriteria.Size = new System.Drawing.Size(672, 576);
            this.panelAdvCriteria.TabIndex = 12;
            this.panelAdvCriteria.Visible = false;
            // 
            // reportExtraCondition1
            // 
            this.reportExtraCondition1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.reportExtraCondition1.Location = new System.Drawing.Point(0, 0);
            this.reportExtraCondition1.Name = "reportExtraCondition1";
            this.reportExtraCondition1.Size = new System.Drawing.Size(672, 576);
            this.reportExtraCondition1.TabIndex = 0;
            // 
            // ReportLauncherDataCleaningReport
            // 
            this.AcceptButton = this.btnGenerate;
            this.CancelButton = this.btnCancel;
            this.ClientSize = new System.Drawing.Size(1024, 768);
            this.Name = "ReportLauncherDataCleaningReport";
            this.MainPanel.ResumeLayout(false);
            this.MainPanel.PerformLayout();
            this.pnlUserSpecified.ResumeLayout(false);
            this.pnlUserSpecified.PerformLayout();
            this.pnlDataGrid.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.dgdResult)).EndInit();
            this.pnlResultSave.ResumeLayout(false);
            this.panel1.ResumeLayout(false);
            this.panel1.PerformLayout();
            this.panelAdvCriteria.ResumeLayout(false);
            this.ResumeLayout(false);

        }
		#endregion

        #endregion

        #region Constructor / Initialize

        public ReportLauncherDataCleaningReport()
        {
			// InitializeComponent must run first: Initialize and the settings manager use controls
			// it creates, and panelAdvCriteria.Parent is only set once the designer code has added
			// it to MainPanel.
			InitializeComponent();
            Initialize();
            // The manager is created after Initialize so the settings it loads land on controls
            // that already have their data sources and list items.
            manager = HiTrack_4_Win_PL.Common.SettingsManagerFactory.CreateSettingsManager(29, this);
            // The advanced criteria panel is left out when settings are stored; it is located by
            // its own name and its parent's name.
            manager.ExcludeControlWhileStoring(panelAdvCriteria.Name, panelAdvCriteria.Parent.Name);
            // The extra condition grid is stored as one whole control rather than child by child.
            manager.StoreControlAsComplete(this.reportExtraConditionGrid1);
            // Loading comes last so saved values overwrite the defaults set by the designer code
            // and by Initialize.
            manager.LoadSettings();
        }

        /// <summary>
        /// Builds the report objects, fills the condition controls, binds the match field list and
        /// hooks the result panel handlers; SetStyle also selects list index 0, so the duplicate
        /// medical id report is the default.
        /// </summary>
        private void Initialize()
        {
            this.SetStyle();
            this.SetTitle();

            // All three report objects share the current session's connection string.
            this.duplicateMedIdRpt = new DuplicateMedicalIdReport(MainForm.Session.DataConnection.ConnectString);
            this.probableDup = new ProbableDuplicatesReport(MainForm.Session.DataConnection.ConnectString);
            this.customDup = new CustomDuplicatesReport(MainForm.Session.DataConnection.ConnectString);


            // One call fetches the lookup data that loadDDLData then binds into the general
            // condition control.
            DataSet ddldata = ReportCommon.getReportDDL(MainForm.Session.DataConnection.ConnectString);

            // Set up criteria that might be need for eligibility checking / formatting
            this.customDup.SetUpCriteria(MainForm.Session.Facility.Id, MainForm.Session.User.Id, MainForm.Session.Facility.FacilityDoctors);

            // set up general condition
            this.reportGeneralCondition.loadDDLData(ref ddldata);

            //set up extra condition
            HiTrack_4_Reports.IReport iReport = customDup;
            // The custom duplicates report, seen as IReport, gives the extra condition editor its
            // context.
            this.reportExtraCondition1.initializeVariables(ref iReport);

            // Get match field info (from metadata) but *DO NOT* use IReport
            DataTable match_fields_data = this.customDup.MatchFields();
            // The match field table is put into a DataSet named "CRF" because SetupCheckedListBox
            // takes a DataSet reference.
            this.match_fields = new DataSet("CRF");
            this.match_fields.Tables.Add(match_fields_data);

            // Gives the grid a reference to this form, which exposes refreshAdvCriteria,
            // showPanelAdvCriteria and showPanelCriteria overrides for such callers.
            this.reportExtraConditionGrid1.SetParentForm(this);

            // Moves the panel from its designer position at the far right to the top left, so when
            // shown it covers the area of the general condition control.
            this.panelAdvCriteria.Location = new Point(10, 10);

            // Binds the checked list to the match fields, showing display_name and using id as
            // each item's value; SelectedMatchFieldsCSV relies on those ids.
            CommonFunctions.SetupCheckedListBox(ref this.chkListFieldsToMatchOn, ref this.match_fields, "CustomMatchFields", "display_name", "id");

            // Add event handler to print data from the results
            this.btnPrint.Click += new EventHandler(this.btnPrint_Click);

            // Add event handler to save data as CSV file
            this.btnSaveCSV.Click += new EventHandler(this.btnSaveCSV_Click);

            // Add event handler to save data as XML file
            this.btnSaveToXML.Click += new EventHandler(this.btnSaveToXML_Click);

            // Add event handler to move datagrid babies to baby basket
            this.btnBabyBasket.Click += new EventHandler(this.btnBabyBasket_Click);

            // Add event handler so double-click Baby Basket is synced
            this.dgdResult.Click += new EventHandler(this.dgdResult_Click);

            // Starts the extra condition grid in "new" mode with a fresh FilterCondition.
            this.reportExtraConditionGrid1.refreshGrid("new", new FilterCondition());
        }

        // Sync the session baby with the selected grid row
        private void dgdResult_Click(object sender, EventArgs e)
        {
            // Clicking a result row makes it the session's current baby.
            SetSessionBabyFromGrid();
        }

        // Show the baby basket in the right docked form
        private void btnBabyBasket_Click(object sender, EventArgs e)
        {
            // Opens the right docked form and stops the button's pulse.
            MainForm.htNav.MainForm.RightDockedFormVisible = true;
            btnBabyBasket.PulseEnabled = false;
        }
        #endregion

        #region Public Method

        /// <summary>
        /// Refreshes the extra condition grid with the given mode and condition.
        /// </summary>
        public override void refreshAdvCriteria(string mode, FilterCondition condition)
        {
            this.reportExtraConditionGrid1.refreshGrid(mode, condition);
        }

        /// <summary>
        /// Swaps the general condition control for the advanced criteria editor and loads the given
        /// mode and condition into it.
        /// </summary>
        public override void showPanelAdvCriteria(string mode, FilterCondition condition)
        {
            reportGeneralCondition.Visible = false;
            panelAdvCriteria.Visible = true;
            // This is to change the width so that the extra condition grid is shown.
            panelAdvCriteria.Width = 1000;
            // Only the first call initializes the editor variables; later calls go straight to
            // setup.
            if (!isAdvCriteriaSetUp)
            {
                HiTrack_4_Reports.IReport iReport = customDup;
                this.reportExtraCondition1.initializeVariables(ref iReport);
                isAdvCriteriaSetUp = true;
            }
            this.reportExtraCondition1.setup(mode, condition);
        }

        /// <summary>
        /// Reverses showPanelAdvCriteria by hiding the editor and showing the general condition
        /// control again.
        /// </summary>
        public override void showPanelCriteria()
        {
            panelAdvCriteria.Visible = false;
            reportGeneralCondition.Visible = true;
        }

        /// <summary>
        /// Exports the rows the grid currently shows, taken from the binding source's view; an
        /// empty DataSet is passed as criteria, so only the result table is written.
        /// </summary>
        private void btnSaveToXML_Click(object sender, EventArgs e)
        {
            DataView dv = (DataView)this.CDupGridBindingSource.List;
            DataTable dt = dv.ToTable();
            DataSet ds = new DataSet();
            SaveResultsToXml(dt, ds);
        }

        /// <summary>
        /// Prompts for a file and writes the results with their schema; the dialog properties are
        /// reset each time because the CSV export reuses the same dialog.
        /// </summary>
        private void SaveResultsToXml(DataTable results, DataSet selected_criteria)
        {

            saveFileDialog1.FileName = "";
            saveFileDialog1.DefaultExt = "xml";
            saveFileDialog1.Filter = "XML files|*.xml|All files|*.*";
            saveFileDialog1.Title = "Save As XML File";

            if (saveFileDialog1.ShowDialog() == DialogResult.OK)
            {
                DataSet ds;
                // A table that already belongs to a DataSet cannot be added to another, so its own
                // DataSet is reused; only a detached table gets a new "UDR_Dataset".
                if (results.DataSet == null)
                {
                    ds = new DataSet("UDR_Dataset");
                    ds.Tables.Add(results);
                }
                else
                    ds = results.DataSet;

                // Adds any tables or columns from the criteria set that the target lacks;
                // preserveChanges is false.
                ds.Merge(selected_criteria, false, MissingSchemaAction.Add);
                ds.WriteXml(saveFileDialog1.FileName, XmlWriteMode.WriteSchema);
                CommonUtilityMethods.DisplayMessage("Report exported as: " + saveFileDialog1.FileName);
            }

        }

        /// <summary>
        /// Asks about headers first, then copies the grid's current view into a DataSet named
        /// "HTdata" for the CSV writer.
        /// </summary>
        private void btnSaveCSV_Click(object sender, EventArgs e)
        {
            bool includecolumnheader = false;
            if (MessageBox.Show("Include Column Headers in File?", "CSV Format", MessageBoxButtons.YesNo) == DialogResult.Yes)
                includecolumnheader = true;

            DataView dv = (DataView)this.CDupGridBindingSource.List;
            DataTable dt = dv.ToTable();
            DataSet ds = new DataSet("HTdata");
            // A copy is added so the table from ToTable stays detached from this DataSet.
            ds.Tables.Add(dt.Copy());

            saveFileDialog1.FileName = "";
            saveFileDialog1.DefaultExt = "csv";
            saveFileDialog1.Filter = "CSV files|*.csv|All files|*.*";
            saveFileDialog1.Title = "Save As Comma Seperated Values";

            if (saveFileDialog1.ShowDialog() == DialogResult.OK)
            {
                // The empty string argument is passed to the CSV writer as given; the header flag
                // comes from the Yes/No prompt.
                HiTrack_4.BusinessLayer.Common.WriteDataSetToCSV(ref ds, saveFileDialog1.FileName, "", includecolumnheader);
                CommonUtilityMethods.DisplayMessage("Report exported as: " + saveFileDialog1.FileName);
            }
        }

        /// <summary>
        /// Builds the printed criteria list: first the matched-on fields prefixed with "Records ",
        /// then each general and extra criterion row as a string with its commas removed.
        /// </summary>
        private void btnPrint_Click(object sender, EventArgs e)
        {
            DataTable resultData = (DataTable)CDupGridBindingSource.DataSource;


            ArrayList selected_criteria = new ArrayList();
            string matchfields = MatchedOnFieldDescription();
            selected_criteria.Add("Records " + matchfields);

            DataSet ds = this.criteria();
            foreach (DataRow dr in ds.Tables["criteria"].Rows)
                selected_criteria.Add(HiTrack_4.BusinessLayer.Common.WriteDataRowToString(dr, false).Replace(",", ""));

            // print the criteria
            this.PrintResults(selected_criteria);

        }

        /// <summary>
        /// Show the printable version of report data
        /// </summary>
        /// <param name="selected_criteria"></param>
        private void PrintResults(ArrayList selected_criteria)
        {

            // Prints a copy so the first column can be dropped without changing the on-screen
            // grid; column 0 is the hidden id column set up in FormatDataGridForDisplay.
            DataGridView orgDGV = this.dgdResult;
            DataGridView cp_dgv = this.CopyDataGridView(orgDGV);
            cp_dgv.Columns.RemoveAt(0);

            DataGridPrinterForm gridPrint;
            // The print title is the current navigator title header followed by the row count, for
            // example "... (12)" for twelve rows.
            gridPrint = new DataGridPrinterForm(ref cp_dgv, MainForm.htNav.TitleHeader + " (" + cp_dgv.Rows.Count + ")", selected_criteria);

            // The check below is to make sure the page properties have been set
            // also, if form initialization fails. This happens, for example, when user tries to print
            // before a previous print started
            if (gridPrint.IsReady)
            {
                // The preview is shown at 800 by 600 and modally, so the user returns here after
                // closing it.
                gridPrint.Size = new Size(800, 600);
                gridPrint.ShowDialog();
            }
        }
        #endregion

        #region Public Methods

        /// <summary>
        /// Set up the form based on whether to display all data-cleaning
        /// reports or present a single view of a specific data-cleaning report
        /// </summary>
        /// <param name="ViewMode"> Either DUP_MEDID, PROBABLE_DUP or CUSTOM_DUP</param>
        public void SetViewMode(DATACLEANING_TYPE ViewMode)
        {
            // The titles array, list items and enum share one order, so the enum value serves as
            // the index; PROBABLE_DUP (1) gives "Probable Duplicate Report Selection Criteria" and
            // selects list item 1, which runs the probable duplicates branch.
            string[] titles = new string[] { "Duplicate Medical ID", "Probable Duplicate", "Customizable Duplicate" };
            MainForm.htNav.TitleHeader = titles[(int)ViewMode] + " Report Selection Criteria";
            MainForm.htNav.TitleHeaderCount = 0;
            this.lstBxReports.SelectedIndex = (int)ViewMode;
            // With the report fixed by the view mode, the chooser and its label are hidden.
            this.lstBxReports.Visible = false;
            this.label1.Visible = false;

            // Only the custom report shows the match field panel; its results go to the grid, so
            // the export format options and explanation panel are hidden.
            if (ViewMode == DATACLEANING_TYPE.CUSTOM_DUP)
            {
                this.pnlUserSpecified.Visible = true;
                this.reportGeneralCondition.HideExportFormatOptions();
                this.reportGeneralCondition.HideExplanationPanel();
            }
            else
            {
                this.pnlUserSpecified.Visible = false;
            }
        }

        #endregion

        #region Private Methods

        /// <summary>
        /// Apply control style
        /// </summary>
        private void SetStyle()
        {
            // The button template is applied to each button except the pulsing baby basket button.
            CommonFunctions.ApplyButtonTemplate(ref this.btnCancel);
            CommonFunctions.ApplyButtonTemplate(ref this.btnGenerate);
            CommonFunctions.ApplyButtonTemplate(ref this.btnPrint);
            CommonFunctions.ApplyButtonTemplate(ref this.btnSaveCSV);
            CommonFunctions.ApplyButtonTemplate(ref this.btnSaveToXML);
            CommonFunctions.ApplyButtonTemplate(ref this.btnSwitch);

            // Contact and test type filters are disabled and grouping options hidden in the
            // general condition control.
            this.reportGeneralCondition.setContactDisabled();
            this.reportGeneralCondition.setTestTypeDisabled();

            this.reportGeneralCondition.HideGroupingOptions();

            // Selects the first report so a Generate with no view mode set still has a valid
            // branch.
            this.lstBxReports.SelectedIndex = 0;
        }

        /// <summary>
        /// Set the title of the form
        /// </summary>
        private void SetTitle()
        {
            // Resets the shared navigator title and clears its count; SetViewMode and
            // FormatDataGridForDisplay overwrite these later.
            MainForm.htNav.TitleHeader = "Data Cleaning Report Selection Criteria";
            MainForm.htNav.TitleHeaderCount = 0;

        }

        #region where clause functions

        /// <summary>
        /// Generate the where clause for reports w/data-cleaning to fetch data with birth facility specification
        /// </summary>
        /// <returns></returns>
        private string WhereClause()
        {
            
            // get the general condition filter's where clause and get the and and append
            string where_clause = reportGeneralCondition.GeneralConditionWhereClause();

            // Joins the general and extra filters with " AND ", skipping whichever is empty; for
            // general "a = 1" and extra "b = 2" the result is "a = 1 AND b = 2".
            string extra_condition_where_clause = "";
            extra_condition_where_clause = reportExtraConditionGrid1.ExtraConditionWhereClause();

            if ( where_clause == string.Empty )
                where_clause = extra_condition_where_clause;
            else if (extra_condition_where_clause != "")
                where_clause = where_clause + " AND " + extra_condition_where_clause;

            // Restrict the results to the current facility
            if (where_clause != "")
               where_clause = where_clause + " AND ";

             // The facility restriction is always added, so the clause is never empty; with both
             // filters empty it is just the facility_id comparison against the session facility.
             where_clause = where_clause + "dbo.vwBabyFullForFacility.facility_id = '" + MainForm.Session.Facility.Id.ToString() + "'";


            // If the facility parameter Include_IP_Babies_in_Reports = N then get rid of the Babies that are in IP process
            bool IsInherited1 = false;
            // Reads the facility setting; IsInherited1 is filled by the call but not used here.
            string IncludeIPValue = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", MainForm.Session.Facility.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref IsInherited1);

            // Any value other than "Y", including an empty one, appends the exclusion text
            // returned by the helper directly, with no " AND " added here.
            if (IncludeIPValue != "Y") where_clause += HiTrack_4.BusinessLayer.Common.GenerateExcludeIPBabiesWhereClause("dbo.vwBabyFullForFacility", MainForm.Session.Facility.Id);

            return where_clause;
        }

        /// <summary>
        /// The criteria for reports w/o data-cleaning
        /// </summary>
        /// <returns></returns>
        private DataSet advCriteria()
        {
            // A one-column "advCriteria" table that the extra condition grid fills; criteria()
            // reads column 0 of each row as a description.
            DataSet ds = new DataSet();
            string tbl = "advCriteria";
            ds.Tables.Add(tbl);
            ds.Tables[tbl].Columns.Add("criteriaDesc", Type.GetType("System.String"));
            this.reportExtraConditionGrid1.ExtraConditionCriteria(ds);
            return ds;
        }

        #endregion 

        #region Data-Cleaning report specific

        /// <summary>
        /// Maps each checked id to its field_name by an exact id match in the match field table; an
        /// id matching zero or several rows is skipped. Two checked fields give, for example,
        /// "last_name,birth_date," with a trailing comma, and nothing checked gives an empty
        /// string.
        /// </summary>
        private string SelectedMatchFieldsCSV()
        {
            DataRow[] rows;

            string csv = "";

            Guid[] selected = this.chkListFieldsToMatchOn.CheckedValues;

            for (int i = 0; i < selected.Length; i++)
            {
                rows = this.match_fields.Tables[0].Select("id='" + selected[i].ToString() + "'");
                if (rows.Length == 1)
                {
                    csv = csv + (string)rows[0]["field_name"] + ",";
                }
            }

            return csv;
        }

        /// <summary>
        /// Returns the display text of the checked fields as the checked list builds it.
        /// </summary>
        private string SelectedMatchFieldNames()
        {
            return this.chkListFieldsToMatchOn.CheckedTextContentsCSV;
        }

        #endregion

        /// <summary>
        /// The criteria for data-cleaning reports
        /// </summary>
        /// <returns></returns>
        private DataSet criteria()
        {
            // get the criteria from the general condition filter, the format is fixed: name | value and has to be given in first order
            DataSet ds = new DataSet();
            // The table has name and value columns, and GeneralConditionCriteria fills it first,
            // so general criteria come before the optional note and the extra conditions.
            string tbl = "criteria";
            ds.Tables.Add(tbl);
            ds.Tables[tbl].Columns.Add("criteriaName", Type.GetType("System.String"));
            ds.Tables[tbl].Columns.Add("criteriaValue", Type.GetType("System.String"));

            reportGeneralCondition.GeneralConditionCriteria(ref ds);

            // If the facility parameter Include_IP_Babies_in_Reports = Y then note that Babies in IP process are included
            bool IsInherited = false;

            // Only an exact "Y" adds the inpatient note, which mirrors the exclusion rule in
            // WhereClause.
            if ( MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", MainForm.Session.Facility.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref IsInherited) == "Y" )
                ReportCommon.InsertIntoReportCriteria(ref ds, "", "Babies needing Inpatient screening are included.");

            DataSet extraConditionSelected = this.advCriteria();

            DataRow row;

            // Each extra condition becomes a row with an empty name and the description as value,
            // appended after the general criteria.
            foreach (DataRow dr in extraConditionSelected.Tables[0].Rows)
            {
                row = ds.Tables[0].NewRow();
                row[0] = "";
                row[1] = dr[0];
                ds.Tables[0].Rows.Add(row);
            }


            return ds;
        }

        #endregion

        #region Event Handler

        /// <summary>
        /// Leaves this form by navigating back to the reports screen.
        /// </summary>
        private void btnCancel_Click( object sender, EventArgs e )
        {
            MainForm.htNav.ChangeCurrentForm( Navigator.NavigationAction.Reports );
        }


        /// <summary>
        /// Saves the settings in memory, then runs the report chosen by the list index; every exit
        /// path turns the wait UI off, including both catch blocks.
        /// </summary>
        private void btnGenerate_Click( object sender, EventArgs e )
        {

            try
            {
                mode = SAVE_SETTINGS_MODE.SAVE;
                manager.StoreSettingsInMemory();

                // Index 0 is the duplicate medical id report: fetch data, stop on an empty result,
                // then either export to a file or show it in a viewer.
                if ( lstBxReports.SelectedIndex == 0 )
                {
                    // Duplicate Med Id Report
                    MainForm.ShowUserWaitUI(true);
                    // The filter, facility name, label "Medical Id" and criteria DataSet are all
                    // built fresh for this run.
                    DataSet ds = this.duplicateMedIdRpt.GenerateDataCleaningReport(this.WhereClause(), MainForm.Session.Facility.Name, "Medical Id", this.criteria());
                    // Emptiness is judged by the "DuplicateMedicalId" table of the returned
                    // DataSet.
                    if (ds.Tables["DuplicateMedicalId"].Rows.Count == 0)
                    {
                        MainForm.ShowUserWaitUI(false);
                        MessageBox.Show("No records found for the specified criteria!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                        return;
                    }


                    DuplicateMedicalId report = new DuplicateMedicalId();

                    // The explanation section is filled only when the general condition control
                    // asks for the method description.
                    if (this.reportGeneralCondition.getMethodDesc())
                    {
                        CrystalDecisions.CrystalReports.Engine.Section explanationSection1 = report.ExplanationSection;
                        this.duplicateMedIdRpt.SetExplanationText(ref explanationSection1);
                    }

                    // Sets the version text object in Section1 of the report.
                    TextObject HTVersion = (TextObject)report.Section1.ReportObjects["HTVersionInfo"];

                    HTVersion.Text = "HI*TRACK Version 4.6.4";

                    // Any mode other than PAPER writes a file and opens it instead of showing the
                    // viewer.
                    if (this.generate_mode != REPORT_GENERATE_MODE.PAPER)
                    {
                        // CSV mode passes true and every other non-paper mode passes false; the
                        // file is written under the Temp\DupMedID path in the application startup
                        // folder.
                        string savedFileName = ReportCommon.WriteReportToFile((this.generate_mode == REPORT_GENERATE_MODE.CSV ? true : false), ref ds, System.IO.Path.Combine(Application.StartupPath, "Temp", "DupMedID"), "");

                        CommonFunctions.OpenOnDesktop(savedFileName);
                        MainForm.ShowUserWaitUI(false);
                        return;
                    }

                    // Generate Data Cleaning duplicat Med Id report
                    report.SetDataSource(ds);
                    // The data source is set before the report goes into the viewer.
                    report.Refresh();

                    // Show the report in a standard window
                    ReportDisplayForm frm = new ReportDisplayForm();
                    frm.SetReportWindowTitle( "HI*TRACK 4.6.4 Duplicate Medical ID Report - Generated on " +
                        DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToShortTimeString() );
                    frm.crystalReportViewer1.ReportSource = report;
                    MainForm.ShowUserWaitUI(false);
                    frm.Show();
                }
                else if ( lstBxReports.SelectedIndex == 1 )
                {               
                    // Probable Duplicate Report
                    MainForm.ShowUserWaitUI(true);
                    // Same flow as index 0, labelled "Last Name" and run with the probable
                    // duplicates report.
                    DataSet ds = this.probableDup.GenerateDataCleaningReport( this.WhereClause(), MainForm.Session.Facility.Name, "Last Name", this.criteria() );
                    // Emptiness comes from the report object's ResultsPresentInReportData flag,
                    // not a table row count.
                    if (!probableDup.ResultsPresentInReportData)
                    {
                        MainForm.ShowUserWaitUI(false);
                        MessageBox.Show("No data retrieved with the current search criteria. Please try changing your criteria.\n\nThis report includes infants who share the same last name and date of birth.  Birth order is included to help you distinguish records for twins and multiple births.", "HI*TRACK");
                        return;
                    }
            
                    ProbableDuplicates report = new ProbableDuplicates();
        
                    if ( this.reportGeneralCondition.getMethodDesc() )
                    {
                        CrystalDecisions.CrystalReports.Engine.Section explanationSection1 = report.ExplanationSection;
                        this.probableDup.SetExplanationText(ref explanationSection1);
                    }
            
                    TextObject HTVersion = (TextObject)report.Section1.ReportObjects["HTVersionInfo"];

                    HTVersion.Text = "HI*TRACK Version 4.6.4";

                    if ( this.generate_mode != REPORT_GENERATE_MODE.PAPER )
                    {

                        // The export goes under the Temp\ProbableDup path, with the same CSV flag
                        // rule as the first branch.
                        string savedFileName = ReportCommon.WriteReportToFile((this.generate_mode == REPORT_GENERATE_MODE.CSV ? true : false), ref ds, System.IO.Path.Combine(Application.StartupPath, "Temp", "ProbableDup"), "");
                        CommonFunctions.OpenOnDesktop(savedFileName);
                        MainForm.ShowUserWaitUI(false);
                        return;
                    }

                    report.SetDataSource(ds);
                    report.Refresh();
            
                    // Show the report in a standard window
                    ReportDisplayForm frm = new ReportDisplayForm();
                    frm.SetReportWindowTitle( "HI*TRACK 4.6.4 Probable Duplicate Report - Generated on " +
                        DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToShortTimeString() );
                    frm.crystalReportViewer1.ReportSource = report;
                    MainForm.ShowUserWaitUI(false);
                    frm.Show();
        
                }
                else if ( lstBxReports.SelectedIndex == 2 )
                {
                    // Custom Duplicate Report

                    // Check to make sure at least one field has been selected
                    if ( this.chkListFieldsToMatchOn.CheckedValues.Length == 0 )
                    {
                        // Checked before the wait UI is shown, so returning here leaves nothing to
                        // switch off.
                        MessageBox.Show("Please select at least one field to match on.");
                        return;

                    }
                    MainForm.ShowUserWaitUI(true);
                    // Initialize Paarmeters
                    DataSet ds = this.customDup.GenerateDataCleaningReport( this.WhereClause(), this.SelectedMatchFieldsCSV(), MainForm.Session.Facility.Name, "Last Name", this.criteria() );

                    // Check the count of rows in the result table
                    if (ds.Tables[2].Rows.Count == 0)
                    {
                        MainForm.ShowUserWaitUI(false);
                        // Table 2 of the returned DataSet holds the matched rows; table 1 holds
                        // the criteria rows used in the grid header.
                        MessageBox.Show("No data retrieved with the current search criteria. Please try changing your criteria.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return;
                    }

                    // Show data grid
                    pnlDataGrid.Dock = DockStyle.Fill;
                    // The grid panel is docked to fill and shown over the criteria controls until
                    // btnSwitch hides it.
                    pnlDataGrid.Visible = true;


                    // Display results in table using our standard form
                    FormatDataGridForDisplay( ds.Tables[2], ds.Tables[1] );

                    // Up date baby basket options
                    MainForm.htNav.MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
                    // Grid results can be added to the baby basket one at a time or all at once.
                    MainForm.htNav.MainForm.frmRightDocked.BabyBasketAllowAddingAll = true;
                    MainForm.ShowUserWaitUI(false);

                }
            }
            catch (QueryTooComplex)
            {

                // QueryTooComplex is caught before the general handler, so it gets its own
                // message.
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("The criteria you have selected is too complex.\nPlease try simplifying your criteria.");

            }
            catch ( Exception err )
            {
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("An unexpected error occurred when generating the report.\n\nDetails:\n" + err.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }


        /// <summary>
        /// Format the data grid to display custom duplicate report results
        /// </summary>
        private void FormatDataGridForDisplay(DataTable result, DataTable criteria)
        {

            // Rebuilds the columns from scratch on each run; result columns are expected as id at
            // 0, a group column at 1, then one column per checked field in checked order.
            this.dgdResult.Columns.Clear();

            DataGridViewTextBoxColumn[] col_textbox = new DataGridViewTextBoxColumn[result.Columns.Count];
            // Column widths are computed from the column count and the figure 1000.
            int[] col_widthpercentage = CommonFunctions.ComputeDefaultColumnSizeForGrid( result.Columns.Count, 1000 );
            string[] col_headertext = chkListFieldsToMatchOn.CheckedTextContents;

            int id_index = 0;
            int group_index = 1;
            int match_field_names_index = 2;

            // For result columns id, group_id, last_name and birth_date with "Last Name" and "DOB"
            // checked, headers become id (hidden), "group id", "Last Name" and "DOB", since column
            // i takes checked text i - 2.
            for ( int i = 0 ; i < col_textbox.Length ; i++ )
            {
                            col_textbox[i] = new DataGridViewTextBoxColumn();
                            col_textbox[i].DataPropertyName = result.Columns[i].ColumnName;

                            if ( i != id_index && i != group_index )
                                col_textbox[i].HeaderText = col_headertext[i - match_field_names_index];
                            else
                                col_textbox[i].HeaderText = result.Columns[i].ColumnName.Replace("_", " ");

                            if ( i == id_index )
                            {
                                col_textbox[i].Visible = false;
                                col_textbox[i].HeaderText = result.Columns[i].ColumnName;
                            }
                            else
                            {
                                col_textbox[i].Visible = true;
                                col_textbox[i].Width = col_widthpercentage[i];
                            }

                            
            }

                            // Builds the header label from the matched-on description plus each
                            // criteria row, each followed by ", ".
                            string criteria_used = this.MatchedOnFieldDescription() + ", ";
                            foreach ( DataRow dr in criteria.Rows )
                                criteria_used = criteria_used + HiTrack_4.BusinessLayer.Common.WriteDataRowToString(dr, false) + ", ";

                            // At least one ", " is always appended, so trimming two characters
                            // never goes below zero.
                            criteria_used = criteria_used.Substring(0, criteria_used.Length - 2); // remove the extra , at the end

                            lblMatchedResultsHeader.Text = "Criteria: " + criteria_used;
            
            // Hide the ID column
            CommonFunctions.ApplyDataGridViewTemplate(ref this.dgdResult, ref col_textbox);
            // The id column is hidden again after the template is applied.
            if(col_textbox[id_index].Visible)col_textbox[id_index].Visible = false;

            // Add site specific records
            MainForm.htNav.TitleHeader = "Custom Duplicates Report - " + MainForm.Session.Facility.Name;

            #region Adding Context Menu to take xml save and print option

            // A new context menu with Print and Save As XML is built on every run, replacing the
            // previous one.
            this.dgdResult.ContextMenu = new ContextMenu();
                this.dgdResult.ContextMenu.MenuItems.Add(new MenuItem("Print", new System.EventHandler(this.btnPrint_Click)));
                this.dgdResult.ContextMenu.MenuItems.Add(new MenuItem("Save As XML", new System.EventHandler(this.btnSaveToXML_Click)));
            #endregion
            
            // The binding source gets the table before the grid is bound to it, so the grid and
            // the export handlers see the same list.
            this.CDupGridBindingSource.DataSource = result;
            this.dgdResult.DataSource = this.CDupGridBindingSource;
            this.dgdResult.SelectionMode = DataGridViewSelectionMode.FullRowSelect;

            // The navigator count shows the number of result rows.
            MainForm.htNav.TitleHeaderCount = result.Rows.Count;
        }

        /// <summary>
        /// Create meaningful text display of the fields which were used to find matching data
        /// </summary>
        /// <returns> Meaningful text display of the fields which were used to find matching data'</returns>
        private string MatchedOnFieldDescription()
        {
            // Prefixes the checked text, drops one trailing comma and turns each remaining comma
            // into " + "; checked text "Last Name,DOB," becomes "Matched on: Last Name + DOB".
            string matchfields = "Matched on: " + this.chkListFieldsToMatchOn.CheckedTextContentsCSV;
            if ( matchfields.Length > 0 )
            {
                if ( matchfields[matchfields.Length - 1] == ',' )
                {
                    matchfields = matchfields.Substring(0, matchfields.Length - 1);
                }
            }

            matchfields = matchfields.Replace(",", " + ");

            return matchfields;

        }

        /// <summary>
        /// Hide the data grid
        /// </summary>
        private void btnSwitch_Click(object sender, EventArgs e)
        {
            // Hides the result panel only; the binding source keeps the last results.
            this.pnlDataGrid.Visible = false;
        }

        /// <summary>
        /// Does nothing when the grid has no current cell or the binding source has no current
        /// item.
        /// </summary>
        private void SetSessionBabyFromGrid()
        {
            if (this.dgdResult.CurrentCell == null)
                return;

            DataRowView drv = (DataRowView)this.CDupGridBindingSource.Current;

            if (drv != null)
            {
                // isset is cleared before the id changes and set again after, so the id is
                // assigned between the two flag changes.
                MainForm.Session.Baby.isset = false;
                MainForm.Session.Baby.Id = (Guid)drv["id"];
                MainForm.Session.Baby.isset = true;
            }
        }

        /// <summary>
        /// Getter for all the babies for their id fetched for custom duplicates grid
        /// </summary>
        /// <returns> Array list of babyids from custom duplicates grid</returns>
        public ArrayList GetAllBabyIDsFromCustomDups()
        {
            // Get the rows shown in the grid
            DataView dv = (DataView)this.CDupGridBindingSource.List;

            //Create a collection of the correct size
            ArrayList babyIds = new ArrayList(this.CDupGridBindingSource.List.Count);
            //iterate the rows in the datatable.
            for (int i = 0; i < this.CDupGridBindingSource.List.Count; i++)
            {
                // Add each one to the arraylist.
                babyIds.Add(new System.Guid(dv[i].DataView[i].Row["id"].ToString()));
            }

            // Holds one Guid per row in the binding source's list, each read from that row's "id"
            // value and parsed through its string form.
            return babyIds;
        }

        /// <summary>
        /// Builds a detached grid with cloned columns and cloned rows whose cell values are copied
        /// by position; if any step throws, the message is shown and the original grid is returned.
        /// </summary>
        DataGridView CopyDataGridView(DataGridView dgv_org)
        {
            DataGridView targetDataGridView = new DataGridView();

            try
            {
                if (targetDataGridView.Columns.Count == 0)
                {
                    foreach (DataGridViewColumn dc in dgv_org.Columns)
                    {
                        targetDataGridView.Columns.Add(dc.Clone() as DataGridViewColumn);
                    }
                }

                DataGridViewRow newdgvRow = new DataGridViewRow();
                for (int i = 0; i < dgv_org.Rows.Count; i++)
                {

                    newdgvRow = (DataGridViewRow)dgv_org.Rows[i].Clone();
                    int ncell = 0;
                    foreach (DataGridViewCell dc in dgv_org.Rows[i].Cells)
                    {
                        newdgvRow.Cells[ncell].Value = dc.Value;
                        ncell++;
                    }
                    targetDataGridView.Rows.Add(newdgvRow);

                }
                // Turns off the blank new-row entry so the copy holds only data rows.
                targetDataGridView.AllowUserToAddRows = false;
                targetDataGridView.Refresh();
            }
            catch (Exception ep)
            {
                MessageBox.Show("Copy DataGridViw:" + ep.Message);
                return dgv_org;
            }



            return targetDataGridView;
        }


       
        #endregion

        #region Nested Type: DATACLEANING_TYPE

        /// <summary>
        /// The declaration order is used as an index: 0, 1 and 2 match the report list items and
        /// the titles in SetViewMode.
        /// </summary>
        public enum DATACLEANING_TYPE
        {
            DUP_MEDID,
            PROBABLE_DUP,
            CUSTOM_DUP
        }

        #endregion  
    }
}

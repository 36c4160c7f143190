/*
 * Collects the criteria for a lab testing report and then produces it either as a file or in a
 * Crystal Reports viewer. The constructor creates a LabTestingReport generator and loads its
 * dropdown data set into the checked lists, the sort combo and the general condition control.
 * Users choose test types, results, a lab test date range, a sort order and grid-based extra
 * conditions. The advanced panel takes the main criteria panel's place through showPanelCriteria
 * and showPanelAdvCriteria. On Generate the form validates the inputs and builds a SQL where
 * clause plus criteria data sets, then hands them to winRun.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using WD_Controls = Xceed.Wpf.DataGrid;
using HiTrack_4;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Controls.ReportCondition;
using HiTrack_4_Reports;
using HiTrack_4_Win_PL.Common;
using System.Data;
using CrystalDecisions.CrystalReports.Engine;

namespace HiTrack_4_Win_PL.Forms
{
	/// <summary>
	/// Launcher form for the lab testing report; it fills the base form's MainPanel with two panels
	/// that swap in place (simple criteria and advanced criteria) and a grid of extra conditions.
	/// </summary>
	public class ReportLauncherLabTesting : ReportLaucherBaseForm
	{
		#region Variable Definitions
		private System.Windows.Forms.Panel panelCriteria;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition reportGeneralCondition1;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid reportExtraConditionGrid1;
        private System.Windows.Forms.Panel panel2;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.ComboBox ddlSortBy;
        private System.Windows.Forms.Button btnReport;
        private System.Windows.Forms.Button btnCancel;
        private System.Windows.Forms.Panel panelAdvCriteria;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition reportExtraCondition1;
        /// <summary>
        /// Report generator shared by every step: it supplies the dropdown data, builds the
        /// where-clause fragments, runs the query and reports whether rows came back.
        /// </summary>
        private LabTestingReport LabReportGen;
        private System.Windows.Forms.Panel panel3;
        private System.Windows.Forms.Panel pnlEnrollmentService;
        private HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox chklstEnrService;
        private RadioButton rdoOnlyChildrenWithService;
        private RadioButton rdoAllChildrenService;
        private Panel pnlEnrollmentStatus;
        private Label label4;
        private RadioButton rdoOnlyChildrenWithStatus;
        private RadioButton rdoAllChildrenStatus;
        private Label label1;
        private HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox chklstEnrStatus;
        private Panel panel1;
        private DateTimePicker calEIDateTo;
        private Label label5;
        private DateTimePicker calEIDateFrom;
        private RadioButton rdoEIDateLimited;
        private RadioButton rbEIDateAll;
        private Label label3;
        private Label label6;
        #endregion

        /// <summary>
        /// Dropdown data from LabReportGen.getReportDDL; its Test_Type, Test_Result and sortBy
        /// tables feed the lists and combo, and the whole set goes to the general condition
        /// control.
        /// </summary>
        public DataSet dsReportDDL;

        private System.ComponentModel.IContainer components = null;
        /// <summary>
        /// Set to true at the end of the constructor, so the lazy initialization in
        /// showPanelAdvCriteria only runs if construction stopped before that point.
        /// </summary>
        private bool isAdvCriteriaSetUp = false;

        #region Constructor
        public ReportLauncherLabTesting()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();

			setStyle();
			setTitle();

            // Wired here rather than in the designer, so a list is switched on or off whenever its
            // "Include All Children" radio changes.
            rdoAllChildrenStatus.CheckedChanged += new EventHandler(rdoAllChildrenStatus_CheckedChanged);
            rdoAllChildrenService.CheckedChanged += new EventHandler(rdoAllChildrenService_CheckedChanged);

            // Both "Include All Children" radios start checked, so the lists start disabled to
            // match.
            panelAdvCriteria.Visible       = false;
			chklstEnrService.Enabled       = false;
			chklstEnrStatus.Enabled       = false;

			this.Resize += new EventHandler(ReportLauncher_Resize);

			LabReportGen= new LabTestingReport(MainForm.Session.DataConnection.ConnectString);
			// Gives the generator the session's facility, user and facility doctors before any
			// clause or query method is called.
			LabReportGen.SetUpCriteria(MainForm.Session.Facility.Id, MainForm.Session.User.Id, MainForm.Session.Facility.FacilityDoctors);

			reportExtraConditionGrid1.SetParentForm(this);

			// The designer places the advanced panel at x=752, off to the side; this moves it over
			// the criteria area that it replaces.
			panelAdvCriteria.Location = new System.Drawing.Point(24, 24);

			// Clears and nulls the static ReportElement.m_Elements list when it holds entries, so
			// the form starts with none.
			if(ReportElement.m_Elements != null) 
			{
				if (ReportElement.m_Elements.Count != 0) 
				{
					ReportElement.m_Elements.Clear();
					ReportElement.m_Elements = null;
				}
			}
				

			dsReportDDL= LabReportGen.getReportDDL();
			BindDDLToListSelections(dsReportDDL);

			// Index 0 of sortBy is the default choice: btnReport_Click then sends an empty sort
			// value labelled "Child's Name".
			ddlSortBy.DataSource        = dsReportDDL.Tables["sortBy"] ;
			ddlSortBy.DisplayMember     = "name";
			ddlSortBy.ValueMember       = "value";
			ddlSortBy.SelectedIndex     = 0;

			reportGeneralCondition1.loadDDLData(ref dsReportDDL);
			reportGeneralCondition1.setTestTypeDisabled();

			// A ref argument must be a variable of exactly the parameter's type, so the
			// LabTestingReport field is copied into an IReport local first.
			IReport irptgen= LabReportGen;
			reportExtraCondition1.initializeVariables(ref irptgen);

            // The To date cannot pass the current time, as read once during construction.
            calEIDateTo.MinDate = new DateTime(1970, 1, 1, 0, 0, 0, 0);
            calEIDateTo.MaxDate = DateTime.Now;

            calEIDateFrom.MinDate = new DateTime(1970, 1, 1, 0, 0, 0, 0);

			isAdvCriteriaSetUp = true;

			// The settings manager (id 39) runs after every list and combo is bound. It leaves the
			// advanced panel out of stored settings and stores the extra-condition grid as a
			// whole.
			manager = SettingsManagerFactory.CreateSettingsManager(39,this);
			manager.ExcludeControlWhileStoring(panelAdvCriteria.Name, panelAdvCriteria.Parent.Name);
			manager.StoreControlAsComplete(reportExtraConditionGrid1);
			manager.LoadSettings();

			// refresh grid
			reportExtraConditionGrid1.refreshGrid("new", new HiTrack_4_Reports.Reports.FilterCondition());
		}

		#endregion

		#region Private GUI Methods
		/// <summary>
		/// Applies the shared font, button and calendar templates to the controls that the designer
		/// did not style.
		/// </summary>
		private void setStyle()
		{
			label2.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
			CommonFunctions.ApplyButtonTemplate(ref btnReport);
			CommonFunctions.ApplyButtonTemplate(ref btnCancel);

            CommonFunctions.ApplyCalendarTemplate(ref calEIDateFrom);
            CommonFunctions.ApplyCalendarTemplate(ref calEIDateTo);
		}

		/// <summary>
		/// Writes the navigator's title header and resets its count to zero.
		/// </summary>
		private void setTitle()
		{
			MainForm.htNav.TitleHeader = "Lab Testing Report Selection Criteria";
			MainForm.htNav.TitleHeaderCount = 0;
		}

		#endregion

		#region Report Life Cycle Methods

		/// <summary>
		/// Brings the simple criteria back and hides the advanced editor.
		/// </summary>
		public override void showPanelCriteria()
		{
			panelAdvCriteria.Visible = false;
			panelCriteria.Visible = true;
		}

		/// <summary>
		/// Swaps to the advanced editor and loads it with the given mode and condition; the
		/// generator is handed over first if the constructor did not do it.
		/// </summary>
		public override void showPanelAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition)
		{
			panelCriteria.Visible = false;
			panelAdvCriteria.Visible = true;

			if(!isAdvCriteriaSetUp)
			{	
				IReport irptgen = LabReportGen;
				reportExtraCondition1.initializeVariables(ref irptgen);
				isAdvCriteriaSetUp = true;
			}
			reportExtraCondition1.setup(mode, condition);
		}

		/// <summary>
		/// Redraws the extra-condition grid after the advanced editor adds or changes a condition.
		/// </summary>
		public override void refreshAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition)
		{
			reportExtraConditionGrid1.refreshGrid(mode, condition);
		}

		#endregion test

		#region Databinding
		/// <summary>
		/// If a table has no rows, the "Include Only Children with" radio and its list are
		/// disabled, so that filter can never be chosen. A missing table makes the Rows access
		/// throw, because the named indexer returns null.
		/// </summary>
		private void BindDDLToListSelections(DataSet resources) 
		{
			if (resources.Tables["Test_Type"].Rows.Count==0)
			{
				rdoOnlyChildrenWithService.Enabled = false;
				chklstEnrService.Enabled = false;
			}
			else CommonFunctions.SetupCheckedListBox(ref chklstEnrService, ref resources, "Test_Type", "description", "code");
			if (resources.Tables["Test_Result"].Rows.Count==0)
			{
				rdoOnlyChildrenWithStatus.Enabled = false;
				chklstEnrStatus.Enabled = false;
			}
			else CommonFunctions.SetupCheckedListBox(ref chklstEnrStatus, ref resources, "Test_Result", "description", "code");
		}

		#endregion

		#region Dispose

		/// <summary>
		/// Standard designer disposal of the components container, then the base form.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if (disposing)
			{
				if (components != null)
				{
					components.Dispose();
				}
			}

			base.Dispose(disposing);
		}

		#endregion

		#region Designer generated code
		
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ReportLauncherLabTesting));
			this.panelCriteria = new System.Windows.Forms.Panel();
			this.panel1 = new System.Windows.Forms.Panel();
			this.label6 = new System.Windows.Forms.Label();
			this.calEIDateTo = new System.Windows.Forms.DateTimePicker();
			this.label5 = new System.Windows.Forms.Label();
			this.calEIDateFrom = new System.Windows.Forms.DateTimePicker();
			this.rdoEIDateLimited = new System.Windows.Forms.RadioButton();
			this.rbEIDateAll = new System.Windows.Forms.RadioButton();
			this.label3 = new System.Windows.Forms.Label();
			this.btnCancel = new System.Windows.Forms.Button();
			this.btnReport = new System.Windows.Forms.Button();
			this.panel2 = new System.Windows.Forms.Panel();
			this.ddlSortBy = new System.Windows.Forms.ComboBox();
			this.label2 = new System.Windows.Forms.Label();
			this.reportGeneralCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition();
			this.pnlEnrollmentService = new System.Windows.Forms.Panel();
			this.label1 = new System.Windows.Forms.Label();
			this.chklstEnrService = new HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox();
			this.rdoOnlyChildrenWithService = new System.Windows.Forms.RadioButton();
			this.rdoAllChildrenService = new System.Windows.Forms.RadioButton();
			this.pnlEnrollmentStatus = new System.Windows.Forms.Panel();
			this.chklstEnrStatus = new HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox();
			this.rdoOnlyChildrenWithStatus = new System.Windows.Forms.RadioButton();
			this.rdoAllChildrenStatus = new System.Windows.Forms.RadioButton();
			this.label4 = new System.Windows.Forms.Label();
			this.panel3 = new System.Windows.Forms.Panel();
			this.reportExtraConditionGrid1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid();
			this.panelAdvCriteria = new System.Windows.Forms.Panel();
			this.reportExtraCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition();
			this.MainPanel.SuspendLayout();
			this.panelCriteria.SuspendLayout();
			this.panel1.SuspendLayout();
			this.panel2.SuspendLayout();
			this.pnlEnrollmentService.SuspendLayout();
			this.pnlEnrollmentStatus.SuspendLayout();
			this.panel3.SuspendLayout();
			this.panelAdvCriteria.SuspendLayout();
			this.SuspendLayout();
			// 
			// MainPanel
			// 
			this.MainPanel.AutoScroll = true;
			this.MainPanel.Controls.Add(this.panelCriteria);
			this.MainPanel.Controls.Add(this.panelAdvCriteria);
			this.MainPanel.Controls.Add(this.panel3);
			this.MainPanel.Size = new System.Drawing.Size(1016, 770);
			// 
			// panelCriteria
			// 
			this.panelCriteria.Controls.Add(this.panel1);
			this.panelCriteria.Controls.Add(this.btnCancel);
			this.panelCriteria.Controls.Add(this.btnReport);
			this.panelCriteria.Controls.Add(this.panel2);
			this.panelCriteria.Controls.Add(this.reportGeneralCondition1);
			this.panelCriteria.Controls.Add(this.pnlEnrollmentService);
			this.panelCriteria.Controls.Add(this.pnlEnrollmentStatus);
			this.panelCriteria.Location = new System.Drawing.Point(4, 9);
			this.panelCriteria.Name = "panelCriteria";
			this.panelCriteria.Size = new System.Drawing.Size(886, 415);
			this.panelCriteria.TabIndex = 0;
			// 
			// panel1
			// 
			this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.panel1.Controls.Add(this.label6);
			this.panel1.Controls.Add(this.calEIDateTo);
			this.panel1.Controls.Add(this.label5);
			this.panel1.Controls.Add(this.calEIDateFrom);
			this.panel1.Controls.Add(this.rdoEIDateLimited);
			this.panel1.Controls.Add(this.rbEIDateAll);
			this.panel1.Controls.Add(this.label3);
			this.panel1.Location = new System.Drawing.Point(692, 8);
			this.panel1.Name = "panel1";
			this.panel1.Size = new System.Drawing.Size(190, 148);
			this.panel1.TabIndex = 9;
			// 
			// label6
			// 
			this.label6.AutoSize = true;
			this.label6.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.label6.Location = new System.Drawing.Point(26, 119);
			this.label6.Name = "label6";
			this.label6.Size = new System.Drawing.Size(27, 16);
			this.label6.TabIndex = 10;
			this.label6.Text = "To:";
			// 
			// calEIDateTo
			// 
			this.calEIDateTo.Enabled = false;
			this.calEIDateTo.Location = new System.Drawing.Point(54, 117);
			this.calEIDateTo.Name = "calEIDateTo";
			this.calEIDateTo.Size = new System.Drawing.Size(125, 20);
			this.calEIDateTo.TabIndex = 9;
			// 
			// label5
			// 
			this.label5.AutoSize = true;
			this.label5.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.label5.Location = new System.Drawing.Point(8, 71);
			this.label5.Name = "label5";
			this.label5.Size = new System.Drawing.Size(45, 16);
			this.label5.TabIndex = 8;
			this.label5.Text = "From:";
			// 
			// calEIDateFrom
			// 
			this.calEIDateFrom.Enabled = false;
			this.calEIDateFrom.Location = new System.Drawing.Point(54, 70);
			this.calEIDateFrom.Name = "calEIDateFrom";
			this.calEIDateFrom.Size = new System.Drawing.Size(127, 20);
			this.calEIDateFrom.TabIndex = 7;
			// 
			// rdoEIDateLimited
			// 
			this.rdoEIDateLimited.AutoSize = true;
			this.rdoEIDateLimited.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.rdoEIDateLimited.ForeColor = System.Drawing.Color.Black;
			this.rdoEIDateLimited.Location = new System.Drawing.Point(7, 43);
			this.rdoEIDateLimited.Name = "rdoEIDateLimited";
			this.rdoEIDateLimited.Size = new System.Drawing.Size(168, 20);
			this.rdoEIDateLimited.TabIndex = 6;
			this.rdoEIDateLimited.Text = "Include Only Children:";
			this.rdoEIDateLimited.CheckedChanged += new System.EventHandler(this.rbReferralLimited_CheckedChanged);
			// 
			// rbEIDateAll
			// 
			this.rbEIDateAll.Checked = true;
			this.rbEIDateAll.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.rbEIDateAll.ForeColor = System.Drawing.Color.Black;
			this.rbEIDateAll.Location = new System.Drawing.Point(7, 21);
			this.rbEIDateAll.Name = "rbEIDateAll";
			this.rbEIDateAll.Size = new System.Drawing.Size(152, 16);
			this.rbEIDateAll.TabIndex = 5;
			this.rbEIDateAll.TabStop = true;
			this.rbEIDateAll.Text = "Include All Children";
			// 
			// label3
			// 
			this.label3.AutoSize = true;
			this.label3.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label3.ForeColor = System.Drawing.Color.Black;
			this.label3.Location = new System.Drawing.Point(5, 3);
			this.label3.Name = "label3";
			this.label3.Size = new System.Drawing.Size(106, 16);
			this.label3.TabIndex = 4;
			this.label3.Text = "Lab Test Date:";
			// 
			// btnCancel
			// 
			this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
			this.btnCancel.Location = new System.Drawing.Point(622, 382);
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.Size = new System.Drawing.Size(48, 24);
			this.btnCancel.TabIndex = 5;
			this.btnCancel.Text = "Cancel";
			this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
			// 
			// btnReport
			// 
			this.btnReport.Location = new System.Drawing.Point(382, 382);
			this.btnReport.Name = "btnReport";
			this.btnReport.Size = new System.Drawing.Size(88, 24);
			this.btnReport.TabIndex = 4;
			this.btnReport.Text = "Generate";
			this.btnReport.Click += new System.EventHandler(this.btnReport_Click);
			// 
			// panel2
			// 
			this.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.panel2.Controls.Add(this.ddlSortBy);
			this.panel2.Controls.Add(this.label2);
			this.panel2.Location = new System.Drawing.Point(382, 344);
			this.panel2.Name = "panel2";
			this.panel2.Size = new System.Drawing.Size(304, 32);
			this.panel2.TabIndex = 3;
			// 
			// ddlSortBy
			// 
			this.ddlSortBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ddlSortBy.Font = new System.Drawing.Font("Arial", 10F);
			this.ddlSortBy.Location = new System.Drawing.Point(72, 2);
			this.ddlSortBy.Name = "ddlSortBy";
			this.ddlSortBy.Size = new System.Drawing.Size(214, 24);
			this.ddlSortBy.TabIndex = 1;
			// 
			// label2
			// 
			this.label2.AutoSize = true;
			this.label2.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label2.ForeColor = System.Drawing.Color.Black;
			this.label2.Location = new System.Drawing.Point(8, 6);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(62, 16);
			this.label2.TabIndex = 0;
			this.label2.Text = "Sort By:";
			// 
			// reportGeneralCondition1
			// 
			this.reportGeneralCondition1.BirthFacility = new System.Guid("00000000-0000-0000-0000-000000000000");
			this.reportGeneralCondition1.DateFilterOption = "birth_datetime";
			this.reportGeneralCondition1.EndDateForProcessing = new System.DateTime(2004, 9, 30, 15, 13, 13, 531);
			this.reportGeneralCondition1.Font = new System.Drawing.Font("Arial", 9.75F);
			this.reportGeneralCondition1.IncludeGroupBy = true;
			this.reportGeneralCondition1.IPScreeningSite = new System.Guid("00000000-0000-0000-0000-000000000000");
			this.reportGeneralCondition1.Location = new System.Drawing.Point(8, 8);
			this.reportGeneralCondition1.Name = "reportGeneralCondition1";
			this.reportGeneralCondition1.Nursery = new System.Guid("00000000-0000-0000-0000-000000000000");
			this.reportGeneralCondition1.Size = new System.Drawing.Size(368, 412);
			this.reportGeneralCondition1.StartDateForProcessing = new System.DateTime(2004, 7, 2, 0, 0, 0, 0);
			this.reportGeneralCondition1.TabIndex = 0;
			this.reportGeneralCondition1.TestTypeFilterOption = "all";
			// 
			// pnlEnrollmentService
			// 
			this.pnlEnrollmentService.AutoScroll = true;
			this.pnlEnrollmentService.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.pnlEnrollmentService.Controls.Add(this.label1);
			this.pnlEnrollmentService.Controls.Add(this.chklstEnrService);
			this.pnlEnrollmentService.Controls.Add(this.rdoOnlyChildrenWithService);
			this.pnlEnrollmentService.Controls.Add(this.rdoAllChildrenService);
			this.pnlEnrollmentService.Location = new System.Drawing.Point(382, 162);
			this.pnlEnrollmentService.Name = "pnlEnrollmentService";
			this.pnlEnrollmentService.Size = new System.Drawing.Size(304, 174);
			this.pnlEnrollmentService.TabIndex = 5;
			// 
			// label1
			// 
			this.label1.AutoSize = true;
			this.label1.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label1.ForeColor = System.Drawing.Color.Black;
			this.label1.Location = new System.Drawing.Point(5, 3);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(106, 16);
			this.label1.TabIndex = 3;
			this.label1.Text = "Lab Test Type:";
			// 
			// chklstEnrService
			// 
			this.chklstEnrService.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
			this.chklstEnrService.CheckOnClick = true;
			this.chklstEnrService.DataSource = null;
			this.chklstEnrService.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.chklstEnrService.Location = new System.Drawing.Point(8, 63);
			this.chklstEnrService.Name = "chklstEnrService";
			this.chklstEnrService.Size = new System.Drawing.Size(280, 106);
			this.chklstEnrService.TabIndex = 2;
			// 
			// rdoOnlyChildrenWithService
			// 
			this.rdoOnlyChildrenWithService.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.rdoOnlyChildrenWithService.ForeColor = System.Drawing.Color.Black;
			this.rdoOnlyChildrenWithService.Location = new System.Drawing.Point(7, 39);
			this.rdoOnlyChildrenWithService.Name = "rdoOnlyChildrenWithService";
			this.rdoOnlyChildrenWithService.Size = new System.Drawing.Size(200, 24);
			this.rdoOnlyChildrenWithService.TabIndex = 1;
			this.rdoOnlyChildrenWithService.Text = "Include Only Children with:";
			// 
			// rdoAllChildrenService
			// 
			this.rdoAllChildrenService.Checked = true;
			this.rdoAllChildrenService.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.rdoAllChildrenService.ForeColor = System.Drawing.Color.Black;
			this.rdoAllChildrenService.Location = new System.Drawing.Point(7, 21);
			this.rdoAllChildrenService.Name = "rdoAllChildrenService";
			this.rdoAllChildrenService.Size = new System.Drawing.Size(152, 16);
			this.rdoAllChildrenService.TabIndex = 0;
			this.rdoAllChildrenService.TabStop = true;
			this.rdoAllChildrenService.Text = "Include All Children";
			// 
			// pnlEnrollmentStatus
			// 
			this.pnlEnrollmentStatus.AutoScroll = true;
			this.pnlEnrollmentStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.pnlEnrollmentStatus.Controls.Add(this.chklstEnrStatus);
			this.pnlEnrollmentStatus.Controls.Add(this.rdoOnlyChildrenWithStatus);
			this.pnlEnrollmentStatus.Controls.Add(this.rdoAllChildrenStatus);
			this.pnlEnrollmentStatus.Controls.Add(this.label4);
			this.pnlEnrollmentStatus.Location = new System.Drawing.Point(382, 8);
			this.pnlEnrollmentStatus.Name = "pnlEnrollmentStatus";
			this.pnlEnrollmentStatus.Size = new System.Drawing.Size(304, 148);
			this.pnlEnrollmentStatus.TabIndex = 8;
			// 
			// chklstEnrStatus
			// 
			this.chklstEnrStatus.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
			this.chklstEnrStatus.CheckOnClick = true;
			this.chklstEnrStatus.DataSource = null;
			this.chklstEnrStatus.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.chklstEnrStatus.Location = new System.Drawing.Point(8, 68);
			this.chklstEnrStatus.Name = "chklstEnrStatus";
			this.chklstEnrStatus.Size = new System.Drawing.Size(280, 72);
			this.chklstEnrStatus.TabIndex = 3;
			// 
			// rdoOnlyChildrenWithStatus
			// 
			this.rdoOnlyChildrenWithStatus.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.rdoOnlyChildrenWithStatus.ForeColor = System.Drawing.Color.Black;
			this.rdoOnlyChildrenWithStatus.Location = new System.Drawing.Point(7, 43);
			this.rdoOnlyChildrenWithStatus.Name = "rdoOnlyChildrenWithStatus";
			this.rdoOnlyChildrenWithStatus.Size = new System.Drawing.Size(200, 24);
			this.rdoOnlyChildrenWithStatus.TabIndex = 2;
			this.rdoOnlyChildrenWithStatus.Text = "Include Only Children with:";
			// 
			// rdoAllChildrenStatus
			// 
			this.rdoAllChildrenStatus.Checked = true;
			this.rdoAllChildrenStatus.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.rdoAllChildrenStatus.ForeColor = System.Drawing.Color.Black;
			this.rdoAllChildrenStatus.Location = new System.Drawing.Point(7, 21);
			this.rdoAllChildrenStatus.Name = "rdoAllChildrenStatus";
			this.rdoAllChildrenStatus.Size = new System.Drawing.Size(152, 16);
			this.rdoAllChildrenStatus.TabIndex = 1;
			this.rdoAllChildrenStatus.TabStop = true;
			this.rdoAllChildrenStatus.Text = "Include All Children";
			// 
			// label4
			// 
			this.label4.AutoSize = true;
			this.label4.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label4.ForeColor = System.Drawing.Color.Black;
			this.label4.Location = new System.Drawing.Point(5, 3);
			this.label4.Name = "label4";
			this.label4.Size = new System.Drawing.Size(86, 16);
			this.label4.TabIndex = 0;
			this.label4.Text = "Lab Result:";
			// 
			// panel3
			// 
			this.panel3.Controls.Add(this.reportExtraConditionGrid1);
			this.panel3.Location = new System.Drawing.Point(12, 427);
			this.panel3.Name = "panel3";
			this.panel3.Size = new System.Drawing.Size(680, 188);
			this.panel3.TabIndex = 6;
			// 
			// reportExtraConditionGrid1
			// 
			this.reportExtraConditionGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.reportExtraConditionGrid1.Location = new System.Drawing.Point(0, 0);
			this.reportExtraConditionGrid1.Name = "reportExtraConditionGrid1";
			this.reportExtraConditionGrid1.Size = new System.Drawing.Size(680, 188);
			this.reportExtraConditionGrid1.TabIndex = 1;
			// 
			// panelAdvCriteria
			// 
			this.panelAdvCriteria.Controls.Add(this.reportExtraCondition1);
			this.panelAdvCriteria.Location = new System.Drawing.Point(752, 24);
			this.panelAdvCriteria.Name = "panelAdvCriteria";
			this.panelAdvCriteria.Size = new System.Drawing.Size(672, 576);
			this.panelAdvCriteria.TabIndex = 1;
			// 
			// reportExtraCondition1
			// 
			this.reportExtraCondition1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.reportExtraCondition1.Location = new System.Drawing.Point(0, 0);
			this.reportExtraCondition1.Name = "reportExtraCondition1";
			this.reportExtraCondition1.Size = new System.Drawing.Size(672, 576);
			this.reportExtraCondition1.TabIndex = 0;
			// 
			// ReportLauncherLabTesting
			// 
			this.AcceptButton = this.btnReport;
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.CancelButton = this.btnCancel;
			this.ClientSize = new System.Drawing.Size(1036, 780);
			this.Name = "ReportLauncherLabTesting";
			this.MainPanel.ResumeLayout(false);
			this.panelCriteria.ResumeLayout(false);
			this.panel1.ResumeLayout(false);
			this.panel1.PerformLayout();
			this.panel2.ResumeLayout(false);
			this.panel2.PerformLayout();
			this.pnlEnrollmentService.ResumeLayout(false);
			this.pnlEnrollmentService.PerformLayout();
			this.pnlEnrollmentStatus.ResumeLayout(false);
			this.pnlEnrollmentStatus.PerformLayout();
			this.panel3.ResumeLayout(false);
			this.panelAdvCriteria.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion

		#region Button Clicked Event Handlers

		/// <summary>
		/// Validation runs in order (test types, results, date range, general conditions), and any
		/// failure shows a message and returns before settings are stored or the wait UI is shown.
		/// </summary>
		private void btnReport_Click(object sender, System.EventArgs e)
		{
			try
			{
				if (rdoOnlyChildrenWithService.Checked)
				{
					if (chklstEnrService.CheckedItems.Count == 0)
					{
						MessageBox.Show("At least one Test Type must be selected.", MessageDisplay.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Error);
						return;
					}
				}

				if (rdoOnlyChildrenWithStatus.Checked)
				{
					if (chklstEnrStatus.CheckedItems.Count == 0)
					{
						MessageBox.Show("At least one Result must be selected.", MessageDisplay.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Error);
						return;
					}
				}

                if (rdoEIDateLimited.Checked)
                {
                    // Rejects equal values as well, so a range whose From and To picker values are
                    // the same is refused.
                    if (calEIDateFrom.Value >= calEIDateTo.Value)
                    {
                        MessageBox.Show("From Date must be earlier than To Date.", MessageDisplay.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return;
                    }
                    if (calEIDateTo.Value > DateTime.Now)
                    {
                        MessageBox.Show("To Date cannot be in the future.", MessageDisplay.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return;
                    }
                }

				if(!reportGeneralCondition1.IsOKToGenerateReport())
					return;

				// The settings are stored in memory before the query, so the chosen criteria are
				// kept even if no rows are found.
				mode = SAVE_SETTINGS_MODE.SAVE;
				manager.StoreSettingsInMemory();

				DataSet reportDS;
				string sortByValue = "";
				string sortByText = "";
				MainForm.ShowUserWaitUI(true);

				// A non-default sort sends the combo's value and text; the default sends an empty
				// value with the text "Child's Name".
				if (ddlSortBy.SelectedIndex != 0)
				{
				    sortByValue = (string)ddlSortBy.SelectedValue;
					sortByText = ddlSortBy.Text;
				}
				else
					sortByText = "Child's Name";

				LabTesting reportObj;
				reportObj = new LabTesting();

				string includeContact = reportGeneralCondition1.getContactInfo(); //COUNTY FUNCTIONALITY

				// The report template must contain a text object named HTVersionInfo; the version
				// stamp is written into it before the data is bound.
				TextObject objHTVersionInfo = (TextObject)reportObj.Section1.ReportObjects["HTVersionInfo"];
				objHTVersionInfo.Text = "HI*TRACK Version " + MainForm.VersionCode;

				// Execute query and get reportDataTable
				reportDS= LabReportGen.winRun(whereClause(),TestWhereClause(), includeContact,MainForm.Session.Facility.Id, reportGeneralCondition1.getMethodDesc(),sortByValue, MainForm.Session.Facility.Name, sortByText, criteria(), advCriteria());

				// When the generator reports no rows, the wait UI is cleared and the message is
				// shown before the early return.
				if (!LabReportGen.ResultsPresentInReportData)
				{
					MainForm.ShowUserWaitUI(false);
					MessageBox.Show("No data retrieved with the current search criteria. Please try changing your criteria.\n\nThis report lists babies who have lab testing results recorded and provides lab related notice history.", MessageDisplay.ApplicationName);
					return;
				}

				string szFileFullPath;

				// Any mode except PAPER writes the data set to a file under the startup folder's
				// Temp\LabTesting (CSV when the mode is CSV), opens it on the desktop and skips
				// the viewer.
				if(this.generate_mode != REPORT_GENERATE_MODE.PAPER)
				{
					szFileFullPath = ReportCommon.WriteReportToFile(this.generate_mode==REPORT_GENERATE_MODE.CSV,
						ref reportDS,
						System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "Temp", "LabTesting"),
						"");
					CommonFunctions.OpenOnDesktop(szFileFullPath);
					MainForm.ShowUserWaitUI(false);
					return;
				}

				// For paper output the report is bound to the result set; the contact section
				// shows only when getContactInfo returned "Y".
				reportObj.SetDataSource(reportDS);
				reportObj.Refresh();

				//COUNTY FUNCTIONALITY
				if (includeContact == "Y")
					reportObj.ContactInfoSection.SectionFormat.EnableSuppress = false;
				else
					reportObj.ContactInfoSection.SectionFormat.EnableSuppress = true;
		
				// The explanation section gets its text only when the general condition asks for
				// method descriptions.
				if(reportGeneralCondition1.getMethodDesc())
				{
					Section mySection = reportObj.ExplanationSection;
					LabReportGen.SetExplanationText(ref mySection);
				}    

				ReportDisplayForm objRDisplayForm = new ReportDisplayForm();
				objRDisplayForm.SetReportWindowTitle("HI*TRACK " + MainForm.VersionCode +
					" Lab Testing Report- Generated on " + DateTime.Now.ToShortDateString() + " " +
					DateTime.Now.ToShortTimeString());

				// Bind report object to the viewer
				objRDisplayForm.crystalReportViewer1.ReportSource = reportObj;

				MainForm.ShowUserWaitUI(false);

				// display viewer
				objRDisplayForm.Show();
			}
			catch (HiTrack_4.BusinessLayer.Exceptions.QueryTooComplex)
			{
				// Each catch clears the wait UI first, so the application is not left showing it
				// after a failure.
				MainForm.ShowUserWaitUI(false);
				System.Windows.Forms.MessageBox.Show("The criteria you have selected is too complex.\\nPlease try simplifying your criteria.");
			}
			catch (System.Exception ex)
			{	
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show("An unexpected error occurred when generating the report.\\n\\nDetails:\\n" + ex.Message , MessageDisplay.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Error);
			}
		}
		/// <summary>
		/// Cancel navigates back to the report list rather than closing the form.
		/// </summary>
		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Reports);
		}
		#endregion

		#region Private Methods
		/// <summary>
		/// Joins three pieces with AND in this order: the general clause,
		/// SpecificConditionWhereClause and the grid clause; empty pieces are skipped. It then adds
		/// the facility filter, and appends the inpatient exclusion unless the facility setting is
		/// "Y". Example: general "A", specific "B", grid empty gives "A AND B AND
		/// dbo.vwBabyFullForFacility.facility_id = '…'".
		/// </summary>
		private string whereClause()
		{
			string conditionClause = reportGeneralCondition1.GeneralConditionWhereClause();
			string specificConditionClause = SpecificConditionWhereClause();

			if(conditionClause == string.Empty)
			{
				conditionClause = specificConditionClause;
			}
			else
			{
				if(specificConditionClause != "")
					conditionClause = conditionClause + " AND " + specificConditionClause;
			}

			specificConditionClause = reportExtraConditionGrid1.ExtraConditionWhereClause();

			if (conditionClause == string.Empty)
			{
				conditionClause = specificConditionClause;
			}
			else
			{
				if(specificConditionClause != "")
					conditionClause = conditionClause + " AND " + specificConditionClause;
			}

			if(conditionClause != "")
				conditionClause += " AND ";

			conditionClause = conditionClause + " dbo.vwBabyFullForFacility.facility_id = '" + MainForm.Session.Facility.Id.ToString() + "'";

			// Check to see if inpatient babies should be included in reports
			bool isChanged = false;
			string includeIP = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", MainForm.Session.Facility.Id,
				MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref isChanged);

			// Add in clause to exclude inpatient babies in reports if required
			if(includeIP != "Y")
				conditionClause += HiTrack_4.BusinessLayer.Common.GenerateExcludeIPBabiesWhereClause("dbo.vwBabyFullForFacility", MainForm.Session.Facility.Id);

			return conditionClause;
		}

		/// <summary>
		/// Builds the "criteria" table (criteriaName, criteriaValue) that is printed with the
		/// report: general conditions, an inpatient note, the checked test types and results, and
		/// the date range.
		/// </summary>
		public DataSet criteria()
		{
			string chkList = string.Empty;
			string chkList2 = string.Empty;

			DataSet rptCriteria =new DataSet();
			string tableName="criteria";
			rptCriteria.Tables.Add(tableName);
			rptCriteria.Tables[tableName].Columns.Add("criteriaName", System.Type.GetType("System.String"));
			rptCriteria.Tables[tableName].Columns.Add("criteriaValue", System.Type.GetType("System.String"));

			// Append the general conditions criteria
			reportGeneralCondition1.GeneralConditionCriteria(ref rptCriteria);

			// Check to see if inpatient babies should be included in reports
			bool isChanged = false;
			string includeIP = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", MainForm.Session.Facility.Id,
				MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref isChanged);

			if(includeIP == "Y")
				ReportCommon.InsertIntoReportCriteria(ref rptCriteria, string.Empty, "Babies needing Inpatient screening are included.");


			// Each checked item is appended with ", " and the final two characters are cut off;
			// example: "A, B, " becomes "A, B". Checked items are listed even when every item is
			// checked.
			for(int i=0; i<chklstEnrService.Items.Count; i++) 
			{ 
				if (chklstEnrService.GetItemChecked(i))
					chkList = chkList + chklstEnrService.TextContents[i] + ", "; 
			}
			if (chkList != string.Empty)
				ReportCommon.InsertIntoReportCriteria(ref rptCriteria, "Included Test Types", chkList.Substring (0, chkList.Length-2));

			for(int i=0; i<chklstEnrStatus.Items.Count; i++) 
			{ 
				if (chklstEnrStatus.GetItemChecked(i))
					chkList2 = chkList2 + chklstEnrStatus.TextContents[i] + ", "; 
			}
			if (chkList2 != string.Empty)
				ReportCommon.InsertIntoReportCriteria(ref rptCriteria, "Included Results", chkList2.Substring (0, chkList2.Length-2));

            if (rdoEIDateLimited.Checked)
                ReportCommon.InsertIntoReportCriteria(ref rptCriteria, "LabDate Range", calEIDateFrom.Value.ToShortDateString() + " to " + calEIDateTo.Value.ToShortDateString());

			return rptCriteria;
		}

		/// <summary>
		/// A test type or result filter is applied only when its "only" radio is chosen and some,
		/// but not all, items are checked, since checking all items selects the same rows as no
		/// filter. The date filter applies whenever "Include All Children" for dates is not
		/// checked.
		/// </summary>
		private string SpecificConditionWhereClause()
		{
			string TestTypeWhereString = string.Empty;
			string ResultWhereString = string.Empty;
			string EIDateWhereString = string.Empty;

			if (rdoOnlyChildrenWithService.Checked && chklstEnrService.CheckedItems.Count < chklstEnrService.Items.Count && chklstEnrService.CheckedItems.Count > 0)
				TestTypeWhereString = LabReportGen.TestTypeWhereClause(chklstEnrService.CheckedValues);

			if (rdoOnlyChildrenWithStatus.Checked && chklstEnrStatus.CheckedItems.Count < chklstEnrStatus.Items.Count && chklstEnrStatus.CheckedItems.Count > 0)
				ResultWhereString = LabReportGen.ResultWhereClause (chklstEnrStatus.CheckedValues);

			if (!rbEIDateAll.Checked)
                EIDateWhereString = LabReportGen.LabTestDateWhereClause(calEIDateFrom.Value, calEIDateTo.Value);


			// With no filters chosen, the clause still limits rows to babies that have a
			// vwTestListForBaby row of event_type 'L'; so this method never returns an empty
			// string, and whereClause always gets a specific clause.
			if (TestTypeWhereString == string.Empty && ResultWhereString == string.Empty && EIDateWhereString == string.Empty)
				return "baby.id in (Select baby_id From vwTestListForBaby where event_type='L')" ;
			else
			{
				string retVal_SpecificConditionWhereClause = string.Empty;

				if (TestTypeWhereString !=string.Empty)
					retVal_SpecificConditionWhereClause = retVal_SpecificConditionWhereClause + 
						TestTypeWhereString + " and ";			
						
				if (ResultWhereString !=string.Empty)
					retVal_SpecificConditionWhereClause = retVal_SpecificConditionWhereClause + 
						ResultWhereString + " and ";				

				if (EIDateWhereString != string.Empty)
					retVal_SpecificConditionWhereClause += EIDateWhereString; 


				// Removes the trailing five-character " and " left when the last non-empty piece
				// is not the date. Example: type T and result R with no date gives "T and R and ",
				// which becomes "T and R".
				if (retVal_SpecificConditionWhereClause.EndsWith(" and "))
					retVal_SpecificConditionWhereClause = retVal_SpecificConditionWhereClause.Substring(0,retVal_SpecificConditionWhereClause.Length-5);

                return retVal_SpecificConditionWhereClause;

			}
		}

		/// <summary>
		/// Passes the checked values of both lists whatever the radios say; choosing an "all" radio
		/// clears that list's checks through its CheckedChanged handler.
		/// </summary>
		private string TestWhereClause()
		{
			return LabReportGen.TestWhereClause (chklstEnrService.CheckedValues, chklstEnrStatus.CheckedValues);
		}

        /// <summary>
        /// Builds the one-column "advCriteria" table and lets the grid add a description row for
        /// each of its extra conditions.
        /// </summary>
        public DataSet advCriteria()
        {
            DataSet advRptCriteria = new DataSet();

            string tableName = "advCriteria";
            advRptCriteria.Tables.Add(tableName);
            advRptCriteria.Tables[tableName].Columns.Add("criteriaDesc", System.Type.GetType("System.String"));

            reportExtraConditionGrid1.ExtraConditionCriteria(advRptCriteria);

            return advRptCriteria;
        }
		#endregion 

        /// <summary>
        /// Choosing "Include All Children" disables the test type list and unchecks every item, so
        /// no type selection is left behind for TestWhereClause or criteria.
        /// </summary>
        private void rdoAllChildrenService_CheckedChanged(object sender, EventArgs e)
        {
            bool status = !rdoAllChildrenService.Checked;
            chklstEnrService.Enabled = status;

            if (!status)
            {
                // Clear out all current checks within test type
                for (int i = 0; i < chklstEnrService.Items.Count; i++)
                {
                    chklstEnrService.SetItemChecked(i, false);
                }
            }
        }

        /// <summary>
        /// Does the same for the result list when its "Include All Children" radio is chosen.
        /// </summary>
        private void rdoAllChildrenStatus_CheckedChanged(object sender, EventArgs e)
        {
            bool status = !rdoAllChildrenStatus.Checked;
            chklstEnrStatus.Enabled = status;

            if (!status)
            {
                // Clear out all current checks within test result
                for (int i = 0; i < chklstEnrStatus.Items.Count; i++)
                {
                    chklstEnrStatus.SetItemChecked(i, false);
                }
            }
        }

		/// <summary>
		/// Stretches the grid panel with the main panel, keeping equal side margins and 8 pixels at
		/// the bottom. Example: with a MainPanel of 1016×770 and the panel at (12, 427), it becomes
		/// 992 wide and 335 high.
		/// </summary>
		private void ReportLauncher_Resize(object sender, EventArgs e)
		{
			panel3.Width  = this.MainPanel.Width - panel3.Location.X*2;
			panel3.Height = this.MainPanel.Height - panel3.Location.Y -8;
		}

        /// <summary>
        /// The From and To pickers are enabled only while the limited date range radio is checked.
        /// </summary>
        private void rbReferralLimited_CheckedChanged(object sender, EventArgs e)
        {
            calEIDateFrom.Enabled = calEIDateTo.Enabled = rdoEIDateLimited.Checked;
        }
	}
}

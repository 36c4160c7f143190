/*
 * Collects the filter choices for a report that lists babies by physician, turns them into a SQL
 * where clause plus criteria tables, runs the report and either shows it in a Crystal Reports
 * viewer or writes it to a file. The constructor builds the report object, fills the sort, status
 * and doctor lists from its data, and restores saved settings. The basic and advanced criteria
 * panels share one spot and swap visibility. Generate validates the input, stores settings, joins
 * whereClause, criteria and advCriteria into winRun, and sends the returned DataSet to a file or
 * to the report.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Drawing;

using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Controls.ReportCondition;

using HiTrack_4_Reports;
using HiTrack_4_Reports.Reports;
using CrystalDecisions.CrystalReports.Engine;

namespace HiTrack_4_Win_PL.Forms
{
	public class ReportLauncherPhysician : ReportLaucherBaseForm
	{
		private System.Windows.Forms.Panel panelCriteria;
		private HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition reportGeneralCondition1;
		private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid reportExtraConditionGrid1;
		private System.Windows.Forms.Panel panel1;
		private HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox chkListStatus;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.ComboBox ddlSortBy;
		private System.Windows.Forms.Button btnReport;
		private System.Windows.Forms.Button btnCancel;
		private System.Windows.Forms.Panel panelAdvCriteria;
		private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition reportExtraCondition1;
		private HiTrack_4_Reports.PhysicianReport PhysicianReport;
		private System.Windows.Forms.Panel panel3;
		private System.Windows.Forms.Panel panel4;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.Button btnSelectAllDoctors;
		private System.Windows.Forms.Button btnSelectNoneDoctors;
		private HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox cbxlstDoctors;
		private System.Windows.Forms.Panel panel2;
		private System.Windows.Forms.RadioButton radioOnlyStatus;
		private System.Windows.Forms.RadioButton radioAllStatus;
		public DataSet dsReportDDL;
		private System.ComponentModel.IContainer components = null;
		/// <summary>
		/// Set once the advanced condition control has been given the report, so
		/// showPanelAdvCriteria runs that setup only on its first call.
		/// </summary>
		bool isAdvCriteriaSetUp = false;

		public ReportLauncherPhysician()
		{
			InitializeComponent();
			setStyle();
			setTitle();

			// The designer places the advanced panel far to the right; moving it onto the criteria
			// panel lets the two swap in place by visibility alone.
			panelAdvCriteria.Visible = false;
			panelAdvCriteria.Location = panelCriteria.Location;
			this.Resize += new EventHandler(ReportLauncher_Resize);

			radioOnlyStatus.CheckedChanged += new EventHandler(radioOnlyStatus_CheckedChanged);

			// The report object must be set up before getReportDDL below and before the advanced
			// panel hands it to reportExtraCondition1.
			PhysicianReport = new HiTrack_4_Reports.PhysicianReport(MainForm.Session.DataConnection.ConnectString);
			PhysicianReport.SetUpCriteria(MainForm.Session.Facility.Id, MainForm.Session.User.Id,MainForm.Session.Facility.FacilityDoctors);

			reportExtraConditionGrid1.SetParentForm(this);
			
			// The shared element list is cleared and set to null only when it holds items; an
			// empty list is left as it is.
			if(ReportElement.m_Elements != null){
				if(ReportElement.m_Elements.Count != 0){
					ReportElement.m_Elements.Clear();
					ReportElement.m_Elements = null;
				}
			}

			dsReportDDL = PhysicianReport.getReportDDL();

			ddlSortBy.ValueMember = "value";
			ddlSortBy.DisplayMember = "name";
			ddlSortBy.DataSource = dsReportDDL.Tables["sortBy"];
			// Index 0 is the default sort, which btnReport_Click sends as an empty sortBy.
			ddlSortBy.SelectedIndex = 0;

			CommonFunctions.SetupCheckedListBox(ref chkListStatus, ref dsReportDDL, "status", "label", "code");
			// The copy gets an "[Unspecified]" row with id Guid.Empty inserted at position 0, so
			// that id can be picked without adding a row to the session's own doctor table.
			DataSet dsDoctors = MainForm.Session.Facility.FacilityDoctors.Copy();
			DataRow newRow = dsDoctors.Tables["PCP"].NewRow();
			newRow["FullName"] = "[Unspecified]";
			newRow["id"] = Guid.Empty;
			dsDoctors.Tables["PCP"].Rows.InsertAt(newRow, 0);

			CommonFunctions.SetupCheckedListBox(ref cbxlstDoctors, ref dsDoctors, "PCP", "FullName", "id");
			reportGeneralCondition1.loadDDLData(ref dsReportDDL);
			reportGeneralCondition1.setupPhysicianCriteria();

			// The advanced panel is left out of stored settings and the grid is stored whole; when
			// LoadSettings returns false, every doctor is checked as the starting state.
			manager = HiTrack_4_Win_PL.Common.SettingsManagerFactory.CreateSettingsManager(35, this);
			manager.ExcludeControlWhileStoring(panelAdvCriteria.Name, panelAdvCriteria.Parent.Name);
			manager.StoreControlAsComplete(reportExtraConditionGrid1);
			if (manager.LoadSettings()==false) this.btnSelectAllDoctors_Click(null,null);
				

			// Starts the extra condition grid in "new" mode with an empty condition.
			reportExtraConditionGrid1.refreshGrid("new", new FilterCondition());
		}

		private void setStyle() 
		{
			label2.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
			chkListStatus.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);

			CommonFunctions.ApplyButtonTemplate(ref btnReport);
			CommonFunctions.ApplyButtonTemplate(ref btnCancel);
			CommonFunctions.ApplyButtonTemplate(ref btnSelectAllDoctors);
			CommonFunctions.ApplyButtonTemplate(ref btnSelectNoneDoctors);
		}
		private void setTitle() 
		{
			MainForm.htNav.TitleHeader = "Physician Report Selection Criteria";
			MainForm.htNav.TitleHeaderCount = 0;
		}


		#region NavigationControl Interface
		public override void showPanelCriteria()
		{
			panelAdvCriteria.Visible = false;
			panelCriteria.Visible = true;
		}
		
		/// <summary>
		/// Hides the basic panel and shows the advanced one. The report goes in through an IReport
		/// local because initializeVariables takes it by ref, and that happens only once per form.
		/// </summary>
		public override void showPanelAdvCriteria(string mode, FilterCondition condition)
		{
			panelCriteria.Visible = false;
			panelAdvCriteria.Visible = true;

			if(!isAdvCriteriaSetUp) {
				IReport r = PhysicianReport;
				reportExtraCondition1.initializeVariables(ref r);
				isAdvCriteriaSetUp = true;
			}
			reportExtraCondition1.setup(mode, condition);
		}

		/// <summary>
		/// Passes the mode and condition to the grid so it shows the current advanced conditions.
		/// </summary>
		public override void refreshAdvCriteria(string mode, FilterCondition condition)
		{
			reportExtraConditionGrid1.refreshGrid(mode, condition);
		}

		#endregion


		protected override void Dispose( bool disposing )
		{
			if ( disposing )
			{
				if (components != null) 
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
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ReportLauncherPhysician));
			this.panelCriteria = new System.Windows.Forms.Panel();
			this.panel2 = new System.Windows.Forms.Panel();
			this.label2 = new System.Windows.Forms.Label();
			this.ddlSortBy = new System.Windows.Forms.ComboBox();
			this.panel4 = new System.Windows.Forms.Panel();
			this.btnSelectNoneDoctors = new System.Windows.Forms.Button();
			this.label1 = new System.Windows.Forms.Label();
			this.btnSelectAllDoctors = new System.Windows.Forms.Button();
			this.cbxlstDoctors = new HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox();
			this.btnCancel = new System.Windows.Forms.Button();
			this.btnReport = new System.Windows.Forms.Button();
			this.panel1 = new System.Windows.Forms.Panel();
			this.radioOnlyStatus = new System.Windows.Forms.RadioButton();
			this.radioAllStatus = new System.Windows.Forms.RadioButton();
			this.chkListStatus = new HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox();
			this.reportGeneralCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition();
			this.panel3 = new System.Windows.Forms.Panel();
			this.reportExtraConditionGrid1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid();
			this.panelAdvCriteria = new System.Windows.Forms.Panel();
			this.reportExtraCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition();
			this.MainPanel.SuspendLayout();
			this.panelCriteria.SuspendLayout();
			this.panel2.SuspendLayout();
			this.panel4.SuspendLayout();
			this.panel1.SuspendLayout();
			this.panel3.SuspendLayout();
			this.panelAdvCriteria.SuspendLayout();
			this.SuspendLayout();
			// 
			// MainPanel
			// 
			this.MainPanel.AutoScroll = true;
			this.MainPanel.Controls.Add(this.panelAdvCriteria);
			this.MainPanel.Controls.Add(this.panelCriteria);
			this.MainPanel.Controls.Add(this.panel3);
			this.MainPanel.Size = new System.Drawing.Size(1016, 770);
         // 
         // panelCriteria
         // 
         this.panelCriteria.Controls.Add(this.panel2);
         this.panelCriteria.Controls.Add(this.panel4);
         this.panelCriteria.Controls.Add(this.btnCancel);
         this.panelCriteria.Controls.Add(this.btnReport);
         this.panelCriteria.Controls.Add(this.panel1);
         this.panelCriteria.Controls.Add(this.reportGeneralCondition1);
         this.panelCriteria.Location = new System.Drawing.Point(6, 6);
         this.panelCriteria.Name = "panelCriteria";
         this.panelCriteria.Size = new System.Drawing.Size(818, 458);
         this.panelCriteria.TabIndex = 0;
         // 
         // panel2
         // 
         this.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
         this.panel2.Controls.Add(this.label2);
         this.panel2.Controls.Add(this.ddlSortBy);
         this.panel2.Location = new System.Drawing.Point(8, 415);
         this.panel2.Name = "panel2";
         this.panel2.Size = new System.Drawing.Size(368, 40);
         this.panel2.TabIndex = 4;
         // 
         // label2
         // 
         this.label2.AutoSize = true;
         this.label2.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
         this.label2.ForeColor = System.Drawing.Color.Black;
         this.label2.Location = new System.Drawing.Point(22, 10);
         this.label2.Name = "label2";
         this.label2.Size = new System.Drawing.Size(62, 16);
         this.label2.TabIndex = 0;
         this.label2.Text = "Sort By:";
         // 
         // ddlSortBy
         // 
         this.ddlSortBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
         this.ddlSortBy.Font = new System.Drawing.Font("Arial", 10F);
         this.ddlSortBy.Location = new System.Drawing.Point(85, 7);
         this.ddlSortBy.Name = "ddlSortBy";
         this.ddlSortBy.Size = new System.Drawing.Size(192, 24);
         this.ddlSortBy.TabIndex = 1;
         // 
         // panel4
         // 
         this.panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
         this.panel4.Controls.Add(this.btnSelectNoneDoctors);
         this.panel4.Controls.Add(this.label1);
         this.panel4.Controls.Add(this.btnSelectAllDoctors);
         this.panel4.Controls.Add(this.cbxlstDoctors);
         this.panel4.Location = new System.Drawing.Point(384, 184);
         this.panel4.Name = "panel4";
         this.panel4.Size = new System.Drawing.Size(431, 224);
         this.panel4.TabIndex = 7;
         // 
         // btnSelectNoneDoctors
         // 
         this.btnSelectNoneDoctors.DialogResult = System.Windows.Forms.DialogResult.Cancel;
         this.btnSelectNoneDoctors.Location = new System.Drawing.Point(223, 194);
         this.btnSelectNoneDoctors.Name = "btnSelectNoneDoctors";
         this.btnSelectNoneDoctors.Size = new System.Drawing.Size(72, 20);
         this.btnSelectNoneDoctors.TabIndex = 9;
         this.btnSelectNoneDoctors.Text = "Select None";
         this.btnSelectNoneDoctors.Click += new System.EventHandler(this.btnSelectNoneDoctors_Click);
         // 
         // label1
         // 
         this.label1.AutoSize = true;
         this.label1.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
         this.label1.ForeColor = System.Drawing.Color.Black;
         this.label1.Location = new System.Drawing.Point(125, 4);
         this.label1.Name = "label1";
         this.label1.Size = new System.Drawing.Size(170, 16);
         this.label1.TabIndex = 2;
         this.label1.Text = "Physician(s) to include:";
         // 
         // btnSelectAllDoctors
         // 
         this.btnSelectAllDoctors.DialogResult = System.Windows.Forms.DialogResult.Cancel;
         this.btnSelectAllDoctors.Location = new System.Drawing.Point(128, 194);
         this.btnSelectAllDoctors.Name = "btnSelectAllDoctors";
         this.btnSelectAllDoctors.Size = new System.Drawing.Size(72, 20);
         this.btnSelectAllDoctors.TabIndex = 8;
         this.btnSelectAllDoctors.Text = "Select All";
         this.btnSelectAllDoctors.Click += new System.EventHandler(this.btnSelectAllDoctors_Click);
         // 
         // cbxlstDoctors
         // 
         this.cbxlstDoctors.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(241)), ((System.Byte)(225))); this.cbxlstDoctors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
         this.cbxlstDoctors.CheckOnClick = true;
         this.cbxlstDoctors.DataSource = null;
         this.cbxlstDoctors.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
         this.cbxlstDoctors.HorizontalScrollbar = true;
         this.cbxlstDoctors.Location = new System.Drawing.Point(3, 24);
         this.cbxlstDoctors.Name = "cbxlstDoctors";
         this.cbxlstDoctors.Size = new System.Drawing.Size(421, 164);
         this.cbxlstDoctors.TabIndex = 3;
         // 
         // btnCancel
         // 
         this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
         this.btnCancel.Location = new System.Drawing.Point(722, 419);
         this.btnCancel.Name = "btnCancel";
         this.btnCancel.Size = new System.Drawing.Size(88, 24);
         this.btnCancel.TabIndex = 5;
         this.btnCancel.Text = "Cancel";
         this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
         // 
         // btnReport
         // 
         this.btnReport.DialogResult = System.Windows.Forms.DialogResult.Cancel;
         this.btnReport.Location = new System.Drawing.Point(384, 419);
         this.btnReport.Name = "btnReport";
         this.btnReport.Size = new System.Drawing.Size(88, 24);
         this.btnReport.TabIndex = 4;
         this.btnReport.Text = "Generate";
         this.btnReport.Click += new System.EventHandler(this.btnReport_Click);
         // 
         // panel1
         // 
         this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
         this.panel1.Controls.Add(this.radioOnlyStatus);
         this.panel1.Controls.Add(this.radioAllStatus);
         this.panel1.Controls.Add(this.chkListStatus);
         this.panel1.Location = new System.Drawing.Point(384, 8);
         this.panel1.Name = "panel1";
         this.panel1.Size = new System.Drawing.Size(431, 170);
         this.panel1.TabIndex = 2;
         // 
         // radioOnlyStatus
         // 
         this.radioOnlyStatus.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
         this.radioOnlyStatus.ForeColor = System.Drawing.Color.Black;
         this.radioOnlyStatus.Location = new System.Drawing.Point(8, 27);
         this.radioOnlyStatus.Name = "radioOnlyStatus";
         this.radioOnlyStatus.Size = new System.Drawing.Size(128, 24);
         this.radioOnlyStatus.TabIndex = 4;
         this.radioOnlyStatus.Text = "Include only:";
         // 
         // radioAllStatus
         // 
         this.radioAllStatus.Checked = true;
         this.radioAllStatus.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
         this.radioAllStatus.ForeColor = System.Drawing.Color.Black;
         this.radioAllStatus.Location = new System.Drawing.Point(8, 3);
         this.radioAllStatus.Name = "radioAllStatus";
         this.radioAllStatus.Size = new System.Drawing.Size(152, 24);
         this.radioAllStatus.TabIndex = 3;
         this.radioAllStatus.TabStop = true;
         this.radioAllStatus.Text = "Include any status";
         // 
         // chkListStatus
         // 
         this.chkListStatus.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(241)), ((System.Byte)(225))); this.chkListStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
         this.chkListStatus.CheckOnClick = true;
         this.chkListStatus.DataSource = null;
         this.chkListStatus.Enabled = false;
         this.chkListStatus.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
         this.chkListStatus.Location = new System.Drawing.Point(3, 55);
         this.chkListStatus.Name = "chkListStatus";
         this.chkListStatus.Size = new System.Drawing.Size(421, 110);
         this.chkListStatus.TabIndex = 2;
         // 
         // reportGeneralCondition1
         // 
         this.reportGeneralCondition1.BirthFacility = new System.Guid("00000000-0000-0000-0000-000000000000");
         this.reportGeneralCondition1.DateFilterOption = "birth_datetime";
         this.reportGeneralCondition1.EndDateForProcessing = new System.DateTime(2004, 9, 30, 15, 13, 1, 890);
         this.reportGeneralCondition1.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
         this.reportGeneralCondition1.IncludeGroupBy = true;
         this.reportGeneralCondition1.IPScreeningSite = new System.Guid("00000000-0000-0000-0000-000000000000");
         this.reportGeneralCondition1.Location = new System.Drawing.Point(8, 8);
         this.reportGeneralCondition1.Name = "reportGeneralCondition1";
         this.reportGeneralCondition1.Nursery = new System.Guid("00000000-0000-0000-0000-000000000000");
         this.reportGeneralCondition1.Size = new System.Drawing.Size(368, 408);
         this.reportGeneralCondition1.StartDateForProcessing = new System.DateTime(2004, 7, 2, 0, 0, 0, 0);
         this.reportGeneralCondition1.TabIndex = 0;
         this.reportGeneralCondition1.TestTypeFilterOption = "all";
         // 
         // panel3
         // 
         this.panel3.Controls.Add(this.reportExtraConditionGrid1);
         this.panel3.Location = new System.Drawing.Point(14, 467);
         this.panel3.Name = "panel3";
         this.panel3.Size = new System.Drawing.Size(696, 160);
			this.panel3.TabIndex = 6;
			// 
			// reportExtraConditionGrid1
			// 
			this.reportExtraConditionGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.reportExtraConditionGrid1.Location = new System.Drawing.Point(0, 0);
			this.reportExtraConditionGrid1.Name = "reportExtraConditionGrid1";
			this.reportExtraConditionGrid1.Size = new System.Drawing.Size(696, 160);
			this.reportExtraConditionGrid1.TabIndex = 1;
			// 
			// panelAdvCriteria
			// 
			this.panelAdvCriteria.Controls.Add(this.reportExtraCondition1);
			this.panelAdvCriteria.Location = new System.Drawing.Point(990, 34);
			this.panelAdvCriteria.Name = "panelAdvCriteria";
			this.panelAdvCriteria.Size = new System.Drawing.Size(672, 566);
			this.panelAdvCriteria.TabIndex = 1;
			// 
			// reportExtraCondition1
			// 
			this.reportExtraCondition1.Location = new System.Drawing.Point(0, 0);
			this.reportExtraCondition1.Name = "reportExtraCondition1";
			this.reportExtraCondition1.Size = new System.Drawing.Size(672, 592);
			this.reportExtraCondition1.TabIndex = 0;
			// 
			// ReportLauncherPhysician
			// 
			this.AcceptButton = this.btnReport;
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.CancelButton = this.btnCancel;
			this.ClientSize = new System.Drawing.Size(1036, 780);
			this.Name = "ReportLauncherPhysician";
			this.MainPanel.ResumeLayout(false);
			this.panelCriteria.ResumeLayout(false);
			this.panel2.ResumeLayout(false);
			this.panel2.PerformLayout();
			this.panel4.ResumeLayout(false);
			this.panel4.PerformLayout();
			this.panel1.ResumeLayout(false);
			this.panel3.ResumeLayout(false);
			this.panelAdvCriteria.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion

		#region Private Events
		/// <summary>
		/// The wait UI is turned on first, so each early return and each catch turns it off again
		/// before showing a message. Checks run in this order: status selection, the general
		/// condition rules, then at least one doctor.
		/// </summary>
		private void btnReport_Click(object sender, System.EventArgs e)
		{
			MainForm.ShowUserWaitUI(true);
			try
			{

				if (radioOnlyStatus.Checked && chkListStatus.CheckedItems.Count == 0)
				{
					MainForm.ShowUserWaitUI(false);
					MessageBox.Show("You must select at least one status criteria checkbox!", "HI*TRACK");
					return;
				}
				bool ruleBroken = !this.reportGeneralCondition1.IsOKToGenerateReport();
				if (ruleBroken) { MainForm.ShowUserWaitUI(false); return; }
				if (this.cbxlstDoctors.CheckedItems.Count <= 0) 
				{
					MainForm.ShowUserWaitUI(false);
					MessageBox.Show("At least one Physician must be selected in order to generate a Physician Report.","HI*TRACK");
					return;
				}

				// Settings are stored in memory only after every check has passed.
				this.mode = SAVE_SETTINGS_MODE.SAVE;
				this.manager.StoreSettingsInMemory();

				DataSet ds;

				string sortBy = "";
				string sortByDesc = "";
				// With the default entry (index 0), sortBy stays empty and the description is
				// fixed text; any other entry sends its value and its shown text.
				if (ddlSortBy.SelectedIndex != 0) 
				{
					sortBy = (string)ddlSortBy.SelectedValue;
					sortByDesc = ddlSortBy.Text;
				}
				else sortByDesc = "Child's Name";

				HiTrack_4_Reports.Physician physicianReport = new Physician();

				String IncludePhoneAddress = reportGeneralCondition1.getContactInfo();
				// Sets the version text object in Section23 of the layout before data is bound.
				TextObject verInfo = (TextObject) physicianReport.Section23.ReportObjects["HTVersionInfo"];
				verInfo.Text = "HI*TRACK Version 4.6.4";

				// The explanation section is filled only when the method description option is on,
				// the same flag passed to winRun.
				if (reportGeneralCondition1.getMethodDesc()==true) 
				{
					CrystalDecisions.CrystalReports.Engine.Section RawExplanationSection = physicianReport.ExplanationSection;
					this.PhysicianReport.SetExplanationText(ref RawExplanationSection);
				}

				ds = this.PhysicianReport.winRun(this.whereClause(), 		
					IncludePhoneAddress,reportGeneralCondition1.getMethodDesc(), sortBy, MainForm.Session.Facility.Name, sortByDesc, this.criteria(),this.advCriteria());

				// winRun sets this flag; with no rows the user gets a message and neither a file
				// nor a viewer is produced.
				if (!PhysicianReport.ResultsPresentInReportData)
				{
					MainForm.ShowUserWaitUI(false);
					MessageBox.Show("No data retrieved with the current search criteria. Please try changing your criteria.\n\nThis report lists babies by their Primary Care Provider.  The list for each Physician or Physician Group starts on a new page.", "HI*TRACK");
					return;
				}

				// Modes other than PAPER write the DataSet to a Temp\Physician folder under the
				// startup path, as CSV only in CSV mode, then open the file and stop.
				if (generate_mode != REPORT_GENERATE_MODE.PAPER)
				{
					string fileLocation =	ReportCommon.WriteReportToFile((generate_mode == REPORT_GENERATE_MODE.CSV),
						ref ds, System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "Temp", "Physician"), "");

					CommonFunctions.OpenOnDesktop(fileLocation);
					MainForm.ShowUserWaitUI(false);
					return;
				}

				physicianReport.SetDataSource(ds);
				physicianReport.Refresh();
				// Section6 is shown only when contact info is "Y", the same value passed to
				// winRun.
				if (IncludePhoneAddress == "Y") 
				{
					physicianReport.Section6.SectionFormat.EnableSuppress = false;
				}
				else 
				{
					physicianReport.Section6.SectionFormat.EnableSuppress = true;
				}

				ReportDisplayForm displayForm = new ReportDisplayForm();
				displayForm.SetReportWindowTitle("HI*TRACK 4.6.4 Physicians Report - Generated on " + DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToShortTimeString());
				displayForm.crystalReportViewer1.ReportSource = physicianReport;

				MainForm.ShowUserWaitUI(false);
				displayForm.Show();
			}
			catch (HiTrack_4_Reports.Exceptions.QueryTooComplex)
			{
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show("The criteria you have selected is too complex.\nPlease try simplifying your criteria.");
				return;
			}
			catch (Exception oE) 
			{
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show("An unexpected error occurred when generating the report.\n\nDetails:\n" + oE.Message);
			} 
		}
		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Reports);
		}

		#endregion		

		#region GeneralCondition, specific condition, and advance condtion criterias

		//*** bycode
		public string SpecificConditionWhereClause()
		{
			string whereClause = "";

			// No doctor filter is added when every doctor is checked. For example, 5 of 5 checked
			// gives no clause, while 3 of 5 gives a Physician_id clause.
			if (this.cbxlstDoctors.CheckedItems.Count < this.cbxlstDoctors.Items.Count) whereClause += this.cbxlstDoctors.GenerateWhereClause("Physician_id");
         
			// The status filter applies only under "Include only" with part of the list checked.
			// It matches babies through a subquery on baby_classification, joined to any doctor
			// clause with AND.
			if (radioOnlyStatus.Checked && chkListStatus.CheckedItems.Count < chkListStatus.Items.Count)
			{
				if (whereClause.Trim() != string.Empty) whereClause += " AND ";

				whereClause +="vwBabyFullForFacility.id in (select baby_id from baby_classification where ";
				whereClause += chkListStatus.GenerateWhereClause("classf_code") + ")";
			}
			return whereClause;			
		}

		/// <summary>
		/// Builds a comma-separated list of checked status labels and adds it as one criteria row.
		/// It reads labels by list index from the "status" table, so the list order must match that
		/// table's row order. The row name is the radio text minus its last character, so "Include
		/// only:" becomes "Include only".
		/// </summary>
		public void SpecificConditionCriteria(ref DataSet ds)
		{		
			string statusValue = "";

			if (radioOnlyStatus.Checked)
			{
				for(int i=0; i < chkListStatus.Items.Count; i++) {
					if (chkListStatus.GetItemChecked(i)) {
						if (statusValue != "") statusValue += ", ";
						statusValue += dsReportDDL.Tables["status"].Rows[i]["label"];
					}
				}
			}
			if(statusValue !="") reportGeneralCondition1.insertIntoReportCriteria(ref ds, this.radioOnlyStatus.Text.Substring(0, this.radioOnlyStatus.Text.Length-1), statusValue);
		}
		//eo: bycode

		#endregion


		#region Private methods

		private string whereClause()
		{
			// Joins the general, specific and extra-grid clauses with AND, skipping any that are
			// empty, then always appends the facility id test. So with no filters chosen the
			// result is just the facility condition.
			string whereClauseResult = reportGeneralCondition1.GeneralConditionWhereClause();
			string whereClauseSpecific = this.SpecificConditionWhereClause();

			if (whereClauseResult == "") whereClauseResult = whereClauseSpecific;
			else
			{
				if (whereClauseSpecific != "")
				{
					if (!whereClauseResult.Trim().ToLower().EndsWith("AND") && !whereClauseSpecific.Trim().ToLower().StartsWith("AND")) whereClauseResult += " AND ";
					whereClauseResult += whereClauseSpecific;
				}					
			}

			// where clause from extra criteria 
			whereClauseSpecific = this.reportExtraConditionGrid1.ExtraConditionWhereClause();
			if (whereClauseResult == "") whereClauseResult = whereClauseSpecific;
			else
			{
				if (whereClauseSpecific != "") whereClauseResult = whereClauseResult + " AND " + whereClauseSpecific;
			}

			if (whereClauseResult != "") whereClauseResult += " AND ";					
			whereClauseResult +=  "dbo.vwBabyFullForFacility.facility_id = '" + MainForm.Session.Facility.Id.ToString() + "'";

			//build sql based on settings
			Boolean return_value = false;
			// Unless the facility setting is "Y", the generated in-patient exclusion text is
			// appended to the clause as it stands.
			string IncludeInpatientScreeningBabies = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports",MainForm.Session.Facility.Id,MainForm.Session.Facility.Id,Guid.Empty,MainForm.Session.User.Id, ref return_value);

			if (IncludeInpatientScreeningBabies != "Y") //inpatient screening localized - default is to exclude in-patient screening babies
			{
				whereClauseResult += HiTrack_4.BusinessLayer.Common.GenerateExcludeIPBabiesWhereClause("dbo.vwBabyFullForFacility", MainForm.Session.Facility.Id);
			}

			return whereClauseResult;
		}

		/// <summary>
		/// Returns a "criteria" table with criteriaName and criteriaValue columns. General rows
		/// come first, then the status row, then a note when in-patient babies are included; the
		/// same setting drives the exclusion in whereClause.
		/// </summary>
		public DataSet criteria()
		{
			DataSet resultDs = new DataSet();

			string criteriaStr = "criteria";
			resultDs.Tables.Add(criteriaStr);
			resultDs.Tables[criteriaStr].Columns.Add("criteriaName", System.Type.GetType("System.String"));
			resultDs.Tables[criteriaStr].Columns.Add("criteriaValue", System.Type.GetType("System.String"));

			reportGeneralCondition1.GeneralConditionCriteria(ref resultDs);
			this.SpecificConditionCriteria(ref resultDs);

			//insert into a report criteria according to build settings
			Boolean return_value = false;
			string IncludeInpatientScreeningBabies = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports",MainForm.Session.Facility.Id,MainForm.Session.Facility.Id,Guid.Empty,MainForm.Session.User.Id, ref return_value);
			if (IncludeInpatientScreeningBabies == "Y") //inpatient screening localized - default is to exclude in-patient screening babies
			{
				ReportCommon.InsertIntoReportCriteria(ref resultDs, String.Empty, "Babies needing Inpatient screening are included.");
			}

			return resultDs;
		}

		/// <summary>
		/// Returns a one-column "advCriteria" table that the extra condition grid fills with
		/// descriptions of its conditions.
		/// </summary>
		public DataSet advCriteria()
		{
			DataSet resultDs = new DataSet();

			string advCriteriaStr = "advCriteria";
			resultDs.Tables.Add(advCriteriaStr);
			resultDs.Tables[advCriteriaStr].Columns.Add("criteriaDesc", System.Type.GetType("System.String"));

			reportExtraConditionGrid1.ExtraConditionCriteria(resultDs);
			return resultDs;
		}
		#endregion

		/// <summary>
		/// Switching back to "Include any status" disables the status list and unchecks every item,
		/// so it starts empty when enabled again.
		/// </summary>
		private void radioOnlyStatus_CheckedChanged(object sender, EventArgs e)
		{
			if (this.radioOnlyStatus.Checked == false)
			{
				this.chkListStatus.Enabled = false;
				for(int i = 0; i < chkListStatus.Items.Count; i++)	chkListStatus.SetItemChecked(i, false);
			}
			else this.chkListStatus.Enabled = true;

		}

		private void btnSelectAllDoctors_Click(object sender, EventArgs e)
		{
			for(int i = 0; i < this.cbxlstDoctors.Items.Count; i++)	cbxlstDoctors.SetItemChecked(i, true);
		}

		private void btnSelectNoneDoctors_Click(object sender, EventArgs e)
		{
			for(int i = 0; i < this.cbxlstDoctors.Items.Count; i++)	cbxlstDoctors.SetItemChecked(i, false);		
		}

		/// <summary>
		/// Keeps panel3 at its left margin on both sides and 8 pixels above the bottom. With the
		/// designer sizes, the width is 1016 − 2×14 = 988 and the height is 770 − 467 − 8 = 295.
		/// </summary>
		private void ReportLauncher_Resize(object sender, EventArgs e)
		{
			this.panel3.Width=this.MainPanel.Width-this.panel3.Location.X * 2;
			this.panel3.Height=this.MainPanel.Height - this.panel3.Location.Y-8;
		}
	}
}

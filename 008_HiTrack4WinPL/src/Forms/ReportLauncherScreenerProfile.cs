/*
 * Collects the criteria for the screener profile report, runs the report query, and either exports
 * the rows to a file or shows them in a report viewer window. The constructor links the
 * extra-condition grid to this form, builds the report-data object from the session's facility,
 * user and doctors, fills the general-condition dropdowns and restores saved settings before the
 * grid's first refresh. The base form switches between the general panel and the
 * advanced-condition editor through the three overrides. On Generate, whereClause, includeMode and
 * criteria all read the same radio buttons and the facility's inpatient-babies setting, so the
 * query filter and the printed criteria match.
 */
namespace HiTrack_4_Win_PL.Forms
{
	using System;
	using System.Drawing;
	using System.ComponentModel;
	using System.Windows.Forms;
	using HiTrack_4_Win_PL.Common;
	using System.Data;
	using System.Data.SqlClient;
	using System.Diagnostics;

	using HiTrack_4_Win_PL.Controls;	
	using CrystalDecisions.CrystalReports.Engine;
	using CrystalDecisions.Windows.Forms;
	using HiTrack_4_Reports;
	using HiTrack_4_Reports.Reports;
	using HiTrack_4_Reports.Exceptions;
	using HiTrack_4_Win_PL.Controls.ReportCondition;

	/// <summary>
	/// Summary description for ReportLauncherScreenerProfile.
	/// </summary>
	public class ReportLauncherScreenerProfile: ReportLaucherBaseForm
	{
		/// <summary>
		/// Created once in the constructor and reused by every Generate click; the advanced editor
		/// is also given this same object.
		/// </summary>
		private HiTrack_4_Reports.ScreenerProfileReport ScreenerProfile_ReportData;
		private ReportGeneralCondition reportGeneralCondition1;
		private ReportExtraConditionGrid reportExtraConditionGrid1;
		private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition reportExtraCondition1;

		/// <summary>
		/// Makes sure the advanced editor's initializeVariables runs only on the first
		/// showPanelAdvCriteria call.
		/// </summary>
		private bool isAdvCriteriaSetUp = false;
		private System.Windows.Forms.Button btnGenerate;
		private System.Windows.Forms.Button btnCancel;
		private System.Windows.Forms.Panel pnlGeneralCriteria;
		private System.Windows.Forms.Panel pnlAdvancedCriteria;
		private System.Windows.Forms.Panel panel1;
		private Label lblInclude;
		private GroupBox groupBox1;
		private RadioButton rbBoth;
		private RadioButton rbABR;
		private RadioButton rbOAE;

		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;

		public ReportLauncherScreenerProfile()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();

			// Gives the grid a reference to this form.
			reportExtraConditionGrid1.SetParentForm(this);

			ScreenerProfile_ReportData = new HiTrack_4_Reports.ScreenerProfileReport(MainForm.Session.DataConnection.ConnectString);
			// Must run after construction and before any winRun, using the current facility id,
			// user id and facility doctors.
			ScreenerProfile_ReportData.SetUpCriteria(MainForm.Session.Facility.Id, MainForm.Session.User.Id, MainForm.Session.Facility.FacilityDoctors);

			DataSet dds = ReportCommon.getReportDDL(MainForm.Session.DataConnection.ConnectString);
			reportGeneralCondition1.loadDDLData(ref dds);
			// Test type is chosen with the Include radio buttons on this form instead, so the
			// control's own test-type and contact options are turned off and grouping is hidden.
			reportGeneralCondition1.setTestTypeDisabled();
			reportGeneralCondition1.setContactDisabled();
			reportGeneralCondition1.HideGroupingOptions();

			// The element list is static and shared. It is cleared and set to null only when it
			// holds items, and an empty list is left in place.
			if (ReportElement.m_Elements != null)
			{
				if (ReportElement.m_Elements.Count != 0)
				{
					ReportElement.m_Elements.Clear();
					ReportElement.m_Elements = null;
				}
			}

			MainForm.htNav.TitleHeader = "Screener Profile Report Selection Criteria";
			MainForm.htNav.TitleHeaderCount = 0;

			CommonFunctions.ApplyButtonTemplate(ref this.btnGenerate);
			CommonFunctions.ApplyButtonTemplate(ref this.btnCancel);
			// Sets Both as the default before LoadSettings, so a stored choice can replace it.
			rbBoth.Checked = true;

			manager = SettingsManagerFactory.CreateSettingsManager(15, this);
			// The advanced panel is not saved with the settings, but the grid is saved whole.
			manager.ExcludeControlWhileStoring(pnlAdvancedCriteria.Name, pnlAdvancedCriteria.Parent.Name);
			manager.StoreControlAsComplete(reportExtraConditionGrid1);

			// Settings must load before the grid refresh. The refresh uses "new" mode with an
			// empty FilterCondition.
			manager.LoadSettings();
			reportExtraConditionGrid1.refreshGrid("new", new HiTrack_4_Reports.Reports.FilterCondition());
			
			this.Resize +=new EventHandler (ReportLauncher_Resize);
		}
		public override void showPanelCriteria()
		{
			pnlAdvancedCriteria.Visible = false;
			pnlGeneralCriteria.Visible = true;
		}
		public override void showPanelAdvCriteria(string mode, FilterCondition condition)
		{
			pnlGeneralCriteria.Visible = false;
			// The designer places the advanced panel off to the side at x 792, so it is moved onto
			// the general panel's spot. The editor is then sized 50 px smaller than the panel each
			// way, for example 616x416 becomes 566x366.
			pnlAdvancedCriteria.Location = pnlGeneralCriteria.Location;
			reportExtraCondition1.Width = pnlAdvancedCriteria.Width - 50;
			reportExtraCondition1.Height = pnlAdvancedCriteria.Height - 50;

			if (!isAdvCriteriaSetUp)
			{
				// Copied to a local IReport variable because initializeVariables takes it by ref.
				HiTrack_4_Reports.IReport report_data = ScreenerProfile_ReportData;
				reportExtraCondition1.initializeVariables(ref report_data);
				isAdvCriteriaSetUp = true;
			}
			reportExtraCondition1.setup(mode, condition);
			pnlAdvancedCriteria.Visible = true;
		}
		public override void refreshAdvCriteria(string mode, FilterCondition condition)
		{
			reportExtraConditionGrid1.refreshGrid(mode, condition);
		}
		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			// Cancel returns to the Reports navigation screen without saving settings.
			MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Reports);
		}
		private void btnGenerate_Click(object sender, System.EventArgs e)
		{
			try
			{
				// Returns before the wait UI is shown, so there is nothing to undo.
				if (!reportGeneralCondition1.IsOKToGenerateReport())
					return;

				MainForm.ShowUserWaitUI(true);
				// Settings are stored in memory before the query runs, so they are kept even if no
				// data comes back.
				mode = SAVE_SETTINGS_MODE.SAVE;
				manager.StoreSettingsInMemory();

				HiTrack_4_Reports.ScreenerProfile cr = new HiTrack_4_Reports.ScreenerProfile();

				DataSet data_in_ds = ScreenerProfile_ReportData.winRun(whereClause(), includeMode(), criteria(), advCriteria());

				// This flag is read from the report-data object after winRun. The returned
				// DataSet's row count is not checked.
				if (!ScreenerProfile_ReportData.ResultsPresentInReportData)
				{
					MainForm.ShowUserWaitUI(false);
					MessageBox.Show("No data retrieved with the current search criteria. Please try changing your criteria.\n\nThis report shows screening outcome rates broken down by screening Facility, Screener and then the stage of screening.  Audiologists are included as Screeners on this report as well as other screens in HITRACK.  All results are counted unless filtered by technology type.", "HI*TRACK");
					return;
				}

				string file_full_path;
				// Any mode other than PAPER writes a file under StartupPath\Temp\ScreenerProfile,
				// as CSV when the mode is CSV, opens it and returns before the report document is
				// set up.
				if (generate_mode != HiTrack_4_Win_PL.Forms.ReportLaucherBaseForm.REPORT_GENERATE_MODE.PAPER)
				{
					file_full_path = HiTrack_4_Reports.ReportCommon.WriteReportToFile(generate_mode == HiTrack_4_Win_PL.Forms.ReportLaucherBaseForm.REPORT_GENERATE_MODE.CSV, ref data_in_ds, 
						System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "Temp", "ScreenerProfile"), "");

					CommonFunctions.OpenOnDesktop(file_full_path);
					MainForm.ShowUserWaitUI(false);
					return;
				}
				TextObject version_text = (TextObject)cr.Section11.ReportObjects["HTVersionInfo"];
				version_text.Text = "HI*TRACK Version 4.6.4";

				Section section10 = cr.Section10;
				// Section10 is shown only when a method description is asked for, and the
				// explanation text is filled in only in that case.
				section10.SectionFormat.EnableSuppress = !reportGeneralCondition1.getMethodDesc();
				if (reportGeneralCondition1.getMethodDesc())
				{
					Section section12 = cr.ExplanationSection;
					ScreenerProfile_ReportData.SetExplanationText(ref section12);
				}

				// The data source is set before Refresh so that the viewer shows the new rows.
				cr.SetDataSource(data_in_ds);
				cr.Refresh();

				ReportDisplayForm report_display_form = new ReportDisplayForm();
				report_display_form.SetReportWindowTitle("HI*TRACK 4.6.4 Screener Profile Report - Generated on " + DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToShortTimeString());
				report_display_form.crystalReportViewer1.ReportSource = cr;
				MainForm.ShowUserWaitUI(false);
				report_display_form.Show();
			}
			catch (QueryTooComplex)
			{
				// QueryTooComplex is caught before the general handler so it gets its own message.
				// Both handlers hide the wait UI first.
				MainForm.ShowUserWaitUI(false);
				System.Windows.Forms.MessageBox.Show("The criteria you have selected is too complex.\nPlease try simplifying your criteria.");
			}
			catch (Exception ex)
			{
				MainForm.ShowUserWaitUI(false);
				System.Windows.Forms.MessageBox.Show("An unexpected error occurred when generating the report.\n\nDetails:\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
			}
		}
		private void IsDataPresent(DataTable g_or_f)
		{
			if (g_or_f.Rows.Count == 0)
			{
				throw(new System.ApplicationException("No data retrieved with the current search criteria. Please try changing your criteria."));
			}			
		}

		/// <summary>
		/// Checks OAE first, then ABR, and falls back to BOTH, so BOTH is also returned when no
		/// button is checked.
		/// </summary>
		public short includeMode()
		{
			if (rbOAE.Checked)
			{
				return (short)ScreenerProfileReport.IncludeMode.OAE;
			}
			else if (rbABR.Checked)
			{
				return (short)ScreenerProfileReport.IncludeMode.ABR;
			}
			else
			{
				return (short)ScreenerProfileReport.IncludeMode.BOTH;
			}
		}

		public string whereClause()
		{
			string where = "where ";

			// Each branch adds the first predicate right after "where ". The Both list is the ABR
			// value plus the three OAE values.
			if (rbABR.Checked)
				where += "test_type='DAF0BBBB-FA1C-4398-9230-045D3CE59603'";
			if (rbOAE.Checked)
				where += "test_type in('DAF0BBBB-FA1C-4398-9230-045D3CE59601','DAF0BBBB-FA1C-4398-9230-045D3CE59602','daf0bbbb-fa1c-4398-9230-045d3ce59699')";
			if (rbBoth.Checked)
				where += "test_type in('DAF0BBBB-FA1C-4398-9230-045D3CE59603','DAF0BBBB-FA1C-4398-9230-045D3CE59601','DAF0BBBB-FA1C-4398-9230-045D3CE59602','daf0bbbb-fa1c-4398-9230-045d3ce59699')";
		
			string general_condition_where_clause = reportGeneralCondition1.GeneralConditionWhereClause();
			string extra_condition_where_clause = reportExtraConditionGrid1.ExtraConditionWhereClause();

			// The general and extra clauses are joined with AND only when they are not blank.
			if (general_condition_where_clause.Trim() != string.Empty)
				where = where + " AND " + general_condition_where_clause;

			if (extra_condition_where_clause.Trim() != string.Empty)
				where = where + " AND " + extra_condition_where_clause;

            bool not_from_screening_settings_table = false;
            string include_ip_babies_setting = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", MainForm.Session.Facility.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, ref not_from_screening_settings_table);

            // The exclusion clause is added for any setting value other than exactly "Y",
            // including an empty one.
            if (include_ip_babies_setting != "Y")
				where += HiTrack_4.BusinessLayer.Common.GenerateExcludeIPBabiesWhereClause("dbo.vwBabyFullForFacility", MainForm.Session.Facility.Id);

			return where;			
		}

		/// <summary>
		/// Builds a "criteria" table with name and value string columns. It adds the Include row
		/// and then the general-condition rows.
		/// </summary>
		public DataSet criteria()
		{
			DataSet newds = new DataSet();						
			string table_name = "criteria";
			newds.Tables.Add(table_name);

			newds.Tables[table_name].Columns.Add("criteriaName", System.Type.GetType("System.String"));
			newds.Tables[table_name].Columns.Add("criteriaValue", System.Type.GetType("System.String"));

			string include_criteria = string.Empty;
			if (rbABR.Checked) include_criteria = "ABR Only";
			if (rbOAE.Checked) include_criteria = "OAE Only";
			if (rbBoth.Checked) include_criteria = "Both OAE and ABR";

           HiTrack_4_Reports.ReportCommon.InsertIntoReportCriteria(ref newds, "Include", include_criteria);

			reportGeneralCondition1.GeneralConditionCriteria(ref newds);

            bool not_from_screening_settings_table = false;
            string include_ip_babies_setting = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", MainForm.Session.Facility.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, ref not_from_screening_settings_table);

            // Matches whereClause: inpatient babies are excluded unless the setting is "Y", and
            // this row is added only when it is "Y".
            if (include_ip_babies_setting == "Y")
                HiTrack_4_Reports.ReportCommon.InsertIntoReportCriteria(ref newds, "IP Babies", "Babies in Inpatient states are included.");

			return newds;
		}

		/// <summary>
		/// Builds a single-column "advCriteria" table that the grid fills with one description per
		/// extra condition.
		/// </summary>
		public DataSet advCriteria()
		{
			DataSet newds = new DataSet();						

			string table_name = "advCriteria";
			newds.Tables.Add(table_name);

			newds.Tables[table_name].Columns.Add("criteriaDesc", System.Type.GetType("System.String"));

			reportExtraConditionGrid1.ExtraConditionCriteria(newds);

			return newds;
		}

		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// The container is disposed only on explicit disposal, not from a finalizer.
			if( disposing )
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ReportLauncherScreenerProfile));
            this.reportGeneralCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition();
            this.reportExtraConditionGrid1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid();
            this.reportExtraCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition();
            this.btnGenerate = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.pnlGeneralCriteria = new System.Windows.Forms.Panel();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.rbBoth = new System.Windows.Forms.RadioButton();
            this.rbABR = new System.Windows.Forms.RadioButton();
            this.rbOAE = new System.Windows.Forms.RadioButton();
            this.lblInclude = new System.Windows.Forms.Label();
            this.panel1 = new System.Windows.Forms.Panel();
            this.pnlAdvancedCriteria = new System.Windows.Forms.Panel();
            this.MainPanel.SuspendLayout();
            this.pnlGeneralCriteria.SuspendLayout();
            this.groupBox1.SuspendLayout();
            this.panel1.SuspendLayout();
            this.pnlAdvancedCriteria.SuspendLayout();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.pnlGeneralCriteria);
            this.MainPanel.Controls.Add(this.pnlAdvancedCriteria);
            this.MainPanel.Controls.Add(this.panel1);
            this.MainPanel.Size = new System.Drawing.Size(1272, 758);
            // 
            // reportGeneralCondition1
            // 
            this.reportGeneralCondition1.BirthFacility = new System.Guid("00000000-0000-0000-0000-000000000000");
            this.reportGeneralCondition1.DateFilterOption = "birth_datetime";
            this.reportGeneralCondition1.EndDateForProcessing = new System.DateTime(2004, 8, 30, 9, 36, 20, 205);
            this.reportGeneralCondition1.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.reportGeneralCondition1.IncludeGroupBy = false;
            this.reportGeneralCondition1.IPScreeningSite = new System.Guid("00000000-0000-0000-0000-000000000000");
            this.reportGeneralCondition1.Location = new System.Drawing.Point(8, 8);
            this.reportGeneralCondition1.Name = "reportGeneralCondition1";
            this.reportGeneralCondition1.Nursery = new System.Guid("00000000-0000-0000-0000-000000000000");
            this.reportGeneralCondition1.Size = new System.Drawing.Size(370, 405);
            this.reportGeneralCondition1.StartDateForProcessing = new System.DateTime(2004, 6, 1, 0, 0, 0, 0);
            this.reportGeneralCondition1.TabIndex = 0;
            this.reportGeneralCondition1.TestTypeFilterOption = "all";
            // 
            // reportExtraConditionGrid1
            // 
            this.reportExtraConditionGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.reportExtraConditionGrid1.Location = new System.Drawing.Point(0, 0);
            this.reportExtraConditionGrid1.Name = "reportExtraConditionGrid1";
            this.reportExtraConditionGrid1.Size = new System.Drawing.Size(696, 208);
            this.reportExtraConditionGrid1.TabIndex = 0;
            // 
            // reportExtraCondition1
            // 
            this.reportExtraCondition1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.reportExtraCondition1.Location = new System.Drawing.Point(0, 0);
            this.reportExtraCondition1.Name = "reportExtraCondition1";
            this.reportExtraCondition1.Size = new System.Drawing.Size(616, 416);
            this.reportExtraCondition1.TabIndex = 1;
            // 
            // btnGenerate
            // 
            this.btnGenerate.Location = new System.Drawing.Point(384, 377);
            this.btnGenerate.Name = "btnGenerate";
            this.btnGenerate.Size = new System.Drawing.Size(75, 23);
            this.btnGenerate.TabIndex = 2;
            this.btnGenerate.Text = "Generate";
            this.btnGenerate.Click += new System.EventHandler(this.btnGenerate_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.btnCancel.Location = new System.Drawing.Point(509, 377);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 23);
            this.btnCancel.TabIndex = 3;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // pnlGeneralCriteria
            // 
            this.pnlGeneralCriteria.Controls.Add(this.groupBox1);
            this.pnlGeneralCriteria.Controls.Add(this.btnGenerate);
            this.pnlGeneralCriteria.Controls.Add(this.btnCancel);
            this.pnlGeneralCriteria.Controls.Add(this.reportGeneralCondition1);
            this.pnlGeneralCriteria.Location = new System.Drawing.Point(8, 8);
            this.pnlGeneralCriteria.Name = "pnlGeneralCriteria";
            this.pnlGeneralCriteria.Size = new System.Drawing.Size(784, 416);
            this.pnlGeneralCriteria.TabIndex = 4;
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.rbBoth);
            this.groupBox1.Controls.Add(this.rbABR);
            this.groupBox1.Controls.Add(this.rbOAE);
            this.groupBox1.Controls.Add(this.lblInclude);
            this.groupBox1.ForeColor = System.Drawing.Color.Black;
            this.groupBox1.Location = new System.Drawing.Point(384, 2);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(200, 102);
            this.groupBox1.TabIndex = 7;
            this.groupBox1.TabStop = false;
            // 
            // rbBoth
            // 
            this.rbBoth.AutoSize = true;
            this.rbBoth.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
            this.rbBoth.Location = new System.Drawing.Point(139, 75);
            this.rbBoth.Name = "rbBoth";
            this.rbBoth.Size = new System.Drawing.Size(55, 20);
            this.rbBoth.TabIndex = 9;
            this.rbBoth.Text = "Both";
            // 
            // rbABR
            // 
            this.rbABR.AutoSize = true;
            this.rbABR.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
            this.rbABR.Location = new System.Drawing.Point(75, 75);
            this.rbABR.Name = "rbABR";
            this.rbABR.Size = new System.Drawing.Size(53, 20);
            this.rbABR.TabIndex = 8;
            this.rbABR.Text = "ABR";
            // 
            // rbOAE
            // 
            this.rbOAE.AutoSize = true;
            this.rbOAE.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.rbOAE.Location = new System.Drawing.Point(11, 75);
            this.rbOAE.Name = "rbOAE";
            this.rbOAE.Size = new System.Drawing.Size(53, 20);
            this.rbOAE.TabIndex = 7;
            this.rbOAE.Text = "OAE";
            // 
            // lblInclude
            // 
            this.lblInclude.AutoSize = true;
            this.lblInclude.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInclude.ForeColor = System.Drawing.Color.Black;
            this.lblInclude.Location = new System.Drawing.Point(72, 15);
            this.lblInclude.Name = "lblInclude";
            this.lblInclude.Size = new System.Drawing.Size(59, 16);
            this.lblInclude.TabIndex = 6;
            this.lblInclude.Text = "Include:";
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.reportExtraConditionGrid1);
            this.panel1.Location = new System.Drawing.Point(16, 437);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(696, 208);
            this.panel1.TabIndex = 4;
            // 
            // pnlAdvancedCriteria
            // 
            this.pnlAdvancedCriteria.Controls.Add(this.reportExtraCondition1);
            this.pnlAdvancedCriteria.Location = new System.Drawing.Point(792, 8);
            this.pnlAdvancedCriteria.Name = "pnlAdvancedCriteria";
            this.pnlAdvancedCriteria.Size = new System.Drawing.Size(616, 416);
            this.pnlAdvancedCriteria.TabIndex = 5;
            this.pnlAdvancedCriteria.Visible = false;
            // 
            // ReportLauncherScreenerProfile
            // 
            this.AcceptButton = this.btnGenerate;
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.CancelButton = this.btnCancel;
            this.ClientSize = new System.Drawing.Size(1292, 768);
            this.Name = "ReportLauncherScreenerProfile";
            this.MainPanel.ResumeLayout(false);
            this.pnlGeneralCriteria.ResumeLayout(false);
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.panel1.ResumeLayout(false);
            this.pnlAdvancedCriteria.ResumeLayout(false);
            this.ResumeLayout(false);

		}
		#endregion
		private void ReportLauncher_Resize(object sender, EventArgs e)
		{
			// Keeps equal left and right margins and an 8 px bottom margin. For example, a
			// MainPanel of 1272x758 with panel1 at (16, 437) gives 1240 wide and 313 high.
			panel1.Width = MainPanel.Width - panel1.Location.X * 2;
			panel1.Height = MainPanel.Height - panel1.Location.Y - 8;
		}
	}
}

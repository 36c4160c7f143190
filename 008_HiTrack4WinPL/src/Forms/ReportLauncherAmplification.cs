/*
 * Collects the selection criteria for the amplification report and then produces the report. The
 * constructor builds the report object, fills the drop-down lists, prepares the advanced criteria
 * control and restores saved settings through a settings manager. Clicking Generate validates the
 * general criteria and stores the settings. It then builds a SQL where clause from the general,
 * fixed and extra-grid conditions plus facility and inpatient restrictions, and runs the report.
 * The results are either written to a file opened on the desktop or shown in a Crystal Reports
 * viewer window. The general and advanced criteria panels share one area, and showPanelCriteria
 * and showPanelAdvCriteria switch between them.
 */
using System;

namespace HiTrack_4_Win_PL.Forms
{
    public class ReportLauncherAmplification : ReportLaucherBaseForm
    {
        private System.Windows.Forms.Panel panelCriteria;
        private System.Windows.Forms.Panel panelAdvCriteria;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition reportGeneralCondition1;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition reportExtraCondition1;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid reportExtraConditionGrid1;
        private System.Windows.Forms.Panel panel2;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.ComboBox ddlSortBy;
        private System.Windows.Forms.Button btnReport;
        private System.Windows.Forms.Button btnCancel;
        /// <summary>
        /// Created in the constructor from the session connection string. It supplies the drop-down
        /// data, runs the query in winRun and reports through ResultsPresentInReportData whether
        /// any rows came back.
        /// </summary>
        private HiTrack_4_Reports.AmplificationReport AmplificationReport;
		/// <summary>
		/// Holds the drop-down tables returned by getReportDDL, including "sortBy". It is passed by
		/// ref to the general condition control so that control can fill its own lists.
		/// </summary>
		public System.Data.DataSet dsReportDDL;
        private System.Windows.Forms.Panel panel3;


		#region Designer Code
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;
        #endregion


        /// <summary>
        /// Guards initializeVariables so the extra condition control is initialized once. The
        /// constructor sets it to true right after the first initialization.
        /// </summary>
        private bool isAdvCriteriaSetUp = false;

        public ReportLauncherAmplification()
        {
            InitializeComponent();

			// Apply styles to controls
			setStyle();

			// Set Title for navigation header
			setTitle();

			// The general criteria panel is the one shown first. The advanced panel stays hidden
			// until showPanelAdvCriteria is called.
			panelAdvCriteria.Visible = false;

			// Keeps the extra-condition grid panel stretched to the main panel whenever the form
			// is resized.
			Resize += new System.EventHandler(ReportLauncher_Resize);

            // Initialize amplification report class
            AmplificationReport = new HiTrack_4_Reports.AmplificationReport(MainForm.Session.DataConnection.ConnectString);
            // Passes the session facility, user and facility doctors to the report object, which
            // holds them for later queries.
            AmplificationReport.SetUpCriteria(MainForm.Session.Facility.Id, MainForm.Session.User.Id,
                MainForm.Session.Facility.FacilityDoctors);

            reportExtraConditionGrid1.SetParentForm(this);
            // The designer places this panel at x 752, to the right of the criteria. Moving it to
            // (24,24) makes it occupy the same area as the general panel when the two are swapped.
            panelAdvCriteria.Location = new System.Drawing.Point(24, 24);

            // Clear all existing report elements from memory, since they may cause duplicate keys being added to the report element dictionary
            if (HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements != null)
            {
                // The static element collection is cleared and nulled only when it holds entries.
                // An existing empty collection is left in place.
                if (HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements.Count != 0)
                {
                    HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements.Clear();
                    HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements = null;
                }
            }

            // Initialize data sets needed for the drop-down lists
			dsReportDDL = AmplificationReport.getReportDDL();

			// Populate the contents of the Sort By drop-down list
			ddlSortBy.DataSource = dsReportDDL.Tables["sortBy"];
			ddlSortBy.DisplayMember = "name";
			ddlSortBy.ValueMember = "value";
			// Index 0 is treated as the default sort in btnReport_Click, where it sends an empty
			// sort value labelled "Child's Name".
			ddlSortBy.SelectedIndex = 0;

            // Populate the contents of the General Criteria drop-down lists
            reportGeneralCondition1.loadDDLData(ref dsReportDDL);

            reportGeneralCondition1.setTestTypeDisabled();
 
            // Get report criteria settings
            HiTrack_4_Reports.IReport report = AmplificationReport;
            // A ref argument must have exactly the parameter's type, so the report is first
            // assigned to a local of interface type IReport.
            reportExtraCondition1.initializeVariables(ref report);
            isAdvCriteriaSetUp = true;
            // The settings manager skips the advanced panel when storing and stores the grid as
            // one unit. LoadSettings then restores the saved values onto the form's controls.
            manager = HiTrack_4_Win_PL.Common.SettingsManagerFactory.CreateSettingsManager(14, this);
            manager.ExcludeControlWhileStoring(panelAdvCriteria.Name, panelAdvCriteria.Parent.Name);
            manager.StoreControlAsComplete(reportExtraConditionGrid1);
            manager.LoadSettings();
            reportExtraConditionGrid1.refreshGrid("new", new HiTrack_4_Reports.Reports.FilterCondition()); // manually refresh the grid, since it wasn't done from settings manager

        }

        #region Private Methods


        /// <summary>
        /// Sets style sheet to controls on this form
        /// </summary>
        private void setStyle()
        {
			// Header fonts, etc.
			label2.Font = HiTrack_4_Win_PL.Common.CommonFunctions.GetHITRACKFont(HiTrack_4_Win_PL.Common.CommonFunctions.HITRACKFonts.prompt_text);

            // Command buttons
            HiTrack_4_Win_PL.Common.CommonFunctions.ApplyButtonTemplate(ref btnReport);
            HiTrack_4_Win_PL.Common.CommonFunctions.ApplyButtonTemplate(ref btnCancel);
        }

        /// <summary>
        /// Sets title texts that show up in the navigation header
        /// </summary>
        private void setTitle()
        {
            // Title shown in the navigation header, with its count set to zero.
            MainForm.htNav.TitleHeader = "Amplification Report Selection Criteria";
            MainForm.htNav.TitleHeaderCount = 0;
        }

        #endregion

        #region Public Methods 

        /// <summary>
        /// Hide advanced criteria panel, and show general criteria panel
        /// </summary>
        public override void showPanelCriteria()
        {
            // Returns to the general criteria view. Neither panel's contents are changed here.
            panelAdvCriteria.Visible = false;
            panelCriteria.Visible = true;
        }

        /// <summary>
        /// Hide general criteria panel, and show advanced criteria panel
        /// </summary>
        public override void showPanelAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition)
        {
            // The panels are swapped before the control is set up. The one-time initialization
            // runs only if the constructor has not already done it.
            panelCriteria.Visible = false;
            panelAdvCriteria.Visible = true;

            // initialize report extra condition
            if (!isAdvCriteriaSetUp)
            {
                HiTrack_4_Reports.IReport report = AmplificationReport;
                reportExtraCondition1.initializeVariables(ref report);
                isAdvCriteriaSetUp = true;
            }
            //Set up the filter condition
            reportExtraCondition1.setup(mode, condition);
        }

        /// <summary>
        /// Forwards the mode and condition unchanged to the grid, which redraws its list of extra
        /// conditions.
        /// </summary>
        public override void refreshAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition)
        {
            reportExtraConditionGrid1.refreshGrid(mode, condition);
        }

        #endregion

        #region Event Handlers

        /// <summary>
        /// Disposes the designer container, when one exists, before the base form's own cleanup.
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

        /// <summary>
        /// Designer layout. The advanced panel starts at x 752, and the grid panel sits below the
        /// criteria at y 419. Enter triggers Generate through AcceptButton and Escape triggers
        /// Cancel through CancelButton.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ReportLauncherAmplification));
            this.panelCriteria = new System.Windows.Forms.Panel();
            this.btnCancel = new System.Windows.Forms.Button();
            this.btnReport = new System.Windows.Forms.Button();
            this.panel2 = new System.Windows.Forms.Panel();
            this.ddlSortBy = new System.Windows.Forms.ComboBox();
            this.label2 = new System.Windows.Forms.Label();
            this.reportGeneralCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition();
            this.panel3 = new System.Windows.Forms.Panel();
            this.reportExtraConditionGrid1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid();
            this.panelAdvCriteria = new System.Windows.Forms.Panel();
            this.reportExtraCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition();
            this.MainPanel.SuspendLayout();
            this.panelCriteria.SuspendLayout();
            this.panel2.SuspendLayout();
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
            this.panelCriteria.Controls.Add(this.btnCancel);
            this.panelCriteria.Controls.Add(this.btnReport);
            this.panelCriteria.Controls.Add(this.panel2);
            this.panelCriteria.Controls.Add(this.reportGeneralCondition1);
            this.panelCriteria.Location = new System.Drawing.Point(8, 3);
            this.panelCriteria.Name = "panelCriteria";
            this.panelCriteria.Size = new System.Drawing.Size(696, 413);
            this.panelCriteria.TabIndex = 0;
            // 
            // btnCancel
            // 
            this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.btnCancel.Location = new System.Drawing.Point(634, 382);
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
            this.panel2.Location = new System.Drawing.Point(384, 344);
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
            this.ddlSortBy.Size = new System.Drawing.Size(224, 24);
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
            this.reportGeneralCondition1.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.reportGeneralCondition1.IncludeGroupBy = true;
            this.reportGeneralCondition1.IPScreeningSite = new System.Guid("00000000-0000-0000-0000-000000000000");
            this.reportGeneralCondition1.Location = new System.Drawing.Point(8, 8);
            this.reportGeneralCondition1.Name = "reportGeneralCondition1";
            this.reportGeneralCondition1.Nursery = new System.Guid("00000000-0000-0000-0000-000000000000");
            this.reportGeneralCondition1.Size = new System.Drawing.Size(368, 411);
            this.reportGeneralCondition1.StartDateForProcessing = new System.DateTime(2004, 7, 2, 0, 0, 0, 0);
            this.reportGeneralCondition1.TabIndex = 0;
            this.reportGeneralCondition1.TestTypeFilterOption = "all";
            // 
            // panel3
            // 
            this.panel3.Controls.Add(this.reportExtraConditionGrid1);
            this.panel3.Location = new System.Drawing.Point(16, 419);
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
            // ReportLauncherAmplification
            // 
            this.AcceptButton = this.btnReport;
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.CancelButton = this.btnCancel;
            this.ClientSize = new System.Drawing.Size(1036, 780);
            this.Name = "ReportLauncherAmplification";
            this.MainPanel.ResumeLayout(false);
            this.panelCriteria.ResumeLayout(false);
            this.panel2.ResumeLayout(false);
            this.panel2.PerformLayout();
            this.panel3.ResumeLayout(false);
            this.panelAdvCriteria.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        /// <summary>
        /// Generates amplification report when the "Generate" button is clicked.
        /// If there is any criteria that has problem, a warning message will be shown.
        /// </summary>
        private void btnReport_Click(object sender, System.EventArgs e)
        {
            // Any exception after validation hides the wait cursor and shows a message, so the
            // form stays usable.
            try
            {
                // validate user inputs - display warnings if needed
                if (!reportGeneralCondition1.IsOKToGenerateReport()) return;

                // Settings are stored in memory before the query runs, so the chosen criteria are
                // kept even when no data is found.
                mode = HiTrack_4_Win_PL.Common.SAVE_SETTINGS_MODE.SAVE;
                manager.StoreSettingsInMemory();

                System.Data.DataSet ds;
                string sortBy = "", sortByText = "";

                MainForm.ShowUserWaitUI(true);

                // Example: if the second entry is selected, its value and displayed text are used.
                // With index 0, sortBy stays empty and only the label "Child's Name" is sent.
                if (ddlSortBy.SelectedIndex != 0)
                {
                    sortBy = (string)ddlSortBy.SelectedValue;
                    sortByText = ddlSortBy.Text;
                }
                else
                {
                    sortByText = "Child's Name";
                }

                HiTrack_4_Reports.Amplification rptDocument = new HiTrack_4_Reports.Amplification();
                string IncludeContactInfo = reportGeneralCondition1.getContactInfo();

                // Display HI*TRACK version number on the report
                CrystalDecisions.CrystalReports.Engine.TextObject rptVersion = (CrystalDecisions.CrystalReports.Engine.TextObject)
                    rptDocument.Section1.ReportObjects["HTVersionInfo"];
                // Writes the version string into the report's "HTVersionInfo" text object.
                rptVersion.Text = "HI*TRACK Version 4.6.4";

                // Passes the built where clause, the contact-info flag, the method-description
                // flag, both sort values, the facility and both criteria datasets to the query.
                ds = AmplificationReport.winRun(whereClause(), IncludeContactInfo,
                    MainForm.Session.Facility.Id, reportGeneralCondition1.getMethodDesc(), sortBy, MainForm.Session.Facility.Name,
                    sortByText, criteria(), advCriteria());

                // When nothing matched, the wait UI is cleared and an explanation is shown, and
                // the method returns without producing any output.
                if (!AmplificationReport.ResultsPresentInReportData)
                {
                    MainForm.ShowUserWaitUI(false);
                    System.Windows.Forms.MessageBox.Show("No data retrieved with the current search criteria. Please try changing your criteria.\n\nThis report lists babies who have Amplification entries and provides calculations for the JCIH 2007 Benchmark for Amplification.  Deceased babies are not included in this report.", "HI*TRACK");
                    return;
                }

                if (generate_mode != REPORT_GENERATE_MODE.PAPER)
                {
                    // Writes a CSV when the mode is CSV and the other file format otherwise, under
                    // StartupPath\Temp\Amplification. It then opens the file and returns before
                    // the Crystal Reports step.
                    string file = HiTrack_4_Reports.ReportCommon.WriteReportToFile((generate_mode == REPORT_GENERATE_MODE.CSV), ref ds,
                        System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "Temp", "Amplification"), "");
                    HiTrack_4_Win_PL.Common.CommonFunctions.OpenOnDesktop(file);
                    MainForm.ShowUserWaitUI(false);
                    return;
                }
            
                // Paper mode binds the dataset to the Crystal Reports document and refreshes it.
                rptDocument.SetDataSource(ds);
                rptDocument.Refresh();

                // The contact section is shown only when the flag is exactly "Y". Any other value
                // suppresses it.
                if (IncludeContactInfo == "Y") rptDocument.ContactInfoSection.SectionFormat.EnableSuppress = false;
                else rptDocument.ContactInfoSection.SectionFormat.EnableSuppress = true;

                //If this report includes the "show missing data calculations in the report" option, then show the explanation section
                if (reportGeneralCondition1.getMethodDesc())
                {
                    // The explanation section is filled only when the general condition asks for
                    // method descriptions.
                    CrystalDecisions.CrystalReports.Engine.Section rptExplanationSection = rptDocument.ExplanationSection;
                    AmplificationReport.SetExplanationText(ref rptExplanationSection);
                }

                ReportDisplayForm report = new ReportDisplayForm();
                // The window title includes the date and time the report was generated.
                report.SetReportWindowTitle("HI*TRACK 4.6.4 Amplification Report - Generated on " +
                    System.DateTime.Now.ToShortDateString() + " " + System.DateTime.Now.ToShortTimeString());
				report.crystalReportViewer1.ReportSource = rptDocument;
                MainForm.ShowUserWaitUI(false);
				report.Show();
            }
            catch (HiTrack_4.BusinessLayer.Exceptions.QueryTooComplex)
            {
                // This specific handler has to come before the general Exception handler, or C#
                // would not compile it.
                MainForm.ShowUserWaitUI(false);
                System.Windows.Forms.MessageBox.Show("The criteria you have selected is too complex.\nPlease try simplifying your criteria.");
            }
            catch (Exception ex)
            {
                MainForm.ShowUserWaitUI(false);
                System.Windows.Forms.MessageBox.Show("An unexpected error occurred when generating the report.\n\nDetails:\n" + ex.Message, "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
            }
        }

        private void btnCancel_Click(object sender, System.EventArgs e)
        {
            // Cancel leaves this form and navigates back to the reports screen.
            MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Reports);
        }

		/// <summary>
		/// Joins the conditions with AND, skipping empty parts. Example: a general clause "A" and
		/// an empty grid clause give "A AND baby.id in (...)". The facility restriction is then
		/// always appended with AND, and the inpatient exclusion may follow it.
		/// </summary>
		private string whereClause() 
		{
			string strGeneral = reportGeneralCondition1.GeneralConditionWhereClause();
			string strSpecific = this.SpecificConditionWhereClause();

            if (strGeneral == System.String.Empty)
            {
                strGeneral = strSpecific;
            }
            else
            {
                if (strSpecific != "") strGeneral = strGeneral + " AND " + strSpecific;
            }
            
            // Reuses strSpecific for the grid's clause, which is joined the same way.
            strSpecific = reportExtraConditionGrid1.ExtraConditionWhereClause();
            if (strGeneral == System.String.Empty)
            {
                strGeneral = strSpecific;
            }
            else
            {
                if (strSpecific != "") strGeneral = strGeneral + " AND " + strSpecific;
            }

            // Always restrict vwBabyFullForFacility by the current facility
			if (strGeneral != "") strGeneral += " AND ";
			// The current facility id is embedded as a quoted literal.
			strGeneral += " dbo.vwBabyFullForFacility.facility_id = '" + MainForm.Session.Facility.Id.ToString() + "'";

			// Exclude IP babies when Include IP Babies in Reports Setting is not 'Y';
			bool blnUseDefaultFacility = false;
			string strSettingValue = MainForm.Session.Facility.Settings.RequestSettingValue(
				"Include_IP_Babies_in_Reports", 
				MainForm.Session.Facility.Id, 
				MainForm.Session.Facility.Id, 
				System.Guid.Empty, 
				MainForm.Session.User.Id, 
				ref blnUseDefaultFacility);
			// Any value other than "Y", including an empty one, adds the inpatient exclusion. The
			// fragment is appended directly, with no connector added here.
			if (strSettingValue != "Y") 
				strGeneral += HiTrack_4.BusinessLayer.Common.GenerateExcludeIPBabiesWhereClause("dbo.vwBabyFullForFacility", MainForm.Session.Facility.Id);
			
			return strGeneral;
		}

        /// <summary>
        /// Builds the "criteria" table of name/value string pairs shown on the report. The general
        /// control adds its rows, and an inpatient note is added under the same setting that
        /// whereClause checks.
        /// </summary>
        public System.Data.DataSet criteria()
        {
            System.Data.DataSet ds = new System.Data.DataSet();
            string tblIdentifier = "criteria";
            ds.Tables.Add(tblIdentifier);
            ds.Tables[tblIdentifier].Columns.Add("criteriaName", Type.GetType("System.String"));
            ds.Tables[tblIdentifier].Columns.Add("criteriaValue", Type.GetType("System.String"));

            reportGeneralCondition1.GeneralConditionCriteria(ref ds);

            // Check if Inpatient babies are included in the report
            bool blnUseDefaultFacility = false;
            string strSettingValue = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports",
                MainForm.Session.Facility.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id,
                ref blnUseDefaultFacility);
            if (strSettingValue == "Y") 
                HiTrack_4_Reports.ReportCommon.InsertIntoReportCriteria(ref ds, System.String.Empty, "Babies needing Inpatient screening are included.");

            return ds;
        }

		//Specific condition where clause is determined by the filter options on the child form.
		private string SpecificConditionWhereClause() 
		{
			// Limits the report to babies that have at least one row in Amplification.
			return "baby.id in (Select baby_id From Amplification)";
		}

		//render XML for "Advanced Criteria"
        private System.Data.DataSet advCriteria()
		{ 
			// Builds a single-column "advCriteria" table, which the grid fills with descriptions
			// of its extra conditions.
			System.Data.DataSet ds = new System.Data.DataSet();
			string tblIdentifier = "advCriteria";
			ds.Tables.Add(tblIdentifier);
			ds.Tables[tblIdentifier].Columns.Add("criteriaDesc", Type.GetType("System.String"));

            reportExtraConditionGrid1.ExtraConditionCriteria(ds);

			return ds;
		}

        private void ReportLauncher_Resize(object sender, System.EventArgs e)
        {
            // Keeps equal side margins and an 8-pixel bottom gap. With the designer main panel
            // size 1016x770, this gives a width of 1016-2*16=984 and a height of 770-419-8=343.
            panel3.Width = MainPanel.Width - 2 * panel3.Location.X;
            panel3.Height = MainPanel.Height - panel3.Location.Y - 8;
        }
		#endregion
	}

}

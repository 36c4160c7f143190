/*
 * Collects selection criteria for the need-outpatient screening report and then generates it. The
 * constructor creates the report object for the session's facility and user, loads the sort list
 * and general criteria control from the report's dropdown DataSet, and restores saved settings.
 * The base form switches between the basic criteria panel and the advanced condition editor, and
 * the editor receives the report only the first time it is shown. On Generate, the where clause
 * and the two criteria DataSets are built and passed to winRun. The result is either written to a
 * CSV or spreadsheet file and opened, or bound to a report document that is shown in a viewer
 * form.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data;
using System.Diagnostics;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Controls.ReportCondition;
using HiTrack_4_Reports;
using HiTrack_4_Reports.Reports;
using HiTrack_4_Reports.Exceptions;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Windows.Forms;

namespace HiTrack_4_Win_PL.Forms
{
	/// <summary>
	/// Summary description for ReportLauncherNeedOutp.
	/// </summary>
	public class ReportLauncherNeedOutp : ReportLaucherBaseForm
	{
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
        /// Created once in the constructor and used for the rest of the form's life. It supplies
        /// the dropdown data, receives the advanced editor setup, runs the query, and reports
        /// whether rows were returned.
        /// </summary>
        private HiTrack_4_Reports.NeedOutpatientScreeningReport OutpScrnReport;
		private System.Windows.Forms.Panel panel3;
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;
        /// <summary>
        /// Dropdown source data from the report; its "sortBy" table feeds ddlSortBy, and the same
        /// DataSet is passed by ref to the general condition control.
        /// </summary>
        public DataSet DsReprtDDL;
		/// <summary>
		/// Ensures initializeVariables runs on the advanced editor only once, however often the
		/// advanced panel is opened.
		/// </summary>
		bool isAdvCriteriaSetUp = false;

		/// <summary>
		/// Creates new form ReportLauncherNeedOutp
		/// </summary>
        public ReportLauncherNeedOutp()
		{
			//
			// Required for Windows Form Designer support
			//
            this.InitializeComponent();
            this.setStyle();
			this.setTitle();
			// The basic criteria panel is what the user sees first; the advanced panel is only
			// shown through showPanelAdvCriteria.
			this.panelAdvCriteria.Visible = false;
			
			this.Resize += new EventHandler(ReportLauncher_Resize);

			// SetUpCriteria and getReportDDL below both need this instance, so it must exist
			// before them.
			OutpScrnReport = new NeedOutpatientScreeningReport(MainForm.Session.DataConnection.ConnectString);
            OutpScrnReport.SetUpCriteria(MainForm.Session.Facility.Id, MainForm.Session.User.Id, MainForm.Session.Facility.FacilityDoctors);
			this.reportExtraConditionGrid1.SetParentForm(this);
			
            //disable Hearing Loss Diagnosis for this specific report only:
            reportGeneralCondition1.setTestTypeDisabled();

            // Both panels share one position, so showing one and hiding the other swaps them in
            // place.
            this.panelAdvCriteria.Location = this.panelCriteria.Location;

            //Need to clear the static list of element
            //because if user change state from CA to other state or vise vesa and select
            //a report that use them, they will get index out of range error
            //since elements will not be created because they already created previously.
            if (ReportElement.m_Elements != null)
            {
                // An empty non-null list is left as it is; only a list that already holds elements
                // is cleared and dropped.
                if (ReportElement.m_Elements.Count != 0)
                {
                    ReportElement.m_Elements.Clear();
                    ReportElement.m_Elements = null;
                }
            }
            DsReprtDDL = OutpScrnReport.getReportDDL();
			this.ddlSortBy.DataSource = DsReprtDDL.Tables["sortBy"];
			this.ddlSortBy.DisplayMember = "name";
			this.ddlSortBy.ValueMember = "value";
			// Index 0 is the default choice; btnReport_Click treats it as "no sort value".
			this.ddlSortBy.SelectedIndex = 0;
            reportGeneralCondition1.loadDDLData(ref DsReprtDDL);

            //[start] save and load settings
            manager = SettingsManagerFactory.CreateSettingsManager(
                11, this);
            // The advanced panel is left out of stored settings, and the extra condition grid is
            // stored as a whole. Settings are loaded before the grid is refreshed with an empty
            // condition.
            manager.ExcludeControlWhileStoring(panelAdvCriteria.Name, panelAdvCriteria.Parent.Name);
            manager.StoreControlAsComplete(reportExtraConditionGrid1);            
            manager.LoadSettings();
            //[end] save and load settings

            reportExtraConditionGrid1.refreshGrid("new", new FilterCondition());
		}

		/// <summary>
		/// Replaces the label font set in InitializeComponent with the shared prompt font and
		/// applies the common button look.
		/// </summary>
		private void setStyle()
		{
			label2.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
			CommonFunctions.ApplyButtonTemplate(ref btnReport);
			CommonFunctions.ApplyButtonTemplate(ref btnCancel);
		}

		/// <summary>
		/// Sets the navigator header text and resets its count to zero.
		/// </summary>
		private void setTitle()
		{
			MainForm.htNav.TitleHeader = "Need Outpatient Screening Report Selection Criteria";
			MainForm.htNav.TitleHeaderCount = 0;
		}

		#region ReportLaucherBaseForm methods
		public override void showPanelCriteria()
		{
			this.panelAdvCriteria.Visible = false;
			this.panelCriteria.Visible = true;
		}

		/// <summary>
		/// Each call loads the given mode and condition into the editor; the report is only handed
		/// over on the first call.
		/// </summary>
		public override void showPanelAdvCriteria(string mode, FilterCondition condition)
		{
			this.panelCriteria.Visible = false;
			this.panelAdvCriteria.Visible = true;

			if(!this.isAdvCriteriaSetUp)
			{
				IReport report = this.OutpScrnReport as IReport;
				this.reportExtraCondition1.initializeVariables(ref report);
				this.isAdvCriteriaSetUp = true;
			}

			this.reportExtraCondition1.setup(mode, condition);
		}

		/// <summary>
		/// Pushes an edited condition back into the grid on the basic panel so its rows stay
		/// current.
		/// </summary>
		public override void refreshAdvCriteria(string mode, FilterCondition condition)
		{
			this.reportExtraConditionGrid1.refreshGrid(mode, condition);
		}
		#endregion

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
      
		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ReportLauncherNeedOutp));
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
            this.panelCriteria.Location = new System.Drawing.Point(7, 7);
            this.panelCriteria.Name = "panelCriteria";
            this.panelCriteria.Size = new System.Drawing.Size(624, 412);
            this.panelCriteria.TabIndex = 0;
            // 
            // btnCancel
            // 
            this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.btnCancel.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(528, 377);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(88, 24);
            this.btnCancel.TabIndex = 5;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnReport
            // 
            this.btnReport.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.btnReport.Location = new System.Drawing.Point(384, 377);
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
            this.panel2.Location = new System.Drawing.Point(382, 296);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(232, 40);
            this.panel2.TabIndex = 3;
            // 
            // ddlSortBy
            // 
            this.ddlSortBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlSortBy.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlSortBy.Location = new System.Drawing.Point(72, 8);
            this.ddlSortBy.Name = "ddlSortBy";
            this.ddlSortBy.Size = new System.Drawing.Size(152, 24);
            this.ddlSortBy.TabIndex = 1;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(8, 12);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(62, 16);
            this.label2.TabIndex = 0;
            this.label2.Text = "Sort By:";
            // 
            // reportGeneralCondition1
            // 
            this.reportGeneralCondition1.BirthFacility = new System.Guid("00000000-0000-0000-0000-000000000000");
            this.reportGeneralCondition1.DateFilterOption = "birth_datetime";
            this.reportGeneralCondition1.EndDateForProcessing = new System.DateTime(2004, 9, 30, 15, 13, 22, 640);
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
            this.panel3.Location = new System.Drawing.Point(15, 423);
            this.panel3.Name = "panel3";
            this.panel3.Size = new System.Drawing.Size(608, 188);
            this.panel3.TabIndex = 6;
            // 
            // reportExtraConditionGrid1
            // 
            this.reportExtraConditionGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.reportExtraConditionGrid1.Location = new System.Drawing.Point(0, 0);
            this.reportExtraConditionGrid1.Name = "reportExtraConditionGrid1";
            this.reportExtraConditionGrid1.Size = new System.Drawing.Size(608, 188);
            this.reportExtraConditionGrid1.TabIndex = 1;
            // 
            // panelAdvCriteria
            // 
            this.panelAdvCriteria.Controls.Add(this.reportExtraCondition1);
            this.panelAdvCriteria.Location = new System.Drawing.Point(704, 40);
            this.panelAdvCriteria.Name = "panelAdvCriteria";
            this.panelAdvCriteria.Size = new System.Drawing.Size(680, 560);
            this.panelAdvCriteria.TabIndex = 1;
            // 
            // reportExtraCondition1
            // 
            this.reportExtraCondition1.Location = new System.Drawing.Point(0, 0);
            this.reportExtraCondition1.Name = "reportExtraCondition1";
            this.reportExtraCondition1.Size = new System.Drawing.Size(672, 592);
            this.reportExtraCondition1.TabIndex = 0;
            // 
            // ReportLauncherNeedOutp
            // 
            this.AcceptButton = this.btnReport;
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.CancelButton = this.btnCancel;
            this.ClientSize = new System.Drawing.Size(1036, 780);
            this.Name = "ReportLauncherNeedOutp";
            this.MainPanel.ResumeLayout(false);
            this.panelCriteria.ResumeLayout(false);
            this.panel2.ResumeLayout(false);
            this.panel2.PerformLayout();
            this.panel3.ResumeLayout(false);
            this.panelAdvCriteria.ResumeLayout(false);
            this.ResumeLayout(false);

        }
		#endregion

		private void btnReport_Click(object sender, System.EventArgs e)
		{
			try
			{
				// Returns before the wait UI is shown, so a failed check leaves nothing to reset.
				bool isOkToGenerateReport = this.reportGeneralCondition1.IsOKToGenerateReport();
				if(!isOkToGenerateReport)
					return;

                //save and load settings
                mode = SAVE_SETTINGS_MODE.SAVE;
                // Current control values are kept in memory before the query runs, so they are
                // retained even when no data comes back.
                manager.StoreSettingsInMemory();
				
				DataSet ds;
				string sortBy = "";
				string sortByDisplay = "";
				MainForm.ShowUserWaitUI(true);
				// Example: with index 0, sortBy stays "" and the label reads "Child's Name"; with
				// any other entry, sortBy takes that row's "value" column and the label takes its
				// text.
				if(this.ddlSortBy.SelectedIndex != 0)
				{
					sortBy = (string)this.ddlSortBy.SelectedValue;
					sortByDisplay = this.ddlSortBy.Text;
				}
				else
					sortByDisplay = "Child's Name";

                NeedOutpScreening myReport = new NeedOutpScreening();
				
				string contactInfo = reportGeneralCondition1.getContactInfo();

                //Set the HI*TRACK version number
                TextObject verInfoText = (TextObject)myReport.Section1.ReportObjects["HTVersionInfo"];
                verInfoText.Text = "HI*TRACK Version 4.6.4";

				// Data is fetched through the report object, not the report document; the document
				// is only used in paper mode.
				ds = this.OutpScrnReport.winRun(whereClause(), contactInfo, reportGeneralCondition1.getMethodDesc(),sortBy, MainForm.Session.Facility.Name, sortByDisplay, criteria(), advCriteria());
				
				// The wait UI is cleared before the message box so the user is not left with a
				// busy indicator.
				if(!this.OutpScrnReport.ResultsPresentInReportData)
				{
					MainForm.ShowUserWaitUI(false);
				
					MessageBox.Show("No data retrieved with the current search criteria. Please try changing your criteria." + 
							"\n\nThis report includes babies with the following classifications: " +
							"'Inpatient Referred', 'Missed Inpatient Screening', 'Inconclusive Inpatient Results', " + 
							"'Refused Inpatient Screening', 'Transferred Out before/during Inpatient Screening', " + 
							"'Outpatient Inconclusive Results', 'Need to Locate for Outpatient Screening', " + 
							"'Scheduled for Outpatient Screening', 'No Outpatient Information'.", "HI*TRACK");

					return;
				}

				// no print mode, then export either to csv or excel. no need to call the crystal print function
				if(this.generate_mode != REPORT_GENERATE_MODE.PAPER)
				{
                    // True selects CSV and false the other file format. The file goes into
                    // Temp\NeedingOP under the startup directory.
                    string filepath = ReportCommon.WriteReportToFile(generate_mode == REPORT_GENERATE_MODE.CSV, ref ds, 
                        System.IO.Path.Combine(Application.StartupPath, "Temp", "NeedingOP"), "");
					
					// Open the app for viewing.
					CommonFunctions.OpenOnDesktop(filepath);
			
					MainForm.ShowUserWaitUI(false);
					return;
				}
				
				// Paper mode only. The contact section is shown only when getContactInfo returns
				// "Y". The explanation section is filled by the report when a method description
				// is requested and suppressed otherwise.
				myReport.SetDataSource(ds);
				myReport.Refresh();

                //contact info
                if (contactInfo == "Y")
                    myReport.Section6.SectionFormat.EnableSuppress = false;
                else
                    myReport.Section6.SectionFormat.EnableSuppress = true;

                //explanation text
                if (reportGeneralCondition1.getMethodDesc())
                {
                    Section EPSection = myReport.ExplanationSection;
                    OutpScrnReport.SetExplanationText(ref EPSection);
                }
                else
                    myReport.ExplanationSection.SectionFormat.EnableSuppress = true;

				ReportDisplayForm frm = new ReportDisplayForm();
                // The window title carries the current date and time so that separate runs can be
                // told apart.
                frm.SetReportWindowTitle("HI*TRACK 4.6.4 Needing Outpatient Report" + " - Generated on " + System.DateTime.Now.ToShortDateString() + " " + System.DateTime.Now.ToShortTimeString());
				frm.crystalReportViewer1.ReportSource = myReport;
	
				MainForm.ShowUserWaitUI(false);
				frm.Show();
			}
			catch(QueryTooComplex)
			{
				// This handler must come before the general Exception handler, or it would never
				// be reached. Each handler clears the wait UI.
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show("The criteria you have selected is too complex.\nPlease try simplifying your criteria.");
			}
			catch(Exception ex)
			{
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show("An unexpected error occurred when generating the report.\n\nDetails:\n" + ex.Message);
			}
		}

		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			// Cancel goes back to the reports navigation page without generating anything.
			MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Reports);
		}

		/// <summary>
		/// Example: general "A" and extra "" give "A AND dbo.vwBabyFullForFacility.facility_id =
		/// '&lt;id&gt;'"; when both are empty, only the facility filter remains. Unless the
		/// facility setting is "Y", the helper's inpatient exclusion text is then appended as
		/// returned.
		/// </summary>
		private string whereClause()
		{
			string generalClause = this.reportGeneralCondition1.GeneralConditionWhereClause();
			
			string extraClause = this.reportExtraConditionGrid1.ExtraConditionWhereClause();
			
			if(generalClause == "")
				generalClause = extraClause;
			else
			{
				if(extraClause != "")
					generalClause = generalClause + " AND " + extraClause;
			}
			if(generalClause != "")
				generalClause += " AND ";
			generalClause = generalClause + "dbo.vwBabyFullForFacility.facility_id = '" + MainForm.Session.Facility.Id.ToString() + "'";

            //add in excluding IP babies clause
            bool Inherited = false;
            string includeIPBabies = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports",
                MainForm.Session.Facility.Id, MainForm.Session.Facility.Id,
                Guid.Empty, MainForm.Session.User.Id, ref Inherited);
            if (includeIPBabies != "Y")
                generalClause = generalClause +
                    HiTrack_4.BusinessLayer.Common.GenerateExcludeIPBabiesWhereClause("dbo.vwBabyFullForFacility", MainForm.Session.Facility.Id);

			return generalClause;
		}

		/// <summary>
		/// Builds a "criteria" table with string name and value columns, which the general
		/// condition control fills. When inpatient babies are included, which matches the
		/// whereClause setting check, a row with an empty name states this on the report.
		/// </summary>
		public DataSet criteria()
		{
			DataSet ds = new DataSet();
			string critTableName = "criteria";
			ds.Tables.Add(critTableName);
			ds.Tables[critTableName].Columns.Add("criteriaName", Type.GetType("System.String"));
			ds.Tables[critTableName].Columns.Add("criteriaValue", Type.GetType("System.String"));
			
			this.reportGeneralCondition1.GeneralConditionCriteria(ref ds);

            //if display of babies needing IP screening are included
            bool Inherited = false;
            string includeIPBabies = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports",
                MainForm.Session.Facility.Id, MainForm.Session.Facility.Id,
                Guid.Empty, MainForm.Session.User.Id, ref Inherited);
            if (includeIPBabies == "Y")
                ReportCommon.InsertIntoReportCriteria(ref ds, string.Empty, "Babies needing Inpatient screening are included.");

			return ds;
		}

		/// <summary>
		/// Builds a one-column "advCriteria" table that the extra condition grid fills with one
		/// description per condition.
		/// </summary>
		public DataSet advCriteria()
		{
			DataSet ds = new DataSet();
			string advCritTableName = "advCriteria";
			ds.Tables.Add(advCritTableName);
			ds.Tables[advCritTableName].Columns.Add("criteriaDesc", Type.GetType("System.String"));
			
			this.reportExtraConditionGrid1.ExtraConditionCriteria(ds);
			return ds;
		}

		/// <summary>
		/// Keeps equal left and right margins and an 8-pixel bottom gap. Example: with MainPanel at
		/// 1016x770 and panel3 at (15,423), the width becomes 986 and the height 339.
		/// </summary>
		private void ReportLauncher_Resize(object sender, EventArgs e)
		{
			this.panel3.Width = MainPanel.Width - this.panel3.Location.X * 2;

			this.panel3.Height = MainPanel.Height - this.panel3.Location.Y - 8;
		}
	}
}

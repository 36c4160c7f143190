/*
 * A report-criteria screen for the inpatient screening results report. The constructor builds the
 * query-side report object, binds the sort and status lists from its lookup tables, prepares the
 * general-condition control and restores saved settings. When Generate is clicked, the form builds
 * a SQL where clause and two description tables (criteria and advCriteria) from all the condition
 * controls and passes them to the report's winRun. The returned data either goes to a file that is
 * opened on the desktop or into a Crystal report shown in a viewer window. The base form switches
 * between the basic and advanced criteria panels through the overridden show/refresh methods.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;

using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Controls.ReportCondition;
using HiTrack_4_Win_PL.Common;

using HiTrack_4_Reports;
using HiTrack_4_Reports.Reports;
using CrystalDecisions.CrystalReports.Engine;

using HiTrack_4.BusinessLayer;

namespace HiTrack_4_Win_PL.Forms
{
	public class ReportLauncherInp : HiTrack_4_Win_PL.Forms.ReportLaucherBaseForm
	{
		private System.Windows.Forms.Panel panelCriteria;
		private HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition reportGeneralCondition1;
		private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid reportExtraConditionGrid1;
		private System.Windows.Forms.Panel panel1;
		private System.Windows.Forms.RadioButton radioAllStatus;
		private System.Windows.Forms.RadioButton radioOnlyStatus;
		private HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox chkListStatus;
		private System.Windows.Forms.Panel panel2;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.ComboBox ddlSortBy;
		private System.Windows.Forms.Button btnReport;
		private System.Windows.Forms.Button btnCancel;
		private System.Windows.Forms.Panel panelAdvCriteria;
		private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition reportExtraCondition1;
        /// <summary>
        /// Query-side report object, created once per form with the session connection string; the
        /// Crystal layout (InpScreening) is separate and built fresh on each Generate click.
        /// </summary>
        private HiTrack_4_Reports.InpatientScreeningReport		InpScrnReport;
		private System.Windows.Forms.Panel panel3;
		/// <summary>
		/// Lookup tables from InpScrnReport.getReportDDL(); "sortBy" feeds ddlSortBy and "status"
		/// feeds chkListStatus, and SpecificConditionCriteria reads labels back from it by row
		/// index.
		/// </summary>
		public System.Data.DataSet DsReprtDDL;


		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

        /// <summary>
        /// Makes sure reportExtraCondition1 is bound to the report only on the first call to
        /// showPanelAdvCriteria.
        /// </summary>
        private bool				isAdvCriteriaSetUp = false;
		
		#region WinForm Business Implementations
		
		public ReportLauncherInp()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();

			// 1) control appearance and style
			setStyle();

			// 2) set caption
			setTitle();

			// 3) hide the advanced criteria panel by default
			panelAdvCriteria.Visible = false;
			// Places the advanced panel on top of the basic one, so switching visibility swaps
			// them in the same spot.
			panelAdvCriteria.Location = panelCriteria.Location;

			this.Resize += new EventHandler(ReportLauncher_Resize);

			InpScrnReport = new InpatientScreeningReport(MainForm.Session.DataConnection.ConnectString);
			InpScrnReport.SetUpCriteria(MainForm.Session.Facility.Id, MainForm.Session.User.Id, MainForm.Session.Facility.FacilityDoctors);

			// pass reference to this dialog to the grid control, so that whenever the user clicks "Add More Custom Test Result", the code
			// knows from which dialog it was invoked. 
			reportExtraConditionGrid1.SetParentForm(this);

			// clear all elements from the static list because ReportElement lists all elements in a static area
			// to prevent the list from growing infinitely (its not disposed), re-initialize it here
			if (ReportElement.m_Elements != null)
			{
				// The list is cleared and set to null only when it holds elements; a non-null
				// empty list is left as it is.
				if (ReportElement.m_Elements.Count != 0)
				{
					ReportElement.m_Elements.Clear(); 
					ReportElement.m_Elements = null;
				}
			}

			// Set up ddl
			DsReprtDDL = InpScrnReport.getReportDDL();
			ddlSortBy.DataSource = DsReprtDDL.Tables["sortBy"];
			ddlSortBy.DisplayMember = "name";
			ddlSortBy.ValueMember = "value";
			// Index 0 is the default entry; btnReport_Click treats it as "no explicit sort field".
			ddlSortBy.SelectedIndex = 0;

            CommonFunctions.SetupCheckedListBox(
                ref chkListStatus,
                ref DsReprtDDL,
                "status",
                "label",
                "code");

			// The general-condition control gets the same lookup DataSet by ref before its
			// inpatient-screening setup runs.
			reportGeneralCondition1.loadDDLData(ref DsReprtDDL);
			reportGeneralCondition1.setupInpScrnCriteria();

            // settings manager
            manager = SettingsManagerFactory.CreateSettingsManager(10, this);
			// Settings are loaded only after every list and the general condition have been
			// filled. The advanced panel is left out of storage, and the grid is stored as one
			// complete control.
			manager.ExcludeControlWhileStoring(panelAdvCriteria.Name, panelAdvCriteria.Parent.Name );
            manager.StoreControlAsComplete(reportExtraConditionGrid1);
            manager.LoadSettings();


            // Manually call update data with new mode
            reportExtraConditionGrid1.refreshGrid("new", new FilterCondition());
		}

		#endregion

		#region Private Methods

		private void setStyle()
		{
			label2.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
			radioAllStatus.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
			radioOnlyStatus.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
			chkListStatus.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);

			CommonFunctions.ApplyButtonTemplate(ref btnReport);
			CommonFunctions.ApplyButtonTemplate(ref btnCancel);
		}

		private void setTitle()
		{
			MainForm.htNav.TitleHeader = "Screening Results Report Selection Criteria";
			MainForm.htNav.TitleHeaderCount = 0;
		}

		#endregion

		#region Implemetation of ReportLaucherBaseForm Methos

		// hide and show the panels
		public override void showPanelCriteria()
		{
			panelAdvCriteria.Visible = false;
			panelCriteria.Visible = true;
		}

		public override void showPanelAdvCriteria(string mode, FilterCondition condition)
		{
			panelCriteria.Visible = false;
			panelAdvCriteria.Visible = true;

			// Binds the report to the advanced-condition control once. Later calls only re-run
			// setup with the given mode and condition.
			if (!isAdvCriteriaSetUp)
			{
				IReport iReport = InpScrnReport;			
				reportExtraCondition1.initializeVariables(ref iReport);
				isAdvCriteriaSetUp = true;
			}

			reportExtraCondition1.setup(mode, condition);
		}

		public override void refreshAdvCriteria(string mode, FilterCondition condition)
		{
			reportExtraConditionGrid1.refreshGrid(mode, condition);
		}

		#endregion

		#region Windows Form Designer generated code

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Designer
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ReportLauncherInp));
			this.panelCriteria = new System.Windows.Forms.Panel();
			this.btnCancel = new System.Windows.Forms.Button();
			this.btnReport = new System.Windows.Forms.Button();
			this.panel2 = new System.Windows.Forms.Panel();
			this.ddlSortBy = new System.Windows.Forms.ComboBox();
			this.label2 = new System.Windows.Forms.Label();
			this.panel1 = new System.Windows.Forms.Panel();
			this.chkListStatus = new HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox();
			this.radioOnlyStatus = new System.Windows.Forms.RadioButton();
			this.radioAllStatus = new System.Windows.Forms.RadioButton();
			this.reportGeneralCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition();
			this.panel3 = new System.Windows.Forms.Panel();
			this.reportExtraConditionGrid1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid();
			this.panelAdvCriteria = new System.Windows.Forms.Panel();
			this.reportExtraCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition();
			this.MainPanel.SuspendLayout();
			this.panelCriteria.SuspendLayout();
			this.panel2.SuspendLayout();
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
			this.panelCriteria.Controls.Add(this.btnCancel);
			this.panelCriteria.Controls.Add(this.btnReport);
			this.panelCriteria.Controls.Add(this.panel2);
			this.panelCriteria.Controls.Add(this.panel1);
			this.panelCriteria.Controls.Add(this.reportGeneralCondition1);
			this.panelCriteria.Location = new System.Drawing.Point(12, 12);
			this.panelCriteria.Name = "panelCriteria";
			this.panelCriteria.Size = new System.Drawing.Size(821, 417);
			this.panelCriteria.TabIndex = 0;
			// 
			// btnCancel
			// 
			this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
			this.btnCancel.Location = new System.Drawing.Point(586, 376);
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.Size = new System.Drawing.Size(88, 24);
			this.btnCancel.TabIndex = 5;
			this.btnCancel.Text = "Cancel";
			this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
			// 
			// btnReport
			// 
			this.btnReport.DialogResult = System.Windows.Forms.DialogResult.Cancel;
			this.btnReport.Location = new System.Drawing.Point(397, 376);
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
			this.panel2.Location = new System.Drawing.Point(384, 224);
			this.panel2.Name = "panel2";
			this.panel2.Size = new System.Drawing.Size(295, 40);
			this.panel2.TabIndex = 3;
			// 
			// ddlSortBy
			// 
			this.ddlSortBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ddlSortBy.Font = new System.Drawing.Font("Arial", 10F);
			this.ddlSortBy.Location = new System.Drawing.Point(72, 8);
			this.ddlSortBy.Name = "ddlSortBy";
			this.ddlSortBy.Size = new System.Drawing.Size(216, 24);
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
			// panel1
			// 
			this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.panel1.Controls.Add(this.chkListStatus);
			this.panel1.Controls.Add(this.radioOnlyStatus);
			this.panel1.Controls.Add(this.radioAllStatus);
			this.panel1.Location = new System.Drawing.Point(384, 8);
			this.panel1.Name = "panel1";
			this.panel1.Size = new System.Drawing.Size(434, 208);
			this.panel1.TabIndex = 2;
			// 
			// chkListStatus
			// 
			this.chkListStatus.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(241)), ((System.Byte)(225)));
			this.chkListStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.chkListStatus.CheckOnClick = true;
			this.chkListStatus.DataSource = null;
			this.chkListStatus.Enabled = false;
			this.chkListStatus.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.chkListStatus.Location = new System.Drawing.Point(3, 51);
			this.chkListStatus.Name = "chkListStatus";
			this.chkListStatus.Size = new System.Drawing.Size(424, 146);
			this.chkListStatus.TabIndex = 2;
			// 
			// radioOnlyStatus
			// 
			this.radioOnlyStatus.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.radioOnlyStatus.ForeColor = System.Drawing.Color.Black;
			this.radioOnlyStatus.Location = new System.Drawing.Point(32, 24);
			this.radioOnlyStatus.Name = "radioOnlyStatus";
			this.radioOnlyStatus.Size = new System.Drawing.Size(112, 24);
			this.radioOnlyStatus.TabIndex = 1;
			this.radioOnlyStatus.Text = "Include only:";
			// 
			// radioAllStatus
			// 
			this.radioAllStatus.Checked = true;
			this.radioAllStatus.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.radioAllStatus.ForeColor = System.Drawing.Color.Black;
			this.radioAllStatus.Location = new System.Drawing.Point(32, 0);
			this.radioAllStatus.Name = "radioAllStatus";
			this.radioAllStatus.Size = new System.Drawing.Size(144, 24);
			this.radioAllStatus.TabIndex = 0;
			this.radioAllStatus.TabStop = true;
			this.radioAllStatus.Text = "Include any status";
			this.radioAllStatus.CheckedChanged += new System.EventHandler(this.radioAllStatus_CheckedChanged);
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
			this.reportGeneralCondition1.Size = new System.Drawing.Size(368, 406);
			this.reportGeneralCondition1.StartDateForProcessing = new System.DateTime(2004, 7, 2, 0, 0, 0, 0);
			this.reportGeneralCondition1.TabIndex = 0;
			this.reportGeneralCondition1.TestTypeFilterOption = "all";
			// 
			// panel3
			// 
			this.panel3.Controls.Add(this.reportExtraConditionGrid1);
			this.panel3.Location = new System.Drawing.Point(20, 432);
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
			this.panelAdvCriteria.Location = new System.Drawing.Point(882, 34);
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
			// ReportLauncherInp
			// 
			this.AcceptButton = this.btnReport;
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.CancelButton = this.btnCancel;
			this.ClientSize = new System.Drawing.Size(1036, 780);
			this.Name = "ReportLauncherInp";
			this.MainPanel.ResumeLayout(false);
			this.panelCriteria.ResumeLayout(false);
			this.panel2.ResumeLayout(false);
			this.panel2.PerformLayout();
			this.panel1.ResumeLayout(false);
			this.panel3.ResumeLayout(false);
			this.panelAdvCriteria.ResumeLayout(false);
			this.ResumeLayout(false);
		}
		#endregion

		#endregion

		#region Control Event Handling

		private void btnReport_Click(object sender, System.EventArgs e)
		{
			try
			{
				InpScreening InpScrnRpt = new InpScreening();
				
				// Choosing "Include only" with no status checked stops generation before anything
				// is stored or queried.
				if (radioOnlyStatus.Checked)
					if (chkListStatus.CheckedItems.Count == 0)
					{
						MessageBox.Show("You must select at least one status criteria checkbox!", "HI*TRACK");
						return;
					}

				if (!reportGeneralCondition1.IsOKToGenerateReport())
					return;

				// Settings are stored in memory only after both validation checks pass.
				mode = Common.SAVE_SETTINGS_MODE.SAVE;
				manager.StoreSettingsInMemory();

				DataSet InpScrnData;
				
				string sortByField = "";
				string sortByDesc = "";

				MainForm.ShowUserWaitUI( true);

                // Index 0 leaves sortByField empty and describes the sort as "Child's Name". Any
                // other choice passes the selected value and its display text.
                if (ddlSortBy.SelectedIndex != 0)
				{
					sortByField = (string)ddlSortBy.SelectedValue;
					sortByDesc = ddlSortBy.Text;
				}
				else
					sortByDesc = "Child's Name";

				string sContactInfoYN = reportGeneralCondition1.getContactInfo();

				// Writes the version label into the report's HTVersionInfo text object. This
				// throws if the object is missing, and the generic handler below catches it.
				TextObject rptVersion = (TextObject)InpScrnRpt.Section1.ReportObjects["HTVersionInfo"];
				rptVersion.Text = "HI*TRACK Version 4.6.4";

				// The explanation section is filled only when the general condition asks for
				// method descriptions.
				if (reportGeneralCondition1.getMethodDesc())
				{
					CrystalDecisions.CrystalReports.Engine.Section expSec;
					expSec = InpScrnRpt.ExplanationSection;
					InpScrnReport.SetExplanationText(ref expSec);
				}

                InpScrnData = InpScrnReport.winRun(whereClause(),
					sContactInfoYN,
					reportGeneralCondition1.getMethodDesc(),
                    sortByField,
                    MainForm.Session.Facility.Name,
                    sortByDesc,
						criteria(),
						advCriteria());

				// winRun reports through ResultsPresentInReportData whether any rows came back.
				// When none did, the wait UI is cleared before the message so the user isn't left
				// blocked.
				if (!InpScrnReport.ResultsPresentInReportData)
				{
					MainForm.ShowUserWaitUI( false);
					MessageBox.Show("No data retrieved with the current search criteria. " +
						"Please try changing your criteria.\n\n" +
						"This report lists infants known to the current Facility or Facility Group.",
						"HI*TRACK");
					return;
				}

				// Any mode other than PAPER writes the data under StartupPath\Temp\Screening, as
				// CSV when generate_mode is CSV, and opens that file instead of showing the
				// viewer.
				if (generate_mode != ReportLaucherBaseForm.REPORT_GENERATE_MODE.PAPER)
				{
					string uniqueFile = ReportCommon.WriteReportToFile(
                            generate_mode == ReportLaucherBaseForm.REPORT_GENERATE_MODE.CSV,
                            ref InpScrnData,
						System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "Temp", "Screening"), "");
					
					CommonFunctions.OpenOnDesktop(uniqueFile);
					MainForm.ShowUserWaitUI( false);
					return;
				}
				else
				{
					InpScrnRpt.SetDataSource(InpScrnData);
					InpScrnRpt.Refresh();
					// Hide Contact Info
					if (sContactInfoYN == "Y")
						InpScrnRpt.Section6.SectionFormat.EnableSuppress = false;
					else
						InpScrnRpt.Section6.SectionFormat.EnableSuppress = true;


					ReportDisplayForm frmReport = new ReportDisplayForm();

					frmReport.SetReportWindowTitle("HI*TRACK 4.6.4 Screening Results Report - " +
						"Generated on " + System.DateTime.Now.ToShortDateString() + " " + System.DateTime.Now.ToShortTimeString());
					frmReport.crystalReportViewer1.ReportSource = InpScrnRpt;
					MainForm.ShowUserWaitUI( false);
					frmReport.Show();

				}
			}
			catch (HiTrack_4_Reports.Exceptions.QueryTooComplex)
			{
				MainForm.ShowUserWaitUI( false);
				MessageBox.Show("The criteria you have selected is too complex." +
					"\nPlease try simplifying your criteria.");
			}
			catch (Exception ex)
			{
				MainForm.ShowUserWaitUI( false);
				MessageBox.Show("An unexpected error occurred when generating the report." +
					"\n\nDetails:\n" + ex.Message);
			}

		}

		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			// Cancel leaves the screen by navigating back to the reports menu.
			MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Reports);
		}

		public string SpecificConditionWhereClause()
		{
			string str = "";
			if (radioOnlyStatus.Checked)
			{
				// With every status checked, no clause is added, since that matches "any status".
				// For example, 4 of 5 checked gives an id subquery on baby_classification filtered
				// by classf_code; 5 of 5 gives "".
				if (chkListStatus.CheckedItems.Count < chkListStatus.Items.Count)
				{
					str += "vwBabyFullForFacility.id in (select baby_id from baby_classification where ";
					str += chkListStatus.GenerateWhereClause("classf_code") + ")";
				}

			}
			return str;
		}

		public void SpecificConditionCriteria( ref DataSet ds)
		{
			string strCondition;
			strCondition = "";

			if (radioOnlyStatus.Checked)
			{
				// This assumes item i of the checked list matches row i of the "status" table,
				// because labels are read by position.
				for (int i = 0; i < chkListStatus.Items.Count; i++)
				{
					if (chkListStatus.GetItemChecked(i))
					{
						if (strCondition != "") strCondition += ", ";
						strCondition += DsReprtDDL.Tables["status"].Rows[i]["label"];
					}
				}
			}
			if (strCondition != "")
                reportGeneralCondition1.insertIntoReportCriteria(ref ds, radioOnlyStatus.Text.Substring( 0,(radioOnlyStatus.Text.Length) -1), strCondition);
		}

		/// <summary>
		/// Joins the general, status and extra-grid clauses with " AND ", skipping empty parts,
		/// then always adds the facility filter. For example, general "A", status "" and grid "B"
		/// give "A AND B AND dbo.vwBabyFullForFacility.facility_id = '&lt;facility id&gt;'".
		/// </summary>
		private string whereClause()
		{
			string tmp = reportGeneralCondition1.GeneralConditionWhereClause();

			string tmp1 = SpecificConditionWhereClause();
			if (tmp == "")
				tmp = tmp1;
			else
			{
				if (tmp1 != "")
					tmp = tmp + " AND " + tmp1;
			}

			tmp1 = reportExtraConditionGrid1.ExtraConditionWhereClause();
			if (tmp == "")
				tmp = tmp1;
			else
			{
				if (tmp1 != "")
					tmp = tmp + " AND " + tmp1;
			}
			if (tmp != "") tmp += " AND ";
			tmp = tmp + "dbo.vwBabyFullForFacility.facility_id = '" + MainForm.Session.Facility.Id.ToString() + "'";

			// check global preference whether to include babies admitted to the facility
			bool found = false;
			string includeIPs = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports",
				MainForm.Session.Facility.Id,
				MainForm.Session.Facility.Id, // pass facility to receive global preference
				Guid.Empty,
				MainForm.Session.User.Id, ref found);
			// Unless the facility preference is exactly "Y", the exclusion clause for inpatient
			// babies is appended straight after the facility filter.
			if (includeIPs != "Y")
			{
				tmp += HiTrack_4.BusinessLayer.Common.GenerateExcludeIPBabiesWhereClause( "dbo.vwBabyFullForFacility",
					MainForm.Session.Facility.Id );
			}
			return tmp;
		}

		/// <summary>
		/// Builds the "criteria" table (criteriaName, criteriaValue) that the report prints. Rows
		/// are added general conditions first, then the status selection, then the inpatient note.
		/// </summary>
		public DataSet criteria()
		{
			DataSet ds = new DataSet();
			string tmp = "criteria";
			ds.Tables.Add(tmp);
			ds.Tables[tmp].Columns.Add("criteriaName", System.Type.GetType("System.String"));
			ds.Tables[tmp].Columns.Add("criteriaValue", System.Type.GetType("System.String"));

			reportGeneralCondition1.GeneralConditionCriteria( ref ds);
			SpecificConditionCriteria(ref ds);

			// Insert "babies needing inpatient screening are included" after specific criteria
			bool found = false;
			string includeIPs = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports",
				MainForm.Session.Facility.Id,
				MainForm.Session.Facility.Id, // pass facility to receive global preference
				Guid.Empty,
				MainForm.Session.User.Id, ref found);
			// Reads the same preference that whereClause uses, so the printed note agrees with the
			// filter that was applied.
			if (includeIPs == "Y")
                ReportCommon.InsertIntoReportCriteria(ref ds, "", "Babies needing Inpatient screening are included.");

			return ds;
		}

		/// <summary>
		/// One-column table describing the extra-grid conditions, filled by the grid itself.
		/// </summary>
		public DataSet advCriteria()
		{
			DataSet advDs = new DataSet();
			string tmp = "advCriteria";
			advDs.Tables.Add(tmp);
			advDs.Tables[tmp].Columns.Add("criteriaDesc", System.Type.GetType("System.String"));

			reportExtraConditionGrid1.ExtraConditionCriteria(advDs);

			return advDs;
		}

		private void radioAllStatus_CheckedChanged(object sender, System.EventArgs e)
		{
			// Selecting "any status" disables the list and unchecks every item, so switching back
			// to "Include only" starts from an empty selection.
			if (radioAllStatus.Checked)
			{
				chkListStatus.Enabled = false;
				for (int i = 0; i<chkListStatus.Items.Count; i++)
					chkListStatus.SetItemChecked(i,false);
			}
			else
				chkListStatus.Enabled = true;
		}

		private void ReportLauncher_Resize(object sender, System.EventArgs e)
		{
			// Keeps equal left and right margins and an 8-pixel bottom gap. For example, with
			// MainPanel 1016×770 and panel3 at (20, 432), width = 1016 − 40 = 976 and height = 770
			// − 432 − 8 = 330.
			panel3.Width = MainPanel.Width - panel3.Location.X * 2;
			panel3.Height = MainPanel.Height - panel3.Location.Y - 8;
		}

		#endregion
	}
}

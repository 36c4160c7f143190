/*
 * Presents the selection form for the hearing status report and runs it. The constructor builds
 * the report object and gives it the facility's milestone month counts. It fills the sort list and
 * general condition control from the report's drop-down data and loads disposition types into a
 * checked list, which stays disabled until Selected Loss Types is chosen. Generating validates the
 * choices and passes a combined baby clause, a loss-type clause and three status flags to the
 * report. It then logs views and either writes a file or shows the HearingLoss Crystal report. The
 * overridden panel methods switch between the basic criteria panel and the advanced condition
 * editor.
 */
using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Selection criteria of the Hearing Status report (report 4): babies with confirmed losses,
    /// confirmed normal hearing or suspected losses, optionally of chosen loss types, with their
    /// milestones and early intervention enrollment.
    /// </summary>
    public partial class ReportLauncherHearing : ReportLaucherBaseForm
    {
        /// <summary>
        /// Report object created once per form. It gets the session's facility, user and doctors,
        /// then the facility's three milestone month counts.
        /// </summary>
        private HiTrack_4_Reports.HearingLossReport HearingLossReport;
        private DataSet dsReportDDL;
        /// <summary>
        /// Set by the constructor and checked by showPanelAdvCriteria, so the extra condition
        /// control is given the report only once.
        /// </summary>
        private bool isAdvCriteriaSetUp = false;

        public ReportLauncherHearing()
        {
            InitializeComponent();

            label2.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            CommonFunctions.ApplyButtonTemplate(ref btnReport);
            CommonFunctions.ApplyButtonTemplate(ref btnCancel);

            MainForm.htNav.TitleHeader = "Hearing Status Report Selection Criteria";
            MainForm.htNav.TitleHeaderCount = 0;

            panelAdvCriteria.Visible = false;
            panelAdvCriteria.Location = new System.Drawing.Point(24, 24);
            Resize += new EventHandler(ReportLauncher_Resize);

            HearingLossReport = new HiTrack_4_Reports.HearingLossReport(MainForm.Session.DataConnection.ConnectString);
            HearingLossReport.SetUpCriteria(MainForm.Session.Facility.Id, MainForm.Session.User.Id, MainForm.Session.Facility.FacilityDoctors);
            // The three counts start at 0 and are filled through ref by LoadMilestoneNumbers for
            // this user before being passed to SetMileStones.
            int screenedByMonths = 0, lossIdByMonths = 0, enrolledByMonths = 0;
            MainForm.Session.Facility.LoadMilestoneNumbers(ref screenedByMonths, ref lossIdByMonths, ref enrolledByMonths, MainForm.Session.User.Id);
            HearingLossReport.SetMileStones(screenedByMonths, lossIdByMonths, enrolledByMonths);

            reportExtraConditionGrid1.SetParentForm(this);
            // The static element list is shared by every form using the condition controls;
            // clearing it makes this form start with none.
            if (HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements != null)
            {
                HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements.Clear();
                HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements = null;
            }

            dsReportDDL = HearingLossReport.getReportDDL();
            ddlSortBy.DataSource = dsReportDDL.Tables["sortBy"];
            ddlSortBy.DisplayMember = "name";
            ddlSortBy.ValueMember = "value";
            // Row 0 is the default sort, which btnReport_Click turns into an empty sort value
            // labelled "Child's Name".
            ddlSortBy.SelectedIndex = 0;

            reportGeneralCondition1.loadDDLData(ref dsReportDDL);
            reportGeneralCondition1.setTestTypeDisabled();

            // The loss types are the disposition types.
            CodeTable codes = new CodeTable(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            DataTable lossTypes = codes.getCodeTableList("Disposition_Type").Tables[0];
            // Each row becomes a LossTypeItem holding its Guid code, which is shown by its
            // description.
            foreach (DataRow dr in lossTypes.Rows)
                lstLossType.Items.Add(new LossTypeItem((Guid)dr["code"], dr["description"].ToString()));
            // The list starts disabled because All Loss Types is checked by default;
            // rdoSelectedLossTypes_CheckedChanged enables it.
            lstLossType.Enabled = false;

            // initializeVariables takes the report by ref, so a local IReport variable is passed
            // instead of the field.
            HiTrack_4_Reports.IReport report = HearingLossReport;
            reportExtraCondition1.initializeVariables(ref report);
            isAdvCriteriaSetUp = true;
        }

        /// <summary>
        /// One entry of the loss type list.
        /// </summary>
        private class LossTypeItem
        {
            public Guid Code;
            public string Description;
            public LossTypeItem(Guid code, string description) { Code = code; Description = description; }
            /// <summary>
            /// CheckedListBox displays items through ToString, so the description is shown.
            /// </summary>
            public override string ToString() { return Description; }
        }

        public override void showPanelCriteria()
        {
            panelAdvCriteria.Visible = false;
            panelCriteria.Visible = true;
        }

        /// <summary>
        /// Switches to the advanced panel, initializes the extra condition control only if the flag
        /// is still false, and then loads the given mode and condition.
        /// </summary>
        public override void showPanelAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition)
        {
            panelCriteria.Visible = false;
            panelAdvCriteria.Visible = true;
            if (!isAdvCriteriaSetUp)
            {
                HiTrack_4_Reports.IReport report = HearingLossReport;
                reportExtraCondition1.initializeVariables(ref report);
                isAdvCriteriaSetUp = true;
            }
            reportExtraCondition1.setup(mode, condition);
        }

        public override void refreshAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition)
        {
            // Only the grid on the basic panel is refreshed; the visible panel stays as it is.
            reportExtraConditionGrid1.refreshGrid(mode, condition);
        }

        private void rdoSelectedLossTypes_CheckedChanged(object sender, EventArgs e)
        {
            // Follows the radio button both ways. Items stay checked while the list is disabled,
            // but lossTypeWhereClause and criteria ignore them unless Selected Loss Types is
            // chosen.
            lstLossType.Enabled = rdoSelectedLossTypes.Checked;
        }

        private void btnReport_Click(object sender, EventArgs e)
        {
            try
            {
                // Three checks run in order before the wait display appears: the general
                // conditions, at least one loss type when Selected Loss Types is chosen, and at
                // least one hearing status. Each failure returns with the wait display still off.
                if (!reportGeneralCondition1.IsOKToGenerateReport()) return;
                if (rdoSelectedLossTypes.Checked && lstLossType.CheckedItems.Count == 0)
                {
                    MessageBox.Show("Please select a loss type for this report.", "HI*TRACK");
                    return;
                }
                if (!chkIncludeConfirmed.Checked && !chkIncludeSuspected.Checked && !chkIncludeNormal.Checked)
                {
                    MessageBox.Show("Please select a hearing status for this report.", "HI*TRACK");
                    return;
                }

                MainForm.ShowUserWaitUI(true);

                // Index 0 keeps the empty sort value and the "Child's Name" label. Other rows pass
                // their value column and shown text.
                string sortBy = "", sortByName = "Child's Name";
                if (ddlSortBy.SelectedIndex != 0)
                {
                    sortBy = (string)ddlSortBy.SelectedValue;
                    sortByName = ddlSortBy.Text;
                }
                string contact = reportGeneralCondition1.getContactInfo();

                // The baby clause combines only the general and grid conditions. The loss-type
                // clause and the three status flags go to winRun as separate arguments.
                DataSet ds = HearingLossReport.winRun(ReportLauncherWhere.Combine(reportGeneralCondition1.GeneralConditionWhereClause(), reportExtraConditionGrid1.ExtraConditionWhereClause()),
                    lossTypeWhereClause(), contact, reportGeneralCondition1.getMethodDesc(), sortBy, MainForm.Session.Facility.Name, sortByName,
                    criteria(), advCriteria(), chkIncludeConfirmed.Checked, chkIncludeSuspected.Checked, chkIncludeNormal.Checked);

                // Read after winRun; with no results the form stops before logging or any output.
                if (!HearingLossReport.ResultsPresentInReportData)
                {
                    MainForm.ShowUserWaitUI(false);
                    MessageBox.Show("No data retrieved with the current search criteria. Please try changing your criteria.", "HI*TRACK");
                    return;
                }

                // With view logging on, each BabyInfo row's id is logged as a view before output
                // is made.
                if (MainForm.Session.Log_User_Views)
                {
                    foreach (DataRow r in ds.Tables["BabyInfo"].Rows)
                        MainForm.Session.Facility.ProtocolEngine.LogUserView((Guid)r["id"], "Hearing Disposition.", MainForm.Session.User.Name);
                }

                // Non-paper modes write under Temp\HearingStatus beside the program, as CSV only
                // in CSV mode, then open the file and return before any Crystal work.
                if (generate_mode != REPORT_GENERATE_MODE.PAPER)
                {
                    string file = HiTrack_4_Reports.ReportCommon.WriteReportToFile((generate_mode == REPORT_GENERATE_MODE.CSV), ref ds,
                        System.IO.Path.Combine(Application.StartupPath, "Temp", "HearingStatus"), "");
                    CommonFunctions.OpenOnDesktop(file);
                    MainForm.ShowUserWaitUI(false);
                    return;
                }

                // The HearingLoss report's HTVersionInfo text object in Section1 gets the version
                // text before the data is bound.
                HiTrack_4_Reports.HearingLoss rptDocument = new HiTrack_4_Reports.HearingLoss();
                CrystalDecisions.CrystalReports.Engine.TextObject rptVersion = (CrystalDecisions.CrystalReports.Engine.TextObject)
                    rptDocument.Section1.ReportObjects["HTVersionInfo"];
                rptVersion.Text = "HI*TRACK Version " + MainForm.VersionCode;
                rptDocument.SetDataSource(ds);
                rptDocument.Refresh();
                // Section6 is suppressed unless getContactInfo returned exactly "Y", so any other
                // value hides it.
                rptDocument.Section6.SectionFormat.EnableSuppress = (contact != "Y");
                // When the method description is requested, the report writes its explanation into
                // ExplanationSection, which is passed by ref through a local variable.
                if (reportGeneralCondition1.getMethodDesc())
                {
                    CrystalDecisions.CrystalReports.Engine.Section explanation = rptDocument.ExplanationSection;
                    HearingLossReport.SetExplanationText(ref explanation);
                }

                ReportDisplayForm report = new ReportDisplayForm();
                report.SetReportWindowTitle("HI*TRACK " + MainForm.VersionCode + " Hearing Status Report - Generated on " +
                    DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToShortTimeString());
                report.crystalReportViewer1.ReportSource = rptDocument;
                MainForm.ShowUserWaitUI(false);
                report.Show();
            }
            catch (HiTrack_4_Reports.Exceptions.QueryTooComplex)
            {
                // QueryTooComplex is caught before the general handler, and both turn off the wait
                // display before their message.
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("The criteria you have selected is too complex.\nPlease try simplifying your criteria.");
            }
            catch (Exception ex)
            {
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("An unexpected error occurred when generating the report.\n\nDetails:\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Reports);
        }

        /// <summary>
        /// Empty for all loss types, else " and hearing_disposition.disposition_type in (...)".
        /// </summary>
        private string lossTypeWhereClause()
        {
            // Returns empty when All Loss Types is chosen. Otherwise it quotes each checked Guid
            // and joins them with commas, so two items a and b give " and
            // hearing_disposition.disposition_type in('a','b')". btnReport_Click ensures that at
            // least one item is checked.
            if (!rdoSelectedLossTypes.Checked) return string.Empty;
            string codes = "";
            foreach (LossTypeItem item in lstLossType.CheckedItems)
                codes += (codes == "" ? "" : ",") + "'" + item.Code.ToString() + "'";
            return " and hearing_disposition.disposition_type in(" + codes + ")";
        }

        private DataSet criteria()
        {
            DataSet ds = ReportLauncherWhere.NewCriteriaDataSet();
            reportGeneralCondition1.GeneralConditionCriteria(ref ds);
            if (ReportLauncherWhere.IncludeIPBabies())
                HiTrack_4_Reports.ReportCommon.InsertIntoReportCriteria(ref ds, String.Empty, "Babies needing Inpatient screening are included.");

            // Each checked status appends its label and ", ", and Substring cuts the last two
            // characters, so Confirmed and Suspected give "Confirmed Losses, Suspected Losses". At
            // least one box must be checked, which btnReport_Click verifies before calling this.
            string included = "";
            if (chkIncludeConfirmed.Checked) included += "Confirmed Losses, ";
            if (chkIncludeNormal.Checked) included += "Confirmed Normal, ";
            if (chkIncludeSuspected.Checked) included += "Suspected Losses, ";
            HiTrack_4_Reports.ReportCommon.InsertIntoReportCriteria(ref ds, "Included", included.Substring(0, included.Length - 2));
            // The loss-type row is added only for Selected Loss Types, with the checked
            // descriptions joined by ", " in list order.
            if (rdoSelectedLossTypes.Checked)
            {
                string items = "";
                foreach (LossTypeItem item in lstLossType.CheckedItems)
                    items += (items == "" ? "" : ", ") + item.Description;
                HiTrack_4_Reports.ReportCommon.InsertIntoReportCriteria(ref ds, "Included Loss Type(s)", items);
            }
            return ds;
        }

        private DataSet advCriteria()
        {
            // Builds a fresh data set with one table, advCriteria, holding a string column,
            // criteriaDesc, which the grid then fills.
            DataSet ds = new DataSet();
            ds.Tables.Add("advCriteria");
            ds.Tables["advCriteria"].Columns.Add("criteriaDesc", typeof(string));
            reportExtraConditionGrid1.ExtraConditionCriteria(ds);
            return ds;
        }

        private void ReportLauncher_Resize(object sender, EventArgs e)
        {
            // In the designer panel3 sits at X 16 and Y 419. With MainPanel at 1016 by 780 it
            // becomes 1016 - 32 = 984 wide and 780 - 419 - 8 = 353 high.
            panel3.Width = MainPanel.Width - 2 * panel3.Location.X;
            panel3.Height = MainPanel.Height - panel3.Location.Y - 8;
        }
    }
}

/*
 * Presents the selection form for the early intervention report and runs it. The constructor sets
 * up the report object, fills the sort list and general condition control from the report's
 * drop-down data, and loads service types and enrollment statuses into two checked lists of
 * CodeItem entries. Generating reads the checked codes into Guid arrays and builds a baby clause
 * and an enrollment clause from them. It runs the report, logs views, and then either writes and
 * opens a file or shows a Crystal document. The overridden panel methods switch between the basic
 * criteria panel and the advanced condition editor.
 */
using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Selection criteria of the Early Intervention report (report 6): babies with early
    /// intervention (enrollment) entries, optionally only of chosen service types or statuses.
    /// </summary>
    public partial class ReportLauncherEarlyIntervention : ReportLaucherBaseForm
    {
        /// <summary>
        /// Report object created once per form and set up with the session's facility, user and
        /// facility doctors. It supplies the drop-down data, the where-clause fragments and the
        /// run.
        /// </summary>
        private HiTrack_4_Reports.EarlyInterventionReport EIReport;
        private DataSet dsReportDDL;
        /// <summary>
        /// True once the extra condition control has been given the report. The constructor sets
        /// it, and showPanelAdvCriteria checks it before initializing that control.
        /// </summary>
        private bool isAdvCriteriaSetUp = false;

        public ReportLauncherEarlyIntervention()
        {
            InitializeComponent();

            label2.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            CommonFunctions.ApplyButtonTemplate(ref btnReport);
            CommonFunctions.ApplyButtonTemplate(ref btnCancel);

            MainForm.htNav.TitleHeader = "Early Intervention Report Selection Criteria";
            MainForm.htNav.TitleHeaderCount = 0;

            panelAdvCriteria.Visible = false;
            panelAdvCriteria.Location = new System.Drawing.Point(24, 24);
            // The advanced panel is moved over the basic criteria area, and the two show methods
            // keep only one of them visible at a time.
            Resize += new EventHandler(ReportLauncher_Resize);

            EIReport = new HiTrack_4_Reports.EarlyInterventionReport(MainForm.Session.DataConnection.ConnectString);
            EIReport.SetUpCriteria(MainForm.Session.Facility.Id, MainForm.Session.User.Id, MainForm.Session.Facility.FacilityDoctors);

            reportExtraConditionGrid1.SetParentForm(this);
            // ReportElement.m_Elements is static, so it is shared by every form using the
            // condition controls. Emptying and nulling it here makes this form start without
            // elements left from an earlier form.
            if (HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements != null)
            {
                HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements.Clear();
                HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements = null;
            }

            // One data set feeds both the sort list (its sortBy table, showing name and returning
            // value) and the general condition control.
            dsReportDDL = EIReport.getReportDDL();
            ddlSortBy.DataSource = dsReportDDL.Tables["sortBy"];
            ddlSortBy.DisplayMember = "name";
            ddlSortBy.ValueMember = "value";
            // Row 0 is the default sort; btnReport_Click treats index 0 as sorting by child's name
            // and passes an empty sort value.
            ddlSortBy.SelectedIndex = 0;

            reportGeneralCondition1.loadDDLData(ref dsReportDDL);
            reportGeneralCondition1.setTestTypeDisabled();

            CodeTable codes = new CodeTable(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            // Each code table row gives a Guid code and a description. The lists hold CodeItem
            // objects so the Guid can be read back from the checked items.
            FillCodeList(lstServiceType, codes.getCodeTableList("Service_Type").Tables[0]);
            FillCodeList(lstStatus, codes.getCodeTableList("Enrollment_Status").Tables[0]);

            // initializeVariables takes the report by ref, so a local IReport variable is passed
            // instead of the field.
            HiTrack_4_Reports.IReport report = EIReport;
            reportExtraCondition1.initializeVariables(ref report);
            isAdvCriteriaSetUp = true;
        }

        /// <summary>
        /// One entry of a code list.
        /// </summary>
        private class CodeItem
        {
            public Guid Code;
            public string Description;
            public CodeItem(Guid code, string description) { Code = code; Description = description; }
            /// <summary>
            /// CheckedListBox shows each item through ToString, so the list displays the
            /// description.
            /// </summary>
            public override string ToString() { return Description; }
        }

        /// <summary>
        /// Adds one CodeItem per row in table order; an empty table leaves the list empty.
        /// </summary>
        private static void FillCodeList(CheckedListBox list, DataTable codes)
        {
            foreach (DataRow dr in codes.Rows)
                list.Items.Add(new CodeItem((Guid)dr["code"], dr["description"].ToString()));
        }

        /// <summary>
        /// Returns the Guid of each checked item in list order. With nothing checked the array is
        /// empty, which btnReport_Click uses to leave out the status clause.
        /// </summary>
        private static Guid[] CheckedCodes(CheckedListBox list)
        {
            Guid[] codes = new Guid[list.CheckedItems.Count];
            for (int i = 0; i < codes.Length; i++)
                codes[i] = ((CodeItem)list.CheckedItems[i]).Code;
            return codes;
        }

        /// <summary>
        /// Joins the checked descriptions with ", ", so "A" and "B" give "A, B"; nothing checked
        /// gives an empty string.
        /// </summary>
        private static string CheckedText(CheckedListBox list)
        {
            string text = "";
            foreach (CodeItem item in list.CheckedItems)
                text += (text == "" ? "" : ", ") + item.Description;
            return text;
        }

        public override void showPanelCriteria()
        {
            panelAdvCriteria.Visible = false;
            panelCriteria.Visible = true;
        }

        /// <summary>
        /// Switches to the advanced panel, initializes the extra condition control only if that has
        /// not happened yet, and then loads it with the given mode and condition.
        /// </summary>
        public override void showPanelAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition)
        {
            panelCriteria.Visible = false;
            panelAdvCriteria.Visible = true;
            if (!isAdvCriteriaSetUp)
            {
                HiTrack_4_Reports.IReport report = EIReport;
                reportExtraCondition1.initializeVariables(ref report);
                isAdvCriteriaSetUp = true;
            }
            reportExtraCondition1.setup(mode, condition);
        }

        /// <summary>
        /// Only the grid on the basic panel is refreshed; neither panel is shown or hidden here.
        /// </summary>
        public override void refreshAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition)
        {
            reportExtraConditionGrid1.refreshGrid(mode, condition);
        }

        private void btnReport_Click(object sender, EventArgs e)
        {
            try
            {
                // Validation runs before the wait display is turned on, so this early return needs
                // no reset.
                if (!reportGeneralCondition1.IsOKToGenerateReport()) return;
                MainForm.ShowUserWaitUI(true);

                // Index 0 keeps the empty sort value and the "Child's Name" label. Any other index
                // passes that row's value column and its shown name instead.
                string sortBy = "", sortByName = "Child's Name";
                if (ddlSortBy.SelectedIndex != 0)
                {
                    sortBy = (string)ddlSortBy.SelectedValue;
                    sortByName = ddlSortBy.Text;
                }
                string contact = reportGeneralCondition1.getContactInfo();

                // Without chosen service types the report keeps every baby with an enrollment entry.
                Guid[] services = CheckedCodes(lstServiceType);
                Guid[] statuses = CheckedCodes(lstStatus);
                // The status clause is added only when at least one status is checked. The service
                // clause is built from the array even when the array is empty.
                string babyWhere = ReportLauncherWhere.Combine(reportGeneralCondition1.GeneralConditionWhereClause(), reportExtraConditionGrid1.ExtraConditionWhereClause(),
                    EIReport.ServiceTypeWhereClause(services), statuses.Length > 0 ? EIReport.StatusWhereClause(statuses) : "");

                // The enrollment clause gets both arrays, empty or not, and is passed apart from
                // the baby clause.
                DataSet ds = EIReport.winRun(babyWhere, EIReport.EnrollmentWhereClause(services, statuses), contact, MainForm.Session.Facility.Id,
                    reportGeneralCondition1.getMethodDesc(), sortBy, MainForm.Session.Facility.Name, sortByName, criteria(), advCriteria());

                // The form reads ResultsPresentInReportData after winRun; when it is false, the
                // form stops before logging or any output.
                if (!EIReport.ResultsPresentInReportData)
                {
                    MainForm.ShowUserWaitUI(false);
                    MessageBox.Show("No data retrieved with the current search criteria. Please try changing your criteria.", "HI*TRACK");
                    return;
                }

                // With view logging on, one view is logged per BabyInfo row, keyed by its id
                // column, before any output is made.
                if (MainForm.Session.Log_User_Views)
                {
                    foreach (DataRow r in ds.Tables["BabyInfo"].Rows)
                        MainForm.Session.Facility.ProtocolEngine.LogUserView((Guid)r["id"], "Early Intervention Services", MainForm.Session.User.Name);
                }

                // Any mode other than paper writes the data set under Temp\EarlyIntervention
                // beside the program, as CSV only in CSV mode. It then opens the file and returns
                // without building a Crystal document.
                if (generate_mode != REPORT_GENERATE_MODE.PAPER)
                {
                    string file = HiTrack_4_Reports.ReportCommon.WriteReportToFile((generate_mode == REPORT_GENERATE_MODE.CSV), ref ds,
                        System.IO.Path.Combine(Application.StartupPath, "Temp", "EarlyIntervention"), "");
                    CommonFunctions.OpenOnDesktop(file);
                    MainForm.ShowUserWaitUI(false);
                    return;
                }

                // 006 has no Crystal class of its own for this report; the data set is shown
                // through a plain report document.
                CrystalDecisions.CrystalReports.Engine.ReportDocument rptDocument = new CrystalDecisions.CrystalReports.Engine.ReportDocument();
                rptDocument.SetDataSource(ds);
                rptDocument.Refresh();

                // The window title carries the program version and the date and time of
                // generation.
                ReportDisplayForm report = new ReportDisplayForm();
                report.SetReportWindowTitle("HI*TRACK " + MainForm.VersionCode + " Early Intervention Report - Generated on " +
                    DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToShortTimeString());
                report.crystalReportViewer1.ReportSource = rptDocument;
                MainForm.ShowUserWaitUI(false);
                report.Show();
            }
            catch (HiTrack_4_Reports.Exceptions.QueryTooComplex)
            {
                // QueryTooComplex is caught ahead of the general handler, and both turn off the
                // wait display before showing their message.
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
        /// Lists the choices for the printout: general condition rows first, then an inpatient note
        /// when IncludeIPBabies is true, then one row each for checked service types and statuses,
        /// skipped when none are checked.
        /// </summary>
        private DataSet criteria()
        {
            DataSet ds = ReportLauncherWhere.NewCriteriaDataSet();
            reportGeneralCondition1.GeneralConditionCriteria(ref ds);
            if (ReportLauncherWhere.IncludeIPBabies())
                HiTrack_4_Reports.ReportCommon.InsertIntoReportCriteria(ref ds, String.Empty, "Babies needing Inpatient screening are included.");

            if (lstServiceType.CheckedItems.Count > 0)
                HiTrack_4_Reports.ReportCommon.InsertIntoReportCriteria(ref ds, "Service Type(s)", CheckedText(lstServiceType));
            if (lstStatus.CheckedItems.Count > 0)
                HiTrack_4_Reports.ReportCommon.InsertIntoReportCriteria(ref ds, "Status(es)", CheckedText(lstStatus));
            return ds;
        }

        private DataSet advCriteria()
        {
            // Builds a fresh data set with one table, advCriteria, holding a single string column,
            // criteriaDesc, which the grid then fills.
            DataSet ds = new DataSet();
            ds.Tables.Add("advCriteria");
            ds.Tables["advCriteria"].Columns.Add("criteriaDesc", typeof(string));
            reportExtraConditionGrid1.ExtraConditionCriteria(ds);
            return ds;
        }

        private void ReportLauncher_Resize(object sender, EventArgs e)
        {
            // panel3 keeps its left offset as a right margin too and stops 8 pixels above the
            // bottom of MainPanel. For example, a 1016-wide MainPanel with panel3 at X 16 gives a
            // width of 984.
            panel3.Width = MainPanel.Width - 2 * panel3.Location.X;
            panel3.Height = MainPanel.Height - panel3.Location.Y - 8;
        }
    }
}

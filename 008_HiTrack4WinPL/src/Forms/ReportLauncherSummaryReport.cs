/*
 * Collects general and advanced criteria for the summary report chosen by SetViewMode, runs that
 * report, and sends the result to a file, the flow chart display or a report viewer. SetViewMode
 * must run before Generate, because it creates the IReport held in summaryReport, loads its
 * drop-down data into the general condition control, and hands the same report to the advanced
 * condition editor. The base form calls showPanelCriteria, showPanelAdvCriteria and
 * refreshAdvCriteria to switch between the two panels and to refresh the extra-condition grid.
 * btnReport_Click joins both sets of conditions into one where clause, builds the criteria data
 * sets, and casts summaryReport back to the concrete type that viewMode names.
 */
using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Reports;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms.ReportDisplay;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Selection criteria shared by the five summary reports: flow chart (report 10), milestones
    /// (12), technology summary (13), hospital summary (14) and quarterly hospital report (15).
    /// SetViewMode picks the report. The flow chart opens in the flow chart display, where its
    /// babies can be browsed; the others go to the report viewer or a CSV/XML file.
    /// </summary>
    public partial class ReportLauncherSummaryReport : ReportLaucherBaseForm
    {
        /// <summary>
        /// The constructor passes this same value to SetViewMode, and the default case in both
        /// switches serves the flow chart and any mode not listed.
        /// </summary>
        private SUMMARY_TYPE viewMode = SUMMARY_TYPE.FLOWCHART;
        /// <summary>
        /// Replaced on each SetViewMode call; btnReport_Click casts it by viewMode, so the two must
        /// be set together or the cast throws and lands in the generic error handler.
        /// </summary>
        private IReport summaryReport;
        private DataSet dsReportDDL;
        /// <summary>
        /// Set by SetViewMode once the editor has the report; showPanelAdvCriteria initializes the
        /// editor itself only while this is still false.
        /// </summary>
        private bool isAdvCriteriaSetUp = false;

        public ReportLauncherSummaryReport()
        {
            InitializeComponent();

            CommonFunctions.ApplyButtonTemplate(ref btnReport);
            CommonFunctions.ApplyButtonTemplate(ref btnCancel);

            // The advanced panel starts hidden and is moved from its designer position to the top
            // left, so it takes the place of panelCriteria when the two are swapped by visibility.
            panelAdvCriteria.Visible = false;
            panelAdvCriteria.Location = new System.Drawing.Point(24, 24);
            // Keeps the extra-condition grid panel stretched to MainPanel whenever the form
            // resizes.
            Resize += new EventHandler(ReportLauncher_Resize);

            reportExtraConditionGrid1.SetParentForm(this);
            SetViewMode(SUMMARY_TYPE.FLOWCHART);
        }

        /// <summary>
        /// Sets up the screen for one of the summary reports.
        /// </summary>
        public void SetViewMode(SUMMARY_TYPE mode)
        {
            // Stored before the engine is created so that viewMode and summaryReport always
            // describe the same report.
            viewMode = mode;
            string conn = MainForm.Session.DataConnection.ConnectString;
            string title;
            switch (mode)
            {
                case SUMMARY_TYPE.HOSPITAL_SUMMARY:
                    summaryReport = new HospitalSummary(conn); title = "Hospital Summary Report"; break;
                case SUMMARY_TYPE.QUARTERLY_REPORT:
                    summaryReport = new QuarterlyHospitalReport(conn); title = "Quarterly Hospital Report"; break;
                case SUMMARY_TYPE.TECHNOLOGY_REPORT:
                    summaryReport = new TechSummary(conn); title = "Technology Summary Report"; break;
                case SUMMARY_TYPE.MILESTONES_REPORT:
                    summaryReport = new MilestonesSummary(conn); title = "Milestones Summary Report"; break;
                default:
                    summaryReport = new FlowChartReport(conn); title = "Flow Chart Report"; break;
            }
            // Criteria are set up with the session's facility, user and facility doctors before
            // the report is asked for its drop-down data.
            summaryReport.SetUpCriteria(MainForm.Session.Facility.Id, MainForm.Session.User.Id, MainForm.Session.Facility.FacilityDoctors);

            MainForm.htNav.TitleHeader = title + " Selection Criteria";
            MainForm.htNav.TitleHeaderCount = 0;
            this.Text = title;

            // The element list is static and so shared by every condition control; clearing and
            // nulling it keeps elements from the previous mode out of this one.
            if (HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements != null)
            {
                HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements.Clear();
                HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements = null;
            }

            dsReportDDL = summaryReport.getReportDDL();
            reportGeneralCondition1.loadDDLData(ref dsReportDDL);
            reportGeneralCondition1.setTestTypeDisabled();
            // Quarterly mode is set on every call, true only for the quarterly report, so leaving
            // that mode turns it off again.
            reportGeneralCondition1.SwitchToQuarterlyMode(mode == SUMMARY_TYPE.QUARTERLY_REPORT);
            if (mode == SUMMARY_TYPE.MILESTONES_REPORT)
                reportGeneralCondition1.SwitchToMilestonesMode();

            // initializeVariables takes the report by ref, so a local is passed; if the callee
            // reassigns its parameter, summaryReport keeps its own reference.
            IReport report = summaryReport;
            reportExtraCondition1.initializeVariables(ref report);
            isAdvCriteriaSetUp = true;
        }

        public override void showPanelCriteria()
        {
            panelAdvCriteria.Visible = false;
            panelCriteria.Visible = true;
        }

        public override void showPanelAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition)
        {
            panelCriteria.Visible = false;
            panelAdvCriteria.Visible = true;
            // Initializes the editor only when SetViewMode has not already done so, then fills it
            // for the requested mode and condition.
            if (!isAdvCriteriaSetUp)
            {
                IReport report = summaryReport;
                reportExtraCondition1.initializeVariables(ref report);
                isAdvCriteriaSetUp = true;
            }
            reportExtraCondition1.setup(mode, condition);
        }

        public override void refreshAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition)
        {
            // Only the grid is refreshed; the visible panel is left as it is.
            reportExtraConditionGrid1.refreshGrid(mode, condition);
        }

        private void btnReport_Click(object sender, EventArgs e)
        {
            try
            {
                // Validation runs before the wait UI is shown, so an early return here has nothing
                // to undo.
                if (!reportGeneralCondition1.IsOKToGenerateReport()) return;
                // Each exit after this point turns the wait UI off again: no results, file output,
                // flow chart, viewer, and both catch blocks.
                MainForm.ShowUserWaitUI(true);

                string where = ReportLauncherWhere.Combine(reportGeneralCondition1.GeneralConditionWhereClause(), reportExtraConditionGrid1.ExtraConditionWhereClause());
                string contact = reportGeneralCondition1.getContactInfo();
                bool methodDesc = reportGeneralCondition1.getMethodDesc();
                GROUP_BY_OPTION groupBy = reportGeneralCondition1.GetSelectedGroupByOption();
                string facilityName = MainForm.Session.Facility.Name;
                DataSet ds;
                bool results;

                switch (viewMode)
                {
                    case SUMMARY_TYPE.HOSPITAL_SUMMARY:
                        HospitalSummary hospital = (HospitalSummary)summaryReport;
                        hospital.GroupBy = groupBy;
                        hospital.GroupID = MainForm.Session.Facility.Id;
                        // Hospital, technology and flow chart reports share this Run argument
                        // list; the literal "N" and empty strings are passed as they stand.
                        ds = hospital.Run(where, contact, methodDesc, "N", "", facilityName, "", criteria(), advCriteria());
                        results = hospital.ResultsPresentInReportData;
                        break;
                    case SUMMARY_TYPE.QUARTERLY_REPORT:
                        QuarterlyHospitalReport quarterly = (QuarterlyHospitalReport)summaryReport;
                        // The quarterly report takes the start date from the general condition and
                        // gets no contact or method description.
                        ds = quarterly.Generate(where, reportGeneralCondition1.StartDateForProcessing, groupBy, MainForm.Session.Facility.Id, criteria(), advCriteria());
                        results = quarterly.ResultsPresentInReportData;
                        break;
                    case SUMMARY_TYPE.TECHNOLOGY_REPORT:
                        TechSummary tech = (TechSummary)summaryReport;
                        tech.GroupBy = groupBy;
                        tech.GroupID = MainForm.Session.Facility.Id;
                        ds = tech.Run(where, contact, methodDesc, "N", "", facilityName, "", criteria(), advCriteria());
                        results = tech.ResultsPresentInReportData;
                        break;
                    case SUMMARY_TYPE.MILESTONES_REPORT:
                        MilestonesSummary milestones = (MilestonesSummary)summaryReport;
                        milestones.GroupBy = groupBy;
                        // The three month counts start at 0 and are filled by LoadMilestoneNumbers
                        // for this facility and user; the casts to short wrap any value above
                        // 32767 unless checked arithmetic is on.
                        int screenedByMonths = 0, lossIdByMonths = 0, enrolledByMonths = 0;
                        MainForm.Session.Facility.LoadMilestoneNumbers(ref screenedByMonths, ref lossIdByMonths, ref enrolledByMonths, MainForm.Session.User.Id);
                        ds = milestones.Run(MainForm.Session.Facility.Id, facilityName, where, (short)screenedByMonths, (short)lossIdByMonths, (short)enrolledByMonths, criteria(), advCriteria());
                        results = milestones.ResultsPresentInReportData;
                        break;
                    default:
                        FlowChartReport flowChart = (FlowChartReport)summaryReport;
                        flowChart.GroupBy = groupBy;
                        flowChart.GroupID = MainForm.Session.Facility.Id;
                        ds = flowChart.Run(where, contact, methodDesc, "N", "", facilityName, "", criteria(), advCriteria());
                        results = flowChart.ResultsPresentInReportData;
                        break;
                }

                // Emptiness is judged by the engine's ResultsPresentInReportData flag, not by
                // counting rows in ds.
                if (!results)
                {
                    MainForm.ShowUserWaitUI(false);
                    MessageBox.Show("No data retrieved with the current search criteria. Please try changing your criteria.", "HI*TRACK");
                    return;
                }

                // Any mode other than PAPER writes a file, CSV when the mode is CSV; this test
                // precedes the flow chart branch, so a flow chart is written to file too. The file
                // is named after viewMode under a Temp folder beside the program, for example
                // Temp\HOSPITAL_SUMMARY.
                if (generate_mode != REPORT_GENERATE_MODE.PAPER)
                {
                    string file = ReportCommon.WriteReportToFile((generate_mode == REPORT_GENERATE_MODE.CSV), ref ds,
                        System.IO.Path.Combine(Application.StartupPath, "Temp", viewMode.ToString()), "");
                    CommonFunctions.OpenOnDesktop(file);
                    MainForm.ShowUserWaitUI(false);
                    return;
                }

                if (viewMode == SUMMARY_TYPE.FLOWCHART)
                {
                    // The flow chart is HTML with drill-down to its babies and a baby basket.
                    FlowChartReport engine = (FlowChartReport)summaryReport;
                    DSFlowChart dsFlowChart = (DSFlowChart)ds;
                    ReportDisplayFlowChart display = new ReportDisplayFlowChart();
                    // The wait UI is dropped before display initialization, and the display is
                    // shown only when InitializeFlowChartDisplay returns true; grouping is passed
                    // as true for any option other than NO_GROUP.
                    MainForm.ShowUserWaitUI(false);
                    if (display.InitializeFlowChartDisplay(ref engine, ref dsFlowChart, groupBy != GROUP_BY_OPTION.NO_GROUP))
                        display.Show();
                    return;
                }

                // 006 has no Crystal class of its own for these reports; the data set is shown
                // through a plain report document.
                CrystalDecisions.CrystalReports.Engine.ReportDocument rptDocument = new CrystalDecisions.CrystalReports.Engine.ReportDocument();
                // The data set is bound and the document refreshed before the viewer receives it.
                rptDocument.SetDataSource(ds);
                rptDocument.Refresh();
                ReportDisplayForm reportForm = new ReportDisplayForm();
                // this.Text comes from SetViewMode, giving for example "HI*TRACK <version>
                // Hospital Summary Report - Generated on <date> <time>".
                reportForm.SetReportWindowTitle("HI*TRACK " + MainForm.VersionCode + " " + this.Text + " - Generated on " +
                    DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToShortTimeString());
                reportForm.crystalReportViewer1.ReportSource = rptDocument;
                MainForm.ShowUserWaitUI(false);
                reportForm.Show();
            }
            catch (HiTrack_4_Reports.Exceptions.QueryTooComplex)
            {
                // This catch has to stay ahead of the general Exception catch, since C# matches
                // the first handler whose type fits.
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
            // Returns to the reports screen through the navigator; nothing on this form is reset.
            MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Reports);
        }

        private DataSet criteria()
        {
            // A new data set is built on each call, so every report run gets its own criteria; the
            // inpatient note is appended only when IncludeIPBabies returns true.
            DataSet ds = ReportLauncherWhere.NewCriteriaDataSet();
            reportGeneralCondition1.GeneralConditionCriteria(ref ds);
            if (ReportLauncherWhere.IncludeIPBabies())
                ReportCommon.InsertIntoReportCriteria(ref ds, String.Empty, "Babies needing Inpatient screening are included.");
            return ds;
        }

        private DataSet advCriteria()
        {
            // Holds one table, "advCriteria", with a single string column, criteriaDesc, which the
            // grid fills with its condition descriptions.
            DataSet ds = new DataSet();
            ds.Tables.Add("advCriteria");
            ds.Tables["advCriteria"].Columns.Add("criteriaDesc", typeof(string));
            reportExtraConditionGrid1.ExtraConditionCriteria(ds);
            return ds;
        }

        private void ReportLauncher_Resize(object sender, EventArgs e)
        {
            // Keeps equal left and right margins and an 8 pixel bottom gap; with panel3 at (16,
            // 419) in a 1016 by 780 MainPanel this gives 1016 − 32 = 984 wide and 780 − 419 − 8 =
            // 353 high.
            panel3.Width = MainPanel.Width - 2 * panel3.Location.X;
            panel3.Height = MainPanel.Height - panel3.Location.Y - 8;
        }
    }
}

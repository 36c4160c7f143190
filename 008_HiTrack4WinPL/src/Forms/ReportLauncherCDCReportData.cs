/*
 * Lets the user pick a date range and a fluctuating-losses flag, asks the generator for a dataset
 * of counts and binds its export table to the upper grid. Selecting a count row filters the
 * categorized table of that same dataset into the lower grid, from which GetBabyID and
 * GetAllBabyIDs collect baby ids. Print and export reuse the dataset kept from the last successful
 * generate, so they stay disabled until one has run. The generator is built once, in the
 * constructor, from the session's connection string and timeout.
 */
using System;
using System.Collections;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// CDC report data (report 16): the CDC EHDI counts of the facility for a period. The counts
    /// are listed on screen; a count marked browseable lists the babies it counts, which can be
    /// added to the baby basket. The report prints through the CDC Crystal report or goes to a
    /// CSV/XML file.
    /// </summary>
    public partial class ReportLauncherCDCReportData : ReportLaucherBaseForm
    {
        private HiTrack_4_Reports.CDCReportDataGenerator generator;
        /// <summary>
        /// Null until the first successful generate; the print, export and selection handlers
        /// return early while it is null.
        /// </summary>
        private HiTrack_4_Reports.dsCDC dsReport = null;

        public ReportLauncherCDCReportData()
        {
            InitializeComponent();

            CommonFunctions.ApplyButtonTemplate(ref btnReport);
            CommonFunctions.ApplyButtonTemplate(ref btnPrint);
            CommonFunctions.ApplyButtonTemplate(ref btnExport);
            CommonFunctions.ApplyButtonTemplate(ref btnCancel);

            MainForm.htNav.TitleHeader = "CDC Report Data Selection Criteria";
            MainForm.htNav.TitleHeaderCount = 0;

            generator = new HiTrack_4_Reports.CDCReportDataGenerator(MainForm.Session.DataConnection.ConnectString, MainForm.Session.DatabaseTimeout);

            // The CDC report covers a calendar year; the previous one is the default.
            dtpStartDate.Value = new DateTime(DateTime.Today.Year - 1, 1, 1);
            dtpEndDate.Value = new DateTime(DateTime.Today.Year - 1, 12, 31);
            btnPrint.Enabled = btnExport.Enabled = false;
        }

        private void btnReport_Click(object sender, EventArgs e)
        {
            // Only the date parts are compared, so a start and end on the same day pass whatever
            // times the pickers hold.
            if (dtpStartDate.Value.Date > dtpEndDate.Value.Date)
            {
                MessageBox.Show("The start date must not be after the end date.", "HI*TRACK");
                return;
            }
            try
            {
                MainForm.ShowUserWaitUI(true);
                // The fluctuating-losses flag goes to the generator as the character 'Y' or 'N'.
                dsReport = generator.GetData(MainForm.Session.Facility.Id, dtpStartDate.Value, dtpEndDate.Value,
                    chkIncludeFluctuating.Checked ? 'Y' : 'N', MainForm.Session.User.Id, "", "", false, Guid.Empty);
                // A ref argument needs a variable of the exact parameter type DataSet, hence this
                // local; dsReport is read afterwards, so only changes made to the same object
                // reach the grid.
                DataSet ds = dsReport;
                generator.AddBrowseableCountInfo(ref ds);
                MainForm.ShowUserWaitUI(false);

                // The grid is still bound when nothing was found, so the user sees the empty
                // counts.
                if (!generator.ResultsPresentInReportData)
                    MessageBox.Show("No births were found for this period.", "HI*TRACK");

                grdCounts.DataSource = dsReport.Tables["procCDCDataForExport"];
                // Only the item text, the count N and the browseable marker are visible;
                // filterexpression stays bound but hidden because the selection handler reads it.
                foreach (DataGridViewColumn col in grdCounts.Columns)
                    col.Visible = (col.Name == "report_item" || col.Name == "N" || col.Name == "browseable");
                // Clears babies listed from an earlier run, whose rows came from the previous
                // dataset.
                grdBabies.DataSource = null;
                btnPrint.Enabled = btnExport.Enabled = true;
            }
            catch (Exception ex)
            {
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("An unexpected error occurred when generating the report.\n\nDetails:\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        /// <summary>
        /// Lists the babies counted by the chosen count. Its filter expression names a section
        /// column of the categorized babies and either one section ("name|section") or a range
        /// ("name|start|end").
        /// </summary>
        private void grdCounts_SelectionChanged(object sender, EventArgs e)
        {
            if (dsReport == null || grdCounts.CurrentRow == null) return;
            DataRowView drv = grdCounts.CurrentRow.DataBoundItem as DataRowView;
            if (drv == null) return;
            DataTable categorized = dsReport.Tables["categorized"];
            string expression = drv["filterexpression"].ToString();
            // Clone copies only the schema, so the list starts empty with the categorized columns;
            // with no categorized table an empty table is shown.
            DataTable babies = (categorized == null) ? new DataTable() : categorized.Clone();

            string[] parts = expression.Split('|');
            if (categorized != null && parts.Length >= 2 && categorized.Columns.Contains(parts[0]))
            {
                // "sec|2|4" gives "[sec] >= 2 AND [sec] <= 4" and "sec|3" gives "[sec] = 3"; an
                // expression with one part or an unknown column leaves the list empty.
                string filter = (parts.Length == 3)
                    ? "[" + parts[0] + "] >= " + parts[1] + " AND [" + parts[0] + "] <= " + parts[2]
                    : "[" + parts[0] + "] = " + parts[1];
                // ImportRow copies each matched row into babies, since a row already owned by
                // categorized cannot be added to another table directly.
                foreach (DataRow dr in categorized.Select(filter))
                    babies.ImportRow(dr);
            }
            grdBabies.DataSource = babies;
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            if (dsReport == null) return;
            try
            {
                HiTrack_4_Reports.CDCReportData rptDocument = new HiTrack_4_Reports.CDCReportData();
                // The Crystal document reads the whole dataset, not just the table shown in the
                // grid.
                rptDocument.SetDataSource(dsReport);
                rptDocument.Refresh();

                ReportDisplayForm report = new ReportDisplayForm();
                report.SetReportWindowTitle("HI*TRACK " + MainForm.VersionCode + " CDC Report Data - Generated on " +
                    DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToShortTimeString());
                report.crystalReportViewer1.ReportSource = rptDocument;
                report.Show();
            }
            catch (Exception ex)
            {
                MessageBox.Show("An unexpected error occurred when printing the report.\n\nDetails:\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        private void btnExport_Click(object sender, EventArgs e)
        {
            if (dsReport == null) return;
            DataSet ds = dsReport;
            // Writes the procCDCDataForExport table to a file under a Temp folder beside the
            // executable and opens the returned path.
            string file = HiTrack_4_Reports.ReportCommon.WriteReportToFile(true, ref ds,
                System.IO.Path.Combine(Application.StartupPath, "Temp", "CDCReportData"), "procCDCDataForExport");
            CommonFunctions.OpenOnDesktop(file);
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            // Leaves the form by navigating to the reports screen.
            MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Reports);
        }

        /// <summary>
        /// The babies selected in the list of the chosen count (baby basket, add selected).
        /// </summary>
        public ArrayList GetBabyID()
        {
            ArrayList ids = new ArrayList();
            foreach (DataGridViewRow row in grdBabies.SelectedRows)
            {
                DataRowView drv = row.DataBoundItem as DataRowView;
                // Rows with a null id are skipped; unlike GetAllBabyIDs, no duplicate check is
                // made here.
                if (drv != null && drv["id"] != DBNull.Value) ids.Add((Guid)drv["id"]);
            }
            return ids;
        }

        /// <summary>
        /// Every baby listed for the chosen count (baby basket, add all).
        /// </summary>
        public ArrayList GetAllBabyIDs()
        {
            ArrayList ids = new ArrayList();
            foreach (DataGridViewRow row in grdBabies.Rows)
            {
                DataRowView drv = row.DataBoundItem as DataRowView;
                // The Contains check keeps each id once even when a baby appears in more than one
                // listed row.
                if (drv != null && drv["id"] != DBNull.Value && !ids.Contains((Guid)drv["id"])) ids.Add((Guid)drv["id"]);
            }
            return ids;
        }
    }
}

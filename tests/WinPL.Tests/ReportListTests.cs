/*
 * Seeds two user-defined report definitions straight into the test database and opens the report
 * list on its User Defined Reports tab. It deletes one report through the screen's own button,
 * with the confirmation answered Yes, and then checks the grid. A finally block removes the seeded
 * rows whether the test passes or not.
 */
using System;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Forms;
using Xunit;
using static WinPL.Tests.SettingsScreenTests;

namespace WinPL.Tests
{
    /// <summary>
    /// Reports, User Defined Reports: the list of saved report definitions.
    /// </summary>
    public class ReportListTests
    {
        private static void Execute(string sql, Guid first, Guid second)
        {
            using (SqlConnection cn = new SqlConnection(TestDb.ConnectionString))
            using (SqlCommand cmd = new SqlCommand(sql, cn))
            {
                cmd.Parameters.AddWithValue("@first", first);
                cmd.Parameters.AddWithValue("@second", second);
                cn.Open();
                cmd.ExecuteNonQuery();
            }
        }

        // The list sorted by name, Z to A, its first report picked, Delete, Yes: that report leaves
        // the list, and the other stays.
        [Fact]
        public void ADeletedReportLeavesTheSortedList()
        {
            BabyScreenTests.OpenBaby();
            Guid alpha = Guid.NewGuid(), zulu = Guid.NewGuid();
            Execute("INSERT INTO Form_Settings (id, form_id, name) VALUES (@first, 34, 'Alpha listed report'), (@second, 34, 'Zulu listed report')", alpha, zulu);
            MainForm.Session.ReportListSelectedTabIndex = 4; // the User Defined Reports tab
            try
            {
                using (ReportList form = new ReportList())
                {
                    form.Show();
                    Application.DoEvents();
                    DataGridView grid = (DataGridView)((TabControl)Field(form, "tabControlReportList")).SelectedTab.Controls[0];
                    // Sorted Z to A, Zulu listed report is row 0, so it is the one picked and
                    // deleted, while Alpha listed report must stay.
                    grid.Sort(grid.Columns[0], ListSortDirection.Descending);
                    grid.CurrentCell = grid.Rows[0].Cells[0];

                    // Each modal box the handler opens, such as the delete confirmation, is
                    // answered with DialogResult.Yes.
                    MergeDataTests.MessageBoxes(() => Call(form, "btnDeleteUDR_Click"), DialogResult.Yes);

                    string[] listed = grid.Rows.Cast<DataGridViewRow>().Select(row => row.Cells[0].Value.ToString()).ToArray();
                    Assert.DoesNotContain("Zulu listed report", listed);
                    Assert.Contains("Alpha listed report", listed);
                }
            }
            finally
            {
                // Deletes both ids. If the screen has already removed Zulu, that id matches no row
                // and the statement still succeeds.
                Execute("DELETE FROM Form_Settings WHERE id IN (@first, @second)", alpha, zulu);
            }
        }
    }
}

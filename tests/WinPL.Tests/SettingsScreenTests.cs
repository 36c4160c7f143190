using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// Settings pages on screen: the Medical People list after a person is saved.
    /// </summary>
    public class SettingsScreenTests
    {
        // Medical People selects the saved person by scrolling to it; both people fit the list.
        [Fact]
        public void TheOtherPeopleStayInSightWhenTheSavedOneIsSelected()
        {
            Display.Ensure();
            DataTable people = new DataTable("MedicalPersons");
            people.Columns.Add("FullName");
            people.Rows.Add("Sara Screenone");
            people.Rows.Add("Sam Screentwo");
            using (Form form = new Form())
            {
                ScrollableDataGrid grid = new ScrollableDataGrid();
                grid.ReadOnly = true;
                grid.Dock = DockStyle.Fill;
                form.Controls.Add(grid);
                form.Show();
                grid.DataSource = new DataView(people);
                Application.DoEvents();

                grid.ScrollToRow(1);

                Assert.Equal(2, grid.VisibleRowCount);
            }
        }
    }
}

/*
 * Exercises a settings manager over a small panel of controls: a load sets the baseline,
 * PendingChanges reports any control that differs from it, and StoreSettingsInMemory makes the
 * current state the new baseline. Two tests round-trip criteria through the database. They store
 * with one manager, then load by the returned id into a freshly built panel, so the restored value
 * cannot be the panel's default. Storing before any load must throw.
 */
using System;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Controls;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// Screen settings: a screen's settings manager remembers the state of its controls, tells
    /// whether the user changed anything since, and refuses to store before it was loaded.
    /// </summary>
    public class SettingsManagerTests
    {
        /// <summary>
        /// Builds a new panel on each call, so a loading manager starts from the default text 30,
        /// not from the value the saving manager stored.
        /// </summary>
        private static Panel Screen(out TextBox box)
        {
            Display.Ensure();
            Panel panel = new Panel();
            panel.Name = "pnlScreen";
            box = new TextBox();
            box.Name = "txtDaysAhead";
            box.Text = "30";
            panel.Controls.Add(box);
            return panel;
        }

        [Fact]
        public void AChangeIsPendingUntilStored()
        {
            TextBox box;
            SettingsManager manager = new SettingsManager(new SettingRequest(Screen(out box), new IgnoreControlTypeRequest(), string.Empty, 1));
            // The load makes 30 the remembered value, so nothing is pending yet.
            manager.LoadNewSettings();
            Assert.False(manager.PendingChanges);

            box.Text = "60";
            Assert.True(manager.PendingChanges);

            manager.StoreSettingsInMemory();
            Assert.False(manager.PendingChanges);
        }

        // The report screens' saved criteria: stored for a user and facility, then brought back
        // onto the screen by their id.
        [Fact]
        public void SavedCriteriaComeBackOntoTheScreen()
        {
            string connection = TestDb.ConnectionString;
            TextBox box;
            SettingsManager saving = new SettingsManager(new SettingRequest(Screen(out box), new IgnoreControlTypeRequest(), connection, Guid.NewGuid(), Guid.NewGuid(), Guid.Empty, 1));
            // The request's ids are new Guids, so nothing is saved for them yet and the load
            // reports false.
            Assert.False(saving.LoadSettings());
            box.Text = "60";
            Guid id = saving.StoreSettings("Sixty days");

            // This request is built from the stored id. The fresh box reads 30 until the load puts
            // back 60.
            SettingsManager loading = new SettingsManager(new SettingRequest(Screen(out box), new IgnoreControlTypeRequest(), connection, id, 1));
            Assert.True(loading.LoadSettings());
            Assert.Equal("60", box.Text);
        }

        // A date criterion the user unticked comes back unticked, not with the screen's default date.
        [Fact]
        public void AnUntickedDateComesBackUnticked()
        {
            string connection = TestDb.ConnectionString;
            HTCalendar date;
            SettingsManager saving = new SettingsManager(new SettingRequest(DateScreen(out date), new IgnoreControlTypeRequest(), connection, Guid.NewGuid(), Guid.NewGuid(), Guid.Empty, 1));
            saving.LoadSettings();
            date.Checked = false;
            Guid id = saving.StoreSettings("No start date");

            // DateScreen starts ticked, so an unticked box after this load can only come from the
            // stored criteria.
            SettingsManager loading = new SettingsManager(new SettingRequest(DateScreen(out date), new IgnoreControlTypeRequest(), connection, id, 1));
            Assert.True(loading.LoadSettings());
            Assert.False(date.Checked);
        }

        private static Panel DateScreen(out HTCalendar date)
        {
            Display.Ensure();
            Panel panel = new Panel();
            panel.Name = "pnlScreen";
            date = new HTCalendar();
            date.Name = "HTDBStartDate";
            date.MustEnterDate = false;
            date.Checked = true;
            panel.Controls.Add(date);
            return panel;
        }

        // A spin box's new number and a first choice in a drop-down that had none are changes too.
        [Fact]
        public void ANumberOrAFirstChoiceIsPending()
        {
            TextBox box;
            Panel panel = Screen(out box);
            NumericUpDown days = new NumericUpDown();
            days.Name = "numExpireDays";
            panel.Controls.Add(days);
            LockableDDL status = new LockableDDL();
            status.Name = "lckStatus";
            panel.Controls.Add(status);
            System.Data.DataTable codes = new System.Data.DataTable();
            codes.Columns.Add("code");
            status.SetParameters(codes, "code", "code");
            SettingsManager manager = new SettingsManager(new SettingRequest(panel, new IgnoreControlTypeRequest(), string.Empty, 1));
            // The drop-down's table is empty at load, so its baseline holds no selection.
            manager.LoadNewSettings();
            Assert.False(manager.PendingChanges);

            days.Value = 90;
            Assert.True(manager.PendingChanges);

            manager.StoreSettingsInMemory();
            // StoreSettingsInMemory made 90 the baseline, so only the new first choice A can make
            // the manager pending here.
            codes.Rows.Add("A");
            status.SelectedValue = "A";
            Assert.True(manager.PendingChanges);
        }

        [Fact]
        public void StoringBeforeLoadingIsRefused()
        {
            TextBox box;
            SettingsManager manager = new SettingsManager(new SettingRequest(Screen(out box), new IgnoreControlTypeRequest(), string.Empty, 1));
            Assert.False(manager.ReadyToStore);
            // Assert.Throws matches the exact type, so the manager must throw System.Exception
            // itself, not a subclass.
            Assert.Throws<Exception>(() => manager.StoreSettingsInMemory());
        }
    }
}

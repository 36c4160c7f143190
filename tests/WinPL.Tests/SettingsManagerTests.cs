using System;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// Screen settings: a screen's settings manager remembers the state of its controls, tells
    /// whether the user changed anything since, and refuses to store before it was loaded.
    /// </summary>
    public class SettingsManagerTests
    {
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
            manager.LoadNewSettings();
            Assert.False(manager.PendingChanges);

            box.Text = "60";
            Assert.True(manager.PendingChanges);

            manager.StoreSettingsInMemory();
            Assert.False(manager.PendingChanges);
        }

        [Fact]
        public void StoringBeforeLoadingIsRefused()
        {
            TextBox box;
            SettingsManager manager = new SettingsManager(new SettingRequest(Screen(out box), new IgnoreControlTypeRequest(), string.Empty, 1));
            Assert.False(manager.ReadyToStore);
            Assert.Throws<Exception>(() => manager.StoreSettingsInMemory());
        }
    }
}

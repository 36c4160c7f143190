using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Controls.Diagnostics;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// A diagnostic entry's level: a dialog (Mono disables and enables the whole window around
    /// it) keeps what was typed; disabling the ear's own panel ([Blank] ear) clears it.
    /// </summary>
    public class FrequencyEntryTests
    {
        [Fact]
        public void ALevelOutlivesAMessageButNotABlankEar()
        {
            Display.Ensure();
            DataTable responses = new DataTable();
            responses.Columns.Add("code", typeof(Guid));
            responses.Columns.Add("description");
            responses.Rows.Add(Guid.Empty, string.Empty);
            Form window = new Form();
            Panel ear = new Panel();
            FrequencyEntryCtl level = new FrequencyEntryCtl();
            ear.Controls.Add(level);
            window.Controls.Add(ear);
            level.BindDDL(responses);
            level.txtDbnhl.Text = "30";

            window.Enabled = false;
            window.Enabled = true;
            Assert.Equal("30", level.txtDbnhl.Text);

            ear.Enabled = false;
            Assert.Equal(string.Empty, level.txtDbnhl.Text);
        }
    }
}

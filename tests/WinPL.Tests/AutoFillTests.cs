/*
 * Puts a one-facility list on the static session and builds one settings row whose Value holds
 * that facility's id as text. It then creates SettingsList's non-public nested SettingsEntry from
 * the row by reflection and checks both the name the entry shows and the Value it keeps.
 */
using System;
using System.Data;
using System.Reflection;
using HiTrack_4_Win_PL.Controls.Settings;
using HiTrack_4_Win_PL.Forms;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// Settings, Auto Fills: a stored facility (kept as the text of its id) shows as that facility,
    /// so Save with nothing touched finds nothing changed and keeps the setting.
    /// </summary>
    public class AutoFillTests
    {
        [Fact]
        public void AStoredFacilityIsShownAndKept()
        {
            Display.Ensure();
            Guid facility = Guid.NewGuid();
            DataTable facilities = new DataTable();
            facilities.Columns.Add("id", typeof(Guid));
            facilities.Columns.Add("party_name");
            facilities.Columns.Add("visibility", typeof(int));
            facilities.Rows.Add(facility, "Main Facility", 1);
            // This is static session state, shared with any other test that sets it.
            MainForm.Session.FacilityList = facilities;

            DataTable settings = new DataTable();
            foreach (string column in new string[] { "id", "code_id", "data_domain", "description", "nice_param_name", "Value", "NiceValue", "system_wide_default" })
                settings.Columns.Add(column);
            // The values follow the column order above: Value is the text of the facility id and
            // NiceValue is the name.
            DataRow stored = settings.Rows.Add(Guid.NewGuid().ToString(), "BIRTH_FACILITY", "FACILITY", "", "Birth Facility Auto-Fill", facility.ToString(), "Main Facility", "");

            Type entryType = typeof(SettingsList).GetNestedType("SettingsEntry", BindingFlags.NonPublic);
            object entry = Activator.CreateInstance(entryType, new object[] { stored, "P" });

            Assert.Equal("Main Facility", entryType.GetProperty("NiceValue").GetValue(entry));
            // Value must come back as the stored text, unchanged.
            Assert.Equal(stored["Value"], entryType.GetProperty("Value").GetValue(entry));
        }
    }
}

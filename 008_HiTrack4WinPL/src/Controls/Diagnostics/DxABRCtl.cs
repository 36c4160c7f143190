/*
 * Handles the DxABR kind of diagnostic test: the grid lists tests of the one DxABR test type, with
 * each stored frequency measurement spread into its own columns. PrepareTable fills a display
 * value plus id, level, masked and qualifier columns per frequency slot. SaveEntry inserts or
 * updates the test, then walks the entry's frequency rows in FREQUENCIES order, inserting,
 * updating or deleting each measurement according to whether it was stored and whether it is now
 * filled. The base class validates, commits and reloads around these calls.
 */
using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    /// <summary>
    /// DiagnosticForm's DxABR tab: the baby's diagnostic ABR tests with their thresholds per
    /// frequency, added and edited one DxABREntryCtl per ear.
    /// </summary>
    public partial class DxABRCtl : DiagnosticTestCtl
    {
        /// <summary>
        /// Used both as the grid filter value and, parsed as a Guid, as the test type saved on
        /// insert and update.
        /// </summary>
        private const string DXABR_TEST_TYPE = "DAF0BBBB-FA1C-4398-9230-045D3CE59604";
        /// <summary>Frequency codes in DxABREntryCtl.FrequencyArray order; wave V has none (type W).</summary>
        private static readonly int[] FREQUENCIES = { 250, 500, 1000, 2000, 4000, -999 };

        public DxABRCtl()
        {
            InitializeComponent();
            // SetupUI follows InitializeComponent and, through virtual calls, uses the overrides
            // below to load and style the grid.
            SetupUI();
        }

        protected override string TestName { get { return "DxABR"; } }
        protected override string[] TestTypeIds { get { return new string[] { DXABR_TEST_TYPE }; } }
        protected override string[] GridHeaders { get { return new string[] { "Ear", "Stimulus", "Conduction", "250 Hz", "500 Hz", "1 KHz", "2 KHz", "4 KHz", "Wave V", "Test Date", "Test Stage", "Audiologist", "Test Facility" }; } }
        /// <summary>
        /// Thirteen columns matching the thirteen headers above by index.
        /// </summary>
        protected override string[] GridColumns { get { return new string[] { "ear_desc", "click_vs_tone_desc", "conduction_desc", "250Hz", "500Hz", "1000Hz", "2000Hz", "4000Hz", "WaveV", "test_date", "EHDI_Stage_desc", "Tester_FullName", "facility_name" }; } }

        protected override Control NewEntry() { return new DxABREntryCtl(); }
        protected override void BindEntry(Control entry, DataRowView row) { ((DxABREntryCtl)entry).Bind(row); }
        protected override bool EntryIsEmpty(Control entry) { return ((DxABREntryCtl)entry).IsEmpty(); }
        /// <summary>
        /// Appends the entry's errors to message; the base adds the ear prefix.
        /// </summary>
        protected override bool EntryIsReady(Control entry, ref string message)
        {
            string errors;
            bool ready = ((DxABREntryCtl)entry).IsReadyToSave(out errors);
            message += errors;
            return ready;
        }
        protected override ComboBox EntryEar(Control entry) { return ((DxABREntryCtl)entry).ddlEar; }

        /// <summary>Puts each stored measurement of a test into the columns of its frequency.</summary>
        protected override void PrepareTable(DataTable tests)
        {
            // For each slot name c this adds c, c_id, c_db_level, c_masked and
            // c_db_level_qualifier as columns.
            foreach (string c in DxABREntryCtl.COLUMNS)
                foreach (string suffix in new string[] { "", "_id", "_db_level", "_masked", "_db_level_qualifier" })
                    tests.Columns.Add(c + suffix);
            // Loaded together with the tests in RefreshDataGrid.
            DataTable measurements = dsEventTest.Tables["procFrequencyMeasurementListForBaby"];
            foreach (DataRow test in tests.Rows)
                foreach (DataRow m in measurements.Select("test_id = '" + test["test_id"] + "'"))
                {
                    // Type "W" goes to slot 5 (Wave V); otherwise the frequency's index in
                    // FREQUENCIES, e.g. 1000 gives 2 and 4000 gives 4. A null frequency looks up 0
                    // and an unlisted one like 3000 is not found; both give -1 and are skipped.
                    int slot = (m["frequency_type"].ToString() == "W") ? 5 : Array.IndexOf(FREQUENCIES, m["frequency"] == DBNull.Value ? 0 : Convert.ToInt32(m["frequency"]));
                    if (slot < 0) continue;
                    string c = DxABREntryCtl.COLUMNS[slot];
                    test[c] = m["db_description"];
                    // The measurement id is kept so SaveEntry can later update or delete that
                    // measurement.
                    test[c + "_id"] = m["id"];
                    test[c + "_db_level"] = m["db_level"];
                    test[c + "_masked"] = m["masked"];
                    test[c + "_db_level_qualifier"] = m["db_level_qualifier"];
                }
        }

        protected override void SaveEntry(Control control, DataRowView row, Guid facility_id, string facility_name)
        {
            DxABREntryCtl e = (DxABREntryCtl)control;
            Guid test_id = Guid.Empty;
            // The scale is passed as the first character of the selected value.
            char scale = e.ddlScale.SelectedValue.ToString()[0];
            if (row == null)
            {
                // New test: GetNextGuid supplies the event id and test_id comes back by ref for
                // the measurements. Result, invalid and equipment fields are empty and the two
                // numbers -1.
                HTBLEventTestFreq.insertEventTest(HTBLEventTestFreq.GetNextGuid(), facility_id, facility_name,
                    (Guid)e.ddlStage.SelectedValue, e.ddlStage.Text, MainForm.Session.Baby.NurseryLevel, "D", "DxABR", ref test_id,
                    new Guid(DXABR_TEST_TYPE), "DxABR", (Guid)e.lckAudiologist.SelectedValue, e.lckAudiologist.Text,
                    e.ddlEar.SelectedValue.ToString(), e.ddlEar.Text, Guid.Empty, string.Empty, string.Empty, string.Empty,
                    e.ddlStimulus.SelectedValue.ToString(), e.ddlStimulus.Text, e.ddlConduction.SelectedValue.ToString(), e.ddlConduction.Text,
                    -1, string.Empty, -1, string.Empty, e.calTestDate.Value.Date, MainForm.Session.User.Name, scale);
            }
            else
            {
                // Update keeps event id, result, invalid flag and reason, and equipment from the
                // stored row, taking the other values from the entry.
                test_id = (Guid)row["test_id"];
                HTBLEventTestFreq.updateEventTest((Guid)row["event_id"], facility_id, facility_name,
                    (Guid)e.ddlStage.SelectedValue, e.ddlStage.Text, MainForm.Session.Baby.NurseryLevel, "D", "DxABR", test_id,
                    new Guid(DXABR_TEST_TYPE), "DxABR", (Guid)e.lckAudiologist.SelectedValue, e.lckAudiologist.Text,
                    e.ddlEar.SelectedValue.ToString(), e.ddlEar.Text, GuidOf(row, "result"), row["Test_Result_desc"].ToString(),
                    row["test_invalid"].ToString(), row["reason_for_invalid"].ToString(),
                    e.ddlStimulus.SelectedValue.ToString(), e.ddlStimulus.Text, e.ddlConduction.SelectedValue.ToString(), e.ddlConduction.Text,
                    -1, row["equip_test_id"].ToString(), -1, row["EquipmentName"].ToString(), e.calTestDate.Value.Date, MainForm.Session.User.Name, scale);
            }

            // Index i lines up FrequencyArray, FREQUENCIES and COLUMNS.
            for (int i = 0; i < e.FrequencyArray.Length; i++)
            {
                FrequencyEntryCtl f = e.FrequencyArray[i];
                // The last slot is saved as type "W", all others as "N".
                string type = (i == FREQUENCIES.Length - 1) ? "W" : "N";
                // A blank level is saved as -999; any other text is parsed as a short.
                short level = f.txtDbnhl.Text == string.Empty ? (short)-999 : Convert.ToInt16(f.txtDbnhl.Text);
                // Id placed by PrepareTable; on Add row is null, so every slot counts as not
                // stored.
                object stored = row == null ? DBNull.Value : row[DxABREntryCtl.COLUMNS[i] + "_id"];
                // Not stored and filled inserts; stored and now empty deletes; stored and filled
                // updates; not stored and empty does nothing.
                if (stored == DBNull.Value)
                {
                    if (!f.IsEmpty())
                        HTBLEventTestFreq.insertFrequencyMeasurement(test_id, FREQUENCIES[i], type, level, (Guid)f.ddlResponse.SelectedValue, f.cbMasked.Checked);
                }
                else if (f.IsEmpty())
                    HTBLEventTestFreq.deleteFrequencyMeasurement(new Guid(stored.ToString()));
                else
                    HTBLEventTestFreq.UpdateFrequencyMeasurement(new Guid(stored.ToString()), test_id, FREQUENCIES[i], type, level, (Guid)f.ddlResponse.SelectedValue, f.cbMasked.Checked);
            }
        }
    }
}

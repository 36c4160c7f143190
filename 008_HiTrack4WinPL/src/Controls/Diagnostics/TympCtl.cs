/*
 * Fills DiagnosticTestCtl's hooks for tympanometry entries. It lists tests of one fixed type in a
 * seven-column grid and passes entry work to TympEntryCtl. Unlike OAECtl, it always saves the
 * fixed tympanometry type. The entry's type list supplies the probe frequency, which goes into the
 * numeric slot where OAECtl passes -1.
 */
using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    /// <summary>
    /// DiagnosticForm's Tympanometry tab: the baby's tympanometry tests, added and edited one
    /// TympEntryCtl per ear; the entry's type is the probe frequency.
    /// </summary>
    public partial class TympCtl : DiagnosticTestCtl
    {
        /// <summary>
        /// This id serves twice: it filters the tab's tests, and it is the test type written on
        /// every save.
        /// </summary>
        private const string TYMP_TEST_TYPE = "DAF0BBBB-FA1C-4398-9230-045D3CE59605";

        public TympCtl()
        {
            InitializeComponent();
            SetupUI();
        }

        protected override string TestName { get { return "Tympanometry"; } }
        protected override string[] TestTypeIds { get { return new string[] { TYMP_TEST_TYPE }; } }
        /// <summary>
        /// Headers and columns are parallel arrays of seven: header i titles column i, e.g. "Probe
        /// Frequency" is tymp_probe_frequency.
        /// </summary>
        protected override string[] GridHeaders { get { return new string[] { "Ear", "Probe Frequency", "Result", "Test Date", "Test Stage", "Audiologist", "Test Facility" }; } }
        protected override string[] GridColumns { get { return new string[] { "ear_desc", "tymp_probe_frequency", "Test_Result_desc", "test_date", "EHDI_Stage_desc", "Tester_FullName", "facility_name" }; } }

        protected override Control NewEntry() { return new TympEntryCtl(); }
        protected override void BindEntry(Control entry, DataRowView row) { ((TympEntryCtl)entry).Bind(row); }
        protected override bool EntryIsEmpty(Control entry) { return ((TympEntryCtl)entry).IsEmpty(); }
        protected override bool EntryIsReady(Control entry, ref string message) { return ((TympEntryCtl)entry).IsReadyToSave(ref message); }
        protected override ComboBox EntryEar(Control entry) { return ((TympEntryCtl)entry).ddlEar; }

        protected override void SaveEntry(Control control, DataRowView row, Guid facility_id, string facility_name)
        {
            TympEntryCtl e = (TympEntryCtl)control;
            // The chosen type's value is converted to a short. For example, a value of "1000" is
            // saved as 1000.
            short probe = Convert.ToInt16(e.ddlType.SelectedValue);
            if (row == null)
            {
                Guid test_id = Guid.Empty;
                // The new test always carries TYMP_TEST_TYPE and "Tympanometry", whatever text
                // ddlType shows.
                HTBLEventTestFreq.insertEventTest(HTBLEventTestFreq.GetNextGuid(), facility_id, facility_name,
                    (Guid)e.ddlStage.SelectedValue, e.ddlStage.Text, MainForm.Session.Baby.NurseryLevel, "D", "Tymp", ref test_id,
                    new Guid(TYMP_TEST_TYPE), "Tympanometry", (Guid)e.lckAudiologist.SelectedValue, e.lckAudiologist.Text,
                    e.ddlEar.SelectedValue.ToString(), e.ddlEar.Text, (Guid)e.ddlResult.SelectedValue, e.ddlResult.Text,
                    string.Empty, string.Empty, string.Empty, string.Empty, string.Empty, string.Empty,
                    probe, string.Empty, -1, string.Empty, e.calTestDate.Value.Date, MainForm.Session.User.Name, ' ');
            }
            else
            {
                // The update keeps the row's invalid flag, reason and equipment fields. It
                // rewrites stage, audiologist, ear, result, probe and date from the entry.
                HTBLEventTestFreq.updateEventTest((Guid)row["event_id"], facility_id, facility_name,
                    (Guid)e.ddlStage.SelectedValue, e.ddlStage.Text, MainForm.Session.Baby.NurseryLevel, "D", "Tymp", (Guid)row["test_id"],
                    new Guid(TYMP_TEST_TYPE), "Tympanometry", (Guid)e.lckAudiologist.SelectedValue, e.lckAudiologist.Text,
                    e.ddlEar.SelectedValue.ToString(), e.ddlEar.Text, (Guid)e.ddlResult.SelectedValue, e.ddlResult.Text,
                    row["test_invalid"].ToString(), row["reason_for_invalid"].ToString(), string.Empty, string.Empty, string.Empty, string.Empty,
                    probe, row["equip_test_id"].ToString(), -1, row["EquipmentName"].ToString(), e.calTestDate.Value.Date, MainForm.Session.User.Name, ' ');
            }
        }
    }
}

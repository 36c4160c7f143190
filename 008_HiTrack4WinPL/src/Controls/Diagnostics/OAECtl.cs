/*
 * Fills DiagnosticTestCtl's hooks for OAE entries. Creating, binding, emptiness and readiness
 * checks are each passed straight to OAEEntryCtl. SaveEntry writes one entry either as a new event
 * test or as an update of its grid row.
 */
using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    /// <summary>
    /// DiagnosticForm's OAE tab: the baby's OAE tests (OAE, TEOAE, DPOAE), added and edited one
    /// OAEEntryCtl per ear.
    /// </summary>
    public partial class OAECtl : DiagnosticTestCtl
    {
        public OAECtl()
        {
            InitializeComponent();
            SetupUI();
        }

        protected override string TestName { get { return "OAE"; } }

        /// <summary>
        /// The tab lists tests of these three type ids. A new array is returned on every read.
        /// </summary>
        protected override string[] TestTypeIds
        {
            get { return new string[] { "DAF0BBBB-FA1C-4398-9230-045D3CE59699", "DAF0BBBB-FA1C-4398-9230-045D3CE59601", "DAF0BBBB-FA1C-4398-9230-045D3CE59602" }; }
        }

        protected override Control NewEntry() { return new OAEEntryCtl(); }
        protected override void BindEntry(Control entry, DataRowView row) { ((OAEEntryCtl)entry).Bind(row); }
        protected override bool EntryIsEmpty(Control entry) { return ((OAEEntryCtl)entry).IsEmpty(); }
        protected override bool EntryIsReady(Control entry, ref string message) { return ((OAEEntryCtl)entry).IsReadyToSave(ref message); }
        protected override ComboBox EntryEar(Control entry) { return ((OAEEntryCtl)entry).ddlEar; }

        /// <summary>
        /// A null row means a new entry, so a new event test is inserted. Otherwise the row's
        /// event_id and test_id are updated.
        /// </summary>
        protected override void SaveEntry(Control control, DataRowView row, Guid facility_id, string facility_name)
        {
            OAEEntryCtl e = (OAEEntryCtl)control;
            if (row == null)
            {
                Guid test_id = Guid.Empty;
                // The type id and text come from the entry's type list. The probe frequency slot
                // gets -1, and the invalid and equipment fields are sent empty.
                HTBLEventTestFreq.insertEventTest(HTBLEventTestFreq.GetNextGuid(), facility_id, facility_name,
                    (Guid)e.ddlStage.SelectedValue, e.ddlStage.Text, MainForm.Session.Baby.NurseryLevel, "D", "OAE", ref test_id,
                    (Guid)e.ddlType.SelectedValue, e.ddlType.Text, (Guid)e.lckAudiologist.SelectedValue, e.lckAudiologist.Text,
                    e.ddlEar.SelectedValue.ToString(), e.ddlEar.Text, (Guid)e.ddlResult.SelectedValue, e.ddlResult.Text,
                    string.Empty, string.Empty, string.Empty, string.Empty, string.Empty, string.Empty,
                    -1, string.Empty, -1, string.Empty, e.calTestDate.Value.Date, MainForm.Session.User.Name, ' ');
            }
            else
            {
                // The row's invalid flag, invalid reason, equipment id and equipment name are
                // passed back unchanged, so editing an entry keeps them.
                HTBLEventTestFreq.updateEventTest((Guid)row["event_id"], facility_id, facility_name,
                    (Guid)e.ddlStage.SelectedValue, e.ddlStage.Text, MainForm.Session.Baby.NurseryLevel, "D", "OAE", (Guid)row["test_id"],
                    (Guid)e.ddlType.SelectedValue, e.ddlType.Text, (Guid)e.lckAudiologist.SelectedValue, e.lckAudiologist.Text,
                    e.ddlEar.SelectedValue.ToString(), e.ddlEar.Text, (Guid)e.ddlResult.SelectedValue, e.ddlResult.Text,
                    row["test_invalid"].ToString(), row["reason_for_invalid"].ToString(), string.Empty, string.Empty, string.Empty, string.Empty,
                    -1, row["equip_test_id"].ToString(), -1, row["EquipmentName"].ToString(), e.calTestDate.Value.Date, MainForm.Session.User.Name, ' ');
            }
        }
    }
}

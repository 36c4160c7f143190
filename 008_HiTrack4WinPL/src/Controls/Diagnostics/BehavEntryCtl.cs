using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    /// <summary>
    /// One ear of a behavioral test (BehavCtl, DiagnosticQuickAdd): the behavioral type and the
    /// levels at 0.5 to 8 kHz, SRT, SAT and SD (percent). FrequencyArray follows the order the
    /// hosts save: index 7 is stored as type S (SRT), 8 as A (SAT), 9 as D (SD).
    /// </summary>
    public partial class BehavEntryCtl : FrequencyTestEntryCtl
    {
        private static readonly string[] LABELS = { "0.5 KHz", "1 KHz", "2 KHz", "3 KHz", "4 KHz", "6 KHz", "8 KHz", "SRT", "SAT", "SD %" };
        private static readonly string[] COLUMNS = { "0.5KHz", "1KHz", "2KHz", "3KHz", "4KHz", "6KHz", "8KHz", "SRT", "SAT", "SD" };

        public BehavEntryCtl() : this(false) { }

        public BehavEntryCtl(bool quickadd)
        {
            InitializeComponent();
            SetupUI(quickadd, LABELS, new bool[] { false, false, false, false, false, false, false, false, false, true });
            if (MainForm.Session == null) return;
            EventTestFreq etf = new EventTestFreq(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            DataTable types = etf.getDxTestDDL(MainForm.Session.Baby.ResponsibleFacility.Id, MainForm.Session.Baby.ProtocolState.StateId, MainForm.Session.Baby.ProtocolUsed.Id).Tables["BehavTestType"].Copy();
            DataRow blank = types.NewRow();
            blank["code"] = Guid.Empty;
            types.Rows.InsertAt(blank, 0);
            ddlType.DisplayMember = "description";
            ddlType.ValueMember = "code";
            ddlType.DataSource = types;
        }

        public override bool IsEmpty()
        {
            return ddlType.SelectedIndex <= 0 && base.IsEmpty();
        }

        public bool IsReadyToSave(ref string Message)
        {
            string start = Message ?? string.Empty;
            bool ready = CheckReady(ref Message);
            if (!IsEmpty() && ddlType.SelectedIndex <= 0)
            {
                Message += "\nBehavioral Type must be selected!";
                ready = false;
            }
            return ready;
        }

        /// <summary>Shows a row of BehavCtl's grid (with its per-frequency columns).</summary>
        public void Bind(DataRowView row)
        {
            BindCommon(row);
            ddlType.SelectedValue = row["test_type"] == DBNull.Value ? Guid.Empty : (Guid)row["test_type"];
            for (int i = 0; i < COLUMNS.Length; i++)
                BindFrequency(i, row, COLUMNS[i]);
        }
    }
}

/*
 * Bind builds an EventTestFreq for the session baby and fills every list from its screening lookup
 * tables. Picking a stage reloads the types, and picking a type reloads both ear lists. Each list
 * starts with a blank row whose value is Guid.Empty, so a SelectedIndex of 0 or less means nothing
 * is chosen. Bind must run before Save, which relies on etf.
 */
using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary>
    /// The baby list's quick add strip for a baby still in progress: one screening (date, stage,
    /// type, screener, right and left result) saved through EventTestFreq as a screening event,
    /// after which the protocol is updated and ItemAdded tells the list to reload.
    /// </summary>
    public partial class QuickAddCtl : UserControl
    {
        private const string SCREENING_EVENT_DESC = "Screening";

        public delegate void ItemAddedHandler();
        /// <summary>
        /// Raised only at the end of a successful Save, after the protocol update.
        /// </summary>
        public event ItemAddedHandler ItemAdded;

        /// <summary>
        /// Null before Bind, and again after a save or a discarded entry; IsEmpty treats null as
        /// nothing to save.
        /// </summary>
        private EventTestFreq etf;
        private DataTable dtTypes4Stages;
        private DataTable dtResults4Types;

        public QuickAddCtl()
        {
            InitializeComponent();
        }

        /// <summary>Loads the lists for the current baby and clears the entry.</summary>
        public void Bind()
        {
            etf = new EventTestFreq(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            etf.getFreshEventTestFreqDataSet(MainForm.Session.Baby.Id, "S");
            DataSet ddl = etf.GetScreeningDDL(MainForm.Session.Baby.ResponsibleFacility.Id, MainForm.Session.Baby.ProtocolState.StateId, MainForm.Session.Baby.ProtocolUsed.Id);
            dtTypes4Stages = ddl.Tables["TestTypes4Stages"];
            dtResults4Types = ddl.Tables["TestResults4Types"];

            // The handlers are removed while the data sources are replaced, so those resets don't
            // each trigger a reload. They are added again at the end, so repeated Bind calls leave
            // one subscription each.
            ddlStage.SelectedIndexChanged -= new EventHandler(ddlStage_SelectedIndexChanged);
            ddlType.SelectedIndexChanged -= new EventHandler(ddlType_SelectedIndexChanged);
            ddlStage.DisplayMember = "description";
            ddlStage.ValueMember = "code";
            // The blank row goes into a copy, leaving the table in the data set as it was.
            ddlStage.DataSource = WithBlank(ddl.Tables["EHDI_Stage"].Copy(), "code");
            lckScreener.SetParameters(ddl.Tables["Screener"].Copy(), "", Guid.Empty, "ScreenerName", "id");
            lckScreener.LockingAvailable = false;
            // Resetting MinDate first means MaxDate is never set below a MinDate left from an
            // earlier Bind, which DateTimePicker rejects.
            calTestDate.MinDate = DateTimePicker.MinimumDateTime;
            calTestDate.MaxDate = DateTime.Now.Date;
            calTestDate.MinDate = MainForm.Session.Baby.DOB.Date;
            calTestDate.Value = DateTime.Now.Date;
            lblBaby.Text = "Quick add screening for " + MainForm.Session.Baby.Name;
            LoadTypes();
            ddlStage.SelectedIndexChanged += new EventHandler(ddlStage_SelectedIndexChanged);
            ddlType.SelectedIndexChanged += new EventHandler(ddlType_SelectedIndexChanged);
        }

        /// <summary>
        /// Inserts at index 0 a row whose value column holds Guid.Empty, and returns the same table
        /// it was given; callers pass copies for that reason.
        /// </summary>
        private static DataTable WithBlank(DataTable table, string value_column)
        {
            DataRow blank = table.NewRow();
            blank[value_column] = Guid.Empty;
            table.Rows.InsertAt(blank, 0);
            return table;
        }

        private void LoadTypes()
        {
            // The field goes through a local because the call takes it by ref, so any reassignment
            // by the call lands on the local and not the field.
            DataTable hier = dtTypes4Stages;
            DataTable types = etf.GetTestTypesforStage(ref hier, SelectedGuid(ddlStage)).Tables["TestTypes4Stages"].Copy();
            ddlType.DisplayMember = "description";
            ddlType.ValueMember = "test_type_code";
            ddlType.DataSource = WithBlank(types, "test_type_code");
            LoadResults();
        }

        private void LoadResults()
        {
            DataTable hier = dtResults4Types;
            DataTable results = etf.GetTestResultsforTestType(ref hier, SelectedGuid(ddlType)).Tables["TestResults4Types"];
            // Each ear binds its own copy; two combo boxes bound to one DataTable in the same
            // BindingContext would share a position, so picking a right result would move the left
            // one.
            foreach (ComboBox ddl in new ComboBox[] { ddlRightResult, ddlLeftResult })
            {
                ddl.DisplayMember = "description";
                ddl.ValueMember = "result_code";
                ddl.DataSource = WithBlank(results.Copy(), "result_code");
            }
        }

        private void ddlStage_SelectedIndexChanged(object sender, EventArgs e) { LoadTypes(); }
        private void ddlType_SelectedIndexChanged(object sender, EventArgs e) { LoadResults(); }

        /// <summary>
        /// Yields Guid.Empty for the blank row, for no selection and for any value that isn't a
        /// Guid.
        /// </summary>
        private static Guid SelectedGuid(ComboBox ddl)
        {
            return ddl.SelectedValue is Guid ? (Guid)ddl.SelectedValue : Guid.Empty;
        }

        /// <summary>
        /// Stage, screener and date alone don't count as an entry; only a chosen type or ear result
        /// makes ValidateControl ask.
        /// </summary>
        private bool IsEmpty()
        {
            return etf == null || (ddlType.SelectedIndex <= 0 && ddlRightResult.SelectedIndex <= 0 && ddlLeftResult.SelectedIndex <= 0);
        }

        /// <summary>Reasons the entry can't be saved, empty when it can.</summary>
        private string Problems()
        {
            // Messages accumulate. With nothing chosen, all four lines come back; a stage, a type,
            // a screener and only a left result give an empty string.
            string msg = string.Empty;
            if (ddlStage.SelectedIndex <= 0) msg += "Test Stage must be selected!\n";
            if (ddlType.SelectedIndex <= 0) msg += "Test Type must be selected!\n";
            if (ddlRightResult.SelectedIndex <= 0 && ddlLeftResult.SelectedIndex <= 0) msg += "A result must be selected for at least one ear!\n";
            if (!(lckScreener.SelectedValue is Guid) || (Guid)lckScreener.SelectedValue == Guid.Empty) msg += "Screener must be selected!\n";
            return msg;
        }

        private bool Save()
        {
            string problems = Problems();
            if (problems.Length > 0)
            {
                MessageBox.Show(problems, "HI*TRACK");
                return false;
            }
            // One event id serves both ears, so a right and a left result become two tests of the
            // same event.
            Guid event_id = etf.GetNextGuid();
            Guid facility = MainForm.Session.Baby.ResponsibleFacility.Id;
            string[] ears = { "R", "L" };
            ComboBox[] results = { ddlRightResult, ddlLeftResult };
            for (int i = 0; i < 2; i++)
            {
                // An ear left blank adds no test, so choosing only Right inserts a single row.
                if (results[i].SelectedIndex <= 0) continue;
                Guid test_id = Guid.Empty;
                etf.insertEventTest(event_id, facility, MainForm.Session.Baby.ResponsibleFacility.Name,
                    SelectedGuid(ddlStage), ddlStage.Text, Guid.Empty, "S", SCREENING_EVENT_DESC, ref test_id,
                    SelectedGuid(ddlType), ddlType.Text, (Guid)lckScreener.SelectedValue, lckScreener.Text,
                    ears[i], ears[i] == "R" ? "Right" : "Left", SelectedGuid(results[i]), results[i].Text, "N", string.Empty,
                    string.Empty, string.Empty, string.Empty, string.Empty, -1, string.Empty, -1, string.Empty,
                    calTestDate.Value.Date, MainForm.Session.User.Name, ' ');
            }
            // On failure etf is kept, so the entry still counts as unsaved.
            if (!etf.SaveData())
            {
                MessageBox.Show("An error occurred when saving data to the database.\n" + etf.GetErrorMessages(), "HI*TRACK");
                return false;
            }
            // As on the screening screen, the most conclusive results come before the protocol's transitions.
            string mcr_message = string.Empty;
            MainForm.Session.Baby.CalculateMCRs(ref mcr_message, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            bool transitions = false;
            CommonFunctions.UpdateProtocol(ref transitions);
            // Clearing etf makes the control read as empty until the next Bind.
            MainForm.Session.BabyList.bReloadBabyList = true;
            etf = null;
            if (ItemAdded != null) ItemAdded();
            return true;
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            Save();
        }

        /// <summary>
        /// Asked before the list is left: an unsaved entry is saved, dropped or kept (false) as
        /// the user chooses.
        /// </summary>
        public bool ValidateControl()
        {
            // A hidden control or an empty entry lets the user leave without a prompt.
            if (!Visible || IsEmpty()) return true;
            switch (MessageBox.Show("Save the quick add screening entry?", "HI*TRACK", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question))
            {
                // Yes returns Save's result, so a failed check or database save keeps the user on
                // the list.
                case DialogResult.Yes: return Save();
                case DialogResult.No: etf = null; return true;
                default: return false;
            }
        }
    }
}

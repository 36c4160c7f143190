/*
 * Records hearing test results for the session's baby, one ear per test, in screening or lab-test
 * mode. LoadMode fetches the dropdown data set for the mode, then fills stages, screeners, history
 * and the entry fields. Choosing a stage fills the test types, and choosing a type fills both
 * result lists. Add and Delete change the working data set held by BLEventTests and set
 * unsavedChanges. SaveChanges checks, stores and recalculates, and ValidateForm offers to save
 * when the user leaves the screen.
 */
using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Screening (or, in lab test mode, lab testing) results of the baby: the history of tests
    /// per ear, and entry of a new test event with a result for either or both ears. Entries and
    /// deletions are kept until Save writes them and updates the baby's protocol.
    /// </summary>
    public partial class ScreeningForm : TemplateForm
    {
        public enum SCREENING_TEST_MODE { SCREENING, LAB_TEST }

        /// <summary>
        /// The constructor loads screening mode; SetDataMode later reloads the whole screen for the
        /// other mode.
        /// </summary>
        private SCREENING_TEST_MODE dataMode = SCREENING_TEST_MODE.SCREENING;
        private EventTestFreq BLEventTests;
        private DataSet dsDDL;
        /// <summary>
        /// Set by Add and Delete, cleared only by LoadHistory, and read by ValidateForm when the
        /// user leaves the screen.
        /// </summary>
        private bool unsavedChanges = false;

        public ScreeningForm()
        {
            InitializeComponent();

            CommonFunctions.ApplyButtonTemplate(ref btnAdd);
            CommonFunctions.ApplyButtonTemplate(ref btnDelete);
            CommonFunctions.ApplyButtonTemplate(ref btnSave);

            // New tests need the right to add records; deleting one, the right to edit them.
            btnAdd.Enabled = MainForm.Session.User.AccessRights.Contains("Add New Records");
            btnDelete.Enabled = MainForm.Session.User.AccessRights.Contains("Edit Existing Records");

            // This one object holds the working test data set that the history, Add, Delete and
            // Save all read and change.
            BLEventTests = new EventTestFreq(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

            // Any visible facility can be where the test was done; the baby's responsible
            // facility is the default.
            DataTable facilities = MainForm.Session.VisibleFacilityList.Table.Clone();
            foreach (DataRowView drv in MainForm.Session.VisibleFacilityList)
                facilities.ImportRow(drv.Row);
            ddlFacility.DataSource = facilities;
            ddlFacility.DisplayMember = "party_name";
            ddlFacility.ValueMember = "id";

            // The birth date is the earliest allowed test date.
            dtpTestDate.MinDate = HiTrack_4.BusinessLayer.Common.StartOfDayForDate(MainForm.Session.Baby.DOB.Date);
            // The latest is the last second of today: for a given day, midnight plus one day minus
            // one second is 23:59:59.
            dtpTestDate.MaxDate = DateTime.Today.AddDays(1).AddSeconds(-1);

            // Runs after the picker range is set, because ClearEntry clamps the date to MaxDate.
            LoadMode();
        }

        /// <summary>
        /// Switches the screen between screening and lab testing.
        /// </summary>
        public void SetDataMode(SCREENING_TEST_MODE mode)
        {
            dataMode = mode;
            LoadMode();
        }

        private string EventType
        {
            // The same code filters the history and is stored on each test added.
            get { return dataMode == SCREENING_TEST_MODE.LAB_TEST ? "L" : "S"; }
        }

        private string EventTypeDesc
        {
            get { return dataMode == SCREENING_TEST_MODE.LAB_TEST ? "Lab Test" : "Screening"; }
        }

        private void LoadMode()
        {
            MainForm.htNav.TitleHeader = (dataMode == SCREENING_TEST_MODE.LAB_TEST ? "Lab Testing for " : "Screening for ") + MainForm.Session.Baby.Name;
            MainForm.htNav.TitleHeaderCount = 0;

            Guid facility = MainForm.Session.Baby.ResponsibleFacility.Id;
            Guid stage = MainForm.Session.Baby.ProtocolState.StateId;
            Guid protocol = MainForm.Session.Baby.ProtocolUsed.Id;
            // The tables read later are EHDI_Stage, Screener, TestTypes4Stages and
            // TestResults4Types.
            dsDDL = dataMode == SCREENING_TEST_MODE.LAB_TEST
                ? BLEventTests.GetLabTestDDL(facility, stage, protocol)
                : BLEventTests.GetScreeningDDL(facility, stage, protocol);

            ddlStage.DisplayMember = "description";
            ddlStage.ValueMember = "code";
            ddlStage.DataSource = dsDDL.Tables["EHDI_Stage"];
            ddlStage_SelectedIndexChanged(ddlStage, EventArgs.Empty);   // Mono raises no change for a list of one stage (lab testing)

            BindScreener(ddlRightScreener);
            BindScreener(ddlLeftScreener);

            LoadHistory();
            ClearEntry();
        }

        private void BindScreener(ComboBox ddl)
        {
            // Each combo gets its own copy, so the right and left lists keep separate selections
            // and the blank row never enters dsDDL.
            DataTable dt = dsDDL.Tables["Screener"].Copy();
            DataRow blank = dt.NewRow();
            blank["ScreenerName"] = "-Blank-";
            blank["id"] = Guid.Empty;
            dt.Rows.InsertAt(blank, 0);
            ddl.DataSource = dt;
            ddl.DisplayMember = "ScreenerName";
            ddl.ValueMember = "id";
        }

        private void LoadHistory()
        {
            // Refetching drops any unsaved adds and deletes, which is why the flag and Save button
            // are reset here.
            BLEventTests.getFreshEventTestFreqDataSet(MainForm.Session.Baby.Id, EventType);
            ShowHistory();
            unsavedChanges = false;
            btnSave.Enabled = false;
        }

        private void ShowHistory()
        {
            DataTable tests = BLEventTests.getCurrentEventTestFreqDataSet().Tables["procTestListForBaby"];
            // CurrentRows hides rows deleted but not yet saved and shows rows added but not yet
            // saved, newest test date first.
            DataView dv = new DataView(tests, "event_type = '" + EventType + "'", "test_date DESC", DataViewRowState.CurrentRows);
            grdHistory.DataSource = dv;
        }

        // Mono's grid makes its columns again when the form is shown: they are hidden each time it has bound,
        // and laid out again, as Mono fills the grid's width only on a layout.
        private void grdHistory_DataBindingComplete(object sender, DataGridViewBindingCompleteEventArgs e)
        {
            foreach (DataGridViewColumn col in grdHistory.Columns)
            {
                // Only these seven columns are shown; any other column in the bound table stays
                // hidden.
                col.Visible = (col.Name == "test_date" || col.Name == "EHDI_Stage_desc" || col.Name == "test_type_desc"
                    || col.Name == "ear_desc" || col.Name == "Test_Result_desc" || col.Name == "Tester_FullName"
                    || col.Name == "facility_name");
            }
            grdHistory.PerformLayout();
        }

        private void ClearEntry()
        {
            ddlFacility.SelectedValue = MainForm.Session.Baby.ResponsibleFacility.Id;
            // If the screen stays open past midnight, Now passes MaxDate (still yesterday at
            // 23:59:59), so the date is clamped to keep it in range.
            dtpTestDate.Value = DateTime.Now > dtpTestDate.MaxDate ? dtpTestDate.MaxDate : DateTime.Now;
            // Index 0 is always the blank row that BindScreener inserts, so both lists have an
            // item to select.
            ddlRightScreener.SelectedIndex = ddlLeftScreener.SelectedIndex = 0;
            // The result lists are empty until a test type has been bound.
            if (ddlRightResult.Items.Count > 0) ddlRightResult.SelectedIndex = 0;
            if (ddlLeftResult.Items.Count > 0) ddlLeftResult.SelectedIndex = 0;
        }

        private void ddlStage_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Returns without a change while no stage is selected or the value is not yet a Guid.
            if (ddlStage.SelectedValue == null || !(ddlStage.SelectedValue is Guid)) return;
            DataTable typesForStages = dsDDL.Tables["TestTypes4Stages"];
            // Narrows the test types in TestTypes4Stages to those of the chosen stage.
            DataSet ds = BLEventTests.GetTestTypesforStage(ref typesForStages, (Guid)ddlStage.SelectedValue);
            ddlType.DisplayMember = "description";
            ddlType.ValueMember = "test_type_code";
            // With no result table, the type list is left unbound.
            ddlType.DataSource = ds.Tables.Count > 0 ? ds.Tables[0] : null;
        }

        private void ddlType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Returns without a change while no type is selected or the value is not a Guid.
            if (ddlType.SelectedValue == null || !(ddlType.SelectedValue is Guid)) return;
            DataTable resultsForTypes = dsDDL.Tables["TestResults4Types"];
            DataTable results = BLEventTests.GetTestResultsforTestType(ref resultsForTypes, (Guid)ddlType.SelectedValue).Tables[0];
            BindResult(ddlRightResult, results);
            BindResult(ddlLeftResult, results);
        }

        /// <summary>
        /// A blank first result means that ear was not tested.
        /// </summary>
        private static void BindResult(ComboBox ddl, DataTable results)
        {
            // Each ear's list gets its own copy, so each keeps its own selection and the shared
            // results table is not changed.
            DataTable dt = results.Copy();
            DataRow blank = dt.NewRow();
            blank["description"] = "";
            blank["result_code"] = Guid.Empty;
            dt.Rows.InsertAt(blank, 0);
            ddl.DisplayMember = "description";
            ddl.ValueMember = "result_code";
            ddl.DataSource = dt;
        }

        private static Guid SelectedGuid(ComboBox ddl)
        {
            // Gives Guid.Empty both when nothing is selected and for the blank rows, so callers
            // test one value.
            return (ddl.SelectedValue is Guid) ? (Guid)ddl.SelectedValue : Guid.Empty;
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            Guid rightResult = SelectedGuid(ddlRightResult);
            Guid leftResult = SelectedGuid(ddlLeftResult);
            // The stage and type are checked first, then at least one ear must have a result other
            // than the blank one.
            if (SelectedGuid(ddlStage) == Guid.Empty || SelectedGuid(ddlType) == Guid.Empty)
            {
                MessageBox.Show("Please select the stage and the test type.", "HI*TRACK");
                return;
            }
            if (rightResult == Guid.Empty && leftResult == Guid.Empty)
            {
                MessageBox.Show("Please select a result for at least one ear.", "HI*TRACK");
                return;
            }

            // Both ears share this event id; the right ear is added first, and a failure returns
            // before the screen is refreshed or the entry cleared.
            Guid eventID = BLEventTests.GetNextGuid();
            if (rightResult != Guid.Empty && !AddTest(eventID, ddlRightScreener, "R", "Right", rightResult, ddlRightResult.Text))
                return;
            if (leftResult != Guid.Empty && !AddTest(eventID, ddlLeftScreener, "L", "Left", leftResult, ddlLeftResult.Text))
                return;

            unsavedChanges = true;
            btnSave.Enabled = true;
            ShowHistory();
            ClearEntry();
        }

        private bool AddTest(Guid eventID, ComboBox screener, string ear, string earDesc, Guid result, string resultDesc)
        {
            Guid testID = Guid.Empty;
            Guid screenerID = SelectedGuid(screener);
            // The date's ticks below one second are dropped, so 10:15:42.678 is stored as
            // 10:15:42.000. With no screener chosen, the name is sent as empty rather than
            // "-Blank-".
            bool ok = BLEventTests.insertEventTest(eventID, SelectedGuid(ddlFacility), ddlFacility.Text,
                (Guid)ddlStage.SelectedValue, ddlStage.Text, Guid.Empty, EventType, EventTypeDesc,
                ref testID, (Guid)ddlType.SelectedValue, ddlType.Text,
                screenerID, screenerID == Guid.Empty ? "" : screener.Text, ear, earDesc, result, resultDesc,
                "N", "", "", "", "", "", -1, "", -1, "", dtpTestDate.Value.AddTicks(-(dtpTestDate.Value.Ticks % TimeSpan.TicksPerSecond)), MainForm.Session.User.Name, ' ');   // whole seconds: the ears of one entry share an event only when their dates match
            if (!ok)
                MessageBox.Show("HI*TRACK was unable to add the test.\n\n" + BLEventTests.GetErrorMessages(), "HI*TRACK");
            return ok;
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            // Nothing is done when no history row is current.
            if (grdHistory.CurrentRow == null) return;
            DataRowView drv = (DataRowView)grdHistory.CurrentRow.DataBoundItem;
            if (MessageBox.Show("Delete the selected test?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                return;
            // The row is found by the test_id of the grid's bound row; a failure leaves the flag
            // and Save button as they were.
            if (!BLEventTests.deleteTest((Guid)drv["test_id"]))
            {
                MessageBox.Show("HI*TRACK was unable to delete the test.\n\n" + BLEventTests.GetErrorMessages(), "HI*TRACK");
                return;
            }
            unsavedChanges = true;
            btnSave.Enabled = true;
            ShowHistory();
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            SaveChanges();
        }

        private bool SaveChanges()
        {
            // This both-ears check runs only in screening mode, never for lab tests.
            if (dataMode == SCREENING_TEST_MODE.SCREENING && BLEventTests.SingleEarsForStageExist())
            {
                MessageBox.Show("HI*TRACK was unable to save screening results.\n\n" +
                    "1) For each stage in Screening History, you must have an entry for both ears.\n\n" +
                    "2) For a given stage, you cannot have 'Not Required' as an entry for both ears.", "HI*TRACK");
                return false;
            }
            // A failed save returns false, which leaves the changes pending and the Save button
            // enabled.
            if (!BLEventTests.SaveData())
            {
                MessageBox.Show("An error occurred when saving data to the database.\n" + BLEventTests.GetErrorMessages(), "HI*TRACK");
                return false;
            }

            // The most conclusive results the protocol's transitions read are worked out first.
            string mcrMessage = string.Empty;
            MainForm.Session.Baby.CalculateMCRs(ref mcrMessage, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            bool transitionsOccurred = false;
            CommonFunctions.UpdateProtocol(ref transitionsOccurred);
            // Flags the baby list to be reloaded, so it shows the new protocol state.
            MainForm.Session.BabyList.bReloadBabyList = true;
            // Reloads the saved data, which clears unsavedChanges and disables Save.
            LoadHistory();
            return true;
        }

        /// <summary>
        /// Unsaved entries are saved, dropped or kept on screen as the user chooses.
        /// </summary>
        public override bool ValidateForm()
        {
            if (!unsavedChanges) return true;
            // Yes returns the save's result, so a failed save keeps the user on the screen; No
            // lets them leave, and the pending changes are lost at the next load.
            DialogResult answer = MessageBox.Show("Save the changes to the " + EventTypeDesc.ToLower() + " results?", "HI*TRACK",
                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question);
            if (answer == DialogResult.Cancel) return false;
            if (answer == DialogResult.Yes) return SaveChanges();
            return true;
        }
    }
}

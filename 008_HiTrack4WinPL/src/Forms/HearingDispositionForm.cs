/*
 * A Windows Forms screen for one baby's hearing dispositions and audiograms. The constructor
 * builds the business objects from the session's connection, fills the dropdowns, loads the
 * disposition history, the most conclusive choices and the audiograms, then resets the entry
 * panel. Double-clicking a history row loads it into the entry panel and sets editID. Save and
 * delete then go through HearingDisposition, and AfterChange reloads the history and returns to
 * add mode. The per-ear most conclusive choices are saved through MostConclusiveResults.
 * Audiograms are deleted by marking a row in the bound dataset and writing it back through
 * DacAudiogram.
 */
using System;
using System.Collections;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.DataAccess;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Controls;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Hearing disposition: the baby's hearing disposition history per ear, with add, edit and
    /// delete and the choice of the most conclusive disposition per ear; a second tab lists the
    /// baby's audiograms.
    /// </summary>
    public partial class HearingDispositionForm : TemplateForm
    {
        /// <summary>
        /// Person use type passed to the facility query; the audiologist lookup lists only people
        /// known to the facility with this type.
        /// </summary>
        private static readonly Guid AUDIOLOGIST_TYPE = new Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59642");

        /// <summary>
        /// Reads, creates, modifies and removes dispositions, and supplies each ear's list for the
        /// most conclusive dropdowns.
        /// </summary>
        private HearingDisposition BLHearingDisposition;
        /// <summary>
        /// Pointed at the current baby with SetCurrentBaby before its selected ids are read and
        /// before a removal.
        /// </summary>
        private MostConclusiveResults BLMcrs;
        private DacAudiogram dacAudiogram;
        /// <summary>
        /// Replaced on every LoadAudiograms; the grid is bound to its Audiogram table, so a delete
        /// marks and writes through this same dataset.
        /// </summary>
        private dsAudiogram dsAudiograms;
        /// <summary>
        /// Id of the disposition being edited; Guid.Empty while a new one is being made.
        /// </summary>
        private Guid editID = Guid.Empty;

        public HearingDispositionForm()
        {
            InitializeComponent();

            CommonFunctions.ApplyButtonTemplate(ref btnNew);
            CommonFunctions.ApplyButtonTemplate(ref btnSave);
            CommonFunctions.ApplyButtonTemplate(ref btnDelete);
            CommonFunctions.ApplyButtonTemplate(ref btnSaveMostConclusive);
            CommonFunctions.ApplyButtonTemplate(ref btnDeleteAudiogram);

            MainForm.htNav.TitleHeader = "Hearing Disposition for " + MainForm.Session.Baby.Name;
            MainForm.htNav.TitleHeaderCount = 0;

            string conn = MainForm.Session.DataConnection.ConnectString;
            BLHearingDisposition = new HearingDisposition(conn, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            Settings settings = MainForm.Session.Facility.Settings;
            BLMcrs = new MostConclusiveResults(conn, MainForm.Session.Facility.Id, ref settings, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            dacAudiogram = new DacAudiogram(conn);
            dacAudiogram.SetSessionVariables(MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

            // LoadAudiograms below can still disable the audiogram delete button when the baby has
            // no audiograms.
            btnSaveMostConclusive.Enabled = btnDeleteAudiogram.Enabled = MainForm.Session.User.AccessRights.Contains("Edit Existing Records");
            // ClearEntry casts each code dropdown's DataSource to DataTable, so the dropdowns must
            // be bound first.
            BindDDLs();
            LoadHistory();
            LoadAudiograms();
            ClearEntry();
        }

        /// <summary>
        /// Opens the screen on its audiograms tab.
        /// </summary>
        public void SetAudiogramsTab()
        {
            tabHearing.SelectedTab = tabAudiograms;
            MainForm.htNav.TitleHeader = "Audiograms for " + MainForm.Session.Baby.Name;
        }

        private void BindDDLs()
        {
            // Ears are the single letters L, R and S; BindMostConclusive uses the same letters,
            // and a double-clicked row selects one by the first character of its ear.
            DataTable ears = new DataTable();
            ears.Columns.Add("text");
            ears.Columns.Add("value");
            ears.Rows.Add("Left", "L");
            ears.Rows.Add("Right", "R");
            ears.Rows.Add("Sound Field", "S");
            ddlEar.DataSource = ears;
            ddlEar.DisplayMember = "text";
            ddlEar.ValueMember = "value";

            CodeTable codes = new CodeTable(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            // Type of loss gets no blank item, so it always shows a real code when the table has
            // rows; degree and configuration start on the blank.
            BindCodeDDL(ddlTypeOfLoss, codes.getCodeTableList("Disposition_Type").Tables["CodeType"], false);
            BindCodeDDL(ddlDegreeOfLoss, codes.getCodeTableList("Degree_Of_Loss").Tables["CodeType"], true);
            BindCodeDDL(ddlConfigurationOfLoss, codes.getCodeTableList("Configuration_Of_Loss").Tables["CodeType"], true);

            Facility facility = new Facility(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            // The lookup shows FullName and yields the person's id.
            lckAudiologist.SetParameters(facility.get_PersonKnownToFacilityBySystemUseType(MainForm.Session.Facility.Id, AUDIOLOGIST_TYPE).Tables[0], "FullName", "id");
            lckAudiologist.LockingAvailable = false;
        }

        /// <summary>
        /// With a blank item its value is Guid.Empty, which stands for "not entered".
        /// </summary>
        private static void BindCodeDDL(ComboBox ddl, DataTable dt, bool addBlank)
        {
            // The blank row is inserted at index 0, then accepted so it counts as unchanged.
            // ClearEntry's RejectChanges removes rows added to the table afterwards but keeps this
            // one.
            if (addBlank)
            {
                DataRow blank = dt.NewRow();
                blank["description"] = "[blank]";
                blank["code"] = Guid.Empty;
                dt.Rows.InsertAt(blank, 0);
                blank.AcceptChanges();
            }
            ddl.DataSource = dt;
            ddl.DisplayMember = "description";
            ddl.ValueMember = "code";
        }

        private void LoadHistory()
        {
            // The indexer returns the baby's dispositions as a DataSet, and the grid binds to its
            // Hearing_Disposition table.
            DataSet ds = BLHearingDisposition[MainForm.Session.Baby.Id];
            grdHistory.DataSource = ds.Tables["Hearing_Disposition"];

            // The most conclusive choice per ear is made among that ear's dispositions.
            BindMostConclusive(ddlLeftMC, "L");
            BindMostConclusive(ddlRightMC, "R");
            BindMostConclusive(ddlSoundFieldMC, "S");
            // The stored selections are read only after the business object is set to this baby.
            BLMcrs.SetCurrentBaby(MainForm.Session.Baby.Id);
            SelectIfPresent(ddlLeftMC, BLMcrs.SelectedDispositionLeftID);
            SelectIfPresent(ddlRightMC, BLMcrs.SelectedDispositionRightID);
            SelectIfPresent(ddlSoundFieldMC, BLMcrs.SelectedDispositionSoundFieldID);
        }

        // Mono's grid makes its columns again when the form is shown: they are hidden each time it has bound,
        // and laid out again, as Mono fills the grid's width only on a layout.
        private void grdHistory_DataBindingComplete(object sender, DataGridViewBindingCompleteEventArgs e)
        {
            foreach (DataGridViewColumn col in grdHistory.Columns)
            {
                // Only these eight columns are shown; the id and code columns stay bound but
                // hidden.
                col.Visible = (col.Name == "ear" || col.Name == "confirmed" || col.Name == "Disposition_Type_description"
                    || col.Name == "Degree_of_Loss_description" || col.Name == "Configuration_of_Loss_description"
                    || col.Name == "date_confirmed" || col.Name == "date_evaluated" || col.Name == "confirmed_by_person_FullName");
            }
            grdHistory.PerformLayout();
        }

        private void BindMostConclusive(ComboBox ddl, string ear)
        {
            ddl.DataSource = BLHearingDisposition.GetMostConclusiveDataSource(ear);
            ddl.DisplayMember = "mc_display";
            ddl.ValueMember = "id";
        }

        /// <summary>
        /// Leaves the combo on whatever binding selected when the id is empty or not in that ear's
        /// list. For example, a stored left choice that is no longer among the left dispositions
        /// matches no row, so nothing changes.
        /// </summary>
        private static void SelectIfPresent(ComboBox ddl, Guid id)
        {
            if (id == Guid.Empty) return;
            foreach (DataRowView drv in ((DataTable)ddl.DataSource).DefaultView)
            {
                if ((Guid)drv["id"] == id) { ddl.SelectedValue = id; return; }
            }
        }

        private void LoadAudiograms()
        {
            // A fresh dataset on each load means rows deleted or changed earlier do not linger.
            // The adapter is filtered by baby_id only.
            dsAudiograms = new dsAudiogram();
            Hashtable ht = new Hashtable();
            ht.Add("baby_id", MainForm.Session.Baby.Id);
            dacAudiogram.Fill(dsAudiograms, ht, "Audiogram");
            grdAudiograms.DataSource = dsAudiograms.Tables["Audiogram"];
            // Deleting needs at least one audiogram and the edit right.
            btnDeleteAudiogram.Enabled = dsAudiograms.Tables["Audiogram"].Rows.Count > 0 && MainForm.Session.User.AccessRights.Contains("Edit Existing Records");
        }

        // Mono's grid makes its columns again when the form is shown: they are hidden each time it has bound,
        // and laid out again, as Mono fills the grid's width only on a layout.
        private void grdAudiograms_DataBindingComplete(object sender, DataGridViewBindingCompleteEventArgs e)
        {
            foreach (DataGridViewColumn col in grdAudiograms.Columns)
                col.Visible = (col.Name == "title" || col.Name == "date_created" || col.Name == "change_user_id");
            grdAudiograms.PerformLayout();
        }

        private void ClearEntry()
        {
            // An empty editID makes the next save create a disposition rather than modify one.
            editID = Guid.Empty;
            gbxEntry.Text = "Add Hearing Disposition";
            // The ear is locked only while editing, so it is unlocked again here.
            ddlEar.Enabled = true;
            ((DataTable)ddlTypeOfLoss.DataSource).RejectChanges();
            ((DataTable)ddlDegreeOfLoss.DataSource).RejectChanges();
            ((DataTable)ddlConfigurationOfLoss.DataSource).RejectChanges();
            // Selects the blank rows added by BindCodeDDL; type of loss keeps its current
            // position.
            ddlDegreeOfLoss.SelectedValue = Guid.Empty;
            ddlConfigurationOfLoss.SelectedValue = Guid.Empty;
            dtpDateEvaluated.Value = DateTime.Today;
            cbConfirmed.Checked = false;
            // An unchecked confirmed-date picker means no confirmed date is saved.
            dtpDateConfirmed.Checked = false;
            btnDelete.Enabled = false;
            // A new entry needs the right to add records, a change or deletion the right to edit them.
            btnSave.Enabled = MainForm.Session.User.AccessRights.Contains("Add New Records");
        }

        private void grdHistory_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            // Header cells report a row index of -1.
            if (e.RowIndex < 0) return;
            DataRow dr = ((DataRowView)grdHistory.Rows[e.RowIndex].DataBoundItem).Row;

            editID = (Guid)dr["id"];
            gbxEntry.Text = "Edit Hearing Disposition";
            // The first character of the stored ear picks the item, so a value beginning with "R"
            // selects Right.
            ddlEar.SelectedValue = dr["ear"].ToString().Substring(0, 1);
            ddlEar.Enabled = false;
            if (!dr.IsNull("disposition_type")) CommonFunctions.SelectHeld(ddlTypeOfLoss, dr["disposition_type"], dr["Disposition_Type_description"]);
            // A null degree or configuration maps to the blank item.
            CommonFunctions.SelectHeld(ddlDegreeOfLoss, dr.IsNull("degree_of_loss") ? Guid.Empty : dr["degree_of_loss"], dr["Degree_of_Loss_description"]);
            CommonFunctions.SelectHeld(ddlConfigurationOfLoss, dr.IsNull("configuration_of_loss") ? Guid.Empty : dr["configuration_of_loss"], dr["Configuration_of_Loss_description"]);
            if (!dr.IsNull("confirmed_by_person_id")) lckAudiologist.SelectedValue = dr["confirmed_by_person_id"];
            // Without a stored evaluation date, the picker keeps its previous value.
            if (dr.Table.Columns.Contains("date_evaluated") && !dr.IsNull("date_evaluated"))
                dtpDateEvaluated.Value = (DateTime)dr["date_evaluated"];
            // Confirmed is stored as text and counts as true when it begins with "Y".
            cbConfirmed.Checked = dr["confirmed"].ToString().StartsWith("Y");
            dtpDateConfirmed.Checked = !dr.IsNull("date_confirmed");
            if (dtpDateConfirmed.Checked) dtpDateConfirmed.Value = (DateTime)dr["date_confirmed"];
            // Both changing and deleting an existing disposition need the edit right.
            btnSave.Enabled = btnDelete.Enabled = MainForm.Session.User.AccessRights.Contains("Edit Existing Records");
        }

        private void btnNew_Click(object sender, EventArgs e)
        {
            ClearEntry();
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            // The lookup yields DBNull when no person is chosen.
            if (ddlTypeOfLoss.SelectedValue == null || lckAudiologist.SelectedValue == null || lckAudiologist.SelectedValue == DBNull.Value)
            {
                MessageBox.Show("Please select the type of loss and the audiologist.", "HI*TRACK");
                return;
            }
            // Degree is required: the blank item's Guid.Empty is rejected here, while a blank
            // configuration is allowed.
            if ((Guid)ddlDegreeOfLoss.SelectedValue == Guid.Empty)
            {
                MessageBox.Show("Degree of Loss field cannot be [blank].", "HI*TRACK");
                return;
            }

            // A blank configuration is written as DBNull rather than Guid.Empty.
            object config = ((Guid)ddlConfigurationOfLoss.SelectedValue == Guid.Empty) ? DBNull.Value : ddlConfigurationOfLoss.SelectedValue;
            // Confirmed without a date leaves date_confirmed out, as unconfirmed does.
            object dateConfirmed = (cbConfirmed.Checked && dtpDateConfirmed.Checked) ? (object)dtpDateConfirmed.Value.Date : DBNull.Value;
            // A flat array of column names, each followed by its value; for example, a left-ear
            // entry holds "ear", "L".
            object[] values = new object[] {
                "baby_id", MainForm.Session.Baby.Id,
                "confirmed", cbConfirmed.Checked ? "Y" : "N",
                "ear", ddlEar.SelectedValue.ToString(),
                "confirmed_by_person_id", new Guid(lckAudiologist.SelectedValue.ToString()),
                "disposition_type", (Guid)ddlTypeOfLoss.SelectedValue,
                "degree_of_loss", (Guid)ddlDegreeOfLoss.SelectedValue,
                "configuration_of_loss", config,
                "date_confirmed", dateConfirmed,
                "date_evaluated", dtpDateEvaluated.Value.Date };

            bool ok;
            // Creation reports success by returning a non-empty id; modification returns a flag.
            if (editID == Guid.Empty)
                ok = BLHearingDisposition.CreateHearingDisposition(values) != Guid.Empty;
            else
                ok = BLHearingDisposition.ModifyHearingDisposition(editID, values);

            if (!ok)
            {
                // The business object's Messages carry the details of the failure.
                MessageBox.Show("An error occurred when saving the hearing disposition.\n\n" + BLHearingDisposition.Messages, "HI*TRACK");
                return;
            }
            AfterChange();
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            // Nothing happens unless a row was loaded by double-click.
            if (editID == Guid.Empty) return;
            if (MessageBox.Show("Delete the selected hearing disposition?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                return;
            // The business object is set to this baby and passed by reference into the removal,
            // together with the disposition id.
            BLMcrs.SetCurrentBaby(MainForm.Session.Baby.Id);
            if (!BLHearingDisposition.RemoveHearingDisposition(editID, ref BLMcrs))
            {
                MessageBox.Show("An error occurred when deleting the hearing disposition.\n\n" + BLHearingDisposition.Messages, "HI*TRACK");
                return;
            }
            AfterChange();
        }

        private void btnSaveMostConclusive_Click(object sender, EventArgs e)
        {
            // A combo with no items yields null, which is sent as Guid.Empty for that ear.
            Guid left = ddlLeftMC.SelectedValue == null ? Guid.Empty : (Guid)ddlLeftMC.SelectedValue;
            Guid right = ddlRightMC.SelectedValue == null ? Guid.Empty : (Guid)ddlRightMC.SelectedValue;
            Guid sf = ddlSoundFieldMC.SelectedValue == null ? Guid.Empty : (Guid)ddlSoundFieldMC.SelectedValue;
            if (!BLMcrs.UpdateSelectedHearingDisposition(MainForm.Session.Baby.Id, left, right, sf, Guid.Empty, Guid.Empty))
                MessageBox.Show("HI*TRACK was unable to save the most conclusive hearing dispositions.", "HI*TRACK");
            // Runs even after a failed save, so the dropdowns are reloaded from what is stored.
            AfterChange();
        }

        private void AfterChange()
        {
            bool transitionsOccurred = false;
            // Runs the protocol update after every change to dispositions or most conclusive
            // choices.
            CommonFunctions.UpdateProtocol(ref transitionsOccurred);
            // Flags the baby list so it is loaded again.
            MainForm.Session.BabyList.bReloadBabyList = true;
            // Rebinds the history and all three most conclusive combos, then returns the entry
            // panel to add mode.
            LoadHistory();
            ClearEntry();
        }

        private void btnDeleteAudiogram_Click(object sender, EventArgs e)
        {
            // With no current row there is nothing to delete.
            if (grdAudiograms.CurrentRow == null) return;
            if (MessageBox.Show("Delete the selected audiogram?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                return;
            try
            {
                ((DataRowView)grdAudiograms.CurrentRow.DataBoundItem).Row.Delete();
                // Row.Delete only marks the row; Update sends the deletion through the adapter.
                dacAudiogram.Update(dsAudiograms, "Audiogram");
            }
            catch (Exception ex)
            {
                MessageBox.Show("An error occurred when deleting the audiogram.\n\nDetails: " + ex.Message, "HI*TRACK");
            }
            // Reloads after success or failure, so the grid matches what is stored.
            LoadAudiograms();
        }

        private void cbConfirmed_CheckedChanged(object sender, EventArgs e)
        {
            // Save writes a confirmed date only when this box and the picker are both checked.
            dtpDateConfirmed.Enabled = cbConfirmed.Checked;
        }
    }
}

/*
 * Drives importing and merging data files for the session's facility. The constructor builds one
 * Merger and one Equipment object that every handler shares: Equipment supplies the sources in the
 * drop-down, and each source's default file, merge level and data model. Importing creates a
 * batch, and MergeBatch runs the merge and then refreshes the status counts, the pending batch
 * list and the history. A pending batch can be opened in the pending data browser, which shares
 * this panel. While it is shown, its events act on currentBatchID and currentMergeLevel, so those
 * must be set before it is opened.
 */
using System;
using System.Collections;
using System.Data;
using System.IO;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Controls;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Merge (F10): imports a merge source's file into the merge database as a batch and merges
    /// it into the facility's data. Batches still holding rows to resolve are listed; their rows
    /// are resolved by hand in the pending data browser. Also shows and clears the merge history.
    /// </summary>
    public partial class MergeData : TemplateForm
    {
        /// <summary>
        /// Loaded for the facility and bound to the source drop-down. It is also queried for a
        /// source's path, file name, merge level and data model.
        /// </summary>
        private Equipment equipment;
        /// <summary>
        /// One instance for the life of the screen, passed by reference to the pending data browser
        /// so both work on the same cached merge rows.
        /// </summary>
        private Merger merger;
        /// <summary>
        /// Batch that the browser callbacks and GetAllBabyIDsMatchedList act on. It is set by
        /// MergeBatch and btnResolveBatch_Click, and stays Guid.Empty until one of them runs.
        /// </summary>
        private Guid currentBatchID = Guid.Empty;
        private Merger.MergeLevel currentMergeLevel = Merger.MergeLevel.Pessimistic_Equipment_Merge;
        private bool mergeActivityOccurred = false;

        /// <summary>
        /// Throws HiTrackException when the merge database cannot be reached, which the
        /// navigator reports.
        /// </summary>
        public MergeData()
        {
            InitializeComponent();

            // Buttons are passed by ref to the shared template helper so it can style them.
            CommonFunctions.ApplyButtonTemplate(ref btnBrowseFile);
            CommonFunctions.ApplyButtonTemplate(ref btnImportMerge);
            CommonFunctions.ApplyButtonTemplate(ref btnMergeBatch);
            CommonFunctions.ApplyButtonTemplate(ref btnResolveBatch);
            CommonFunctions.ApplyButtonTemplate(ref btnDeleteBatch);
            CommonFunctions.ApplyButtonTemplate(ref btnClearHistory);

            MainForm.htNav.TitleHeader = "Merge Data for " + MainForm.Session.Facility.Name;
            MainForm.htNav.TitleHeaderCount = 0;

            // The merger must be built and initialised here, before ShowPendingBatches and
            // ShowMergeHistory at the end of the constructor, since both read from it.
            string conn = MainForm.Session.DataConnection.ConnectString;
            merger = new Merger(conn, MainForm.Session.MergeDataConnection.ConnectString, MainForm.Session.Facility.Id,
                MainForm.Session.Protocol.Id, LogFile("Merge"), (short)currentMergeLevel, MainForm.Session.User.Name);
            string message = "";
            if (!merger.InitDBObjects(ref message))
                throw new HiTrack_4.BusinessLayer.Exceptions.HiTrackException("Could not initialize the Merger: " + message);

            equipment = new Equipment(conn, MainForm.Session.Facility.Id, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            equipment.LoadData(MainForm.Session.Facility.Id, true);
            // The view lists the equipment rows sorted by EquipmentName, with no row filter.
            // DataSource is assigned before ValueMember, so the SelectedIndexChanged handler can
            // fire while SelectedValue is still a row view rather than an int ID.
            ddlMergeSource.DataSource = new DataView(equipment.MyDataSet().Tables["Equipment"], "", "EquipmentName", DataViewRowState.CurrentRows);
            ddlMergeSource.DisplayMember = "EquipmentName";
            ddlMergeSource.ValueMember = "ID";

            // The browser and pnlMerge are both docked to fill MainPanel, so only one is visible
            // at a time. The handlers below swap them by toggling Visible.
            pendingDataBrowse1.Visible = false;
            pendingDataBrowse1.CancelBrowse_Clicked += new PendingDataBrowse.CancelBrowse_Clicked_Delegate(pendingDataBrowse1_CancelBrowse_Clicked);
            pendingDataBrowse1.MergePending_Clicked += new PendingDataBrowse.MergePending_Clicked_Delegate(pendingDataBrowse1_MergePending_Clicked);
            pendingDataBrowse1.DeleteBatch_Clicked += new PendingDataBrowse.DeleteBatch_Clicked_Delegate(pendingDataBrowse1_DeleteBatch_Clicked);
            pendingDataBrowse1.DeleteRow_Clicked += new PendingDataBrowse.DeleteRow_Clicked_Delegate(pendingDataBrowse1_DeleteRow_Clicked);
            pendingDataBrowse1.ForceNew_Clicked += new PendingDataBrowse.ForceNew_Clicked_Delegate(pendingDataBrowse1_ForceNew_Clicked);
            pendingDataBrowse1.UseThisCandidate_Clicked += new PendingDataBrowse.UseThisCandidate_Clicked_Delegate(pendingDataBrowse1_UseThisCandidate_Clicked);
            pendingDataBrowse1.SaveManual_Clicked += new PendingDataBrowse.SaveManual_Clicked_Delegate(pendingDataBrowse1_SaveManual_Clicked);

            // As on the web's merge page, importing and clearing the history need both the Add New
            // Records and Edit Existing Records rights.
            gbxImport.Visible = btnClearHistory.Visible = MainForm.Session.User.AccessRights.Contains("Add New Records") && MainForm.Session.User.AccessRights.Contains("Edit Existing Records");
            ShowPendingBatches();
            ShowMergeHistory();
        }

        /// <summary>
        /// True once this screen has merged anything; the navigator then reloads the facility
        /// list, which a merge can extend.
        /// </summary>
        public bool MergeActivityOccurred
        {
            get { return mergeActivityOccurred; }
        }

        private static string LogFile(string prefix)
        {
            string folder = Path.Combine(Application.StartupPath, "Logs");
            Directory.CreateDirectory(folder);
            // The name is the prefix, then the month number with no leading zero, then the year,
            // with no separator, so each prefix gets one log per month.
            return Path.Combine(folder, prefix + DateTime.Today.Month.ToString() + DateTime.Today.Year.ToString() + ".txt");
        }

        #region Import and merge

        private void ddlMergeSource_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Skips the calls made during binding, or when nothing is selected, when SelectedValue
            // is not yet an int ID.
            if (!(ddlMergeSource.SelectedValue is int)) return;
            int source = (int)ddlMergeSource.SelectedValue;
            // The source's folder and file name are the default file to merge.
            string fileName = "";
            equipment.GetFileName(source, ref fileName);
            // The folder alone is kept when the file name is "XML"; otherwise the file name is
            // appended directly to the source path.
            txtMergeFile.Text = equipment.GetSourcePath(source) + (fileName == "XML" ? "" : fileName);
        }

        private void btnBrowseFile_Click(object sender, EventArgs e)
        {
            OpenFileDialog dlg = new OpenFileDialog();
            dlg.FileName = txtMergeFile.Text;
            if (dlg.ShowDialog(this) == DialogResult.OK)
                txtMergeFile.Text = dlg.FileName;
        }

        private void btnImportMerge_Click(object sender, EventArgs e)
        {
            // Both checks run before the wait UI is shown, so a missing source or file only shows
            // a message and leaves the screen unchanged.
            if (!(ddlMergeSource.SelectedValue is int))
            {
                MessageBox.Show("Please select the merge source.", "HI*TRACK");
                return;
            }
            string file = txtMergeFile.Text.Trim();
            if (!File.Exists(file))
            {
                MessageBox.Show("File not found: " + file, "HI*TRACK");
                return;
            }

            int source = (int)ddlMergeSource.SelectedValue;
            // The merge level comes from the chosen source, not from currentMergeLevel, and is
            // used for both the import and the merge that follows.
            Merger.MergeLevel level = (Merger.MergeLevel)equipment.GetMergeLevel(source);
            string message = "";
            Guid batchID = Guid.Empty;
            try
            {
                MainForm.ShowUserWaitUI(true);
                string conn = MainForm.Session.DataConnection.ConnectString;
                DataTranslator importer = new DataTranslator(conn, MainForm.Session.MergeDataConnection.ConnectString,
                    MainForm.Session.Facility.Id, LogFile("Importer"), MainForm.Session.Facility.Id);
                importer.SetSessionVariables(MainForm.Session.User.Id, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

                // The source's file name "XML" marks HI*TRACK transfer files, as the silent merge reads it.
                string sourceFileName = "";
                equipment.GetFileName(source, ref sourceFileName);
                if (sourceFileName == "XML")
                {
                    // An HI*TRACK transfer file carries its own facility and protocol.
                    Guid fileFacility = MainForm.Session.Facility.Id;
                    Guid protocol = MainForm.Session.Protocol.Id;
                    Settings settings = MainForm.Session.Facility.Settings;
                    string tempFolder = Path.Combine(Application.StartupPath, "Merge") + Path.DirectorySeparatorChar;
                    Directory.CreateDirectory(tempFolder);
                    batchID = importer.ImportHT4Data(file, source, (short)level, false, MainForm.Session.Facility.InstanceRepresentsAGroup(),
                        MainForm.Session.User.Id, Application.StartupPath, tempFolder, ref fileFacility, ref settings, ref protocol);
                }
                else
                {
                    // Loading with no arguments makes the source's data model readable. The load
                    // that follows restores the facility's equipment as the constructor loaded it.
                    equipment.LoadData();
                    int model = equipment.GetDataModel(source);
                    equipment.LoadData(MainForm.Session.Facility.Id, true);
                    if (!importer.LoadTranslationRules((short)model, (short)importer.GetCurrentStrategyForDataModel(model), ref message))
                        throw new HiTrack_4.BusinessLayer.Exceptions.HiTrackException("Could not prepare for import: " + message);
                    // The importer takes the folder, with a trailing separator, and the bare file
                    // name separately, as well as the full path.
                    string folder = Path.GetDirectoryName(file) + Path.DirectorySeparatorChar;
                    if (!importer.ImportData(folder, Path.GetFileName(file), source, (short)level, ref message, ref batchID, file,
                        Merger.System_User_Person_Association_Method.None_Data_Syncd, false))
                        throw new HiTrack_4.BusinessLayer.Exceptions.HiTrackException("Could not import: " + message);
                    // Reached only when ImportData returned true, so a failed import leaves the
                    // source file unrenamed.
                    importer.RenameSourceFileAsOld(file, false);
                }
                MainForm.ShowUserWaitUI(false);
            }
            catch (Exception ex)
            {
                // The wait UI is turned off on both paths. Returning here skips the merge, so no
                // batch is merged after a failed import.
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("The file could not be imported.\n\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }

            // An import that produced no batch ID is reported in the result label, and the merge
            // is not attempted.
            if (batchID == Guid.Empty)
            {
                lblResult.Text = "There was nothing to merge in this file.";
                return;
            }
            MergeBatch(batchID, level);
        }

        private void MergeBatch(Guid batchID, Merger.MergeLevel level)
        {
            string message = "";
            Merger.BatchStatus status;
            try
            {
                MainForm.ShowUserWaitUI(true);
                // The facility and protocol are set on the merger before every merge, because the
                // same merger also serves merges started from the pending browser.
                merger.SetFacility(MainForm.Session.Facility.Id, MainForm.Session.Facility.Id, MainForm.Session.Protocol.Id, true, MainForm.Session.User.Name);
                status = merger.ExecuteBatchMerge(batchID, false, true, level, ref message);
                // Set whenever ExecuteBatchMerge returns without throwing, whatever status it
                // reports, so the navigator and baby list reload even after a partial merge.
                mergeActivityOccurred = true;
                MainForm.Session.BabyList.bReloadBabyList = true;
                // Remembered so that "Merge" in the pending browser re-runs this batch at the same
                // level.
                currentBatchID = batchID;
                currentMergeLevel = level;
                grdStatusCounts.DataSource = merger.GetMergeStatusCountsDataSet(batchID, (short)level).Tables[0];
                MainForm.ShowUserWaitUI(false);
            }
            catch (Exception ex)
            {
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("An error occurred while merging.\n\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            // status is always assigned here, because the catch block returns before this switch.
            switch (status)
            {
                case Merger.BatchStatus.MergeSuccessfulNoProblems:
                    lblResult.Text = "Successfully Merged!"; break;
                case Merger.BatchStatus.WaitingForManualResolution:
                    lblResult.Text = "Successfully Merged but some data must be resolved manually."; break;
                case Merger.BatchStatus.FacilityAlreadyMerging:
                    // Prefers the merger's own message and falls back to a fixed text when it is
                    // empty.
                    lblResult.Text = message != "" ? message : "A merge from your facility is already in progress.  Please try again later."; break;
                default:
                    lblResult.Text = "Problems encountered:" + status.ToString() + (message != "" ? " " + message : ""); break;
            }
            ShowPendingBatches();
            ShowMergeHistory();
        }

        #endregion

        #region Pending batches

        private void ShowPendingBatches()
        {
            // Passes a cutoff 300 days before now, so older batches are not requested. The three
            // batch buttons are enabled only when at least one row comes back.
            HiTrack_4.ImportBatchDataSet batches = merger.GetFacilityBatchPendingCounts(DateTime.Now.Subtract(new TimeSpan(300, 0, 0, 0)));
            grdBatches.DataSource = batches.Tables["Import_Batch"];
            btnMergeBatch.Enabled = btnResolveBatch.Enabled = btnDeleteBatch.Enabled = batches.Tables["Import_Batch"].Rows.Count > 0;
        }

        // Mono's grid makes its columns again when the form is shown: they are hidden each time it has bound,
        // and laid out again, as Mono fills the grid's width only on a layout.
        private void grdBatches_DataBindingComplete(object sender, DataGridViewBindingCompleteEventArgs e)
        {
            foreach (DataGridViewColumn col in grdBatches.Columns)
                col.Visible = (col.Name == "start_datetime" || col.Name == "data_source" || col.Name == "source_file"
                    || col.Name == "pending_rows" || col.Name == "error_count" || col.Name == "warning_count");
            grdBatches.PerformLayout();
        }

        private bool SelectedBatch(out Guid batchID, out Merger.MergeLevel level)
        {
            batchID = Guid.Empty;
            level = Merger.MergeLevel.Pessimistic_Equipment_Merge;
            // Returns false with the defaults when no row is current. A batch whose
            // uses_merge_level is null keeps Pessimistic_Equipment_Merge as its level.
            if (grdBatches.CurrentRow == null) return false;
            DataRowView drv = (DataRowView)grdBatches.CurrentRow.DataBoundItem;
            batchID = (Guid)drv["id"];
            if (drv["uses_merge_level"] != DBNull.Value) level = (Merger.MergeLevel)Convert.ToInt32(drv["uses_merge_level"]);
            return true;
        }

        private void btnMergeBatch_Click(object sender, EventArgs e)
        {
            Guid batchID; Merger.MergeLevel level;
            if (SelectedBatch(out batchID, out level)) MergeBatch(batchID, level);
        }

        private void btnResolveBatch_Click(object sender, EventArgs e)
        {
            Guid batchID; Merger.MergeLevel level;
            if (!SelectedBatch(out batchID, out level)) return;
            // Set before the browser is shown because every browser callback below reads these two
            // fields.
            currentBatchID = batchID;
            currentMergeLevel = level;
            // the pending tree reads the merger's own merge data set, which a new screen's merger makes on first use
            if (merger.GetMergeDataSet == null) merger.ClearAllCachedMergeRows();
            // The merger goes by ref so that the browser and this form share one merge data set
            // and its cached rows.
            pendingDataBrowse1.SetupControlObjects(ref merger, batchID, (int)level, MainForm.Session.Facility.Id, MainForm.Session.Protocol.Id);
            pnlMerge.Visible = false;
            pendingDataBrowse1.Visible = true;
            pendingDataBrowse1.ShowPendingDataBrowse(true, "Pending data of the batch started " + ((DataRowView)grdBatches.CurrentRow.DataBoundItem)["start_datetime"].ToString());
        }

        private void btnDeleteBatch_Click(object sender, EventArgs e)
        {
            Guid batchID; Merger.MergeLevel level;
            if (!SelectedBatch(out batchID, out level)) return;
            DeleteBatch(batchID);
        }

        private void DeleteBatch(Guid batchID)
        {
            // Only an explicit Yes deletes. The pending list is refreshed afterwards whether or
            // not the delete succeeded.
            if (MessageBox.Show("Delete the selected batch and all its data still waiting to be merged?", "HI*TRACK",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                return;
            if (!merger.DeleteBatch(batchID, MainForm.Session.Facility.Id))
                MessageBox.Show("HI*TRACK was unable to delete the batch.", "HI*TRACK");
            ShowPendingBatches();
        }

        /// <summary>
        /// Babies of the current batch that merged into existing records or were added (baby
        /// basket, add all).
        /// </summary>
        public ArrayList GetAllBabyIDsMatchedList()
        {
            ArrayList ids = new ArrayList();
            // With no batch merged or opened on this screen yet, the result is an empty list.
            if (currentBatchID == Guid.Empty) return ids;
            // Gathers babies from two row states, matched and added as new. A data set that is
            // null or has no Baby table is skipped.
            foreach (Merger.MergeRowStatus status in new Merger.MergeRowStatus[] { Merger.MergeRowStatus.Matched, Merger.MergeRowStatus.NoMatchFoundAdded })
            {
                string message = "";
                DataSet ds = merger.GetMergeDataSetByStatus(currentBatchID, status, 0, ref message, false, "Baby");
                if (ds == null || !ds.Tables.Contains("Baby")) continue;
                foreach (DataRow dr in ds.Tables["Baby"].Rows)
                    if (dr["id"] != DBNull.Value && !ids.Contains((Guid)dr["id"])) ids.Add((Guid)dr["id"]);
            }
            return ids;
        }

        #endregion

        #region Pending data browser

        private void pendingDataBrowse1_CancelBrowse_Clicked()
        {
            // Swaps back to the batch list and refreshes it, since resolving rows can empty a
            // batch. The merge and delete callbacks below reuse this step first.
            pendingDataBrowse1.Visible = false;
            pnlMerge.Visible = true;
            ShowPendingBatches();
        }

        private void pendingDataBrowse1_MergePending_Clicked()
        {
            pendingDataBrowse1_CancelBrowse_Clicked();
            // Runs after the view swap so that MergeBatch's result text and refreshed grids are on
            // the visible panel.
            MergeBatch(currentBatchID, currentMergeLevel);
        }

        private void pendingDataBrowse1_DeleteBatch_Clicked()
        {
            pendingDataBrowse1_CancelBrowse_Clicked();
            DeleteBatch(currentBatchID);
        }

        private void pendingDataBrowse1_DeleteRow_Clicked(DataRow SubjectRow, int MergeViewID)
        {
            string message = "";
            if (!merger.DeleteMergeRow(SubjectRow, MergeViewID, true, ref message))
                MessageBox.Show("HI*TRACK was unable to delete the row.\n\n" + message, "HI*TRACK");
            // The preview is refreshed whether or not the delete succeeded, so it shows the rows
            // as the merger now holds them.
            pendingDataBrowse1.RefreshObjectPreview(true);
        }

        private void pendingDataBrowse1_ForceNew_Clicked(DataRow SubjectRow, Guid SubjectPK, int MergeViewID)
        {
            string message = "";
            // Uses the batch and level stored when the browser was opened, not the grid selection,
            // which may have changed.
            Merger.MergeRowStatus status = merger.ManualMergeSingleRowIntoView(currentBatchID, SubjectRow, MergeViewID, true, (short)currentMergeLevel, ref message);
            AfterManualMerge(status, message);
            // the browse hid itself for the merge: show the batch's pending rows again
            pendingDataBrowse1.Visible = true;
            pendingDataBrowse1.ShowPendingDataBrowse(true, "");
        }

        private void pendingDataBrowse1_UseThisCandidate_Clicked(DataRow SubjectRow, DataRow CandidateRow, Guid SubjectPK, Guid CandidatePK, int MergeViewID, Hashtable UserSpecifiedOverwriteFields)
        {
            string message = "";
            // The candidate's match_id column identifies the existing record to merge into, and
            // the user's chosen overwrite fields are passed along.
            Merger.MergeRowStatus status = merger.ManualMergeFromMatchCandidate(currentBatchID, SubjectRow, (Guid)CandidateRow["match_id"], MergeViewID,
                (short)currentMergeLevel, ref message, UserSpecifiedOverwriteFields);
            AfterManualMerge(status, message);
        }

        private void pendingDataBrowse1_SaveManual_Clicked(DataRow mergerow, DataTable t, int MergeViewID)
        {
            // the fields the user changed (their original_value is kept) go into the row saved
            foreach (DataRow field in t.Rows)
                if (!field.IsNull("original_value")) mergerow[field["field_name"].ToString().Replace(" ", "_")] = field["field_value"];
            Merger.BatchStatus status = merger.ManualUpdateMergeRow(mergerow, MergeViewID, currentBatchID);
            // Any status other than MergeSuccessfulNoProblems is reported. The preview is
            // refreshed either way.
            if (status != Merger.BatchStatus.MergeSuccessfulNoProblems)
                MessageBox.Show("The row could not be saved: " + status.ToString(), "HI*TRACK");
            pendingDataBrowse1.RefreshObjectPreview(true);
        }

        private void AfterManualMerge(Merger.MergeRowStatus status, string message)
        {
            // Flags a reload for every outcome, including errors. Only MergerErrorOccurred and
            // UnknownCodes show a message; other statuses are treated as handled.
            mergeActivityOccurred = true;
            MainForm.Session.BabyList.bReloadBabyList = true;
            if (status == Merger.MergeRowStatus.MergerErrorOccurred || status == Merger.MergeRowStatus.UnknownCodes)
                MessageBox.Show("The row was not merged: " + status.ToString() + (message != "" ? "\n\n" + message : ""), "HI*TRACK");
            pendingDataBrowse1.RefreshObjectPreview(true);
        }

        #endregion

        #region Merge history

        private void ShowMergeHistory()
        {
            // The cutoff is 30 days before now. A null or empty data set clears the grid instead
            // of leaving old rows.
            DataSet ds = merger.GetMergeHistory(DateTime.Now.Subtract(new TimeSpan(30, 0, 0, 0)));
            grdHistory.DataSource = (ds != null && ds.Tables.Count > 0) ? ds.Tables[0] : null;
        }

        private void btnClearHistory_Click(object sender, EventArgs e)
        {
            if (MessageBox.Show("Clear the merge history of this facility?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                return;
            // Runs only after an explicit Yes and clears the history of the session's facility,
            // then reloads the grid so it shows what remains.
            merger.DeleteMergeHistory(MainForm.Session.Facility.Id);
            ShowMergeHistory();
        }

        #endregion
    }
}

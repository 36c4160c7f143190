/*
 * Shows one kind of diagnostic test for the current baby in a grid and opens entry controls to add
 * or edit them. RefreshDataGrid loads the baby's tests, keeps the rows whose test_type is in
 * TestTypeIds, lets the subclass add display columns and binds the grid. Add opens two entries
 * (right ear, then left) and Edit opens one bound to the selected row. ShowEntries lays them out,
 * swaps the grid panel for the entry panel and snapshots control state for Changed. SaveChanges
 * validates every entry, has the subclass stage each non-empty one, commits through EventTestFreq
 * and reloads. The subclass constructor must call SetupUI after its own InitializeComponent.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    /// <summary>
    /// One diagnostic tab of DiagnosticForm (DxABR, OAE, Tympanometry): the baby's tests of that
    /// kind in a grid, and an entry panel with one entry control per ear for Add (right, left) or
    /// one for Edit. The kinds differ only in the test types they list, the entry control and the
    /// values they save; the subclasses supply those.
    /// </summary>
    public partial class DiagnosticTestCtl : UserControl
    {
        /// <summary>
        /// Title text and count sent out through TitleChanged; the count is the grid's row count,
        /// or 0 while entries are open.
        /// </summary>
        public string TitleHeader = string.Empty;
        public int TitleHeaderCount = 0;
        /// <summary>
        /// Row count from the last refresh, which ClearEntry restores after entry mode has set the
        /// count to 0.
        /// </summary>
        private int OldTitleHeaderCount = 0;

        public delegate void Diagnostic_Data_Entered();
        /// <summary>
        /// Raised with no arguments after a delete or a successful save.
        /// </summary>
        public event Diagnostic_Data_Entered Data_Entered;
        public event TitleChangedHandler TitleChanged;

        /// <summary>
        /// Created in SetupUI. It stays null without a session, and RefreshDataGrid then does
        /// nothing.
        /// </summary>
        protected EventTestFreq HTBLEventTestFreq;
        /// <summary>
        /// Dataset from the last refresh; PrepareTable overrides read other tables from it.
        /// </summary>
        protected EventTestFreqDataSet dsEventTest;
        /// <summary>
        /// Row last clicked in the grid. Every refresh resets it to null and disables Edit and
        /// Delete until the next click.
        /// </summary>
        protected DataRowView vwCurrentSelectedRow = null;
        /// <summary>
        /// Open entry controls: two for Add (index 0 right, 1 left), one for Edit, null when none
        /// are open.
        /// </summary>
        protected Control[] EntryArray;
        /// <summary>
        /// True only while an Edit entry is open; SaveChanges then passes the selected row so the
        /// subclass updates instead of inserting.
        /// </summary>
        protected bool bEditMode = false;
        private bool bTableStyleGenerated = false;
        /// <summary>
        /// Copy of the "Edit Existing Records" right, checked again in btnEdit_Click.
        /// </summary>
        private bool canEdit = false;
        /// <summary>
        /// Holds the control-state snapshot taken when entries open or close; Changed compares
        /// against it.
        /// </summary>
        private StateManager HTStateManager = new StateManager();

        public DiagnosticTestCtl()
        {
            InitializeComponent();
        }

        /// <summary>Called by the subclass constructor once its kind is known.</summary>
        protected void SetupUI()
        {
            // Without a session nothing is set up and HTBLEventTestFreq stays null.
            if (MainForm.Session == null) return;
            HTBLEventTestFreq = new EventTestFreq(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
            CommonFunctions.ApplyButtonTemplate(ref btnAdd);
            CommonFunctions.ApplyButtonTemplate(ref btnEdit);
            CommonFunctions.ApplyButtonTemplate(ref btnDelete);
            CommonFunctions.ApplyButtonTemplate(ref btnSave);
            CommonFunctions.ApplyButtonTemplate(ref btnCancel);
            CommonFunctions.ApplyButtonTemplate(ref btnDiagnosticReport);

            // Clone copies only the schema, so the loop imports just the rows the visible facility
            // view exposes into a table of the lookup's own.
            DataTable dtFacility = MainForm.Session.VisibleFacilityList.Table.Clone();
            foreach (DataRowView vwRow in MainForm.Session.VisibleFacilityList)
                dtFacility.ImportRow(vwRow.Row);
            lckFacility.SetParameters(dtFacility, "party_name", "id");

            btnAdd.Visible = MainForm.Session.User.AccessRights.Contains("Add New Records");
            // Edit and Delete share one right, and canEdit takes the same value.
            canEdit = btnEdit.Visible = btnDelete.Visible = MainForm.Session.User.AccessRights.Contains("Edit Existing Records");
            btnDiagnosticReport.Visible = MainForm.Session.User.AccessRights.Contains("Reports");
            HTStateManager.MakeExceptionForControl(dgMainGrid.Name, dgMainGrid.Parent.Name);
            // Needs HTBLEventTestFreq from above; otherwise it returns without loading.
            RefreshDataGrid();
        }

        #region what each kind supplies

        /// <summary>Name in titles and messages, e.g. "OAE".</summary>
        protected virtual string TestName { get { return string.Empty; } }
        /// <summary>test_type codes of this kind in procTestListForBaby.</summary>
        protected virtual string[] TestTypeIds { get { return new string[0]; } }
        /// <summary>Grid columns: header text, mapping name, width.</summary>
        protected virtual string[] GridHeaders { get { return new string[] { "Ear", "Type", "Result", "Test Date", "Test Stage", "Audiologist", "Test Facility" }; } }
        /// <summary>
        /// Paired by index with GridHeaders: SetupTableStyle takes header i for column i, so the
        /// header list must be at least as long as this one.
        /// </summary>
        protected virtual string[] GridColumns { get { return new string[] { "ear_desc", "test_type_desc", "Test_Result_desc", "test_date", "EHDI_Stage_desc", "Tester_FullName", "facility_name" }; } }
        /// <summary>
        /// The base versions return a plain Control, treat every entry as empty and ready and have
        /// no ear list, so each kind overrides them. Add sets the list EntryEar returns, and
        /// SaveChanges reads its text.
        /// </summary>
        protected virtual Control NewEntry() { return new Control(); }
        protected virtual void BindEntry(Control entry, DataRowView row) { }
        protected virtual bool EntryIsEmpty(Control entry) { return true; }
        protected virtual bool EntryIsReady(Control entry, ref string message) { return true; }
        protected virtual ComboBox EntryEar(Control entry) { return null; }
        /// <summary>Inserts (row null) or updates (row given) the test of one entry.</summary>
        protected virtual void SaveEntry(Control entry, DataRowView row, Guid facility_id, string facility_name) { }
        /// <summary>Adds display columns to the grid table (DxABR's frequencies).</summary>
        protected virtual void PrepareTable(DataTable table) { }

        #endregion

        protected virtual void OnTitleChanged(TitleChangedArgs e)
        {
            if (TitleChanged != null)
                TitleChanged(this, e);
        }

        /// <summary>
        /// True only while entries are open and some control differs from the snapshot ShowEntries
        /// stored.
        /// </summary>
        public bool Changed
        {
            get { return pnlDataEntry.Visible && HTStateManager.HasAnythingChanged(this); }
        }

        /// <summary>Reloads the baby's tests of this kind into the grid.</summary>
        public void RefreshDataGrid()
        {
            if (HTBLEventTestFreq == null) return;
            dsEventTest = (EventTestFreqDataSet)HTBLEventTestFreq.getFreshEventTestFreqDataSet(MainForm.Session.Baby.Id, "D");
            DataTable source = dsEventTest.Tables["procTestListForBaby"];
            // Clone gives an empty table with the same columns; its name DiagnosticTests becomes
            // the table style's mapping name.
            DataTable tests = source.Clone();
            tests.TableName = "DiagnosticTests";
            string filter = string.Empty;
            // For ids {"A","B"} the filter becomes "test_type = 'A' OR test_type = 'B'". With no
            // ids it stays empty and no rows are imported, since Select with an empty filter would
            // return every row.
            foreach (string id in TestTypeIds)
                filter += (filter.Length > 0 ? " OR " : string.Empty) + "test_type = '" + id + "'";
            if (filter.Length > 0)
                foreach (DataRow dr in source.Select(filter))
                    tests.ImportRow(dr);
            // Runs before binding, so the added columns exist when the grid and its style map
            // them.
            PrepareTable(tests);

            dgMainGrid.DataSource = tests;
            // The style (and the grid's standard handlers) is applied once, as BehavCtl does.
            if (!bTableStyleGenerated)
                SetupTableStyle(tests.TableName);
            // A new DataSource leaves nothing chosen, so the selection is cleared and Edit and
            // Delete wait for a grid click.
            vwCurrentSelectedRow = null;
            btnEdit.Enabled = btnDelete.Enabled = false;

            TitleHeader = TestName + " Tests for " + MainForm.Session.Baby.Name;
            // Both counts take the row count; OldTitleHeaderCount is what Cancel restores.
            TitleHeaderCount = OldTitleHeaderCount = tests.Rows.Count;
            OnTitleChanged(new TitleChangedArgs(TitleHeader, TitleHeaderCount));
        }

        private void SetupTableStyle(string mapping_name)
        {
            // One read-only column per GridColumns entry, 110 px wide, with blanks for nulls.
            DataGridNoActiveCellColumn[] columns = new DataGridNoActiveCellColumn[GridColumns.Length];
            for (int i = 0; i < columns.Length; i++)
            {
                columns[i] = new DataGridNoActiveCellColumn();
                columns[i].ReadOnly = true;
                columns[i].NullText = string.Empty;
                columns[i].HeaderText = GridHeaders[i];
                columns[i].MappingName = GridColumns[i];
                columns[i].Width = 110;
            }
            CommonFunctions.ApplyDataGridTemplate(ref dgMainGrid, columns, mapping_name);
            bTableStyleGenerated = true;
        }

        /// <summary>
        /// Entries go side by side from x = 5, each starting at the previous one's right edge; e.g.
        /// two 400 px entries land at 5 and 405. The facility row sits 4 px below the first entry
        /// and Save/Cancel 32 px below that, so entries must hold at least one control.
        /// </summary>
        private void ShowEntries(Control[] entries, string title)
        {
            EntryArray = entries;
            int x = 5;
            foreach (Control c in entries)
            {
                c.Location = new Point(x, 0);
                x += c.Width;
                pnlDataEntry.Controls.Add(c);
            }
            int y = entries[0].Height + 4;
            lblFacility.Location = new Point(5, y);
            lckFacility.Location = new Point(lblFacility.Right + 3, y);
            btnSave.Location = new Point(5, y + 32);
            btnCancel.Location = new Point(btnSave.Right + 8, y + 32);
            TitleHeader = title + " " + TestName + " Test for " + MainForm.Session.Baby.Name;
            // Count 0 while entries are open; the row count comes back on save or cancel.
            TitleHeaderCount = 0;
            OnTitleChanged(new TitleChangedArgs(TitleHeader, TitleHeaderCount));
            pnlDataView.Visible = false;
            pnlDataEntry.Visible = true;
            entries[0].Focus();
            // Taken last, so the preset ear, facility and bound values form the baseline and only
            // later edits make Changed true.
            HTStateManager.StoreState(this);
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            // Add is refused when the current facility has no audiologists.
            if (MainForm.Session.Facility.FacilityAudiologists(false).Rows.Count == 0)
            {
                MessageBox.Show("No Audiologist medical people are currently available.\n\nAudiologist medical people can be managed by going to Settings->Medical People.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            bEditMode = false;
            // Two entries of the subclass's kind; the first gets ear "R", the second "L".
            Control[] entries = new Control[] { NewEntry(), NewEntry() };
            // The ear lists bind once the entries have a parent, so they are added first.
            pnlDataEntry.Controls.AddRange(entries);
            EntryEar(entries[0]).SelectedValue = "R";
            EntryEar(entries[1]).SelectedValue = "L";
            // A new test defaults to the baby's responsible facility.
            lckFacility.SelectedValue = MainForm.Session.Baby.ResponsibleFacility.Id;
            ShowEntries(entries, "New");
        }

        private void btnEdit_Click(object sender, EventArgs e)
        {
            // Edit needs a clicked row and the edit right.
            if (vwCurrentSelectedRow == null || !canEdit) return;
            bEditMode = true;
            Control entry = NewEntry();
            // Added before BindEntry for the same reason as in Add.
            pnlDataEntry.Controls.Add(entry);
            BindEntry(entry, vwCurrentSelectedRow);
            // A null facility becomes Guid.Empty.
            lckFacility.SelectedValue = vwCurrentSelectedRow["facility_id"] == DBNull.Value ? Guid.Empty : (Guid)vwCurrentSelectedRow["facility_id"];
            ShowEntries(new Control[] { entry }, "Edit");
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (vwCurrentSelectedRow == null) return;
            if (MessageBox.Show("Do you really want to delete the selected " + TestName + " record?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                return;
            // deleteTest only stages the delete; SaveData commits it before the grid reloads.
            HTBLEventTestFreq.deleteTest((Guid)vwCurrentSelectedRow["test_id"]);
            HTBLEventTestFreq.SaveData();
            RefreshDataGrid();
            if (Data_Entered != null) Data_Entered();
        }

        private void dgMainGrid_Click(object sender, EventArgs e)
        {
            // The grid's CurrencyManager gives the row at its current position; an empty grid
            // leaves Edit and Delete disabled.
            CurrencyManager cm = (CurrencyManager)dgMainGrid.BindingContext[dgMainGrid.DataSource];
            if (cm.Count == 0) return;
            vwCurrentSelectedRow = (DataRowView)cm.Current;
            btnEdit.Enabled = btnDelete.Enabled = true;
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            SaveChanges();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            ClearEntry();
        }

        /// <summary>Validates and saves the open entries; false leaves them open.</summary>
        public bool SaveChanges()
        {
            // With nothing open there is nothing to save, so it reports success.
            if (EntryArray == null || !pnlDataEntry.Visible) return true;
            string message = string.Empty;
            // An Edit entry may not be blank; in Add mode either ear may be left empty.
            if (bEditMode && EntryIsEmpty(EntryArray[0]))
                message = "Entry cannot be blank!\n\n";
            bool anything = false;
            foreach (Control entry in EntryArray)
            {
                string errors = string.Empty;
                // Each entry's errors get its ear's text as prefix, e.g. "Right Ear:" followed by
                // the subclass's messages.
                if (!EntryIsReady(entry, ref errors))
                    message += EntryEar(entry).Text + " Ear:" + errors + "\n\n";
                // Becomes true once any entry has data.
                anything |= !EntryIsEmpty(entry);
            }
            // E.g. Add with both ears blank and no other errors yields this message; a blank Edit
            // entry already has its own.
            if (!anything && message.Length == 0)
                message = "Both ears are empty.\n\nInformation on at least one ear must be filled out in order to save.";
            if (message.Length > 0)
            {
                MessageBox.Show(message, "HI*TRACK");
                return false;
            }

            // A null facility selection is saved as Guid.Empty, with the lookup's text as the
            // name.
            Guid facility_id = lckFacility.SelectedValue == null ? Guid.Empty : (Guid)lckFacility.SelectedValue;
            // Only entries with data are staged: row null inserts (Add), the selected row updates
            // (Edit).
            foreach (Control entry in EntryArray)
                if (!EntryIsEmpty(entry))
                    SaveEntry(entry, bEditMode ? vwCurrentSelectedRow : null, facility_id, lckFacility.Text);

            // SaveEntry only stages changes; SaveData commits them. On failure the entries stay
            // open and false is returned.
            if (!HTBLEventTestFreq.SaveData())
            {
                MessageBox.Show("An error occurred when saving data to the database.\n" + HTBLEventTestFreq.GetErrorMessages(), "HI*TRACK");
                return false;
            }
            if (Data_Entered != null) Data_Entered();
            // Closed before the reload, which then sets title and both counts from the new rows.
            CloseEntries();
            RefreshDataGrid();
            return true;
        }

        /// <summary>Drops the open entries and shows the grid again.</summary>
        public void ClearEntry()
        {
            CloseEntries();
            // No reload here, so the grid title and previous count are restored by hand.
            TitleHeader = TestName + " Tests for " + (MainForm.Session == null ? string.Empty : MainForm.Session.Baby.Name);
            TitleHeaderCount = OldTitleHeaderCount;
            OnTitleChanged(new TitleChangedArgs(TitleHeader, TitleHeaderCount));
        }

        private void CloseEntries()
        {
            // Entries are removed and disposed, and a fresh snapshot is stored so Changed stays
            // false.
            if (EntryArray != null)
                foreach (Control c in EntryArray)
                {
                    pnlDataEntry.Controls.Remove(c);
                    c.Dispose();
                }
            EntryArray = null;
            bEditMode = false;
            pnlDataEntry.Visible = false;
            pnlDataView.Visible = true;
            HTStateManager.StoreState(this);
        }

        private void DiagnosticTestCtl_Resize(object sender, EventArgs e)
        {
            // Both panels share one size, 6 px narrower than the client area.
            pnlDataView.Size = pnlDataEntry.Size = new Size(ClientRectangle.Width - 6, ClientRectangle.Height);
        }

        /// <summary>Value of a row column, or Guid.Empty when null.</summary>
        protected static Guid GuidOf(DataRowView row, string column)
        {
            return row[column] == DBNull.Value ? Guid.Empty : (Guid)row[column];
        }
    }
}

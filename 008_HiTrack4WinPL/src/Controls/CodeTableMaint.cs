/*
 * Edits the entries of one code table. InitControl builds the CodeTable business object from the
 * session, then either loads the nursery table or fills the list picker, whose selection loads a
 * pick list. LoadTable shows a copy of the entries and resets the entry fields. Selecting a grid
 * row stores its code and visibility, so Save updates that row instead of inserting it; Guid.Empty
 * marks a new entry. A successful save or delete raises Pick_List_Changed, and the table is
 * reloaded.
 */
using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary>
    /// Settings' Pick Lists and Nurseries pages: the entries of one code table (description,
    /// alternate code, obsolete date), added, changed and deleted through CodeTable. The Nurseries
    /// page edits the nursery level table only; Pick Lists lets the user choose the list.
    /// </summary>
    public partial class CodeTableMaint : UserControl
    {
        public const string NURSERY_TABLE = "Nursery_Level";
        /// <summary>
        /// The combo shows these names with spaces for underscores, in this order, so the selected
        /// index maps straight back to a table name.
        /// </summary>
        public static readonly string[] PICK_LISTS = { "Action_Type", "Amplification_Style", "Amplification_Type", "Configuration_Of_Loss", "Degree_Of_Loss", "Disposition_Type", "Enrollment_Status", "Insurance_Type", "Processing_Type", "Race", "Recommendation_Status", "Service_Type" };

        public delegate void Change_Made_to_Pick_List(string table_name);
        public event Change_Made_to_Pick_List Pick_List_Changed;

        private CodeTable bl;
        private string tableName;
        /// <summary>
        /// Guid.Empty while a new entry is typed; otherwise the selected row's code, which Save
        /// updates and Delete removes.
        /// </summary>
        private Guid editingCode = Guid.Empty;
        /// <summary>
        /// Passed back unchanged on update; inserts always use 1.
        /// </summary>
        private short editingVisibility = 1;

        public CodeTableMaint()
        {
            InitializeComponent();
        }

        /// <summary>nurseries: edit the nursery levels; otherwise the chosen pick list.</summary>
        public void InitControl(bool nurseries)
        {
            // Must run before any LoadTable, including the one the combo selection below leads to.
            bl = new CodeTable(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            lblList.Visible = cboList.Visible = !nurseries;
            if (nurseries)
                LoadTable(NURSERY_TABLE);
            else
            {
                foreach (string t in PICK_LISTS)
                    cboList.Items.Add(t.Replace("_", " "));
                cboList.SelectedIndex = 0;
            }
        }

        private void cboList_SelectedIndexChanged(object sender, EventArgs e)
        {
            LoadTable(PICK_LISTS[cboList.SelectedIndex]);
        }

        private void LoadTable(string table)
        {
            tableName = table;
            lblTitle.Text = table.Replace("_", " ");
            // Copy gives the grid its own table, apart from the returned data set.
            DataTable entries = bl.getFullCodeTableList(table).Tables[CodeTable.DAC_TABLE_NAME].Copy();
            dgvEntries.DataSource = entries;
            foreach (DataGridViewColumn c in dgvEntries.Columns)
                c.Visible = c.Name == "description" || c.Name == "alt_code" || c.Name == "date_obsoleted";
            // Rebinding may select a row and fill the fields; clearing afterwards leaves the form
            // in Add mode.
            ClearEntry();
        }

        private void ClearEntry()
        {
            editingCode = Guid.Empty;
            txtDescription.Text = txtAltCode.Text = string.Empty;
            chkObsolete.Checked = false;
            btnSave.Text = "Add";
            btnDelete.Enabled = false;
        }

        private void dgvEntries_SelectionChanged(object sender, EventArgs e)
        {
            if (dgvEntries.CurrentRow == null || !(dgvEntries.CurrentRow.DataBoundItem is DataRowView)) return;
            DataRowView row = (DataRowView)dgvEntries.CurrentRow.DataBoundItem;
            editingCode = (Guid)row["code"];
            editingVisibility = Convert.ToInt16(row["visibility"]);
            txtDescription.Text = row["description"].ToString();
            txtAltCode.Text = row["alt_code"].ToString();
            chkObsolete.Checked = row["date_obsoleted"] != DBNull.Value;
            // With no obsolete date, the picker keeps whatever value it had.
            if (chkObsolete.Checked) dtpObsolete.Value = (DateTime)row["date_obsoleted"];
            btnSave.Text = "Update";
            btnDelete.Enabled = true;
        }

        private bool HasUnsavedEntry
        {
            // Only new entries count: typing "Other" after New gives true, but editing a selected
            // row's description gives false.
            get { return editingCode == Guid.Empty && txtDescription.Text.Trim().Length > 0; }
        }

        private bool SaveEntry()
        {
            if (txtDescription.Text.Trim().Length == 0)
            {
                MessageBox.Show("A description is required.", "HI*TRACK");
                return false;
            }
            // An unchecked obsolete box is sent as 1 Jan 1900, not as null.
            DateTime obsolete = chkObsolete.Checked ? dtpObsolete.Value.Date : new DateTime(1900, 1, 1);
            try
            {
                // A new entry gets its code from GetNextGuid and visibility 1.
                if (editingCode == Guid.Empty)
                    bl.codeTableInsert(bl.GetNextGuid(), txtAltCode.Text.Trim(), txtDescription.Text.Trim(), obsolete, 1, tableName);
                else
                    bl.codeTableUpdate(editingCode, txtAltCode.Text.Trim(), txtDescription.Text.Trim(), obsolete, editingVisibility, tableName);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return false;
            }
            // Raised before the reload, and only after the insert or update succeeded.
            if (Pick_List_Changed != null) Pick_List_Changed(tableName);
            LoadTable(tableName);
            return true;
        }

        private void btnSave_Click(object sender, EventArgs e) { SaveEntry(); }
        private void btnNew_Click(object sender, EventArgs e) { dgvEntries.ClearSelection(); ClearEntry(); }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (editingCode == Guid.Empty) return;
            // Any answer but Yes leaves the entry alone.
            if (MessageBox.Show("Delete \"" + txtDescription.Text + "\"?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes) return;
            try
            {
                bl.codeTableDelete(editingCode, tableName);
                if (Pick_List_Changed != null) Pick_List_Changed(tableName);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            // Reloads even when the delete failed, so the grid shows the table as it now stands.
            LoadTable(tableName);
        }

        /// <summary>Before the page is left: a typed but unsaved new entry is saved or dropped as the user says.</summary>
        public bool ValidateSelf()
        {
            // True lets the page be left.
            if (!HasUnsavedEntry) return true;
            switch (MessageBox.Show("Save the new entry \"" + txtDescription.Text.Trim() + "\"?", "HI*TRACK", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question))
            {
                // A failed save returns false and keeps the user on the page with the entry
                // intact.
                case DialogResult.Yes: return SaveEntry();
                case DialogResult.No: ClearEntry(); return true;
                default: return false;
            }
        }
    }
}

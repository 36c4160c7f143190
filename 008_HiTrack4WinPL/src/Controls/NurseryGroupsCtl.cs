/*
 * Lets the user keep nursery groups and the nursery levels in each. LoadNurseryGroupsCtl builds
 * the business object from the session's connection and fills the group list. Each choice of group
 * rebuilds a checked list of every nursery level, with the group's members ticked. Add, rename and
 * delete write through at once and then reload the list. Tick changes stay on screen until Save,
 * or ValidateSelf, compares them with the stored membership. groupId, nurseryIds and changed carry
 * the selected group and edit state between handlers, so LoadNurseryGroupsCtl must run before any
 * button is used.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary>
    /// Settings' Nursery Groups page: add, rename and delete nursery groups and tick the nursery
    /// levels in each (NurseryGroup).
    /// </summary>
    public partial class NurseryGroupsCtl : UserControl
    {
        private NurseryGroup bl;
        private Guid groupId = Guid.Empty;
        /// <summary>
        /// Holds the nursery codes in the same order as the checked list's items, so item i stands
        /// for nurseryIds[i]; Save depends on that pairing.
        /// </summary>
        private readonly List<Guid> nurseryIds = new List<Guid>();
        /// <summary>
        /// Set by any tick and cleared after a reload or a save; ValidateSelf asks the user only
        /// while it is true.
        /// </summary>
        private bool changed = false;

        public NurseryGroupsCtl()
        {
            InitializeComponent();
        }

        public void LoadNurseryGroupsCtl()
        {
            bl = new NurseryGroup(MainForm.Session.DataConnection.ConnectString);
            LoadGroups(Guid.Empty);
        }

        private void LoadGroups(Guid select)
        {
            // The handler is detached while the data source is rebound, so the binding cannot run
            // it against a half-set list. It is then run once explicitly, whether or not the
            // selection moved.
            cboGroups.SelectedIndexChanged -= new EventHandler(cboGroups_SelectedIndexChanged);
            cboGroups.DisplayMember = "description";
            cboGroups.ValueMember = "id";
            cboGroups.DataSource = bl.RetrieveNurseryGroupList().Copy();
            cboGroups.SelectedIndexChanged += new EventHandler(cboGroups_SelectedIndexChanged);
            // With Guid.Empty, for example after a failed add or a delete, the binding's default
            // selection stays.
            if (select != Guid.Empty) cboGroups.SelectedValue = select;
            cboGroups_SelectedIndexChanged(null, null);
        }

        private void cboGroups_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Guid.Empty when the list is empty or holds nothing selectable; that case clears the
            // name and disables the nursery list and the rename and delete buttons.
            groupId = cboGroups.SelectedValue is Guid ? (Guid)cboGroups.SelectedValue : Guid.Empty;
            txtName.Text = groupId == Guid.Empty ? string.Empty : cboGroups.Text;
            clbNurseries.Items.Clear();
            nurseryIds.Clear();
            DataTable inGroup = groupId == Guid.Empty ? null : bl.RetrieveNurseryInGroupList(groupId).Tables[0].Copy();
            // Every nursery level gets an item, ticked when its code appears among the group's
            // member ids; nurseryIds is filled in the same pass to keep the pairing.
            foreach (DataRow dr in bl.RetrieveNurseryList().Copy().Rows)
            {
                Guid code = (Guid)dr["code"];
                nurseryIds.Add(code);
                clbNurseries.Items.Add(dr["description"].ToString(), inGroup != null && inGroup.Select("id = '" + code.ToString() + "'").Length > 0);
            }
            clbNurseries.Enabled = btnRename.Enabled = btnDelete.Enabled = groupId != Guid.Empty;
            // Reset after the list is filled, so ticks set while loading never count as edits.
            changed = false;
        }

        private void clbNurseries_ItemCheck(object sender, ItemCheckEventArgs e)
        {
            changed = true;
        }

        private bool Save()
        {
            // With no group selected there is nothing to store, which counts as a success.
            if (groupId == Guid.Empty) return true;
            // Reads the stored membership again and changes only what differs. A ticked item
            // missing from the group is added, an unticked member is removed, and unchanged items
            // make no call.
            DataTable inGroup = bl.RetrieveNurseryInGroupList(groupId).Tables[0].Copy();
            for (int i = 0; i < nurseryIds.Count; i++)
            {
                bool has = inGroup.Select("id = '" + nurseryIds[i].ToString() + "'").Length > 0;
                if (clbNurseries.GetItemChecked(i) && !has) bl.AddNurseryToNurseryGroup(groupId, nurseryIds[i]);
                if (!clbNurseries.GetItemChecked(i) && has) bl.RemoveNurseryFromNurseryGroup(groupId, nurseryIds[i]);
            }
            changed = false;
            return true;
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            Save();
            MessageBox.Show("The nursery group was saved.", "HI*TRACK");
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            string name = txtName.Text.Trim();
            if (name.Length == 0) return;
            // The business layer returns Guid.Empty when creation fails; its ErrorMessage is shown
            // and the list reloads without a new selection.
            Guid id = bl.CreateNurseryGroup(name, new DateTime(1900, 1, 1));
            if (id == Guid.Empty) MessageBox.Show(bl.ErrorMessage, "HI*TRACK");
            LoadGroups(id);
        }

        private void btnRename_Click(object sender, EventArgs e)
        {
            if (groupId == Guid.Empty || txtName.Text.Trim().Length == 0) return;
            if (!bl.UpdateNurseryGroup(groupId, new DateTime(1900, 1, 1), txtName.Text.Trim()))
                MessageBox.Show(bl.ErrorMessage, "HI*TRACK");
            // Reloads with the same id reselected, so the combo shows the new name.
            LoadGroups(groupId);
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (groupId == Guid.Empty) return;
            if (MessageBox.Show("Delete the nursery group \"" + cboGroups.Text + "\"?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes) return;
            if (!bl.DeleteNurseryGroup(groupId))
                MessageBox.Show(bl.ErrorMessage, "HI*TRACK");
            LoadGroups(Guid.Empty);
        }

        /// <summary>Before the page is left: unsaved ticks are saved or dropped as the user says.</summary>
        public bool ValidateSelf()
        {
            if (!changed) return true;
            switch (MessageBox.Show("Save the changes to the nursery group?", "HI*TRACK", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question))
            {
                case DialogResult.Yes: return Save();
                case DialogResult.No: return true;
                default: return false;
            }
        }
    }
}

/*
 * Manages user groups through a UserMaintainence object that LoadGroupsCtl creates, so
 * LoadGroupsCtl must be called before the page is used. Each time the selected group changes, both
 * checked lists are rebuilt from the full list of rights and users, and the ones the group has are
 * ticked. The item ids are kept in two lists that run parallel to the list items. Save compares
 * each tick with the database and adds or removes only what differs. The changed flag records
 * ticks made by the user, so ValidateSelf can ask before the page is left.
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
    /// Settings' User Groups page: add, rename and delete user groups, and tick the access rights
    /// each group possesses and the users in it (UserMaintainence).
    /// </summary>
    public partial class GroupsCtl : UserControl
    {
        private UserMaintainence bl;
        private Guid groupId = Guid.Empty;
        /// <summary>
        /// Parallel to the clbRights items: entry i is the id of item i, and Save relies on this to
        /// map ticks back to rights; userIds does the same for clbUsers.
        /// </summary>
        private readonly List<Guid> rightIds = new List<Guid>();
        private readonly List<Guid> userIds = new List<Guid>();
        private bool changed = false;

        public GroupsCtl()
        {
            InitializeComponent();
        }

        public void LoadGroupsCtl()
        {
            bl = new UserMaintainence(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            LoadGroups(Guid.Empty);
        }

        private void LoadGroups(Guid select)
        {
            // The handler is detached while the data source is rebound. It is called once directly
            // at the end, so the lists are filled even when the selection does not change.
            cboGroups.SelectedIndexChanged -= new EventHandler(cboGroups_SelectedIndexChanged);
            DataTable groups = bl.UserGroups.Tables["procUserGroupList"];
            cboGroups.DisplayMember = "description";
            cboGroups.ValueMember = "id";
            cboGroups.DataSource = groups;
            cboGroups.SelectedIndexChanged += new EventHandler(cboGroups_SelectedIndexChanged);
            if (select != Guid.Empty) cboGroups.SelectedValue = select;
            cboGroups_SelectedIndexChanged(null, null);
        }

        private void cboGroups_SelectedIndexChanged(object sender, EventArgs e)
        {
            // SelectedValue is not a Guid when the list is empty or binding is not yet complete.
            // Guid.Empty then means no group, so both lists show every row unticked and are
            // disabled.
            groupId = cboGroups.SelectedValue is Guid ? (Guid)cboGroups.SelectedValue : Guid.Empty;
            txtName.Text = groupId == Guid.Empty ? string.Empty : cboGroups.Text;
            Fill(clbRights, rightIds, bl.AccessRights.Tables["Access_Rights"], "description",
                 groupId == Guid.Empty ? null : bl.get_AccessRights(groupId).Tables["Access_Rights"]);
            Fill(clbUsers, userIds, bl.HTUsers.Tables["HTUser"], "username",
                 groupId == Guid.Empty ? null : bl.get_UserGroupHTUsers(groupId).Tables["HTUser"]);
            clbRights.Enabled = clbUsers.Enabled = btnDelete.Enabled = btnRename.Enabled = groupId != Guid.Empty;
            // Reset after filling, so only ticks made by the user afterwards count as changes.
            // Because the lists are refilled, ticks not yet saved for the previous group are
            // dropped.
            changed = false;
        }

        /// <summary>Lists every row of all, ticking those whose id is in member.</summary>
        private static void Fill(CheckedListBox list, List<Guid> ids, DataTable all, string text_column, DataTable member)
        {
            list.Items.Clear();
            ids.Clear();
            foreach (DataRow dr in all.Rows)
            {
                Guid id = (Guid)dr["id"];
                // The id is matched as a quoted string in the row filter. A null member, as passed
                // when no group is selected, ticks nothing.
                bool on = member != null && member.Select("id = '" + id.ToString() + "'").Length > 0;
                ids.Add(id);
                list.Items.Add(dr[text_column].ToString(), on);
            }
        }

        private void list_ItemCheck(object sender, ItemCheckEventArgs e)
        {
            changed = true;
        }

        private bool Save()
        {
            if (groupId == Guid.Empty) return true;
            // Makes one database check per row and writes only the differences. For example, a
            // ticked right the group lacks is added, and an unticked right it has is removed.
            for (int i = 0; i < rightIds.Count; i++)
            {
                bool has = bl.UserGroupPossessesAccessRight(groupId, rightIds[i]);
                if (clbRights.GetItemChecked(i) && !has) bl.AddAccessRightToUserGroup(groupId, rightIds[i]);
                if (!clbRights.GetItemChecked(i) && has) bl.RemoveAccessRightFromUserGroup(groupId, rightIds[i]);
            }
            for (int i = 0; i < userIds.Count; i++)
            {
                bool has = bl.HTUserInUserGroup(userIds[i], groupId);
                if (clbUsers.GetItemChecked(i) && !has) bl.AddHTUserToUserGroup(userIds[i], groupId);
                if (!clbUsers.GetItemChecked(i) && has) bl.RemoveHTUserFromUserGroup(userIds[i], groupId);
            }
            changed = false;
            return true;
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            Save();
            MessageBox.Show("The user group was saved.", "HI*TRACK");
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            string name = txtName.Text.Trim();
            if (name.Length == 0) return;
            // CreateUserGroup's result is passed on, so the new group's id is selected after the
            // reload.
            LoadGroups(bl.CreateUserGroup(name));
            MainForm.Session.Facility.Settings.LoadData();
        }

        private void btnRename_Click(object sender, EventArgs e)
        {
            if (groupId == Guid.Empty || txtName.Text.Trim().Length == 0) return;
            bl.ChangeUserGroupDescription(groupId, txtName.Text.Trim());
            MainForm.Session.Facility.Settings.LoadData();
            LoadGroups(groupId);
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (groupId == Guid.Empty) return;
            if (MessageBox.Show("Delete the user group \"" + cboGroups.Text + "\"?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes) return;
            try
            {
                bl.DeleteUserGroup(groupId);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            // Runs whether or not the delete succeeded, so the list returns to no group selected
            // either way.
            MainForm.Session.Facility.Settings.LoadData();
            LoadGroups(Guid.Empty);
        }

        /// <summary>Before the page is left: unsaved ticks are saved or dropped as the user says.</summary>
        public bool ValidateSelf()
        {
            if (!changed) return true;
            switch (MessageBox.Show("Save the changes to the user group?", "HI*TRACK", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question))
            {
                case DialogResult.Yes: return Save();
                case DialogResult.No: return true;
                // Cancel, or any other answer, keeps the user on the page.
                default: return false;
            }
        }
    }
}

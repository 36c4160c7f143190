using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary>
    /// Fixes an unknown or duplicate system item (medical person, organization, facility, custom
    /// field code) by replacing it with a proper one of the same kind: every record that uses the
    /// item is pointed at the replacement and the item is deleted (MedicalPersons.ReplaceItem).
    /// From Tools it lists the generated (unknown code) items; from the setup screens it fixes the
    /// one item being edited.
    /// </summary>
    public partial class FixSystemPersonCtl : UserControl
    {
        public delegate void Change_MadeDelg(string change_info);
        public event Change_MadeDelg Change_Made;
        public delegate void Close_Deg();
        public event Close_Deg Close_Request;

        private MedicalPersons mp;
        private DataTable allItems;
        private DataTable itemsToFix;

        public FixSystemPersonCtl()
        {
            InitializeComponent();
        }

        private MedicalPersons BL
        {
            get
            {
                if (mp == null)
                    mp = new MedicalPersons(MainForm.Session.DataConnection.ConnectString, MainForm.Session.DatabaseTimeout);
                return mp;
            }
        }

        private DataTable AllItems
        {
            get
            {
                if (allItems == null)
                    allItems = BL.SystemItemList(MainForm.Session.Facility.Id, MainForm.Session.User.Id, false, MainForm.Session.Facility.InstanceRepresentsAGroup(), 0).Tables["SPL"];
                return allItems;
            }
        }

        /// <summary>Tools: every generated (unknown code) item of the facility may be fixed.</summary>
        public void LoadDataForControl()
        {
            itemsToFix = AllItems.Clone();
            foreach (DataRow dr in AllItems.Select(BL.GENERATED_ROW_FILTER))
                itemsToFix.ImportRow(dr);
            btnClose.Visible = true;
            ShowItems();
        }

        /// <summary>A setup screen: the one item being edited may be replaced.</summary>
        public void LoadDataForControl(Guid id, string name, string alt_id, Guid system_use_type, short merge_view_id)
        {
            itemsToFix = BL.CreateSingleItemReplacementDataSet(id, name, alt_id, system_use_type, merge_view_id).Tables["SPL"];
            btnClose.Visible = false;
            ShowItems();
        }

        /// <summary>The list is read again next time, after items were added or changed elsewhere.</summary>
        public void ForceReloadOfAvailbleItems()
        {
            allItems = null;
        }

        private void ShowItems()
        {
            cboItem.SelectedIndexChanged -= new EventHandler(cboItem_SelectedIndexChanged);
            cboItem.DisplayMember = "party_name";
            cboItem.ValueMember = "id";
            cboItem.DataSource = itemsToFix;
            cboItem.Enabled = itemsToFix.Rows.Count > 1;
            cboItem.SelectedIndexChanged += new EventHandler(cboItem_SelectedIndexChanged);
            cboItem_SelectedIndexChanged(null, null);
        }

        private DataRowView CurrentItem
        {
            get { return cboItem.SelectedItem as DataRowView; }
        }

        /// <summary>Rows of the list that may replace the item: same kind, not generated, not the item.</summary>
        internal static string ReplacementFilter(MedicalPersons bl, Guid id, Guid system_use_type, short view)
        {
            string filter = bl.SystemUseTypeFilter(system_use_type, view) + " and (" + bl.EXCLUDE_GENERATED_ROW_FILTER + ") and id <> '" + id.ToString() + "'";
            if (view != (short)Merger.MergeViews.Facility)
                filter += " and (TableName is null or TableName <> 'Facility')";
            return filter;
        }

        private void cboItem_SelectedIndexChanged(object sender, EventArgs e)
        {
            DataRowView item = CurrentItem;
            btnReplace.Enabled = false;
            cboReplacement.DataSource = null;
            lblUsage.Text = string.Empty;
            if (item == null) return;

            Guid id = (Guid)item["id"];
            short view = Convert.ToInt16(item["view_id"]);
            Guid type = item["system_use_type"] == DBNull.Value ? Guid.Empty : (Guid)item["system_use_type"];
            string usage = string.Empty;
            lblUsage.Text = BL.SystemItemIsBeingUsed(id, view, ref usage, true) ? usage : "This item is not being used and may be deleted.";

            DataTable candidates = AllItems.Clone();
            foreach (DataRow dr in AllItems.Select(ReplacementFilter(BL, id, type, view), "party_name"))
                candidates.ImportRow(dr);
            cboReplacement.DisplayMember = "party_name";
            cboReplacement.ValueMember = "id";
            cboReplacement.DataSource = candidates;
            btnReplace.Enabled = candidates.Rows.Count > 0;
        }

        private void btnReplace_Click(object sender, EventArgs e)
        {
            DataRowView item = CurrentItem;
            if (item == null || cboReplacement.SelectedValue == null) return;
            if (MessageBox.Show("Replace \"" + item["party_name"] + "\" with \"" + cboReplacement.Text + "\" everywhere it is used?\n\n\"" + item["party_name"] + "\" will be deleted.", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                return;
            try
            {
                string alt_id = chkKeepCode.Checked ? item["alt_id"].ToString() : string.Empty;
                long rows = BL.ReplaceItem((Guid)item["id"], (Guid)cboReplacement.SelectedValue, true, Convert.ToInt16(item["view_id"]), alt_id);
                string info = rows.ToString() + " records affected.";
                MessageBox.Show(info, "HI*TRACK");
                allItems = null;
                if (Change_Made != null) Change_Made(info);
                if (btnClose.Visible) LoadDataForControl();
            }
            catch (Exception ex)
            {
                MessageBox.Show("The item could not be replaced:\n\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            if (Close_Request != null) Close_Request();
        }
    }
}

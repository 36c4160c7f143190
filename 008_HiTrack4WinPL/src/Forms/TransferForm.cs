/*
 * Reads the session's current baby, facility list and user from MainForm.Session to fill a grid of
 * past transfers and a drop-down of target facilities. LoadTransfers fills the grid when the form
 * opens and again after each deletion. A transfer first writes a record and then changes the
 * responsible facility, both through the one BabyTransfer object. Only when both calls succeed
 * does the form clear the session's baby, mark the baby list for reload and navigate to it.
 */
using System;
using System.Collections;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Patient transfer: lists the baby's transfer records and moves the baby's responsible
    /// facility to another facility, recording the transfer.
    /// </summary>
    public partial class TransferForm : TemplateForm
    {
        /// <summary>
        /// Built once in the constructor from the session's connection string, user name and
        /// timeout. Every load, write and delete goes through it, and its ErrorMessages text is
        /// shown when one of them fails.
        /// </summary>
        private BabyTransfer BLTransfer;

        public TransferForm()
        {
            InitializeComponent();

            CommonFunctions.ApplyButtonTemplate(ref btnTransfer);
            CommonFunctions.ApplyButtonTemplate(ref btnDelete);

            MainForm.htNav.TitleHeader = "Transfer for " + MainForm.Session.Baby.Name;
            MainForm.htNav.TitleHeaderCount = 0;

            // A transfer changes the baby's record.
            btnTransfer.Enabled = MainForm.Session.User.AccessRights.Contains("Edit Existing Records");

            BLTransfer = new BabyTransfer(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

            // Every facility but the one now responsible for the baby can receive it.
            DataTable dt = MainForm.Session.FacilityList.Clone();
            // Clone copies only the columns, so rows are imported one at a time. If the
            // responsible facility is the only one listed, the drop-down stays empty and
            // btnTransfer_Click stops on its null SelectedValue.
            foreach (DataRow dr in MainForm.Session.FacilityList.Rows)
            {
                // The id column must hold Guid values, as the unboxing cast throws for any other
                // type, DBNull included.
                if ((Guid)dr["id"] != MainForm.Session.Baby.ResponsibleFacility.Id)
                    dt.ImportRow(dr);
            }
            ddlToFacility.DataSource = dt;
            ddlToFacility.DisplayMember = "party_name";
            // With id as the value member, SelectedValue yields the Guid that btnTransfer_Click
            // unboxes.
            ddlToFacility.ValueMember = "id";

            lblFromFacilityValue.Text = MainForm.Session.Baby.ResponsibleFacility.Name;
            // MaxDate is set first, so the picker cannot go past today and no transfer can be
            // dated later than the day it is entered.
            dtpTransferDate.MaxDate = DateTime.Today;
            dtpTransferDate.Value = DateTime.Today;

            LoadTransfers();
        }

        /// <summary>
        /// Rebinding the grid raises grdTransfers_DataBindingComplete. Delete is enabled only when
        /// rows exist and the user holds the edit right, so an empty grid offers nothing to delete.
        /// </summary>
        private void LoadTransfers()
        {
            grdTransfers.DataSource = BLTransfer.getBabyTransferDataSet(MainForm.Session.Baby.Id).Tables["procBabyTransferSelect"];
            btnDelete.Enabled = grdTransfers.Rows.Count > 0 && MainForm.Session.User.AccessRights.Contains("Edit Existing Records");
        }

        // Mono's grid makes its columns again when the form is shown: they are hidden each time it has bound,
        // and laid out again, as Mono fills the grid's width only on a layout.
        private void grdTransfers_DataBindingComplete(object sender, DataGridViewBindingCompleteEventArgs e)
        {
            foreach (DataGridViewColumn col in grdTransfers.Columns)
            {
                // Only these four columns stay visible; others, such as id, which btnDelete_Click
                // reads, stay in the bound rows.
                col.Visible = (col.Name == "from_facility_name" || col.Name == "to_facility_name"
                    || col.Name == "transfered_date" || col.Name == "reason");
            }
            grdTransfers.PerformLayout();
        }

        private void btnTransfer_Click(object sender, EventArgs e)
        {
            // Null means the list is empty or nothing is selected.
            if (ddlToFacility.SelectedValue == null)
            {
                MessageBox.Show("Please select the facility the baby is transferred to.", "HI*TRACK");
                return;
            }
            Guid toFacility = (Guid)ddlToFacility.SelectedValue;

            if (MessageBox.Show("Transfer " + MainForm.Session.Baby.Name + " to " + ddlToFacility.Text + "?", "HI*TRACK",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                return;

            MainForm.ShowUserWaitUI(true);

            // The date loses its time part, and the reason is trimmed, so a blank reason is saved
            // as an empty string.
            Hashtable ht = new Hashtable();
            ht.Add("baby_id", MainForm.Session.Baby.Id);
            ht.Add("from_facility", MainForm.Session.Baby.ResponsibleFacility.Id);
            ht.Add("to_facility", toFacility);
            ht.Add("transfered_date", dtpTransferDate.Value.Date);
            ht.Add("reason", txtReason.Text.Trim());
            ht.Add("change_user_id", MainForm.Session.User.Name);
            // The same database mode goes in here as the text Y or N, but as a bool to
            // ChangeBabyResponsibleFacility.
            ht.Add("centralized_db_transfer", MainForm.Session.Centralized_Database ? "Y" : "N");
            ht.Add("user_id", MainForm.Session.User.Id);

            // Because && short-circuits, the facility is changed only if the record was written;
            // either failure ends in the same warning.
            bool ok = BLTransfer.AddOrUpdateBabyTransferRecord(ht)
                && BLTransfer.ChangeBabyResponsibleFacility(MainForm.Session.Baby.Id,
                    MainForm.Session.Baby.TrackingStatus.TrackingStatusCode, MainForm.Session.Baby.ProtocolState.StateId,
                    MainForm.Session.Baby.ResponsibleFacility.Id, toFacility, MainForm.Session.Centralized_Database,
                    MainForm.Session.User.Id, MainForm.Session.User.Name);

            MainForm.ShowUserWaitUI(false);

            if (!ok)
            {
                MessageBox.Show("HI*TRACK was unable to transfer this baby.\n\n" + BLTransfer.ErrorMessages, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }

            // The baby now belongs to another facility, so the list is reloaded without it.
            MessageBox.Show(MainForm.Session.Baby.Name + " has been transferred to " + ddlToFacility.Text + ".", "HI*TRACK");
            // Clear comes only after the message, which still reads the baby's name.
            MainForm.Session.Baby.Clear();
            MainForm.Session.BabyList.bReloadBabyList = true;
            MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.BabyList);
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (grdTransfers.CurrentRow == null) return;
            // The grid is bound to a DataTable, so each bound item is a DataRowView whose hidden
            // id column names the record.
            DataRowView drv = (DataRowView)grdTransfers.CurrentRow.DataBoundItem;

            if (MessageBox.Show("Delete the selected transfer record?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                return;

            if (!BLTransfer.RemoveBabyTransferRecord((Guid)drv["id"]))
                MessageBox.Show("HI*TRACK was unable to delete the transfer record.\n\n" + BLTransfer.ErrorMessages, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);

            // The grid reloads whether or not the delete succeeded, which also decides again
            // whether Delete stays enabled.
            LoadTransfers();
        }
    }
}

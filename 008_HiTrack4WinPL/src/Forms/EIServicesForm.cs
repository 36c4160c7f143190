/*
 * Shows one baby's early intervention enrollments in a read-only grid and edits them through the
 * entry box below it. The pick lists come from the facility's people and from the Service_Type and
 * Enrollment_Status code tables. Enrollments are filled into an EnrollmentDataSet by baby id and
 * date of birth. Double-clicking a grid row makes that row editRow; Save then writes the box's
 * values into it, or into a new row when editRow is null, saves the table, updates the baby's
 * protocol, flags the baby list for reload and refills the grid. Delete removes editRow by its id.
 * A successful save and any confirmed delete both end by returning the box to add mode.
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
    /// Early intervention services: lists the baby's enrollments and adds, edits and deletes
    /// them. A saved entry can move the baby along its protocol.
    /// </summary>
    public partial class EIServicesForm : TemplateForm
    {
        /// <summary>
        /// Holds the Enrollment table the grid is bound to. It is refilled after each successful
        /// save and each confirmed delete.
        /// </summary>
        private EnrollmentDataSet dsEnrollment;
        /// <summary>
        /// The row being edited; null while a new entry is being made.
        /// </summary>
        private DataRow editRow = null;

        public EIServicesForm()
        {
            InitializeComponent();

            CommonFunctions.ApplyButtonTemplate(ref btnNew);
            CommonFunctions.ApplyButtonTemplate(ref btnSave);
            CommonFunctions.ApplyButtonTemplate(ref btnDelete);

            // Sets the screen title to the current baby's name, with the header count at zero.
            MainForm.htNav.TitleHeader = "EI Services for " + MainForm.Session.Baby.Name;
            MainForm.htNav.TitleHeaderCount = 0;

            dsEnrollment = new EnrollmentDataSet(MainForm.Session.DataConnection.ConnectString);
            dsEnrollment.SetSessionVariables(MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

            // The lists must load before ClearEntry, which casts the Service and Status data
            // sources to DataTable.
            LoadEntryLists();
            LoadEnrollments();
            ClearEntry();
        }

        private void LoadEntryLists()
        {
            PersonList people = new PersonList();
            // Each list entry shows the person's name and stores their id, which Save later reads
            // as with_party_id.
            ddlEnrolledWith.DataSource = people.getPersonList(MainForm.Session.DataConnection.ConnectString, MainForm.Session.Facility.Id, "", "", "", false).Tables[0];
            ddlEnrolledWith.DisplayMember = "name";
            ddlEnrolledWith.ValueMember = "id";

            CodeTable codes = new CodeTable(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            // Both code lists show the description and store the code, which Save reads back as a
            // Guid.
            ddlService.DataSource = codes.getCodeTableList("Service_Type").Tables[0];
            ddlService.DisplayMember = "description";
            ddlService.ValueMember = "code";
            ddlStatus.DataSource = codes.getCodeTableList("Enrollment_Status").Tables[0];
            ddlStatus.DisplayMember = "description";
            ddlStatus.ValueMember = "code";

            // Enrollment dates are limited to the span from the baby's date of birth to today.
            dtpDateEnrolled.MinDate = MainForm.Session.Baby.DOB.Date;
            dtpDateEnrolled.MaxDate = DateTime.Today;
        }

        private void LoadEnrollments()
        {
            // Clear empties every table in the set, so the refill starts from no rows.
            dsEnrollment.Clear();
            Hashtable ht = new Hashtable();
            ht.Add("baby_id", MainForm.Session.Baby.Id);
            ht.Add("babyDOB", MainForm.Session.Baby.DOB);
            dsEnrollment.Fill(ht, "Enrollment");

            // Rebinding raises DataBindingComplete, which decides which columns are shown.
            grdEnrollment.DataSource = dsEnrollment.Tables["Enrollment"];
        }

        // Mono's grid makes its columns again when the form is shown: they are hidden each time it has bound,
        // and laid out again, as Mono fills the grid's width only on a layout.
        private void grdEnrollment_DataBindingComplete(object sender, DataGridViewBindingCompleteEventArgs e)
        {
            foreach (DataGridViewColumn col in grdEnrollment.Columns)
            {
                // Only these six columns are shown; the id columns and the raw code columns stay
                // hidden.
                col.Visible = (col.Name == "date_enrolled" || col.Name == "EnrolledWithName" || col.Name == "ServiceDesc"
                    || col.Name == "StatusDesc" || col.Name == "private_fund" || col.Name == "activities");
            }
            grdEnrollment.PerformLayout();
        }

        private void ClearEntry()
        {
            // A null editRow puts Save into add mode.
            editRow = null;
            gbxEntry.Text = "Add EI Services Entry";
            dtpDateEnrolled.Value = DateTime.Today;
            txtActivities.Text = string.Empty;
            cbxPrivateEnrollment.Checked = false;
            btnDelete.Enabled = false;
            // A new entry needs the right to add records, a change or deletion the right to edit them.
            btnSave.Enabled = MainForm.Session.User.AccessRights.Contains("Add New Records");
            ((DataTable)ddlService.DataSource).RejectChanges();
            ((DataTable)ddlStatus.DataSource).RejectChanges();
        }

        private void grdEnrollment_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            // A row index of -1 is the column header, which has no bound row.
            if (e.RowIndex < 0) return;
            // editRow is the bound DataRow itself, so a later Save changes the same row the grid
            // shows.
            editRow = ((DataRowView)grdEnrollment.Rows[e.RowIndex].DataBoundItem).Row;

            gbxEntry.Text = "Edit EI Services Entry";
            ddlEnrolledWith.SelectedValue = editRow["with_party_id"];
            CommonFunctions.SelectHeld(ddlService, editRow["service"], editRow["ServiceDesc"]);
            CommonFunctions.SelectHeld(ddlStatus, editRow["status"], editRow["StatusDesc"]);
            // A stored date outside the picker's range widens the range instead of failing.
            DateTime enrolled = (DateTime)editRow["date_enrolled"];
            if (enrolled < dtpDateEnrolled.MinDate) dtpDateEnrolled.MinDate = enrolled;
            if (enrolled > dtpDateEnrolled.MaxDate) dtpDateEnrolled.MaxDate = enrolled;
            dtpDateEnrolled.Value = enrolled;
            txtActivities.Text = editRow["activities"].ToString();
            // The stored value is upper-cased before the comparison, so a stored y or Y both tick
            // the box.
            cbxPrivateEnrollment.Checked = editRow["private_fund"].ToString().ToUpper() == "Y";
            btnSave.Enabled = btnDelete.Enabled = MainForm.Session.User.AccessRights.Contains("Edit Existing Records");
        }

        private void btnNew_Click(object sender, EventArgs e)
        {
            ClearEntry();
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            // SelectedValue is null when a list has nothing selected, for example when the list is
            // empty.
            if (ddlEnrolledWith.SelectedValue == null || ddlService.SelectedValue == null || ddlStatus.SelectedValue == null)
            {
                MessageBox.Show("Please select who the baby is enrolled with, the service and the status.", "HI*TRACK");
                return;
            }
            // The box's MaxLength stops typing past 500 characters, but text loaded from a stored
            // row is not held to that limit, so the length is checked here as well.
            if (txtActivities.Text.Length > 500)
            {
                MessageBox.Show("Activities cannot be longer than 500 characters.\n\nIt is currently " + txtActivities.Text.Length + " characters long.", "HI*TRACK");
                return;
            }

            DataRow R = editRow;
            if (R == null)
            {
                R = dsEnrollment.Tables["Enrollment"].NewRow();
                // A new row gets its id from the data set before any of its other fields are set.
                R["id"] = dsEnrollment.GetNewID();
            }
            R["baby_id"] = MainForm.Session.Baby.Id;
            R["with_party_id"] = new Guid(ddlEnrolledWith.SelectedValue.ToString());
            R["service"] = new Guid(ddlService.SelectedValue.ToString());
            R["activities"] = txtActivities.Text;
            R["status"] = new Guid(ddlStatus.SelectedValue.ToString());
            R["change_user_id"] = MainForm.Session.User.Name;
            // The display columns are filled from the lists' shown text, alongside the ids they
            // describe.
            R["EnrolledWithName"] = ddlEnrolledWith.Text;
            R["StatusDesc"] = ddlStatus.Text;
            R["ServiceDesc"] = ddlService.Text;
            R["private_fund"] = cbxPrivateEnrollment.Checked ? "Y" : "N";
            // status_date is cleared on every save, for new and edited entries alike.
            R["status_date"] = DBNull.Value;
            R["date_enrolled"] = dtpDateEnrolled.Value.Date;

            try
            {
                // Only a new row is added here; an edited row is already in the table, and Update
                // saves its changes.
                if (editRow == null)
                    dsEnrollment.Tables["Enrollment"].Rows.Add(R);
                dsEnrollment.Update("Enrollment");
            }
            catch (Exception ex)
            {
                MessageBox.Show("An error occured when saving the record to the database.\n\nDetails: " + ex.Message, "HI*TRACK");
                // On failure the method returns before the reload and ClearEntry, so the box keeps
                // its values and its add or edit mode for another try.
                return;
            }

            bool transitionsOccurred = false;
            // The protocol update runs only after the enrollment is saved.
            CommonFunctions.UpdateProtocol(ref transitionsOccurred);
            MainForm.Session.BabyList.bReloadBabyList = true;

            LoadEnrollments();
            ClearEntry();
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            // Returns at once when no row is being edited, so there is nothing to delete.
            if (editRow == null) return;
            if (MessageBox.Show("Delete this EI Services entry?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                return;

            try
            {
                dsEnrollment.DeleteRowEx((Guid)editRow["id"]);
            }
            catch (Exception ex)
            {
                MessageBox.Show("An error occured when deleting the record.\n\nDetails: " + ex.Message, "HI*TRACK");
            }
            // These steps run even when the delete failed, so the grid is refilled from the
            // database and the box goes back to add mode.
            MainForm.Session.BabyList.bReloadBabyList = true;
            LoadEnrollments();
            ClearEntry();
        }
    }
}

/*
 * Lets the user list, add, edit and delete the current baby's recommended actions through the
 * business-layer RecomAction object, which every load and save goes through. The constructor fills
 * the drop-downs, loads the grid and resets the entry box, in that order, because the reset
 * selects values in lists that must already be bound. A grid double-click copies a row into the
 * entry box and stores its id in editRecomID. Save and Delete use that id, then AfterChange
 * updates the protocol, reloads the grid and resets the entry box.
 */
using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Recommended actions: lists the baby's recommended actions and adds, edits and deletes
    /// them. Opened with an action type (a file-folder "RAT-Direct" link) it starts a new entry
    /// of that type.
    /// </summary>
    public partial class RecomActionForm : TemplateForm
    {
        /// <summary>
        /// Status a new recommended action starts with.
        /// </summary>
        private static readonly Guid DEFAULT_STATUS = new Guid("0E00BBBB-FA1C-4398-9230-045D3CE59605");
        /// <summary>
        /// The business layer takes 1/1/1900 as "no date".
        /// </summary>
        private static readonly DateTime NO_DATE = new DateTime(1900, 1, 1);

        private HiTrack_4.BusinessLayer.RecomAction BLRecomAction;
        /// <summary>
        /// Holds the set from the last LoadRecomActions; each reload replaces it, and the grid is
        /// bound to its first table.
        /// </summary>
        private DataSet dsRecomAction;
        /// <summary>
        /// Id of the action being edited; Guid.Empty while a new one is being made.
        /// </summary>
        private Guid editRecomID = Guid.Empty;

        public RecomActionForm()
        {
            InitializeComponent();

            CommonFunctions.ApplyButtonTemplate(ref btnNew);
            CommonFunctions.ApplyButtonTemplate(ref btnSave);
            CommonFunctions.ApplyButtonTemplate(ref btnDelete);

            // The header names the baby from the session, so a baby must already be selected when
            // the form is built.
            MainForm.htNav.TitleHeader = "Recommended Action for " + MainForm.Session.Baby.Name;
            MainForm.htNav.TitleHeaderCount = 0;

            // Built before BindDDLs and LoadRecomActions, which both call it.
            BLRecomAction = new HiTrack_4.BusinessLayer.RecomAction(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

            BindDDLs();
            LoadRecomActions();
            ClearEntry();
        }

        /// <summary>
        /// Starts a new recommended action of the given action type.
        /// </summary>
        public RecomActionForm(Guid actionTypeCode) : this()
        {
            // Runs after this() has already called ClearEntry, which leaves the action type
            // untouched, so the preset type stays. Guid.Empty leaves the list at whatever binding
            // selected.
            if (actionTypeCode != Guid.Empty)
                ddlActionType.SelectedValue = actionTypeCode;
        }

        private void BindDDLs()
        {
            DataSet ds = BLRecomAction.getRecomActionDDL(MainForm.Session.Facility.Id);

            ddlStatus.DataSource = ds.Tables["RecomStatus"];
            ddlStatus.DisplayMember = "description";
            ddlStatus.ValueMember = "code";

            ddlActionType.DataSource = ds.Tables["ActionType"];
            ddlActionType.DisplayMember = "description";
            ddlActionType.ValueMember = "code";

            // The blank row is inserted at index 0 with id Guid.Empty, so ClearEntry and the
            // double-click can select "no organization" by setting SelectedValue to Guid.Empty.
            DataRow blank = ds.Tables["RespOrg"].NewRow();
            blank["org_id"] = Guid.Empty;
            blank["org_name"] = "[blank]";
            ds.Tables["RespOrg"].Rows.InsertAt(blank, 0);
            ddlRespOrg.DataSource = ds.Tables["RespOrg"];
            ddlRespOrg.DisplayMember = "org_name";
            ddlRespOrg.ValueMember = "org_id";
        }

        private void LoadRecomActions()
        {
            dsRecomAction = BLRecomAction.getRecomAction(MainForm.Session.Baby.Id);
            // Binding raises DataBindingComplete, which hides all but the listed columns.
            grdRecomAction.DataSource = dsRecomAction.Tables[0];
        }

        // Mono's grid makes its columns again when the form is shown: they are hidden each time it has bound,
        // and laid out again, as Mono fills the grid's width only on a layout.
        private void grdRecomAction_DataBindingComplete(object sender, DataGridViewBindingCompleteEventArgs e)
        {
            foreach (DataGridViewColumn col in grdRecomAction.Columns)
            {
                // Columns not listed, such as recom_id and action_type_code, stay bound but
                // hidden, so the double-click can still read them from the row.
                col.Visible = (col.Name == "recom_date" || col.Name == "action_type" || col.Name == "status"
                    || col.Name == "target_date_str" || col.Name == "confirm_date" || col.Name == "resp_person_name"
                    || col.Name == "med_person_name" || col.Name == "shortNotes");
            }
            grdRecomAction.PerformLayout();
        }

        private void ClearEntry()
        {
            // With the id back to Guid.Empty, Save adds instead of editing, and Delete is
            // disabled.
            editRecomID = Guid.Empty;
            gbxEntry.Text = "Add Recommended Action";
            // The action type is not reset, so a new entry keeps the last type chosen.
            ddlStatus.SelectedValue = DEFAULT_STATUS;
            dtpRecomDate.Value = DateTime.Today;
            dtpTargetDate.Checked = false;
            dtpConfirmDate.Checked = false;
            txtNotes.Text = string.Empty;
            optPerson.Checked = true;
            txtRespFirstName.Text = txtRespLastName.Text = string.Empty;
            txtMedFirstName.Text = txtMedLastName.Text = string.Empty;
            ddlRespOrg.SelectedValue = Guid.Empty;
            btnDelete.Enabled = false;
            // A new entry needs the right to add records, a change or deletion the right to edit them.
            btnSave.Enabled = MainForm.Session.User.AccessRights.Contains("Add New Records");
        }

        private void grdRecomAction_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            // The header row reports index -1.
            if (e.RowIndex < 0) return;
            // The grid is bound to a DataTable, so each bound item is a DataRowView.
            DataRow dr = ((DataRowView)grdRecomAction.Rows[e.RowIndex].DataBoundItem).Row;

            editRecomID = (Guid)dr["recom_id"];
            gbxEntry.Text = "Edit Recommended Action";
            ddlActionType.SelectedValue = dr["action_type_code"];
            ddlStatus.SelectedValue = dr["status_code"];
            txtNotes.Text = dr["description"].ToString();
            // A row with no recommended date shows today instead.
            dtpRecomDate.Value = dr.IsNull("recom_date") ? DateTime.Today : (DateTime)dr["recom_date"];
            DateTime target;
            // The target date comes back as a string, so the box is ticked only when it parses. An
            // empty or non-date string leaves it unticked, and Save then sends NO_DATE.
            dtpTargetDate.Checked = !dr.IsNull("target_date_str") && DateTime.TryParse(dr["target_date_str"].ToString(), out target);
            if (dtpTargetDate.Checked) dtpTargetDate.Value = DateTime.Parse(dr["target_date_str"].ToString());
            dtpConfirmDate.Checked = !dr.IsNull("confirm_date");
            if (dtpConfirmDate.Checked) dtpConfirmDate.Value = (DateTime)dr["confirm_date"];

            // is_person "Y": the responsible party is a person, otherwise resp_person_id is an organization.
            txtRespFirstName.Text = txtRespLastName.Text = string.Empty;
            ddlRespOrg.SelectedValue = Guid.Empty;
            // Person is the default. The organization branch below switches to the organization
            // option, whose check fires optPerson_CheckedChanged to swap the enabled fields.
            optPerson.Checked = true;
            if (!dr.IsNull("resp_person_id"))
            {
                if (dr["is_person"].ToString() == "Y")
                {
                    txtRespFirstName.Text = dr["resp_person_FName"].ToString();
                    txtRespLastName.Text = dr["resp_person_LName"].ToString();
                }
                else
                {
                    ddlRespOrg.SelectedValue = dr["resp_person_id"];
                    optOrganization.Checked = true;
                }
            }
            txtMedFirstName.Text = dr["med_person_FName"].ToString();
            txtMedLastName.Text = dr["med_person_LName"].ToString();
            // Editing needs the edit right for both Save and Delete.
            btnSave.Enabled = btnDelete.Enabled = MainForm.Session.User.AccessRights.Contains("Edit Existing Records");
        }

        private void btnNew_Click(object sender, EventArgs e)
        {
            ClearEntry();
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            // Either list can have no selection, for example when its table is empty.
            if (ddlActionType.SelectedValue == null || ddlStatus.SelectedValue == null)
            {
                MessageBox.Show("Please select the action type and status.", "HI*TRACK");
                return;
            }

            DateTime dob = MainForm.Session.Baby.DOB.Date;
            DateTime recomDate = dtpRecomDate.Value.Date;
            // An unticked box becomes NO_DATE, and the checks below skip that value. Example:
            // birth 3/5/2020 and a ticked confirmed date of 2/1/2020 gives the first message. With
            // the box unticked, no check is made.
            DateTime targetDate = dtpTargetDate.Checked ? dtpTargetDate.Value.Date : NO_DATE;
            DateTime confirmDate = dtpConfirmDate.Checked ? dtpConfirmDate.Value.Date : NO_DATE;
            if (confirmDate != NO_DATE && confirmDate < dob)
            {
                MessageBox.Show("Confirmed appointment date cannot be before the date of birth: " + dob.ToShortDateString(), "HI*TRACK");
                return;
            }
            if (targetDate != NO_DATE && targetDate < dob)
            {
                MessageBox.Show("Target appointment date cannot be before the date of birth: " + dob.ToShortDateString(), "HI*TRACK");
                return;
            }
            if (recomDate < dob)
            {
                MessageBox.Show("Recommended date cannot be before the date of birth: " + dob.ToShortDateString(), "HI*TRACK");
                return;
            }
            // Compares dates only, so a recommended date of today passes.
            if (recomDate > DateTime.Today)
            {
                MessageBox.Show("Recommended date cannot be a future date.", "HI*TRACK");
                return;
            }

            bool isPerson = optPerson.Checked;
            // With the organization option and the blank row selected, this is Guid.Empty, the
            // same as having no organization.
            Guid respOrg = (!isPerson && ddlRespOrg.SelectedValue != null) ? (Guid)ddlRespOrg.SelectedValue : Guid.Empty;
            // respPerson starts as the organization id. With the person option that is Guid.Empty,
            // and a typed name replaces it inside PersonNamed.
            Guid respPerson = respOrg;
            Guid medPerson = Guid.Empty;
            Guid actionType = (Guid)ddlActionType.SelectedValue;
            Guid status = (Guid)ddlStatus.SelectedValue;

            try
            {
                // The action keeps its persons by id: a typed name is the person of that name, as the
                // business layer takes typed names (RecomAction.saveToDataBase).
                if ((isPerson && !PersonNamed(txtRespLastName, txtRespFirstName, "responsible", ref respPerson))
                    || !PersonNamed(txtMedLastName, txtMedFirstName, "recommended", ref medPerson))
                    return;
                // editRecomID chooses between adding and editing. Both calls take the person ids
                // and the trimmed typed names.
                if (editRecomID == Guid.Empty)
                    BLRecomAction.addRecomAction(MainForm.Session.Baby.Id, MainForm.Session.User.Id, actionType, ddlActionType.Text,
                        targetDate, confirmDate, status, ddlStatus.Text, txtNotes.Text.Trim(), isPerson,
                        txtRespLastName.Text.Trim(), txtRespFirstName.Text.Trim(), respPerson,
                        txtMedLastName.Text.Trim(), txtMedFirstName.Text.Trim(), medPerson, recomDate,
                        respOrg, Guid.Empty, -1, -1, "");
                else
                    BLRecomAction.editRecomAction(editRecomID, MainForm.Session.Baby.Id, MainForm.Session.User.Id, actionType, ddlActionType.Text,
                        targetDate, confirmDate, status, ddlStatus.Text, txtNotes.Text.Trim(), isPerson,
                        txtRespLastName.Text.Trim(), txtRespFirstName.Text.Trim(), respPerson,
                        txtMedLastName.Text.Trim(), txtMedFirstName.Text.Trim(), medPerson, recomDate,
                        respOrg, "");
            }
            catch (Exception ex)
            {
                // On failure the entry box keeps its values and AfterChange is skipped, so the
                // user can retry.
                MessageBox.Show("An error occurred when saving the recommended action.\n\nDetails: " + ex.Message, "HI*TRACK");
                return;
            }

            AfterChange();
        }

        /// <summary>
        /// The person of a typed name (left as is when none is typed); false, after saying so, when no
        /// person has the name.
        /// </summary>
        private bool PersonNamed(TextBox last, TextBox first, string role, ref Guid person)
        {
            // With both boxes blank the id is left unchanged. For the recommending person it stays
            // Guid.Empty.
            if (last.Text.Trim() == string.Empty && first.Text.Trim() == string.Empty) return true;
            // Guid.Empty from checkName is taken as no match. Because of the short-circuit in the
            // caller, a failed responsible name stops before the recommending name is checked, so
            // at most one message shows.
            person = BLRecomAction.checkName(last.Text.Trim(), first.Text.Trim());
            if (person != Guid.Empty) return true;
            MessageBox.Show("The " + role + " name you entered-" + last.Text.Trim() + "," + first.Text.Trim() + ", is not in the database! Please verify the name!", "HI*TRACK");
            return false;
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            // Delete is only enabled in edit mode; this also guards against a click with no row
            // loaded.
            if (editRecomID == Guid.Empty) return;
            if (MessageBox.Show("Do you want to delete the selected Recommended Action?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                return;
            try
            {
                BLRecomAction.deleteRecomAction(editRecomID);
            }
            catch (Exception ex)
            {
                MessageBox.Show("An error occurred when deleting the recommended action.\n\nDetails: " + ex.Message, "HI*TRACK");
                return;
            }
            AfterChange();
        }

        /// <summary>
        /// A change can move the baby along its protocol; the list and baby list are refreshed.
        /// </summary>
        private void AfterChange()
        {
            bool transitionsOccurred = false;
            // The transitions flag is not read after the call.
            CommonFunctions.UpdateProtocol(ref transitionsOccurred);
            // Sets a flag on the session's baby list rather than reloading it here.
            MainForm.Session.BabyList.bReloadBabyList = true;
            // Reloading before ClearEntry drops editRecomID, so a deleted or saved row can no
            // longer be edited or deleted from the stale entry box.
            LoadRecomActions();
            ClearEntry();
        }

        private void optPerson_CheckedChanged(object sender, EventArgs e)
        {
            // Only optPerson is wired, but the two radio buttons share a group box, so checking
            // optOrganization unchecks optPerson and still runs this handler.
            txtRespFirstName.Enabled = txtRespLastName.Enabled = optPerson.Checked;
            ddlRespOrg.Enabled = !optPerson.Checked;
        }
    }
}

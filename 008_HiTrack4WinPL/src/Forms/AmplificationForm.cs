/*
 * Flow runs through editRow. The constructor binds the ear list, code lists and audiologists, then
 * loads the grid and clears the panel. Double-clicking a row copies it into the panel and makes it
 * editRow. Save writes the panel into that row, or into a new one while editRow is null, and sends
 * it with Update. Delete removes editRow. Both then go through AfterChange, which reloads the grid
 * and resets the panel. A blank Guid.Empty item in a list and an unchecked date are both stored as
 * DBNull.
 */
using System;
using System.Collections;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Controls;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Amplification: lists the baby's hearing aids and other amplification per ear, and adds,
    /// edits and deletes them with the AddAmplificationControl entry panel.
    /// </summary>
    public partial class AmplificationForm : TemplateForm
    {
        /// <summary>
        /// System use type of audiologists, who fit the amplification.
        /// </summary>
        private static readonly Guid AUDIOLOGIST_TYPE = new Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59642");

        /// <summary>
        /// Its "Amplification" table is the grid's data source. Edits, new rows and deletions go
        /// into this table and reach the database through Update.
        /// </summary>
        private AmplificationDataSet dsAmplification;
        /// <summary>
        /// The row being edited; null while a new entry is being made.
        /// </summary>
        private DataRow editRow = null;

        public AmplificationForm()
        {
            InitializeComponent();

            CommonFunctions.ApplyButtonTemplate(ref btnNew);
            CommonFunctions.ApplyButtonTemplate(ref btnSave);
            CommonFunctions.ApplyButtonTemplate(ref btnDelete);

            MainForm.htNav.TitleHeader = "Amplification for " + MainForm.Session.Baby.Name;
            MainForm.htNav.TitleHeaderCount = 0;

            dsAmplification = new AmplificationDataSet(MainForm.Session.DataConnection.ConnectString);
            dsAmplification.SetSessionVariables(MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

            // The ear's value column holds L or R for the row's "ear" column, and the description
            // column holds the text shown.
            DataTable ears = new DataTable();
            ears.Columns.Add("value");
            ears.Columns.Add("description");
            ears.Rows.Add("L", "Left");
            ears.Rows.Add("R", "Right");
            ddlEar.DisplayMember = "description";
            ddlEar.ValueMember = "value";
            ddlEar.DataSource = ears;
            // BindDDLs must come before ClearEntry. ClearEntry casts each code list's DataSource
            // to a DataTable and selects item 0, which needs the lists already bound.
            BindDDLs();
            LoadAmplification();
            ClearEntry();
        }

        private void BindDDLs()
        {
            CodeTable codes = new CodeTable(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            BindCodeDDL(ampEntry.AmplificationTypeDDL, codes.getCodeTableList("Amplification_Type").Tables[0]);
            BindCodeDDL(ampEntry.AmpStyleDDL, codes.getCodeTableList("Amplification_Style").Tables[0]);
            BindCodeDDL(ampEntry.ProcessTypeDDL, codes.getCodeTableList("Processing_Type").Tables[0]);

            Facility facility = new Facility(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            // Audiologists known to the signed-in facility fill the lookup, which shows FullName
            // and holds id.
            DataTable audiologists = facility.get_PersonKnownToFacilityBySystemUseType(MainForm.Session.Facility.Id, AUDIOLOGIST_TYPE).Tables[0];
            ampEntry.lckAudiologist.SetParameters(audiologists, "FullName", "id");
            ampEntry.lckAudiologist.LockingAvailable = false;
        }

        /// <summary>
        /// Binds a code table with a blank first item, which stands for "not entered".
        /// </summary>
        private void BindCodeDDL(ComboBox ddl, DataTable dt)
        {
            // The blank row's code is Guid.Empty, which CodeValue turns into DBNull when saving.
            DataRow blank = dt.NewRow();
            blank["description"] = "";
            blank["code"] = Guid.Empty;
            dt.Rows.InsertAt(blank, 0);
            // Accepting the blank row makes it part of the table's accepted state. The
            // RejectChanges calls in ClearEntry then keep it, while dropping rows added or edits
            // made since.
            blank.AcceptChanges();
            ddl.DataSource = dt;
            ddl.DisplayMember = "description";
            ddl.ValueMember = "code";
        }

        private void LoadAmplification()
        {
            // Emptying the tables first makes a reload after AfterChange show only what Fill
            // returns for the baby.
            dsAmplification.Clear();
            Hashtable ht = new Hashtable();
            ht.Add("babyID", MainForm.Session.Baby.Id);
            dsAmplification.Fill(ht, "Amplification");

            // Binding raises DataBindingComplete, which picks the visible columns.
            grdAmplification.DataSource = dsAmplification.Tables["Amplification"];
        }

        // Mono's grid makes its columns again when the form is shown: they are hidden each time it has bound,
        // and laid out again, as Mono fills the grid's width only on a layout.
        private void grdAmplification_DataBindingComplete(object sender, DataGridViewBindingCompleteEventArgs e)
        {
            foreach (DataGridViewColumn col in grdAmplification.Columns)
            {
                // Only these nine columns stay visible. Every other column, such as id, baby_id
                // and the code Guids type, style and processing_type, is hidden.
                col.Visible = (col.Name == "ear" || col.Name == "type_desc" || col.Name == "style_desc" || col.Name == "processing_type_desc"
                    || col.Name == "date_fitted" || col.Name == "discontinued_date" || col.Name == "manufacturer"
                    || col.Name == "model_number" || col.Name == "FullName");
            }
            grdAmplification.PerformLayout();
        }

        private void ClearEntry()
        {
            // A null editRow makes the next Save add a new row instead of changing one.
            editRow = null;
            lblEntry.Text = "Add Amplification Entry";
            // Index 0 is the first ears row, L (Left).
            ddlEar.SelectedIndex = 0;
            ((DataTable)ampEntry.AmplificationTypeDDL.DataSource).RejectChanges();
            ((DataTable)ampEntry.AmpStyleDDL.DataSource).RejectChanges();
            ((DataTable)ampEntry.ProcessTypeDDL.DataSource).RejectChanges();
            // Index 0 in each code list is the blank item from BindCodeDDL, meaning nothing
            // entered.
            ampEntry.AmplificationTypeDDL.SelectedIndex = 0;
            ampEntry.AmpStyleDDL.SelectedIndex = 0;
            ampEntry.ProcessTypeDDL.SelectedIndex = 0;
            ampEntry.Manufacturer.Text = ampEntry.ModelNumber.Text = ampEntry.SerialNumber.Text = string.Empty;
            ampEntry.DateFitted.Checked = ampEntry.DiscontinuedDate.Checked = false;
            ampEntry.PurchaseDate.Checked = ampEntry.ExpirationDate.Checked = false;
            // Nothing can be deleted until a row is picked from the grid.
            btnDelete.Enabled = false;
            // A new entry needs the right to add records, a change or deletion the right to edit them.
            btnSave.Enabled = MainForm.Session.User.AccessRights.Contains("Add New Records");
        }

        private void grdAmplification_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            // A negative RowIndex is a click on the column header.
            if (e.RowIndex < 0) return;
            // editRow is the table's own row behind the grid row. Save therefore changes it in
            // place, and Update sends it as a modification.
            editRow = ((DataRowView)grdAmplification.Rows[e.RowIndex].DataBoundItem).Row;

            lblEntry.Text = "Edit Amplification Entry";
            ddlEar.SelectedValue = editRow["ear"].ToString();
            // A null code selects the blank Guid.Empty item.
            CommonFunctions.SelectHeld(ampEntry.AmplificationTypeDDL, editRow.IsNull("type") ? Guid.Empty : editRow["type"], editRow["type_desc"]);
            CommonFunctions.SelectHeld(ampEntry.AmpStyleDDL, editRow.IsNull("style") ? Guid.Empty : editRow["style"], editRow["style_desc"]);
            CommonFunctions.SelectHeld(ampEntry.ProcessTypeDDL, editRow.IsNull("processing_type") ? Guid.Empty : editRow["processing_type"], editRow["processing_type_desc"]);
            // With no fitter stored, the lookup is not set here.
            if (!editRow.IsNull("fitter_id")) ampEntry.lckAudiologist.SelectedValue = editRow["fitter_id"];
            ampEntry.Manufacturer.Text = editRow["manufacturer"].ToString();
            ampEntry.ModelNumber.Text = editRow["model_number"].ToString();
            ampEntry.SerialNumber.Text = editRow["serial_number"].ToString();
            SetCalendar(ampEntry.DateFitted, editRow["date_fitted"]);
            SetCalendar(ampEntry.DiscontinuedDate, editRow["discontinued_date"]);
            SetCalendar(ampEntry.PurchaseDate, editRow["date_of_purchase"]);
            SetCalendar(ampEntry.ExpirationDate, editRow["warranty_date"]);
            // Changing or deleting an existing entry both need the right to edit records.
            btnSave.Enabled = btnDelete.Enabled = MainForm.Session.User.AccessRights.Contains("Edit Existing Records");
        }

        private static void SetCalendar(HTCalendar cal, object value)
        {
            // DBNull leaves the calendar unchecked. Any other value is cast to DateTime.
            cal.Checked = value != DBNull.Value;
            if (cal.Checked) cal.Date = (DateTime)value;
        }

        private static object CalendarValue(HTCalendar cal)
        {
            // The NO_DATE_CHECKED date is stored as DBNull, and any other date as itself.
            return cal.Date == HTCalendar.NO_DATE_CHECKED ? (object)DBNull.Value : cal.Date;
        }

        private static object CodeValue(ComboBox ddl)
        {
            // Both no selection and the blank Guid.Empty item give DBNull. For example, leaving
            // the blank type item selected gives DBNull, which the check in btnSave_Click refuses.
            return (ddl.SelectedValue == null || (Guid)ddl.SelectedValue == Guid.Empty) ? DBNull.Value : ddl.SelectedValue;
        }

        private void btnNew_Click(object sender, EventArgs e)
        {
            ClearEntry();
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            // Type is the one required field. Without it nothing is written to any row.
            if (CodeValue(ampEntry.AmplificationTypeDDL) == DBNull.Value)
            {
                MessageBox.Show("Amplification Type must be entered!", "HI*TRACK");
                return;
            }

            DataRow R = editRow;
            // A new row gets its id from GetNextGuid and the current baby's id. It stays detached
            // from the table until just before Update.
            if (R == null)
            {
                R = dsAmplification.Tables["Amplification"].NewRow();
                string conn = MainForm.Session.DataConnection.ConnectString;
                R["id"] = BaseDataSet.GetNextGuid(ref conn);
                R["baby_id"] = MainForm.Session.Baby.Id;
            }
            R["ear"] = ddlEar.SelectedValue;
            R["type"] = CodeValue(ampEntry.AmplificationTypeDDL);
            R["style"] = CodeValue(ampEntry.AmpStyleDDL);
            R["processing_type"] = CodeValue(ampEntry.ProcessTypeDDL);
            object fitter = ampEntry.lckAudiologist.SelectedValue;
            // A null, DBNull or Guid.Empty fitter is stored as DBNull.
            R["fitter_id"] = (fitter == null || fitter == DBNull.Value || (Guid)fitter == Guid.Empty) ? DBNull.Value : fitter;
            R["manufacturer"] = ampEntry.Manufacturer.Text.Trim();
            R["model_number"] = ampEntry.ModelNumber.Text.Trim();
            R["serial_number"] = ampEntry.SerialNumber.Text.Trim();
            R["date_fitted"] = CalendarValue(ampEntry.DateFitted);
            R["discontinued_date"] = CalendarValue(ampEntry.DiscontinuedDate);
            R["date_of_purchase"] = CalendarValue(ampEntry.PurchaseDate);
            R["warranty_date"] = CalendarValue(ampEntry.ExpirationDate);
            R["change_user_id"] = MainForm.Session.User.Name;

            try
            {
                // Adding the detached row makes Update insert it. An edited row is already in the
                // table and is sent as modified.
                if (editRow == null)
                    dsAmplification.Tables["Amplification"].Rows.Add(R);
                dsAmplification.Update("Amplification");
            }
            catch (Exception ex)
            {
                MessageBox.Show("An error occured when saving the record to the database.\n\nDetails: " + ex.Message, "HI*TRACK");
                // Returning here skips AfterChange, so the panel keeps what was typed.
                return;
            }

            // This is only a warning. The record has already been saved without a fitted date.
            if (R["date_fitted"] == DBNull.Value)
                MessageBox.Show("Warning:  The Date Fitted is blank.  Without a fitted date, this record will not be counted on the JCIH 2007 Benchmark for Amplification Report.", "HI*TRACK");

            AfterChange();
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (editRow == null) return;
            if (MessageBox.Show("Delete this amplification entry?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                return;
            try
            {
                // Delete marks the row deleted, and Update then removes it from the database.
                editRow.Delete();
                dsAmplification.Update("Amplification");
            }
            catch (Exception ex)
            {
                MessageBox.Show("An error occured when deleting the record.\n\nDetails: " + ex.Message, "HI*TRACK");
            }
            // AfterChange also runs after a failed delete, so the grid is reloaded from the
            // database either way.
            AfterChange();
        }

        private void AfterChange()
        {
            // After the protocol update, the baby list is flagged for reload. Then the grid is
            // refilled and the panel returns to adding a new entry.
            bool transitionsOccurred = false;
            CommonFunctions.UpdateProtocol(ref transitionsOccurred);
            MainForm.Session.BabyList.bReloadBabyList = true;
            LoadAmplification();
            ClearEntry();
        }
    }
}

/*
 * Sets up and checks an entry panel for one ear. SetupUI fills the dropdowns from session data and
 * an EventTestFreq query, putting a blank first row in the stage, type and result lists so that
 * index 0 means "nothing chosen". Changing the ear resets the other fields, and picking "[Blank]"
 * disables the data panel. Bind copies an existing row into the controls. IsEmpty and
 * IsReadyToSave read the selections back and report each missing or out-of-range field.
 */
using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;
using HiTrack_4.BusinessLayer;

namespace HiTrack_4_Win_PL.Controls.Diagnostics {
    public partial class TympEntryCtl: UserControl {
        /// <summary>
        /// When true, the control is shrunk, and the stage, date and audiologist fields are neither
        /// reset nor validated.
        /// </summary>
        private bool quick_add_mode = false;

        public TympEntryCtl() {
            InitializeComponent();

            // Replaces the designer name with the text of a random double, such as "0.73...", so
            // each instance usually gets a distinct name.
            this.Name = (new Random()).NextDouble().ToString();
                        
            SetupUI();
        }

        public TympEntryCtl(bool quickadd) {
            InitializeComponent();

            this.Name = (new Random()).NextDouble().ToString();

            SetupUI();

            quick_add_mode = quickadd;
            // The panel starts at y=42, so a height of 64 ends at 106 and hides the date (y=67),
            // audiologist (y=95) and stage (y=127) rows. The group box and control shrink from 200
            // to 116 to match.
            if (quick_add_mode) { // resize the control
                pnlDxData.Height = 64;
                groupBox1.Height = 116;
                this.Height = 116;
            }
        }

        /// <summary>
        /// Configures UI presentation
        /// </summary>
        private void SetupUI() {
            DataSet ds;
            DataTable dt;
            DataRow dr;
            int[] vals;

            // The calendar range runs from the baby's birth date to today. IsReadyToSave checks
            // the same bounds again.
            CommonFunctions.ApplyCalendarTemplate(ref calTestDate);
            calTestDate.MinDate = MainForm.Session.Baby.DOB.Date;
            calTestDate.MaxDate = DateTime.Now.Date;
           
            EventTestFreq ETF = new EventTestFreq(
                MainForm.Session.DataConnection.ConnectString,
                MainForm.Session.User.Name,
                MainForm.Session.DatabaseTimeout
                );

            // get the DDLs for test stage, type, result
            ds = ETF.getDxTestDDL(
                MainForm.Session.Baby.ResponsibleFacility.Id, 
                MainForm.Session.Baby.ProtocolState.StateId, 
                MainForm.Session.Baby.ProtocolUsed.Id);

            DataTable dtTestTypes = ds.Tables["TestTypes4Stages"];
            DataTable dtTestResults = ds.Tables["TestResults4Types"];

            ddlStage.ValueMember = "code";
            ddlType.ValueMember = "value";
            ddlResult.ValueMember = "result_code";

            ddlStage.DisplayMember = "description";
            ddlType.DisplayMember = "description";
            ddlResult.DisplayMember = "description";

            // The empty row inserted at position 0 is the "not chosen" entry that IsEmpty and
            // IsReadyToSave test by index.
            dt = ds.Tables["EHDI_Stage"];
            dr = dt.NewRow();
            dt.Rows.InsertAt(dr, 0);
            ddlStage.DataSource = dt;

            // -1 is listed as "Unknown" and every other value as "<value> Hz", e.g. 226 becomes
            // "226 Hz". With the blank row first, the list has 7 items.
            vals = new int[] { 220, 226, 660, 678, 1000, -1 };
            dt = new DataTable();
            dt.Columns.Add("value", typeof(int));
            dt.Columns.Add("description");
            dr = dt.NewRow();
            dt.Rows.InsertAt(dr, 0);
            for (int i = 0; i < vals.Length; i++) {
                dr = dt.NewRow();
                dr["value"] = vals[i];
                dr["description"] = vals[i].ToString() + " Hz";
                if (vals[i] == -1) dr["description"] = "Unknown";
                dt.Rows.Add(dr);
            }
            ddlType.DataSource = dt;

            // Limits the result list to the entries returned for one fixed test-type id, with a
            // blank row in front.
            dt = ETF.GetTestResultsforTestType(ref dtTestResults, new Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59605")).Tables["TestResults4Types"];
            dr = dt.NewRow();
            dt.Rows.InsertAt(dr, 0);
            ddlResult.DataSource = dt;

            // The audiologist list is loaded only outside quick-add mode, with locking turned off
            // so the value can always be edited.
            if (!quick_add_mode) {
                DataTable dtAudiologists = MainForm.Session.Facility.FacilityAudiologists(false);
                lckAudiologist.SetParameters(dtAudiologists, "", Guid.Empty, "FullName", "id");
                lckAudiologist.Locked = false;
                lckAudiologist.LockingAvailable = false;
            }

            // The ear list has no blank row, so binding selects "Left" at first, and "[Blank]" is
            // a real choice stored as "Blank".
            dt = new DataTable();
            dt.Columns.Add("value");
            dt.Columns.Add("description");

            dr = dt.NewRow();
            dr["value"] = "L";
            dr["description"] = "Left";
            dt.Rows.Add(dr);

            dr = dt.NewRow();
            dr["value"] = "R";
            dr["description"] = "Right";
            dt.Rows.Add(dr);

            dr = dt.NewRow();
            dr["value"] = "Blank";
            dr["description"] = "[Blank]";
            dt.Rows.Add(dr);

            ddlEar.DisplayMember = "description";
            ddlEar.ValueMember = "value";
            ddlEar.DataSource = dt;

            // Attached after DataSource is set, so the initial binding does not trigger the reset
            // below.
            ddlEar.SelectedValueChanged += new EventHandler(ddlEar_SelectedValueChanged);
        }

        /// <summary>
        /// Any change of ear puts type and result back on their blank rows. Outside quick-add mode
        /// it also clears stage and audiologist and sets the date to today.
        /// </summary>
        private void ddlEar_SelectedValueChanged(object sender, EventArgs e) {
            if ((string)ddlEar.SelectedValue == "Blank") pnlDxData.Enabled = false;
            else pnlDxData.Enabled = true;

            ddlType.SelectedIndex = 0;
            ddlResult.SelectedIndex = 0;
            if (!quick_add_mode) {
                ddlStage.SelectedIndex = 0;
                lckAudiologist.SelectedIndex = 0;
                calTestDate.Value = DateTime.Now.Date;
            }
        }

        /// <summary>
        /// The ear is set first because it can fire the reset handler, which would wipe any values
        /// bound before it.
        /// </summary>
        public void Bind(DataRowView vwCurrentSelectedRow) {
            ddlEar.SelectedValue = vwCurrentSelectedRow["ear"];

            // A null frequency selects the -1 "Unknown" entry.
            if (vwCurrentSelectedRow.Row.IsNull("tymp_probe_frequency")) ddlType.SelectedValue = -1;
            else ddlType.SelectedValue = vwCurrentSelectedRow["tymp_probe_frequency"];

            calTestDate.Value = (DateTime)vwCurrentSelectedRow["test_date"];
            // DBNull maps to Guid.Empty, which is the "no audiologist" value that IsEmpty and
            // IsReadyToSave test for.
            lckAudiologist.SelectedValue = vwCurrentSelectedRow["screener_id"] == DBNull.Value ? Guid.Empty : (Guid)vwCurrentSelectedRow["screener_id"];
            lckAudiologist.LockedText = vwCurrentSelectedRow["Tester_FullName"].ToString();
            
            // The search starts at 1 to skip the blank row; if no result matches, the blank row
            // is selected.
            bool resultSelected = false;
            for (int i = 1; i < ddlResult.Items.Count; i++) {
                ddlResult.SelectedIndex = i;
                if ((Guid)ddlResult.SelectedValue == (Guid)vwCurrentSelectedRow["result"]) {
                    resultSelected = true;
                    break;
                }
            }
            if (!resultSelected) ddlResult.SelectedIndex = 0;

            // The stage search works like the result search: it compares Guid codes from index 1
            // and falls back to the blank row.
            bool stageSelected = false;
            for (int i = 1; i < ddlStage.Items.Count; i++) {
                ddlStage.SelectedIndex = i;
                if ((Guid)ddlStage.SelectedValue == (Guid)vwCurrentSelectedRow["stage_code"]) {
                    stageSelected = true;
                    break;
                }
            }
            if (!stageSelected) ddlStage.SelectedIndex = 0;
        }

        /// <summary>
        /// Counts as empty when audiologist, result, stage and type are all at their blank values.
        /// Ear and date are not considered.
        /// </summary>
        public bool IsEmpty() {
            if ((Guid)lckAudiologist.SelectedValue != Guid.Empty ||
                ddlResult.SelectedIndex != 0 ||
                ddlStage.SelectedIndex != 0 ||
                ddlType.SelectedIndex != 0) return false;

            return true;
        }

        /// <summary>
        /// Returns the shown text, e.g. "Left" or "[Blank]", or "" when nothing is selected. It is
        /// used inside validation messages.
        /// </summary>
        public string Ear() {
            if (ddlEar.SelectedIndex < 0) return "";
            DataRowView drv = (DataRowView)ddlEar.SelectedItem;
            return drv["description"].ToString();
        }

        /// <summary>
        /// Each failure appends a line, starting with a newline, to Message and clears ready, so
        /// every problem is reported, not just the first. An empty control passes.
        /// </summary>
        public bool IsReadyToSave(ref string Message) {
            bool ready = true;

            if (!IsEmpty()) {
                if (ddlType.SelectedIndex == 0) { 
                    Message += "\nTymp. " + Ear() + " Type must be selected!";
                    ready = false;
                }
                if (ddlResult.SelectedIndex == 0) { 
                    Message += "\nTymp. " + Ear() + " Result must be selected!";
                    ready = false;
                }

                if (!quick_add_mode) {
                    if (calTestDate.Value.Date < MainForm.Session.Baby.DOB.Date) {
                        Message += "\nThe date cannot be earlier than the baby's date of birth: " + MainForm.Session.Baby.DOB.Date.ToShortDateString() + "!";
                        ready = false;
                    }
                    if (calTestDate.Value.Date > DateTime.Now.Date) {
                        Message += "\nThe date cannot be later than today's date!";
                        ready = false;
                    }
                    if ((Guid)lckAudiologist.SelectedValue == Guid.Empty) {
                        Message += "\nAudiologist must be selected!";
                        ready = false;
                    }
                    if (ddlStage.SelectedIndex == 0) {
                        Message += "\nTest Stage must be selected!";
                        ready = false;
                    }
                }
            }

            return ready;
        }
    }
}

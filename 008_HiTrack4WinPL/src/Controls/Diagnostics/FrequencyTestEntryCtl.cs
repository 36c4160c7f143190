/*
 * Builds and checks the entry panel for one ear of a per-frequency test. SetupUI must run first,
 * from the subclass constructor: it fills the stage, ear, conduction and audiologist lists and
 * creates FrequencyArray, one row per label, inside pnlFrequencies. After that, IsEmpty,
 * CheckReady and the Bind methods read those controls. A subclass calls BindCommon and then
 * BindFrequency once per column to show a stored row. CheckReady collects every problem into one
 * message instead of stopping at the first.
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
    /// One ear of a test measured per frequency (behavioral, DxABR): ear, stage, audiologist,
    /// date, conduction and one FrequencyEntryCtl per frequency. BehavEntryCtl and DxABREntryCtl
    /// add their own choices. In quick-add mode the host picks stage, audiologist and date once
    /// for all entries, so those rows are hidden and not checked.
    /// </summary>
    public partial class FrequencyTestEntryCtl : UserControl
    {
        public FrequencyEntryCtl[] FrequencyArray;
        protected bool quick_add_mode = false;
        protected int nextRowY = 0;

        public FrequencyTestEntryCtl()
        {
            InitializeComponent();
        }

        /// <summary>Fills the lists and adds a row per frequency label. Percent rows take 0-100.</summary>
        protected void SetupUI(bool quickadd, string[] frequency_labels, bool[] percent_rows)
        {
            quick_add_mode = quickadd;
            // The control's Name is the text of a random number, so entries created one after
            // another are unlikely to share a name.
            Name = Convert.ToString(new Random().NextDouble());
            // Without a session, nothing below runs: no list is filled and FrequencyArray stays
            // unset.
            if (MainForm.Session == null) return;

            CommonFunctions.ApplyCalendarTemplate(ref calTestDate);
            // The picker only offers dates from the baby's birth date up to today.
            calTestDate.MinDate = MainForm.Session.Baby.DOB.Date;
            calTestDate.MaxDate = DateTime.Now.Date;

            EventTestFreq etf = new EventTestFreq(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            DataSet dxdata = etf.getDxTestDDL(MainForm.Session.Baby.ResponsibleFacility.Id, MainForm.Session.Baby.ProtocolState.StateId, MainForm.Session.Baby.ProtocolUsed.Id);
            ddlStage.ValueMember = "code";
            ddlStage.DisplayMember = "description";
            // A copy of the table gets a blank first row with code Guid.Empty, and dxdata itself
            // is left as it was. IsEmpty and CheckReady treat stage index 0 as "no stage chosen".
            DataTable stages = dxdata.Tables["EHDI_Stage"].Copy();
            DataRow blank = stages.NewRow();
            blank["code"] = Guid.Empty;
            stages.Rows.InsertAt(blank, 0);
            ddlStage.DataSource = stages;

            // The audiologist list is only filled outside quick-add. In quick-add the whole
            // session panel is hidden instead.
            if (!quick_add_mode)
            {
                lckAudiologist.SetParameters(MainForm.Session.Facility.FacilityAudiologists(false), "", Guid.Empty, "FullName", "id");
                lckAudiologist.Locked = false;
                lckAudiologist.LockingAvailable = false;
            }
            else
                pnlSession.Visible = false;

            // The ear list has no blank row, so index 0 is already "Left". Conduction does have
            // one, so its index 0 means nothing was chosen.
            SetFixedList(ddlEar, new string[] { "L", "R", "Blank" }, new string[] { "Left", "Right", "[Blank]" }, false);
            SetFixedList(ddlConduction, new string[] { "A", "B", "S" }, new string[] { "Air", "Bone", "Soundfield" }, true);

            // The response table gets an empty first row whose code is Guid.Empty. Each frequency
            // row binds its own copy of it (see BindDDL below).
            DataTable responses = dxdata.Tables["Response_Type"].Copy();
            DataRow none = responses.NewRow();
            none["code"] = Guid.Empty;
            none["description"] = string.Empty;
            responses.Rows.InsertAt(none, 0);

            FrequencyArray = new FrequencyEntryCtl[frequency_labels.Length];
            // Rows sit 26 px apart, starting at y = 4. With six labels, y runs 4, 30, … 134 and
            // ends at 160, so pnlFrequencies becomes 164 high.
            int y = 4;
            for (int i = 0; i < frequency_labels.Length; i++)
            {
                Label lbl = new Label();
                lbl.Text = frequency_labels[i];
                lbl.Location = new Point(4, y + 3);
                lbl.Size = new Size(60, 20);
                FrequencyArray[i] = new FrequencyEntryCtl();
                FrequencyArray[i].Name = "FrequencyEntryCtl" + i;
                FrequencyArray[i].Location = new Point(66, y);
                FrequencyArray[i].IsPercentType = percent_rows[i];
                FrequencyArray[i].BindDDL(responses.Copy());
                pnlFrequencies.Controls.Add(lbl);
                pnlFrequencies.Controls.Add(FrequencyArray[i]);
                y += 26;
            }
            pnlFrequencies.Height = y + 4;
            // The panel height counts the session panel only while it is visible. For six rows
            // outside quick-add this is 90 + 86 + 164 = 340, and the control's Height is 44 + 340
            // + 12 = 396.
            pnlDxData.Height = (pnlSession.Visible ? pnlSession.Height : 0) + pnlChoices.Height + pnlFrequencies.Height;
            Height = pnlDxData.Bottom + 12;
            // The handler is attached only after the ear list is bound, so binding that list does
            // not run it.
            ddlEar.SelectedValueChanged += new EventHandler(ddlEar_SelectedValueChanged);
        }

        /// <summary>
        /// Builds a value/display table. When blank_first is set, row 0 is an empty pair, so an
        /// index of 0 or less means no choice. For example, conduction gets "", A, B, S.
        /// </summary>
        protected static void SetFixedList(ComboBox ddl, string[] values, string[] texts, bool blank_first)
        {
            DataTable dt = new DataTable();
            dt.Columns.Add("value");
            dt.Columns.Add("display");
            if (blank_first) dt.Rows.Add(string.Empty, string.Empty);
            for (int i = 0; i < values.Length; i++)
                dt.Rows.Add(values[i], texts[i]);
            ddl.DisplayMember = "display";
            ddl.ValueMember = "value";
            ddl.DataSource = dt;
        }

        /// <summary>A [Blank] ear takes no data.</summary>
        private void ddlEar_SelectedValueChanged(object sender, EventArgs e)
        {
            pnlDxData.Enabled = (string)ddlEar.SelectedValue != "Blank";
        }

        /// <summary>Display text of the ear, e.g. "Left".</summary>
        public string Ear()
        {
            // Returns the display text, not the stored value: "Left" rather than "L". The result
            // is empty while nothing is selected.
            return ddlEar.SelectedIndex < 0 ? string.Empty : ddlEar.Text;
        }

        /// <summary>True while no choice but the ear (and date) has been made.</summary>
        public virtual bool IsEmpty()
        {
            // A [Blank] ear counts as empty whatever else was entered. Otherwise any chosen
            // audiologist, stage, conduction or non-empty frequency makes the entry non-empty. The
            // date is never considered.
            if ((string)ddlEar.SelectedValue == "Blank") return true;
            if (!quick_add_mode && (lckAudiologist.SelectedValue is Guid) && (Guid)lckAudiologist.SelectedValue != Guid.Empty)
                return false;
            if ((!quick_add_mode && ddlStage.SelectedIndex > 0) || ddlConduction.SelectedIndex > 0)
                return false;
            foreach (FrequencyEntryCtl f in FrequencyArray)
                if (!f.IsEmpty()) return false;
            return true;
        }

        /// <summary>Adds the reasons this entry can't be saved to Message.</summary>
        protected bool CheckReady(ref string Message)
        {
            // An empty entry is always ready and leaves Message unchanged.
            if (IsEmpty()) return true;
            // A null Message is treated as empty. The starting text is kept so the result can be
            // judged by whether anything was appended.
            string start = Message ?? string.Empty;
            Message = start;
            if (ddlConduction.SelectedIndex <= 0)
                Message += "\nConduction must be selected!";
            // Date, audiologist and stage are only checked outside quick-add, where this entry
            // owns them.
            if (!quick_add_mode)
            {
                if (calTestDate.Value.Date < MainForm.Session.Baby.DOB.Date)
                    Message += "\nThe date cannot be earlier than the baby's date of birth: " + MainForm.Session.Baby.DOB.Date.ToShortDateString() + "!";
                if (calTestDate.Value.Date > DateTime.Now.Date)
                    Message += "\nThe date cannot be later than today's date!";
                if (!(lckAudiologist.SelectedValue is Guid) || (Guid)lckAudiologist.SelectedValue == Guid.Empty)
                    Message += "\nAudiologist must be selected!";
                if (ddlStage.SelectedIndex <= 0)
                    Message += "\nTest Stage must be selected!";
            }
            foreach (FrequencyEntryCtl f in FrequencyArray)
            {
                string m = string.Empty;
                // A filled frequency adds either its own trimmed message or, if it passes its own
                // check, a complaint when no response is chosen.
                if (!f.IsEmpty() && !f.IsReadyToSave(ref m))
                    Message += "\n" + m.Trim();
                else if (!f.IsEmpty() && !(f.ddlResponse.SelectedValue is Guid && (Guid)f.ddlResponse.SelectedValue != Guid.Empty))
                    Message += "\nA response must be selected for each level entered!";
            }
            // The entry is ready only if no check appended text.
            return Message == start;
        }

        /// <summary>Shows the common fields of a stored test row.</summary>
        protected void BindCommon(DataRowView row)
        {
            ddlEar.SelectedValue = row["ear"];
            ddlConduction.SelectedValue = row["conduction"].ToString();
            calTestDate.Value = (DateTime)row["test_date"];
            // A null screener or stage becomes Guid.Empty. For the stage, that selects the blank
            // first row.
            lckAudiologist.SelectedValue = row["screener_id"] == DBNull.Value ? Guid.Empty : (Guid)row["screener_id"];
            lckAudiologist.LockedText = row["Tester_FullName"].ToString();
            ddlStage.SelectedValue = row["stage_code"] == DBNull.Value ? Guid.Empty : (Guid)row["stage_code"];
        }

        /// <summary>Shows one stored measurement from the row's prefix_db_level/_masked/_db_level_qualifier columns.</summary>
        protected void BindFrequency(int index, DataRowView row, string prefix)
        {
            // Does nothing when the table lacks the prefixed columns or has no id for this prefix,
            // e.g. "250Hz_db_level" / "250Hz_id". The row then keeps its current contents.
            if (!row.Row.Table.Columns.Contains(prefix + "_db_level") || row[prefix + "_id"] == DBNull.Value) return;
            string level = row[prefix + "_db_level"].ToString();
            // A stored level of -999 is shown as an empty level.
            if (level == "-999") level = string.Empty;
            string masked = row[prefix + "_masked"].ToString();
            // Masking is true for "True", "Y" or "1"; any other text means unmasked.
            FrequencyArray[index].Bind(level, row[prefix + "_db_level_qualifier"].ToString(), masked == "True" || masked == "Y" || masked == "1");
        }
    }
}

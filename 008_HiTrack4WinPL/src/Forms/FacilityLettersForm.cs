/*
 * Lists the letters pending for the session's facility and the facility's letter history between
 * two dates, then prints, marks or resends them through the facility's letter generator. The
 * constructor loads both tables and fills the two signature lists. Printing and resending both
 * call SetSignature first, then hand lists of letter copy ids to
 * PendingLetterProcessor.GenerateAndLaunchSelectedLetters. The pending table gets fresh Print and
 * never_print bool columns that the grid edits in place; those flags decide which letters are
 * generated and what state each letter is given afterwards.
 */
using System;
using System.Collections;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Common.Letters;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Facility letters (Letters, F8): the letters pending for every baby of the facility, printed
    /// as one batch or set never to print, and the facility's letter history, from which letters
    /// are sent again.
    /// </summary>
    public partial class FacilityLettersForm : TemplateForm
    {
        /// <summary>
        /// Taken from the session facility and passed by ref to GenerateAndLaunchSelectedLetters,
        /// so that call may replace it for later clicks.
        /// </summary>
        private LetterGenerator letter_generator;
        /// <summary>
        /// Rebuilt by each FetchPendingLetters; the grid is bound to it, so the user's ticks are
        /// written straight into its rows.
        /// </summary>
        private DataTable letter_pending;
        /// <summary>
        /// Rebuilt by FetchLetterHistory; btnResend_Click reads its Resend column.
        /// </summary>
        private DataTable letter_history;

        public FacilityLettersForm()
        {
            InitializeComponent();

            CommonFunctions.ApplyButtonTemplate(ref btnPrintPending);
            CommonFunctions.ApplyButtonTemplate(ref btnShowHistory);
            CommonFunctions.ApplyButtonTemplate(ref btnResend);

            MainForm.htNav.TitleHeader = "Letters for " + MainForm.Session.Facility.Name;
            MainForm.htNav.TitleHeaderCount = 0;

            letter_generator = MainForm.Session.Facility.LetterGen;
            // The history range defaults to the last month up to today.
            dtpHistoryFrom.Value = DateTime.Today.AddMonths(-1);
            dtpHistoryTo.Value = DateTime.Today;

            // As on the baby's Letters screen, letters are printed and resent only with the Add New
            // Records and Letters rights.
            btnPrintPending.Visible = btnResend.Visible = MainForm.Session.User.AccessRights.Contains("Add New Records") && MainForm.Session.User.AccessRights.Contains("Letters");
            FetchPendingLetters();
            FetchLetterHistory();
            // The signature lists are filled last; they are read only when Print or Resend is
            // clicked.
            LetterUtilities.SetupSignatureDropDowns(letter_generator.FacilityContactList(MainForm.Session.Facility.Id), ref ddlFirstSig, ref ddlSecondSig, letter_generator.RTFMode);
        }

        /// <summary>
        /// The letters are signed by the chosen contacts, as on the baby's Letters screen; false
        /// (with the reason shown) when they can't be.
        /// </summary>
        private bool SetSignature()
        {
            // With no first contact there is no signature, so nothing is generated.
            if (ddlFirstSig.SelectedIndex < 0)
            {
                MessageBox.Show("You cannot use Letters features until you enter a Primary Contact for the current Facility or Facility Group.", "HI*TRACK");
                return false;
            }
            try
            {
                // Any exception here, including a failed Guid cast of a SelectedValue, is reported
                // and stops the print or resend.
                letter_generator.SetSignatureInfo((Guid)ddlFirstSig.SelectedValue, (Guid)ddlSecondSig.SelectedValue);
            }
            catch (Exception er)
            {
                MessageBox.Show(er.Message + "\nLetters were not processed.", "HI*TRACK");
                return false;
            }
            return true;
        }

        #region Pending letters

        private void FetchPendingLetters()
        {
            bool ei_letters_pending = false;
            DateTime first_letter_date = new DateTime();
            letter_pending = PendingLetterProcessor.FetchPendingLettersForFacility(letter_generator, MainForm.Session.Facility.Id,
                ref ei_letters_pending, ref first_letter_date, HiTrack_4.BusinessLayer.Common.DATE_NULL);

            // The grid shows Print and Never Print as check boxes: every letter is ticked to print
            // now; an unticked one stays pending (prints later).
            letter_pending.Columns.Remove("Print");
            letter_pending.Columns.Add("Print", typeof(bool)).DefaultValue = true;
            if (letter_pending.Columns.Contains("never_print"))
                letter_pending.Columns.Remove("never_print");
            letter_pending.Columns.Add("never_print", typeof(bool)).DefaultValue = false;
            // DefaultValue applies only to rows added later, so the rows already fetched are set
            // one by one.
            foreach (DataRow dr in letter_pending.Rows)
            {
                dr["Print"] = true;
                dr["never_print"] = false;
            }

            BindGrid(grdPending, letter_pending, FacilityLetterPendingConstants.DISPLAY_NAMES, FacilityLetterPendingConstants.MAPPING_NAMES,
                FacilityLetterPendingConstants.WIDTHS, FacilityLetterPendingConstants.BOOL_INDICES);
            // For example, three pending rows give "Pending Letters (3)".
            tabPending.Text = "Pending Letters (" + letter_pending.Rows.Count + ")";
            btnPrintPending.Enabled = letter_pending.Rows.Count > 0;
        }

        private void btnPrintPending_Click(object sender, EventArgs e)
        {
            // Commits a check box edit still in progress, so the rows hold the user's last click.
            grdPending.EndEdit();
            // A failed signature leaves every letter pending and unchanged.
            if (!SetSignature()) return;
            ArrayList rtfLetters = new ArrayList();
            ArrayList docXLetters = new ArrayList();
            Hashtable decoyLetters = new Hashtable();

            foreach (DataRow row in letter_pending.Rows)
            {
                bool never = (bool)row["never_print"];
                // never_print wins over Print: a row ticked in both is not generated and is later
                // marked "N".
                bool now = (bool)row["Print"] && !never;
                if (never) continue;

                // A copy whose archive file reads PULLED gets an empty letter copy first; if the
                // print fails these are deleted again.
                if (row["Letter_Copy_archive_file"].ToString().ToUpper() == "PULLED")
                    letter_generator.AddEmptyLetterCopy((Guid)row["Letter_Copy_id"], new Guid(row["Letter_Copy_baby_id"].ToString()),
                        new Guid(row["Letter_id"].ToString()), MainForm.Session.Facility.Id, row["Contact_id"].ToString());

                // A non-blank LCF_id means the letter copy already has stored text.
                bool storedText = row["LCF_id"].ToString().Trim() != string.Empty;
                if (!storedText)
                {
                    // Letters without stored text are generated in the current mode. Unticked ones
                    // go into the hashtable passed to the generator, and letters with stored text
                    // that are not printed now are left out entirely.
                    if (now) rtfLetters.Add(row["Letter_Copy_id"]);
                    else decoyLetters.Add(row["Letter_Copy_id"], row["Letter_Copy_id"]);
                }
                else if (now)
                {
                    // Stored text keeps its format: it joins the batch of the current mode when
                    // formats match, else the other batch.
                    string format = row["data_format"].ToString().Trim() == "" ? "RTF" : row["data_format"].ToString();
                    // "RTF" is matched case-sensitively and blank counts as RTF. In DOCX mode, a
                    // blank format gives (true == false) = false, so the letter goes to
                    // docXLetters, while "DOCX" gives (false == false) = true, so it joins the
                    // current-mode list.
                    bool sameAsMode = (format == "RTF") == letter_generator.RTFMode;
                    if (sameAsMode) rtfLetters.Add(row["Letter_Copy_id"]);
                    else docXLetters.Add(row["Letter_Copy_id"]);
                }
            }

            // When nothing is to be generated, for example only never-print ticks, the states are
            // marked without asking about printing.
            if (rtfLetters.Count > 0 || docXLetters.Count > 0)
            {
                try
                {
                    // A generation error is only shown; the user is still asked whether the
                    // letters printed.
                    PendingLetterProcessor.GenerateAndLaunchSelectedLetters(MainForm.Session.Facility.Id, false, ref rtfLetters, ref docXLetters,
                        letter_generator.RTFMode, decoyLetters, ref letter_generator, Guid.Empty);
                }
                catch (Exception er)
                {
                    MessageBox.Show("An error occurred while Generating or Launching Letters:" + er.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                }

                // Any answer but Yes marks nothing, deletes the copies of PULLED rows and reloads
                // only the pending table.
                if (MessageBox.Show("Did all the letters print correctly?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                {
                    DiscardPulledBatch();
                    FetchPendingLetters();
                    return;
                }
            }

            // After Yes, both tables are reloaded so that marked letters move from pending to
            // history.
            MarkLettersAsPrinted();
            FetchPendingLetters();
            FetchLetterHistory();
        }

        /// <summary>
        /// Printed letters are marked "Y", letters set never to print "N"; the rest stay pending.
        /// </summary>
        private void MarkLettersAsPrinted()
        {
            foreach (DataRow row in letter_pending.Rows)
            {
                // never_print is tested first, matching the print loop, so a row with both ticks
                // gets "N", not "Y".
                if ((bool)row["never_print"])
                    letter_generator.PendingLetterStateChange((Guid)row["Letter_Copy_id"], "N");
                else if ((bool)row["Print"])
                    letter_generator.PendingLetterStateChange((Guid)row["Letter_Copy_id"], "Y");
            }
        }

        private void DiscardPulledBatch()
        {
            foreach (DataRow row in letter_pending.Rows)
            {
                // Rows are chosen by the PULLED archive value alone, the same test used before
                // AddEmptyLetterCopy, not by the ticks.
                if (row["Letter_Copy_archive_file"].ToString().ToUpper() == "PULLED")
                    letter_generator.PendingLetterDelete((Guid)row["Letter_Copy_id"]);
            }
        }

        #endregion

        #region Letter history

        private void FetchLetterHistory()
        {
            // From is taken at midnight. The To day D becomes D plus one day minus one second,
            // i.e. D at 23:59:59, so letters on the last day are included.
            letter_history = LetterHistoryProcessor.FetchLetterHistoryForFacility(letter_generator, MainForm.Session.Facility.Id,
                dtpHistoryFrom.Value.Date, dtpHistoryTo.Value.Date.AddDays(1).AddSeconds(-1));
            BindGrid(grdHistory, letter_history, FacilityLetterHistoryConstants.DISPLAY_NAMES, FacilityLetterHistoryConstants.MAPPING_NAMES,
                FacilityLetterHistoryConstants.WIDTHS, FacilityLetterHistoryConstants.BOOL_INDICES);
        }

        private void btnShowHistory_Click(object sender, EventArgs e)
        {
            FetchLetterHistory();
        }

        private void btnResend_Click(object sender, EventArgs e)
        {
            grdHistory.EndEdit();
            ArrayList rtfLetters = new ArrayList();
            ArrayList docXLetters = new ArrayList();
            bool noText = false;
            foreach (DataRow row in letter_history.Rows)
            {
                // The history table must supply Resend as a bool column; unticked rows are
                // skipped.
                if (!(bool)row["Resend"]) continue;
                string format = row["data_format"].ToString();
                // Letters with no stored text get new text in the current mode's format.
                if (format == "" || format.ToUpper() == "NO TEXT")
                {
                    noText = true;
                    // A format that is blank or "NO TEXT" (in any case) is set to the current
                    // mode, so the letter joins the current-mode list and gets new text.
                    format = letter_generator.RTFMode ? "RTF" : "DOCX";
                }
                bool sameAsMode = (format == "RTF") == letter_generator.RTFMode;
                if (sameAsMode) rtfLetters.Add(row["Letter_Copy_id"]);
                else docXLetters.Add(row["Letter_Copy_id"]);
            }
            // No ticked rows means nothing to generate, so it returns before any signature check.
            if (rtfLetters.Count == 0 && docXLetters.Count == 0)
            {
                MessageBox.Show("Please tick Resend for the letters to send again.", "HI*TRACK");
                return;
            }
            // The warning is shown before SetSignature, so it appears even when the signature
            // later fails.
            if (noText)
                MessageBox.Show("Warning:  Some selected historical letters were not generated by this system or were selected to never print.  New Letter text will be generated based on your current settings and templates.",
                    "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            if (!SetSignature()) return;
            // The pending letters are handed over as printed later, so that only the ticked
            // letters are generated.
            Hashtable pendingLetters = new Hashtable();
            // The indexer, unlike Hashtable.Add, overwrites a repeated id instead of throwing.
            foreach (DataRow row in letter_pending.Rows)
                pendingLetters[row["Letter_Copy_id"]] = row["Letter_Copy_id"];
            try
            {
                // Unlike printing, a resend asks no question, changes no letter state and reloads
                // neither table.
                PendingLetterProcessor.GenerateAndLaunchSelectedLetters(MainForm.Session.Facility.Id, false, ref rtfLetters, ref docXLetters,
                    letter_generator.RTFMode, pendingLetters, ref letter_generator, Guid.Empty);
            }
            catch (Exception error)
            {
                MessageBox.Show("An error occurred while Generating or Launching Historical Letters:" + error.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        #endregion

        /// <summary>
        /// Shows the columns a constants class names, with its titles and widths; its bool
        /// columns are check boxes, the only editable cells.
        /// </summary>
        private static void BindGrid(DataGridView grid, DataTable dt, string[] displayNames, string[] mappingNames, int[] widths, int[] boolIndices)
        {
            // Without this the grid would also add a column for every table column not listed.
            grid.AutoGenerateColumns = false;
            grid.Columns.Clear();
            // displayNames and widths are read at the same index as mappingNames, so they must be
            // at least as long.
            for (int i = 0; i < mappingNames.Length; i++)
            {
                bool isBool = Array.IndexOf(boolIndices, i) >= 0;
                DataGridViewColumn col = isBool ? (DataGridViewColumn)new DataGridViewCheckBoxColumn() : new DataGridViewTextBoxColumn();
                col.DataPropertyName = mappingNames[i];
                col.HeaderText = displayNames[i];
                // MinimumWidth raises a width of zero or below to the column's minimum; such a
                // column is hidden below anyway.
                col.Width = Math.Max(widths[i], col.MinimumWidth);
                // A zero width, or a column the table lacks, hides the column instead of failing
                // the binding.
                col.Visible = widths[i] > 0 && dt.Columns.Contains(mappingNames[i]);
                col.ReadOnly = !isBool;
                grid.Columns.Add(col);
            }
            // The data source is set after the columns so that each DataPropertyName binds to its
            // table column.
            grid.DataSource = dt;
        }
    }
}

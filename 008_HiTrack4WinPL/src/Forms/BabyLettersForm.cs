/*
 * Shows a baby's letters on three tabs: pending letter copies, letter requests that can be
 * generated, and the letter history. Each tab binds an Xceed WPF grid to a DataTable. The
 * constructor copies session ids and the facility letter generator into fields before any fetch,
 * and every later action reuses them. Processing pending letters sorts rows by their Print choice
 * (0 Now, 1 Later, 2 Never), hands the copies to PendingLetterProcessor, then locks the form
 * behind a Yes/No panel. Yes records the print states and No deletes pulled copies; both then
 * reload all three grids through FetchDatabaseResources. Clicks on the request and history grids
 * toggle their checkboxes through a flag set on mouse down and consumed on selection change.
 */
using System;
using System.Data;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Windows.Input;

using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Common.Letters;
using Xceed.Wpf.DataGrid;
using Xceed.Wpf.DataGrid.Views;

namespace HiTrack_4_Win_PL.Forms
{
    public partial class BabyLettersForm : TemplateForm
    {
        #region Private Member Variables
        private string connection;
        /// <summary>
        /// Session facility id, copied once in InitializeGlobals and passed to every letter fetch,
        /// request and generation call.
        /// </summary>
        private Guid facility_id;
        /// <summary>
        /// Session baby id; all pending, history and recipient lookups are scoped to it.
        /// </summary>
        private Guid baby_id;
        /// <summary>
        /// Baby's protocol state, used to choose which letters can be requested and who receives
        /// them.
        /// </summary>
        private Guid protocol_state_id;
        /// <summary>
        /// Shared generator taken from the session facility; every database action on letters goes
        /// through it, so it must be set before any Fetch or Setup method runs.
        /// </summary>
        private HiTrack_4.BusinessLayer.LetterGenerator letter_generator = null;
        /// <summary>
        /// Letter requests for the Letter Request tab, replaced on every FetchDatabaseResources
        /// call and extended with a Contact_FullName column when bound.
        /// </summary>
        private DataTable letter_requests;
        /// <summary>
        /// Letter history rows; each carries a Resend flag and a data_format that btnResend_Click
        /// reads.
        /// </summary>
        private DataTable letter_history;
        /// <summary>
        /// Pending letter copies; the Print column holds 0, 1 or 2 for Now, Later or Never.
        /// </summary>
        private DataTable letter_pending;
        private System.Windows.Forms.TabPage pagePendingLetter;
        private System.Windows.Forms.TabPage pageLetterRequest;
        private System.Windows.Forms.TabPage pageLetterHistory;
        private System.Windows.Forms.Button btnProcess;
        private System.Windows.Forms.TabControl tabControlLetters;
        private System.Windows.Forms.Button btnResend;
        private System.Windows.Forms.Button btnProcessPendingRequest;
        private System.Windows.Forms.Button btnNo;
        private HiTrack_4_Win_PL.Controls.PulsingButtonCtl btnYes;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Panel pnlButtons;
        private System.Windows.Forms.Panel pnlLetterPrint;
        private System.Windows.Forms.Panel pnlProcessButton;
        private System.Windows.Forms.Panel panel1;
        private Button btnRequestGenerateAll;
        private Button btnRequestGenerateNone;
        private Button btnHistoryResendAll;
        private Button btnHistoryResendNone;
        private Button btnPendingMarkAllNow;
        private Button btnPendingMarkAllLater;
        private Button btnPendingMarkAllNever;
        private System.Windows.Forms.Integration.ElementHost WPFHostPending;
        private System.Windows.Forms.Integration.ElementHost WPFHostRequests;
        private System.Windows.Forms.Integration.ElementHost WPFHostHistory;
        private CheckBox cbxIncludeDxForEILetters;
        private Label label5;
        private ComboBox ddlSecondSig;
        private Label label4;
        private ComboBox ddlFirstSig;
        private TableLayoutPanel tableLayoutPanel1;
        private TableLayoutPanel tableLayoutPanel3;
        /// <summary>
        /// The three grids are created with the form's fields, before InitializeComponent, so
        /// SetupUI can place them in their hosts.
        /// </summary>
        private DataGridControl dgdLetterRequests = new DataGridControl();
        private DataGridControl dgdLetterHistory = new DataGridControl();
        private DataGridControl dgdPendingRequests = new DataGridControl();

        /// <summary>
        /// Filled by reference in FetchPendingLetterResources with a count returned by the pending
        /// letter fetch.
        /// </summary>
        private int other_facility_letters = 0;
        /// <summary>
        /// Set by AllGrids_MouseLeftButtonDown and cleared by the request and history selection
        /// handlers once they toggle a row.
        /// </summary>
        private bool bOkayToMarkCell = false; // When true, it will allow a grid cell to be marked.  Prevents a single cell from being clicked twice as if it were a double-click.
        #endregion Private Member Variables

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        public BabyLettersForm()
        {
            // Order matters: the designer creates the controls, SetupUI styles them,
            // InitializeGlobals fills the ids and letter generator, and only then can
            // FetchDatabaseResources load and bind data.
            InitializeComponent();

            SetupUI();
            InitializeGlobals();
            FetchDatabaseResources();
            this.Resize += BabyLettersForm_Resize;

            // Each grid clears its own selection on change; the request and history handlers also
            // toggle a checkbox on a real click.
            dgdPendingRequests.SelectionChanged += new DataGridSelectionChangedEventHandler(dgdPendingRequests_SelectionChanged);
            dgdLetterRequests.SelectionChanged += new DataGridSelectionChangedEventHandler(dgdLetterRequests_SelectionChanged);
            dgdLetterHistory.SelectionChanged += new DataGridSelectionChangedEventHandler(dgdLetterHistory_SelectionChanged);

            // Only the request and history grids record mouse-downs, because only their selection
            // handlers toggle a value; the pending grid uses radio buttons instead.
            dgdLetterRequests.PreviewMouseLeftButtonDown += new MouseButtonEventHandler(AllGrids_MouseLeftButtonDown);
            dgdLetterHistory.PreviewMouseLeftButtonDown += new MouseButtonEventHandler(AllGrids_MouseLeftButtonDown);

            // All three grids pass their key presses on to the main form's key handling.
            dgdPendingRequests.PreviewKeyDown += dgd_KeyDown;
            dgdLetterRequests.PreviewKeyDown += dgd_KeyDown;
            dgdLetterHistory.PreviewKeyDown += dgd_KeyDown;

            // Each page clears its grid's selection on first paint and then unhooks itself.
            pagePendingLetter.Paint += new System.Windows.Forms.PaintEventHandler(this.pagePendingLetter_Paint);
            pageLetterRequest.Paint += new System.Windows.Forms.PaintEventHandler(this.pageLetterRequest_Paint);
            pageLetterHistory.Paint += new System.Windows.Forms.PaintEventHandler(this.pageLetterHistory_Paint);

            // Runs last because it needs letter_generator, which InitializeGlobals sets.
            SetupSignatureDropDowns();
        }

        #region Path of Execution

        #region UI

        /// <summary>
        /// Styles the tab control and the three pages, then shows or hides every action button by
        /// the user's rights.
        /// </summary>
        private void SetupUI()
        {
            // Template Tab Control
            CommonFunctions.ApplyTabControlTemplate(ref tabControlLetters);

            SetupPendingLettersPage();
            SetupRequestLettersPage();
            SetupLetterHistoryPage();

            // Runs after the three page setups that apply the grid templates, and expects each
            // grid's context menu to hold at least one item at index 0.
            dgdLetterHistory.ContextMenu.Items.RemoveAt(0); // Remove Add Row popup menu item since we're not using Add Row here.
            dgdLetterRequests.ContextMenu.Items.RemoveAt(0); // Remove Add Row popup menu item since we're not using Add Row here.
            dgdPendingRequests.ContextMenu.Items.RemoveAt(0); // Remove Add Row popup menu item since we're not using Add Row here.

            // Action buttons appear only when the user holds both the "Add New Records" and
            // "Letters" rights and the baby's tracking status differs from one fixed status code;
            // otherwise all of them are hidden and the request grid is disabled.
            if (MainForm.Session.User.AccessRights.Contains("Add New Records") && MainForm.Session.User.AccessRights.Contains("Letters") &&
                    MainForm.Session.Baby.TrackingStatus.TrackingStatusCode != new Guid("AD105D1A-B10F-ACE0-0000-000000000004"))
            {
                // The pending, request and history action buttons, the Dx checkbox and the request
                // grid are all switched together.
                btnProcessPendingRequest.Visible = true;
                btnPendingMarkAllNever.Visible = true;
                btnPendingMarkAllLater.Visible = true;
                btnPendingMarkAllNow.Visible = true;

                btnHistoryResendNone.Visible = true;
                btnHistoryResendAll.Visible = true;

                btnRequestGenerateNone.Visible = true;
                btnRequestGenerateAll.Visible = true;

                btnResend.Visible = true;
                btnProcess.Visible = true;

                cbxIncludeDxForEILetters.Visible = true;
                // Disabling the request host blocks checkbox clicks in that grid as well as the
                // buttons.
                WPFHostRequests.Enabled = true;
            }
            else
            {
                // Same controls as above, all hidden, so a user without both rights can view
                // letters but not act on them.
                btnProcessPendingRequest.Visible = false;
                btnPendingMarkAllNever.Visible = false;
                btnPendingMarkAllLater.Visible = false;
                btnPendingMarkAllNow.Visible = false;

                btnHistoryResendNone.Visible = false;
                btnHistoryResendAll.Visible = false;

                btnRequestGenerateNone.Visible = false;
                btnRequestGenerateAll.Visible = false;

                btnResend.Visible = false;
                btnProcess.Visible = false;

                cbxIncludeDxForEILetters.Visible = false;
                WPFHostRequests.Enabled = false;
            }
        }

        /// <summary>
        /// Applies the grid template to the pending grid inside its WPF host and styles the page
        /// and its buttons.
        /// </summary>
        private void SetupPendingLettersPage()
        {
            CommonFunctions.XceedGridApplyTemplate(ref WPFHostPending, ref dgdPendingRequests, false, false);
            pagePendingLetter.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);

            CommonFunctions.ApplyButtonTemplate(ref btnProcessPendingRequest);
            CommonFunctions.ApplyButtonTemplate(ref btnNo);
            CommonFunctions.ApplyButtonTemplate(ref btnPendingMarkAllNow);
            CommonFunctions.ApplyButtonTemplate(ref btnPendingMarkAllLater);
            CommonFunctions.ApplyButtonTemplate(ref btnPendingMarkAllNever);
        }

        /// <summary>
        /// Same styling as the pending page for the Letter Request grid and its buttons.
        /// </summary>
        private void SetupRequestLettersPage()
        {
            CommonFunctions.XceedGridApplyTemplate(ref WPFHostRequests, ref dgdLetterRequests, false, false);
            pageLetterRequest.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);

            CommonFunctions.ApplyButtonTemplate(ref btnProcess);
            CommonFunctions.ApplyButtonTemplate(ref btnRequestGenerateAll);
            CommonFunctions.ApplyButtonTemplate(ref btnRequestGenerateNone);

        }

        /// <summary>
        /// Same styling for the Letter History grid and its Resend buttons.
        /// </summary>
        private void SetupLetterHistoryPage()
        {
            CommonFunctions.XceedGridApplyTemplate(ref WPFHostHistory, ref dgdLetterHistory, false, false);
            pageLetterHistory.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);

            CommonFunctions.ApplyButtonTemplate(ref btnResend);
            CommonFunctions.ApplyButtonTemplate(ref btnHistoryResendAll);
            CommonFunctions.ApplyButtonTemplate(ref btnHistoryResendNone);
        }
        #endregion UI

        /// <summary>
        /// Copies the ids and the letter generator from the current session into fields; later
        /// fetches read these fields and not the session.
        /// </summary>
        private void InitializeGlobals()
        {
            this.connection = MainForm.Session.DataConnection.ConnectString;
            this.facility_id = MainForm.Session.Facility.Id;
            this.baby_id = MainForm.Session.Baby.Id;
            this.protocol_state_id = MainForm.Session.Baby.ProtocolState.StateId;

            this.letter_generator = MainForm.Session.Facility.LetterGen;
        }

        /// <summary>
        /// Reloads all three tables, rebinds the grids, updates button states and refreshes the
        /// header title for the current tab; every action that changes letters calls this
        /// afterwards.
        /// </summary>
        private void FetchDatabaseResources()
        {
            // Fetches must finish before binding because the Populate methods read the tables, and
            // ResetButtons reads their row counts.
            FetchPendingLetterResources();
            FetchLetterRequestResources();
            FetchLetterHistoryResources();

            BindControlsToDatabase();
            ResetButtons();
            // Called with null arguments only to refresh the header title, count and AcceptButton
            // for the tab now selected.
            tabControlLetters_SelectedIndexChanged(null, null);

            // Nudges each host's width by one pixel after the grids are rebound.
            WPFHostHistory.Width = WPFHostHistory.Width + 1;
            WPFHostPending.Width = WPFHostPending.Width + 1;
            WPFHostRequests.Width = WPFHostRequests.Width + 1;
        }

        /// <summary>
        /// Loads the baby's pending copies and reports by reference whether any envire letters
        /// exist and how many letters belong to other facilities.
        /// </summary>
        private void FetchPendingLetterResources()
        {
            bool any_envire_letters = false;

            letter_pending = HiTrack_4_Win_PL.Common.Letters.PendingLetterProcessor.FetchPendingLettersForBaby(letter_generator, 
                baby_id, facility_id, ref any_envire_letters, ref other_facility_letters);

            string AccessRight = "Reports";
            // Don't want to show this option if there are no envire letters so we will disable it if there are none.
            cbxIncludeDxForEILetters.Enabled = (any_envire_letters && (MainForm.Session.User.AccessRights.Contains(AccessRight) ));

            // When the fetched row count disagrees with the session's pending flag in either
            // direction, the main form's file folder view is refreshed; when they agree, nothing
            // happens.
            if (letter_pending.Rows.Count == 0 && MainForm.Session.Baby.HasPendingLetters)
                MainForm.htNav.MainForm.frmAction.FileFolderRefresh();

            if (letter_pending.Rows.Count > 0 && !MainForm.Session.Baby.HasPendingLetters)
                MainForm.htNav.MainForm.frmAction.FileFolderRefresh();
        }

        /// <summary>
        /// Loads the letters that can be requested for this facility and protocol state.
        /// </summary>
        private void FetchLetterRequestResources()
        {
            letter_requests = HiTrack_4_Win_PL.Common.Letters.LetterRequestProcessor.FetchLetterRequests(letter_generator, facility_id, protocol_state_id);
        }

        private void FetchLetterHistoryResources()
        {
            // Loads the baby's letter history, passing the same fixed date for both date
            // arguments.
            letter_history = HiTrack_4_Win_PL.Common.Letters.LetterHistoryProcessor.FetchLetterHistoryForBaby(letter_generator, 
                baby_id, new DateTime(1000, 01, 01), new DateTime(1000, 01, 01));
        }

        /// <summary>
        /// Binds each grid to a fresh view of its table.
        /// </summary>
        private void BindControlsToDatabase()
        {
            PopulatePendingLetterDataGrid();
            PopulateLetterRequestDataGrid();
            PopulateLetterHistoryDataGrid();
        }

        /// <summary>
        /// Wraps the pending table in a DataView that blocks adding and deleting rows, so the grid
        /// can only edit existing values.
        /// </summary>
        private void PopulatePendingLetterDataGrid()
        {
            DataView view = new DataView(letter_pending);
            view.AllowNew = view.AllowDelete = false;

            DataGridCollectionView letter_pending_datastore = new DataGridCollectionView(view);
            // Clearing the columns first lets each reload rebuild them from scratch.
            dgdPendingRequests.Columns.Clear();
            dgdPendingRequests.ItemsSource = letter_pending_datastore;

            // Assumes the grid template set a TableflowView; the cast throws if it did not.
            TableflowView table_flow_view = (TableflowView)dgdPendingRequests.View;
            ApplyPendingDataGridColumns();
            // Keeps the first three columns in place while the rest scroll horizontally.
            table_flow_view.FixedColumnCount = 3;
        }

       /// <summary>
       /// Adds a Contact_FullName column and fills it per row before binding;
       /// FetchDatabaseResources reassigns letter_requests before each call, so the column is added
       /// to a newly fetched table each time.
       /// </summary>
       private void PopulateLetterRequestDataGrid()
        {
            letter_requests.Columns.Add("Contact_FullName", Type.GetType("System.String"));

            // One recipient lookup per request row; with three rows, LetterRecipient is called
            // three times.
            for (int count = 0; count < letter_requests.Rows.Count; count++)
            {
                Guid letter_id = (Guid)letter_requests.Rows[count]["letter_id"];
                string contact_names = GetContactsNames(letter_id);
                letter_requests.Rows[count]["Contact_FullName"] = contact_names;
            }

            // Same binding pattern as the pending grid: no new or deleted rows, columns rebuilt,
            // one fixed column.
            DataView view = new DataView(letter_requests);
            view.AllowNew = view.AllowDelete = false;

            DataGridCollectionView letter_request_datastore = new DataGridCollectionView(view);
            dgdLetterRequests.Columns.Clear();
            dgdLetterRequests.ItemsSource = letter_request_datastore;

            TableflowView table_flow_view = (TableflowView)dgdLetterRequests.View;
            ApplyRequestDataGridColumns();
            table_flow_view.FixedColumnCount = 1;
        }

        /// <summary>
        /// Same binding pattern for the history grid, with three fixed columns.
        /// </summary>
        private void PopulateLetterHistoryDataGrid()
        {
            DataView view = new DataView(letter_history);
            view.AllowNew = view.AllowDelete = false;

            DataGridCollectionView letter_history_datastore = new DataGridCollectionView(view);
            dgdLetterHistory.Columns.Clear();
            dgdLetterHistory.ItemsSource = letter_history_datastore;

            TableflowView table_flow_view = (TableflowView)dgdLetterHistory.View;
            ApplyHistoryDataGridColumns();
            table_flow_view.FixedColumnCount = 3;
        }

        /// <summary>
        /// Adds the Print radio column, then applies headers and widths from three parallel arrays
        /// matched by index.
        /// </summary>
        private void ApplyPendingDataGridColumns()
        {
            // Index i of each array describes one column; for example "Letter_title" is shown as
            // "Letter" at 230 pixels wide.
            string[] sourceColumns_pending = { "Print", "Letter_title", "Contact_FullName", "Letter_Copy_generated_on", "data_format" };
            string[] destinationColumns_pending = { "Print", "Letter", "Recipient", "Generated On", "Format" };
            int[] destinationColumnWidths_pending = { 175, 230, 300, 125, 60 };

            // The radio values "0", "1" and "2" mean Now, Later and Never; the processing and
            // marking code reads them back with Convert.ToInt16 and branches on 0 and 2.
            CommonFunctions.XceedGridAddDataBoundRadioButtonColumn(ref dgdPendingRequests, "Print", "Print", 0,
                new string[3] { "0", "1", "2" },
                new string[3] { "Now", "Later", "Never" },
                new string[3] { "Black", "Green", "#3a3ec1" },
                new int[3] { 12, 12, 12 },
                new string[3] { "Arial", "Arial", "Arial" }
                );

            CommonFunctions.XceedGridApplyColumnProperties(ref dgdPendingRequests, sourceColumns_pending, destinationColumns_pending,
                destinationColumnWidths_pending, 150, false, false, false, false, true, false, false);
        }

        /// <summary>
        /// Adds the Generate checkbox column; btnProcessManualLetterRequests_Click reads its value
        /// with a bool cast.
        /// </summary>
        private void ApplyRequestDataGridColumns()
        {
            // Contact_FullName is the column PopulateLetterRequestDataGrid added and filled.
            string[] sourceColumns_requests = { "Generate", "title", "Contact_FullName" };
            string[] destinationColumns_requests = { "Generate", "Letter", "Contact" };
            int[] destinationColumnWidths_requests = { 65, 250, 300 };

            CommonFunctions.XceedGridAddDataBoundCheckBoxColumn(ref dgdLetterRequests, "Generate", "Generate"
                , 0);

            CommonFunctions.XceedGridApplyColumnProperties(ref dgdLetterRequests, sourceColumns_requests, destinationColumns_requests,
                destinationColumnWidths_requests, 150, false, true, false, false, true, false, false);
        }

        /// <summary>
        /// Adds the Resend checkbox column that btnResend_Click reads, plus headers and widths for
        /// seven columns.
        /// </summary>
        private void ApplyHistoryDataGridColumns()
        {
            string[] sourceColumns_history = { "Resend", "Letter_title", "Contact_FullName", "Letter_Copy_generated_on", "Letter_Copy_printed_on", "generated_at_facility", "data_format" };
            string[] destinationColumns_history = { "Resend", "Letter", "Contact", "Generated On", "Printed On", "Generated By", "Format" };
            int[] destinationColumnWidths_history = { 65, 200, 200, 125, 125, 200, 60 };

            CommonFunctions.XceedGridAddDataBoundCheckBoxColumn(ref dgdLetterHistory, "Resend", "Resend"
                , 0);

            CommonFunctions.XceedGridApplyColumnProperties(ref dgdLetterHistory, sourceColumns_history, destinationColumns_history,
                destinationColumnWidths_history, 150, false, true, false, false, true, false, false);
        }

        /// <summary>
        /// Enables each tab's action buttons only when that tab's table has rows; for example, an
        /// empty history disables Resend, Select All and Select None together.
        /// </summary>
        private void ResetButtons()
        {
            // Pending Letter Panel Buttons
            btnProcessPendingRequest.Enabled = btnPendingMarkAllLater.Enabled = btnPendingMarkAllNow.Enabled = btnPendingMarkAllNever.Enabled = (letter_pending.Rows.Count != 0);

            // Letter Request Panel Buttons
            btnProcess.Enabled = btnRequestGenerateAll.Enabled = btnRequestGenerateNone.Enabled = (letter_requests.Rows.Count != 0);

            // Letter History Panel Buttons
            btnResend.Enabled = btnHistoryResendAll.Enabled = btnHistoryResendNone.Enabled = (letter_history.Rows.Count != 0);
        }

        /// <summary>
        /// Return all the names of person for which the letter has been
        /// generated.
        /// </summary>
        /// <param name="letter_id">Letter ID</param>
        /// <returns>Names of all the contacts</returns>
        private string GetContactsNames(Guid letter_id)
        {
            // Starts empty, so a null dataset or no qualifying person rows returns an empty
            // string.
            string names = string.Empty;

            // Reads the "person" table of the returned dataset; each row is one recipient of the
            // letter.
            DataSet contact_dataset = letter_generator.LetterRecipient(baby_id, letter_id, protocol_state_id);
            if (contact_dataset != null)
            {
                for (int i = 0; i < contact_dataset.Tables["person"].Rows.Count; i++)
                {
                    System.Data.DataRow letter_copy_row = contact_dataset.Tables["person"].Rows[i];
                    string name = GetFullNameForContact(letter_copy_row);
                    string deceased = letter_copy_row["deceased"].ToString();

                    // Skips blank names and anyone whose deceased value is not exactly "N".
                    if (name != string.Empty && deceased == "N")
                    {
                        // Every name keeps a trailing comma; two recipients give "Ann Lee,Bob
                        // Lee,".
                        names += name + ",";
                    }
                }
            }
            return names;
        }

        /// <summary>
        /// Return the full name for the contact
        /// </summary>
        /// <param name="source">DataRow</param>
        /// <returns>full name</returns>
        private string GetFullNameForContact(System.Data.DataRow source)
        {
            // Reads party_name through the shared null-safe helper, then trims it.
            string name = CommonFunctions.NullValueString(ref source, "party_name");

            return name.Trim();
        }

        #region Events
        /// <summary>
        /// Requests the checked letters as one comma-separated id list, reloads, then switches to
        /// Pending Letters where the new copies appear.
        /// </summary>
        private void btnProcessManualLetterRequests_Click(object sender, EventArgs e)
        {
            MainForm.ShowUserWaitUI(true);

            // Letter directories and template metadata are prepared before the request is made.
            HiTrack_4_Win_PL.Common.Letters.LetterUtilities.VerifyLetterDirectories();
            letter_generator.LoadLetterTemplateMetaData();
            string letter_ids = "";
            Guid letter_id;
            int requests = 0;
            int generationResult = 0;

            DataGridCollectionView letter_request_datastore = (DataGridCollectionView)dgdLetterRequests.ItemsSource;
            // Collects every row whose Generate box is ticked; with two ticked rows, letter_ids
            // becomes "id1,id2," and requests becomes 2.
            for (int i = 0; i < letter_request_datastore.Count; i++)
            {
                DataRowView current_row = (DataRowView)letter_request_datastore.GetItemAt(i);
                if ((bool)current_row["Generate"])
                {
                    letter_id = (Guid)current_row["letter_id"];
                    letter_ids += letter_id.ToString() + ",";
                    requests++;
                }
            }

            // With nothing ticked, no request is sent and the tabs stay as they are.
            if (requests == 0)
            {
                CommonUtilityMethods.DisplayMessage("No letters to process!");
            }
            else
            {
                if (letter_ids.Length > 0)
                    letter_ids = letter_ids.Substring(0, letter_ids.Length - 1); // Remove the last comma (,)

                                
                try
                {
                   // RequestLetters returns how many letters were generated; it is compared with
                   // requests below.
                   generationResult = letter_generator.RequestLetters(baby_id, facility_id, letter_ids, HiTrack_4.BusinessLayer.LetterGenerator.TransitionType.Manual);
                }
                catch (Exception er)
                {
                    // The wait UI is hidden while the error is shown and restored afterwards, so
                    // the reload below still runs under it.
                    MainForm.ShowUserWaitUI(false);
                    CommonUtilityMethods.DisplayMessage(er.Message);
                    MainForm.ShowUserWaitUI(true);
                }
                // Reloads even after a failed request, so the grids match the database.
                FetchDatabaseResources();

                MainForm.ShowUserWaitUI(false);
                tabControlLetters.SelectedTab = pagePendingLetter;

                // A shortfall, for example 3 ticked and 2 generated, is reported as letters
                // already queued; if RequestLetters threw, generationResult stays 0, so this
                // message also appears.
                if (requests != generationResult)
                    System.Windows.Forms.MessageBox.Show("Some letters were not generated because they are \nalready present in the Pending Letters queue", "HI*TRACK",
                                                            System.Windows.Forms.MessageBoxButtons.OK,
                                                            System.Windows.Forms.MessageBoxIcon.Asterisk);
            }
        }

        /// <summary>
        /// Regenerates and launches the ticked history copies, sorting them into the RTF or DOCX
        /// list by their stored format.
        /// </summary>
        private void btnResend_Click(object sender, EventArgs e)
        {
            ArrayList rtfLetters = new ArrayList();
            ArrayList docXLetters = new ArrayList();
            Hashtable decoyLetters = new Hashtable();
            MainForm.ShowUserWaitUI(true);
            bool print_flag = false;
            bool deceased_flag = false;
            bool noText_flag = false;
            string fileFormat = "";
            DataGridCollectionView letter_history_datastore = (DataGridCollectionView)dgdLetterHistory.ItemsSource;
            for (int i = 0; i < letter_history_datastore.Count; i++)
            {
                DataRowView current_row = (DataRowView)letter_history_datastore.GetItemAt(i);
                // Only rows with Resend ticked are used; print_flag records that at least one was.
                if ((bool)current_row["Resend"])
                {
                    fileFormat = "";
                    if (current_row["data_format"] != null && current_row["data_format"] != DBNull.Value)
                        fileFormat = (string)current_row["data_format"];
                    // An empty or "NO TEXT" format gets a new format from the facility mode, "RTF"
                    // in RTF mode and "DOCX" otherwise, and triggers the warning below.
                    if (fileFormat == "" || fileFormat.ToUpper() == "NO TEXT")
                    {
                        noText_flag = true;
                        if (MainForm.Session.Facility.LetterGen.RTFMode)
                            fileFormat = "RTF";
                        else
                            fileFormat = "DOCX";
                    }

                    // A copy goes to rtfLetters when its format matches the facility mode (RTF in
                    // RTF mode, DOCX outside it) and to docXLetters when it does not; the
                    // comparison is case-sensitive, and other formats join neither list.
                    if (fileFormat == "RTF")
                    {
                        if (MainForm.Session.Facility.LetterGen.RTFMode)
                            rtfLetters.Add(current_row["Letter_Copy_id"]);
                        else
                            docXLetters.Add(current_row["Letter_Copy_id"]);
                    }
                    else if (fileFormat == "DOCX")
                    {
                        if (MainForm.Session.Facility.LetterGen.RTFMode)
                            docXLetters.Add(current_row["Letter_Copy_id"]);
                        else
                            rtfLetters.Add(current_row["Letter_Copy_id"]);
                    }
                    print_flag = true;
                }
            }
            // The warning is shown once, however many rows had no stored text, with the wait UI
            // hidden meanwhile.
            if (noText_flag)
            {
                MainForm.ShowUserWaitUI(false);
                System.Windows.Forms.MessageBox.Show("Warning:  Some selected historical letters were not generated by this system or were selected to never print.  New Letter text will be generated based on your current settings and templates.",
                            "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation);
                MainForm.ShowUserWaitUI(true);

            }
            try
            {
                // Generation and launch run for both lists together; an exception is shown as a
                // message and the method carries on.
                PendingLetterProcessor.GenerateAndLaunchSelectedLetters(MainForm.Session.Facility.Id, false, ref rtfLetters, ref docXLetters,
                    MainForm.Session.Facility.LetterGen.RTFMode, decoyLetters, ref letter_generator, MainForm.Session.Baby.Id);
            }
            catch (Exception error)
            {
                System.Windows.Forms.MessageBox.Show("An error occurred while Generating or Launching Historical Letters:" + error.Message,
                        "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
            }

            if (deceased_flag)
            {
                MainForm.ShowUserWaitUI(false);
                System.Windows.Forms.MessageBox.Show("Items marked with a X icon are babies marked as deceased.\n\nThese letters cannot be resent.\n\nHI*TRACK will automatically uncheck the resend checkbox on these items.",
                            "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation);
                MainForm.ShowUserWaitUI(true);
            }

            // With nothing ticked the user is told so; otherwise the wait UI is closed.
            if (!print_flag)
                CommonUtilityMethods.DisplayMessage("No letters to process!");
            else
                MainForm.ShowUserWaitUI(false);
        }

        /// <summary>
        /// Validates the signatures, sorts pending rows by their Print choice, generates and
        /// launches the Now letters, and then asks whether printing worked.
        /// </summary>
        private void btnProcessPendingRequest_Click(object sender, EventArgs e)
        {
            // Commits any edit still open in the grid so the Print values read below are current.
            dgdPendingRequests.EndEdit();
            // An empty Signature 1 list leaves SelectedIndex at -1, and processing stops before
            // anything changes.
            if (ddlFirstSig.SelectedIndex < 0)
            {
                MessageBox.Show("You cannot use Letters features until you enter a Primary Contact for the current Facility or Facility Group.", "HI*TRACK");
                return;
            }
            try
            {
                // Both selected values are cast to Guid; any failure here stops processing with
                // the letters untouched.
                letter_generator.SetSignatureInfo((Guid)ddlFirstSig.SelectedValue, (Guid)ddlSecondSig.SelectedValue);
            }
            catch (Exception er)
            {
                MessageBox.Show(er.Message + "\nLetters were not processed.", "HI*TRACK");
                return;
            }
            ArrayList rtfLetters = new ArrayList();
            ArrayList docXLetters = new ArrayList();
            int printLaterCount = 0;
            HiTrack_4.BusinessLayer.LetterGenerationTriggerAction actions;
            Guid letter_id;
            HiTrack_4.BusinessLayer.EventTestFreq eventTest = new HiTrack_4.BusinessLayer.EventTestFreq();
            Hashtable decoyLetters = new Hashtable();
            // Only when the Dx checkbox is both ticked and enabled is a connected EventTestFreq
            // built, for use by the Dx report requests below.
            if (this.cbxIncludeDxForEILetters.Checked && this.cbxIncludeDxForEILetters.Enabled)
            {
                eventTest = null;
                eventTest = new HiTrack_4.BusinessLayer.EventTestFreq(MainForm.Session.DataConnection.ConnectString,
                        MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            }

            DataGridCollectionView pending_request_datastore = (DataGridCollectionView)dgdPendingRequests.ItemsSource;
            // Nothing is done for an empty grid.
            if (pending_request_datastore.Count == 0)
            {
                CommonUtilityMethods.DisplayMessage("No letters to process!");
                return;
            }

            bool someAreNotPrintLater = false;
            // If every row is set to Later (1), processing stops here, so no state changes and no
            // prompt appear.
            for (int i = 0; i < pending_request_datastore.Count; i++)
            {
                DataRowView current_row = (DataRowView)pending_request_datastore.GetItemAt(i);
                if (!(Convert.ToInt16(current_row["Print"]) == 1))
                {
                    someAreNotPrintLater = true;
                    break;
                }
            }
            if (!someAreNotPrintLater)
            {
                CommonUtilityMethods.DisplayMessage("Nothing to process - all letters are set to print Later.");
                return;
            }

            // Classifies each row; the Print value and format are read before any branch uses
            // them.
            for (int i = 0; i < pending_request_datastore.Count; i++)
            {
                DataRowView current_row = (DataRowView)pending_request_datastore.GetItemAt(i);
                int printVal = Convert.ToInt16(current_row["Print"]);
                Guid letterTextId;
                bool predMarkPrint = false;
                string fileFormat = "RTF";
                Guid id = (Guid)current_row["Letter_Copy_id"];
                // Copies whose archive file reads "PULLED" in any case get an empty letter copy
                // added first; DiscardPulledBatch later deletes these when the user answers No.
                if (current_row["Letter_Copy_archive_file"] != null && current_row["Letter_Copy_archive_file"].ToString().ToUpper() == "PULLED")
                {
                    letter_generator.AddEmptyLetterCopy(id, MainForm.Session.Baby.Id, new Guid(current_row["Letter_id"].ToString())
                                                    , MainForm.Session.Facility.Id, current_row["Contact_id"].ToString());
                }

                // A non-empty LCF_id marks a row whose letter text already exists; such rows are
                // routed by their stored format below.
                if (current_row["LCF_id"] != null && current_row["LCF_id"].ToString().Trim() != string.Empty)
                {
                    letterTextId = new Guid(current_row["LCF_id"].ToString());
                    predMarkPrint = true;
                                          
                }

                // data_format defaults to "RTF" when blank.
                if (current_row["data_format"] != null && current_row["data_format"].ToString().Trim() != string.Empty)
                    fileFormat = current_row["data_format"].ToString();

                // Never (2) rows are counted in printLaterCount and skipped for generation and Dx
                // requests; MarkLettersAsPrinted later sets their state to "N".
                if (printVal == 2)
                {
                    printLaterCount++;
                    continue;
                }

                // Rows without existing text: Now rows go to rtfLetters whatever their format, and
                // Later rows are stored in decoyLetters keyed by their copy id.
                if (!predMarkPrint)
                {
                    if (printVal == 0)
                    {
                        rtfLetters.Add(current_row["Letter_Copy_id"]);
                    }
                    else
                    {
                        decoyLetters.Add(current_row["Letter_Copy_id"], current_row["Letter_Copy_id"]);
                    }
                }
                else
                {
                    // Rows with existing text follow the same rule as Resend: the stored format
                    // matching the facility mode goes to rtfLetters, a mismatch to docXLetters;
                    // Later rows are added to neither list.
                    if (fileFormat == "RTF" && printVal == 0)
                    {
                        if (MainForm.Session.Facility.LetterGen.RTFMode)
                            rtfLetters.Add(current_row["Letter_Copy_id"]);
                        else
                            docXLetters.Add(current_row["Letter_Copy_id"]);
                    }
                    else if (fileFormat == "DOCX" && printVal == 0)
                    {
                        if (MainForm.Session.Facility.LetterGen.RTFMode)
                            docXLetters.Add(current_row["Letter_Copy_id"]);
                        else
                            rtfLetters.Add(current_row["Letter_Copy_id"]);
                    }
                }

                // For each Now row, when the Dx option is on, a letter whose trigger action has
                // navigation id 2006 also gets an individual Dx report for the baby on that copy.
                if (printVal == 0 && this.cbxIncludeDxForEILetters.Checked && this.cbxIncludeDxForEILetters.Enabled)
                {
                    letter_id = new Guid(current_row["Letter_id"].ToString());
                    actions = letter_generator.CheckForTriggerAction(letter_id);
                    if (actions != null && actions.Navigation_Action_ID == 2006)
                    {
                        ReportDisplayForm dx_dialog = new ReportDisplayForm();

                        HiTrack_4_Win_PL.Common.Letters.LetterUtilities.RequestIndividualDxReport(new Guid(current_row["Letter_Copy_baby_id"].ToString()),
                                MainForm.Session.Facility.Id, MainForm.Session.Facility.Name, ref eventTest, ref dx_dialog,
                                MainForm.Session.DataConnection.ConnectString, false, MainForm.Session.User.Id);
                        actions = null;
                    }
                }
            }

            // When no letter was queued for launch, the print states are saved and the grids
            // reloaded at once, with no Yes/No prompt.
            if (rtfLetters.Count == 0 && docXLetters.Count == 0)
            {
                if (!(printLaterCount < 0))
                    MarkLettersAsPrinted();

                FetchDatabaseResources();
            }
            else
            {
                try
                {
                    // Generate and launch letters.
                    PendingLetterProcessor.GenerateAndLaunchSelectedLetters(MainForm.Session.Facility.Id, false, ref rtfLetters, 
                        ref docXLetters, MainForm.Session.Facility.LetterGen.RTFMode, decoyLetters, ref letter_generator, MainForm.Session.Baby.Id);
                }
                catch (Exception er)
                {
                    MessageBox.Show("An error occurred while Generating or Launching Letters:" + er.Message,
                            "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                }

                // Wait for user feedback. Display prompt
                PromptUserForResponse();
            }
        }

        /// <summary>
        /// Locks the form until the user answers Yes or No: only the Pending tab stays, its grid
        /// and Process button are disabled, and ValidateForm refuses to leave while the panel
        /// shows.
        /// </summary>
        private void PromptUserForResponse()
        {
            pnlLetterPrint.Visible = true;
            tabControlLetters.TabPages.Remove(pageLetterRequest);
            tabControlLetters.TabPages.Remove(pageLetterHistory);

            WPFHostPending.Enabled = false;
            btnProcessPendingRequest.Enabled = false;
        }

        /// <summary>
        /// Undoes PromptUserForResponse, records the print states, then reloads.
        /// </summary>
        private void btnYes_Click(object sender, EventArgs e)
        {
            pnlLetterPrint.Visible = false;
            // Both tabs are re-added after Pending in their original order, so the tab indexes
            // used by tabControlLetters_SelectedIndexChanged stay valid.
            tabControlLetters.TabPages.Add(pageLetterRequest);
            tabControlLetters.TabPages.Add(pageLetterHistory);

            WPFHostPending.Enabled = true;
            btnProcessPendingRequest.Enabled = true;

            // Mark the letters as printed
            MarkLettersAsPrinted();
            FetchDatabaseResources();
            tabControlLetters_SelectedIndexChanged(null,null);
        }

        /// <summary>
        /// Undoes PromptUserForResponse and deletes the pulled copies; no print state is changed,
        /// so the letters stay pending.
        /// </summary>
        private void btnNo_Click(object sender, EventArgs e)
        {
            pnlLetterPrint.Visible = false;
            tabControlLetters.TabPages.Add(pageLetterRequest);
            tabControlLetters.TabPages.Add(pageLetterHistory);

            WPFHostPending.Enabled = true;
            btnProcessPendingRequest.Enabled = true;

            // Remove these letter_copies from the system
            DiscardPulledBatch();
            FetchDatabaseResources();
            tabControlLetters_SelectedIndexChanged(null, null);
        }

        /// <summary>
        /// Now (0) rows get state "Y" and Never (2) rows get "N"; Later (1) rows are left as they
        /// are and stay in the pending list.
        /// </summary>
        private void MarkLettersAsPrinted()
        {
            DataGridCollectionView pending_request_datastore = (DataGridCollectionView)dgdPendingRequests.ItemsSource;
            for (int i = 0; i < pending_request_datastore.Count; i++)
            {
                DataRowView current_row = (DataRowView)pending_request_datastore.GetItemAt(i);
                int printVal = Convert.ToInt16(current_row["Print"]);
                if (printVal == 0)
                    letter_generator.PendingLetterStateChange(new Guid(current_row["Letter_Copy_id"].ToString()), "Y");

                if (printVal == 2)
                    letter_generator.PendingLetterStateChange(new Guid(current_row["Letter_Copy_id"].ToString()), "N");
            }
        }

        /// <summary>
        /// Deletes every copy whose archive file reads "PULLED", whatever its Print choice; these
        /// are the rows that btnProcessPendingRequest_Click gave empty letter copies.
        /// </summary>
        private void DiscardPulledBatch()
        {
            DataGridCollectionView pending_request_datastore = (DataGridCollectionView)dgdPendingRequests.ItemsSource;
            for (int i = 0; i < pending_request_datastore.Count; i++)
            {
                DataRowView current_row = (DataRowView)pending_request_datastore.GetItemAt(i);
                if (current_row["Letter_Copy_archive_file"] != null && current_row["Letter_Copy_archive_file"].ToString().ToUpper() == "PULLED")
                    letter_generator.PendingLetterDelete(new Guid(current_row["Letter_Copy_id"].ToString()));
             }
        }


        #endregion Events

        #endregion Path of Execution

        #region Cleanup
        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // Standard dispose: the designer components are released only on an explicit dispose,
            // then the base form cleans up.
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }
        #endregion Cleanup

        #region Designer generated code
        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.tabControlLetters = new System.Windows.Forms.TabControl();
            this.pagePendingLetter = new System.Windows.Forms.TabPage();
            this.WPFHostPending = new System.Windows.Forms.Integration.ElementHost();
            this.pnlButtons = new System.Windows.Forms.Panel();
            this.pnlLetterPrint = new System.Windows.Forms.Panel();
            this.label3 = new System.Windows.Forms.Label();
            this.btnYes = new HiTrack_4_Win_PL.Controls.PulsingButtonCtl();
            this.btnNo = new System.Windows.Forms.Button();
            this.cbxIncludeDxForEILetters = new System.Windows.Forms.CheckBox();
            this.tableLayoutPanel1 = new System.Windows.Forms.TableLayoutPanel();
            this.btnPendingMarkAllLater = new System.Windows.Forms.Button();
            this.btnPendingMarkAllNever = new System.Windows.Forms.Button();
            this.btnPendingMarkAllNow = new System.Windows.Forms.Button();
            this.tableLayoutPanel3 = new System.Windows.Forms.TableLayoutPanel();
            this.ddlSecondSig = new System.Windows.Forms.ComboBox();
            this.ddlFirstSig = new System.Windows.Forms.ComboBox();
            this.label4 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.btnProcessPendingRequest = new System.Windows.Forms.Button();
            this.pageLetterRequest = new System.Windows.Forms.TabPage();
            this.WPFHostRequests = new System.Windows.Forms.Integration.ElementHost();
            this.pnlProcessButton = new System.Windows.Forms.Panel();
            this.btnRequestGenerateNone = new System.Windows.Forms.Button();
            this.btnRequestGenerateAll = new System.Windows.Forms.Button();
            this.btnProcess = new System.Windows.Forms.Button();
            this.pageLetterHistory = new System.Windows.Forms.TabPage();
            this.WPFHostHistory = new System.Windows.Forms.Integration.ElementHost();
            this.panel1 = new System.Windows.Forms.Panel();
            this.btnHistoryResendNone = new System.Windows.Forms.Button();
            this.btnHistoryResendAll = new System.Windows.Forms.Button();
            this.btnResend = new System.Windows.Forms.Button();
            this.MainPanel.SuspendLayout();
            this.tabControlLetters.SuspendLayout();
            this.pagePendingLetter.SuspendLayout();
            this.pnlButtons.SuspendLayout();
            this.pnlLetterPrint.SuspendLayout();
            this.tableLayoutPanel1.SuspendLayout();
            this.tableLayoutPanel3.SuspendLayout();
            this.pageLetterRequest.SuspendLayout();
            this.pnlProcessButton.SuspendLayout();
            this.pageLetterHistory.SuspendLayout();
            this.panel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.tabControlLetters);
            // 
            // tabControlLetters
            // 
            this.tabControlLetters.Controls.Add(this.pagePendingLetter);
            this.tabControlLetters.Controls.Add(this.pageLetterRequest);
            this.tabControlLetters.Controls.Add(this.pageLetterHistory);
            this.tabControlLetters.Location = new System.Drawing.Point(5, 5);
            this.tabControlLetters.Name = "tabControlLetters";
            this.tabControlLetters.SelectedIndex = 0;
            this.tabControlLetters.Size = new System.Drawing.Size(891, 611);
            this.tabControlLetters.TabIndex = 0;
            this.tabControlLetters.SelectedIndexChanged += new System.EventHandler(this.tabControlLetters_SelectedIndexChanged);
            // 
            // pagePendingLetter
            // 
            this.pagePendingLetter.Controls.Add(this.WPFHostPending);
            this.pagePendingLetter.Controls.Add(this.pnlButtons);
            this.pagePendingLetter.Location = new System.Drawing.Point(4, 23);
            this.pagePendingLetter.Name = "pagePendingLetter";
            this.pagePendingLetter.Size = new System.Drawing.Size(883, 584);
            this.pagePendingLetter.TabIndex = 0;
            this.pagePendingLetter.Text = "Pending Letters";
            // 
            // WPFHostPending
            // 
            this.WPFHostPending.Dock = System.Windows.Forms.DockStyle.Fill;
            this.WPFHostPending.Location = new System.Drawing.Point(0, 0);
            this.WPFHostPending.Name = "WPFHostPending";
            this.WPFHostPending.Size = new System.Drawing.Size(883, 518);
            this.WPFHostPending.TabIndex = 15;
            this.WPFHostPending.Text = "elementHost1";
            this.WPFHostPending.Child = null;
            // 
            // pnlButtons
            // 
            this.pnlButtons.Controls.Add(this.pnlLetterPrint);
            this.pnlButtons.Controls.Add(this.cbxIncludeDxForEILetters);
            this.pnlButtons.Controls.Add(this.tableLayoutPanel1);
            this.pnlButtons.Controls.Add(this.tableLayoutPanel3);
            this.pnlButtons.Controls.Add(this.btnProcessPendingRequest);
            this.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlButtons.Location = new System.Drawing.Point(0, 518);
            this.pnlButtons.Name = "pnlButtons";
            this.pnlButtons.Size = new System.Drawing.Size(883, 66);
            this.pnlButtons.TabIndex = 14;
            // 
            // pnlLetterPrint
            // 
            this.pnlLetterPrint.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
            this.pnlLetterPrint.Controls.Add(this.label3);
            this.pnlLetterPrint.Controls.Add(this.btnYes);
            this.pnlLetterPrint.Controls.Add(this.btnNo);
            this.pnlLetterPrint.Location = new System.Drawing.Point(0, 0);
            this.pnlLetterPrint.Name = "pnlLetterPrint";
            this.pnlLetterPrint.Size = new System.Drawing.Size(883, 66);
            this.pnlLetterPrint.TabIndex = 4;
            this.pnlLetterPrint.Visible = false;
            this.pnlLetterPrint.VisibleChanged += pnlLetterPrint_VisibleChanged;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label3.Location = new System.Drawing.Point(10, 10);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(216, 16);
            this.label3.TabIndex = 0;
            this.label3.Text = "Did the letters print successfully?";
            // 
            // btnYes
            // 
            this.btnYes.BackColor = System.Drawing.Color.FromArgb(242, 218, 199);
            this.btnYes.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel);
            this.btnYes.Location = new System.Drawing.Point(232, 8);
            this.btnYes.Name = "btnYes";
            this.btnYes.PulseEnabled = true;
            this.btnYes.PulseRate = 2;
            this.btnYes.Size = new System.Drawing.Size(75, 20);
            this.btnYes.TabIndex = 1;
            this.btnYes.Text = "Yes";
            this.btnYes.UseVisualStyleBackColor = false;
            this.btnYes.Click += new System.EventHandler(this.btnYes_Click);
            // 
            // btnNo
            // 
            this.btnNo.Location = new System.Drawing.Point(328, 8);
            this.btnNo.Name = "btnNo";
            this.btnNo.Size = new System.Drawing.Size(75, 23);
            this.btnNo.TabIndex = 2;
            this.btnNo.Text = "No";
            this.btnNo.Click += new System.EventHandler(this.btnNo_Click);
            // 
            // cbxIncludeDxForEILetters
            // 
            this.cbxIncludeDxForEILetters.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.cbxIncludeDxForEILetters.Enabled = false;
            this.cbxIncludeDxForEILetters.Location = new System.Drawing.Point(662, 3);
            this.cbxIncludeDxForEILetters.Name = "cbxIncludeDxForEILetters";
            this.cbxIncludeDxForEILetters.Size = new System.Drawing.Size(218, 24);
            this.cbxIncludeDxForEILetters.TabIndex = 8;
            this.cbxIncludeDxForEILetters.Text = "Include Ind. Dx Letters for EI Programs";
            // 
            // tableLayoutPanel1
            // 
            this.tableLayoutPanel1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
            this.tableLayoutPanel1.ColumnCount = 3;
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333F));
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333F));
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333F));
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20F));
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20F));
            this.tableLayoutPanel1.Controls.Add(this.btnPendingMarkAllLater, 1, 0);
            this.tableLayoutPanel1.Controls.Add(this.btnPendingMarkAllNever, 2, 0);
            this.tableLayoutPanel1.Controls.Add(this.btnPendingMarkAllNow, 0, 0);
            this.tableLayoutPanel1.Location = new System.Drawing.Point(0, 1);
            this.tableLayoutPanel1.MaximumSize = new System.Drawing.Size(460, 27);
            this.tableLayoutPanel1.MinimumSize = new System.Drawing.Size(263, 27);
            this.tableLayoutPanel1.Name = "tableLayoutPanel1";
            this.tableLayoutPanel1.RowCount = 1;
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel1.Size = new System.Drawing.Size(460, 27);
            this.tableLayoutPanel1.TabIndex = 17;
            // 
            // btnPendingMarkAllLater
            // 
            this.btnPendingMarkAllLater.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
            this.btnPendingMarkAllLater.Location = new System.Drawing.Point(156, 3);
            this.btnPendingMarkAllLater.MaximumSize = new System.Drawing.Size(147, 21);
            this.btnPendingMarkAllLater.MinimumSize = new System.Drawing.Size(80, 21);
            this.btnPendingMarkAllLater.Name = "btnPendingMarkAllLater";
            this.btnPendingMarkAllLater.Size = new System.Drawing.Size(147, 21);
            this.btnPendingMarkAllLater.TabIndex = 6;
            this.btnPendingMarkAllLater.Text = "Mark All Later";
            this.btnPendingMarkAllLater.Click += new System.EventHandler(this.btnPendingMarkAllLater_Click);
            // 
            // btnPendingMarkAllNever
            // 
            this.btnPendingMarkAllNever.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
            this.btnPendingMarkAllNever.Location = new System.Drawing.Point(309, 3);
            this.btnPendingMarkAllNever.MaximumSize = new System.Drawing.Size(147, 21);
            this.btnPendingMarkAllNever.MinimumSize = new System.Drawing.Size(84, 21);
            this.btnPendingMarkAllNever.Name = "btnPendingMarkAllNever";
            this.btnPendingMarkAllNever.Size = new System.Drawing.Size(147, 21);
            this.btnPendingMarkAllNever.TabIndex = 7;
            this.btnPendingMarkAllNever.Text = "Mark All Never";
            this.btnPendingMarkAllNever.Click += new System.EventHandler(this.btnPendingMarkAllNever_Click);
            // 
            // btnPendingMarkAllNow
            // 
            this.btnPendingMarkAllNow.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
            this.btnPendingMarkAllNow.Location = new System.Drawing.Point(3, 3);
            this.btnPendingMarkAllNow.MaximumSize = new System.Drawing.Size(145, 21);
            this.btnPendingMarkAllNow.MinimumSize = new System.Drawing.Size(81, 21);
            this.btnPendingMarkAllNow.Name = "btnPendingMarkAllNow";
            this.btnPendingMarkAllNow.Size = new System.Drawing.Size(145, 21);
            this.btnPendingMarkAllNow.TabIndex = 5;
            this.btnPendingMarkAllNow.Text = "Mark All Now";
            this.btnPendingMarkAllNow.Click += new System.EventHandler(this.btnPendingMarkAllNow_Click);
            // 
            // tableLayoutPanel3
            // 
            this.tableLayoutPanel3.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
            this.tableLayoutPanel3.ColumnCount = 5;
            this.tableLayoutPanel3.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle());
            this.tableLayoutPanel3.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50F));
            this.tableLayoutPanel3.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5F));
            this.tableLayoutPanel3.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle());
            this.tableLayoutPanel3.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50F));
            this.tableLayoutPanel3.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20F));
            this.tableLayoutPanel3.Controls.Add(this.ddlSecondSig, 4, 0);
            this.tableLayoutPanel3.Controls.Add(this.ddlFirstSig, 1, 0);
            this.tableLayoutPanel3.Controls.Add(this.label4, 0, 0);
            this.tableLayoutPanel3.Controls.Add(this.label5, 3, 0);
            this.tableLayoutPanel3.Location = new System.Drawing.Point(0, 31);
            this.tableLayoutPanel3.MaximumSize = new System.Drawing.Size(795, 30);
            this.tableLayoutPanel3.Name = "tableLayoutPanel3";
            this.tableLayoutPanel3.RowCount = 1;
            this.tableLayoutPanel3.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel3.Size = new System.Drawing.Size(795, 30);
            this.tableLayoutPanel3.TabIndex = 16;
            // 
            // ddlSecondSig
            // 
            this.ddlSecondSig.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right)));
            this.ddlSecondSig.DisplayMember = "FullName";
            this.ddlSecondSig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlSecondSig.FormattingEnabled = true;
            this.ddlSecondSig.Location = new System.Drawing.Point(494, 4);
            this.ddlSecondSig.Name = "ddlSecondSig";
            this.ddlSecondSig.Size = new System.Drawing.Size(298, 22);
            this.ddlSecondSig.TabIndex = 20;
            this.ddlSecondSig.ValueMember = "PersonID";
            // 
            // ddlFirstSig
            // 
            this.ddlFirstSig.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right)));
            this.ddlFirstSig.DisplayMember = "FullName";
            this.ddlFirstSig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlFirstSig.FormattingEnabled = true;
            this.ddlFirstSig.Location = new System.Drawing.Point(94, 4);
            this.ddlFirstSig.Name = "ddlFirstSig";
            this.ddlFirstSig.Size = new System.Drawing.Size(298, 22);
            this.ddlFirstSig.TabIndex = 12;
            this.ddlFirstSig.ValueMember = "PersonID";
            // 
            // label4
            // 
            this.label4.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label4.Location = new System.Drawing.Point(3, 0);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(85, 26);
            this.label4.TabIndex = 19;
            this.label4.Text = "Signature 1:";
            this.label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label5
            // 
            this.label5.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label5.Location = new System.Drawing.Point(403, 0);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(85, 26);
            this.label5.TabIndex = 21;
            this.label5.Text = "Signature 2:";
            this.label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // btnProcessPendingRequest
            // 
            this.btnProcessPendingRequest.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnProcessPendingRequest.Location = new System.Drawing.Point(805, 34);
            this.btnProcessPendingRequest.Name = "btnProcessPendingRequest";
            this.btnProcessPendingRequest.Size = new System.Drawing.Size(75, 23);
            this.btnProcessPendingRequest.TabIndex = 3;
            this.btnProcessPendingRequest.Text = "Process";
            this.btnProcessPendingRequest.Click += new System.EventHandler(this.btnProcessPendingRequest_Click);
            // 
            // pageLetterRequest
            // 
            this.pageLetterRequest.Controls.Add(this.WPFHostRequests);
            this.pageLetterRequest.Controls.Add(this.pnlProcessButton);
            this.pageLetterRequest.Location = new System.Drawing.Point(4, 23);
            this.pageLetterRequest.Name = "pageLetterRequest";
            this.pageLetterRequest.Size = new System.Drawing.Size(883, 584);
            this.pageLetterRequest.TabIndex = 1;
            this.pageLetterRequest.Text = "Letter Request";
            // 
            // WPFHostRequests
            // 
            this.WPFHostRequests.Dock = System.Windows.Forms.DockStyle.Fill;
            this.WPFHostRequests.Location = new System.Drawing.Point(0, 0);
            this.WPFHostRequests.Name = "WPFHostRequests";
            this.WPFHostRequests.Size = new System.Drawing.Size(883, 552);
            this.WPFHostRequests.TabIndex = 3;
            this.WPFHostRequests.Text = "elementHost1";
            this.WPFHostRequests.Child = null;
            // 
            // pnlProcessButton
            // 
            this.pnlProcessButton.Controls.Add(this.btnRequestGenerateNone);
            this.pnlProcessButton.Controls.Add(this.btnRequestGenerateAll);
            this.pnlProcessButton.Controls.Add(this.btnProcess);
            this.pnlProcessButton.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlProcessButton.Location = new System.Drawing.Point(0, 552);
            this.pnlProcessButton.Name = "pnlProcessButton";
            this.pnlProcessButton.Size = new System.Drawing.Size(883, 32);
            this.pnlProcessButton.TabIndex = 2;
            // 
            // btnRequestGenerateNone
            // 
            this.btnRequestGenerateNone.Location = new System.Drawing.Point(104, 8);
            this.btnRequestGenerateNone.Name = "btnRequestGenerateNone";
            this.btnRequestGenerateNone.Size = new System.Drawing.Size(88, 23);
            this.btnRequestGenerateNone.TabIndex = 3;
            this.btnRequestGenerateNone.Text = "Select None";
            this.btnRequestGenerateNone.Click += new System.EventHandler(this.btnRequestSelectNone_Click);
            // 
            // btnRequestGenerateAll
            // 
            this.btnRequestGenerateAll.Location = new System.Drawing.Point(8, 8);
            this.btnRequestGenerateAll.Name = "btnRequestGenerateAll";
            this.btnRequestGenerateAll.Size = new System.Drawing.Size(75, 23);
            this.btnRequestGenerateAll.TabIndex = 2;
            this.btnRequestGenerateAll.Text = "Select All";
            this.btnRequestGenerateAll.Click += new System.EventHandler(this.btnRequestSelectAll_Click);
            // 
            // btnProcess
            // 
            this.btnProcess.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.btnProcess.Location = new System.Drawing.Point(640, 8);
            this.btnProcess.Name = "btnProcess";
            this.btnProcess.Size = new System.Drawing.Size(75, 23);
            this.btnProcess.TabIndex = 1;
            this.btnProcess.Text = "Request";
            this.btnProcess.Click += new System.EventHandler(this.btnProcessManualLetterRequests_Click);
            // 
            // pageLetterHistory
            // 
            this.pageLetterHistory.Controls.Add(this.WPFHostHistory);
            this.pageLetterHistory.Controls.Add(this.panel1);
            this.pageLetterHistory.Location = new System.Drawing.Point(4, 23);
            this.pageLetterHistory.Name = "pageLetterHistory";
            this.pageLetterHistory.Size = new System.Drawing.Size(883, 584);
            this.pageLetterHistory.TabIndex = 2;
            this.pageLetterHistory.Text = "Letter History";
            // 
            // WPFHostHistory
            // 
            this.WPFHostHistory.Dock = System.Windows.Forms.DockStyle.Fill;
            this.WPFHostHistory.Location = new System.Drawing.Point(0, 0);
            this.WPFHostHistory.Name = "WPFHostHistory";
            this.WPFHostHistory.Size = new System.Drawing.Size(883, 552);
            this.WPFHostHistory.TabIndex = 4;
            this.WPFHostHistory.Text = "elementHost1";
            this.WPFHostHistory.Child = null;
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.btnHistoryResendNone);
            this.panel1.Controls.Add(this.btnHistoryResendAll);
            this.panel1.Controls.Add(this.btnResend);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.panel1.Location = new System.Drawing.Point(0, 552);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(883, 32);
            this.panel1.TabIndex = 3;
            // 
            // btnHistoryResendNone
            // 
            this.btnHistoryResendNone.Location = new System.Drawing.Point(104, 8);
            this.btnHistoryResendNone.Name = "btnHistoryResendNone";
            this.btnHistoryResendNone.Size = new System.Drawing.Size(88, 23);
            this.btnHistoryResendNone.TabIndex = 4;
            this.btnHistoryResendNone.Text = "Select None";
            this.btnHistoryResendNone.Click += new System.EventHandler(this.btnHistorySelectNone_Click);
            // 
            // btnHistoryResendAll
            // 
            this.btnHistoryResendAll.Location = new System.Drawing.Point(8, 8);
            this.btnHistoryResendAll.Name = "btnHistoryResendAll";
            this.btnHistoryResendAll.Size = new System.Drawing.Size(75, 23);
            this.btnHistoryResendAll.TabIndex = 3;
            this.btnHistoryResendAll.Text = "Select All";
            this.btnHistoryResendAll.Click += new System.EventHandler(this.btnHistorySelectAll_Click);
            // 
            // btnResend
            // 
            this.btnResend.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.btnResend.Location = new System.Drawing.Point(640, 8);
            this.btnResend.Name = "btnResend";
            this.btnResend.Size = new System.Drawing.Size(75, 23);
            this.btnResend.TabIndex = 2;
            this.btnResend.Text = "Resend";
            this.btnResend.Click += new System.EventHandler(this.btnResend_Click);
            // 
            // BabyLettersForm
            // 
            this.ClientSize = new System.Drawing.Size(1024, 768);
            this.Name = "BabyLettersForm";
            this.MainPanel.ResumeLayout(false);
            this.tabControlLetters.ResumeLayout(false);
            this.pagePendingLetter.ResumeLayout(false);
            this.pnlButtons.ResumeLayout(false);
            this.pnlLetterPrint.ResumeLayout(false);
            this.pnlLetterPrint.PerformLayout();
            this.tableLayoutPanel1.ResumeLayout(false);
            this.tableLayoutPanel3.ResumeLayout(false);
            this.pageLetterRequest.ResumeLayout(false);
            this.pnlProcessButton.ResumeLayout(false);
            this.pageLetterHistory.ResumeLayout(false);
            this.panel1.ResumeLayout(false);
            this.ResumeLayout(false);

        }
        #endregion Designer generated code

        /// <summary>
        /// Resizes the tab control to fit the form.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void BabyLettersForm_Resize(object sender, EventArgs e)
        {
            // Keeps a 30 by 20 pixel margin; a 1024 by 768 client area gives a 994 by 748 tab
            // control.
            tabControlLetters.Width = (this.ClientRectangle.Width - 30);
            tabControlLetters.Height = (this.ClientRectangle.Height - 20);
        }

        // Need to track whether it was a selection event or a left mouse down event
        // Left mouse down goes first, but already checkmarked 1st checkbox in grid
        // due to the way Xceed looks at things - once DataBinding happens, we can't
        // really work with user clicks well.  This hack keeps track of currently
        // clicked cell if it was truly a single mouse click
        private void AllGrids_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // The selection change that follows a real click sees this flag and toggles the row;
            // selections from other causes only clear.
            bOkayToMarkCell = true;
        }

        /// <summary>
        /// Ticks Generate on every request row; Select None below clears all of them.
        /// </summary>
        private void btnRequestSelectAll_Click(object sender, EventArgs e)
        {
            CommonFunctions.XceedGridSetAllCheckBoxesToValue(ref dgdLetterRequests, "Generate", true);
        }

        private void btnRequestSelectNone_Click(object sender, EventArgs e)
        {
            CommonFunctions.XceedGridSetAllCheckBoxesToValue(ref dgdLetterRequests, "Generate", false);
        }

        /// <summary>
        /// Ticks or clears Resend on every history row, as the request buttons do for Generate.
        /// </summary>
        private void btnHistorySelectAll_Click(object sender, EventArgs e)
        {
            CommonFunctions.XceedGridSetAllCheckBoxesToValue(ref dgdLetterHistory, "Resend", true);
        }

        private void btnHistorySelectNone_Click(object sender, EventArgs e)
        {
            CommonFunctions.XceedGridSetAllCheckBoxesToValue(ref dgdLetterHistory, "Resend", false);
        }
        
        /// <summary>
        /// Returns false while the Yes/No print panel shows, so a print batch cannot be left
        /// without an answer.
        /// </summary>
        public override bool ValidateForm()
        {
            if (pnlLetterPrint.Visible == true)
            {
                MessageBox.Show("Please indicate printing success by selecting Yes or No below.", "HI*TRACK 4");

                return false;
            }
            else
            {
                return true;
            }
        }

        /// <summary>
        /// Sets the header title, row count and default button for the selected tab; the indexes
        /// assume the order Pending, Request, History.
        /// </summary>
        private void tabControlLetters_SelectedIndexChanged(object sender, EventArgs e)
        {
            switch (tabControlLetters.SelectedIndex)
            {
                case 0:
                    MainForm.htNav.TitleHeader = "Pending Letters for " + MainForm.Session.Baby.Name;
                    MainForm.htNav.TitleHeaderCount = dgdPendingRequests.Items.Count;
                    AcceptButton = btnProcessPendingRequest;
                   break;
                case 1:
                    MainForm.htNav.TitleHeader = "Letter Request for " + MainForm.Session.Baby.Name;
                    // The request tab always shows a count of 0.
                    MainForm.htNav.TitleHeaderCount = 0;
                    AcceptButton = btnProcess;
                    break;
                case 2:
                    MainForm.htNav.TitleHeader = "Letter History for " + MainForm.Session.Baby.Name;
                    MainForm.htNav.TitleHeaderCount = dgdLetterHistory.Items.Count;
                    AcceptButton = btnResend;
                    break;
            }
        }

        /// <summary>
        /// Sets every pending row's Print radio to Now (0); the next two handlers set Later (1) and
        /// Never (2).
        /// </summary>
        private void btnPendingMarkAllNow_Click(object sender, EventArgs e)
        {
            CommonFunctions.XceedGridSetAllRadioButtonsToValue(ref dgdPendingRequests, "Print", 0);
        }

        private void btnPendingMarkAllLater_Click(object sender, EventArgs e)
        {
            CommonFunctions.XceedGridSetAllRadioButtonsToValue(ref dgdPendingRequests, "Print", 1);
        }

        private void btnPendingMarkAllNever_Click(object sender, EventArgs e)
        {
            CommonFunctions.XceedGridSetAllRadioButtonsToValue(ref dgdPendingRequests, "Print", 2);
        }

        /// <summary>
        /// Clears every selection at once; setting -1 raises this event again, and the guard above
        /// ends that second call.
        /// </summary>
        private void dgdPendingRequests_SelectionChanged(object sender, DataGridSelectionChangedEventArgs e)
        {
            if (dgdPendingRequests.SelectedIndex == -1)
                return;
            dgdPendingRequests.SelectedIndex = -1;
        }

        /// <summary>
        /// Without a preceding mouse-down, the selection is just cleared; after one, the selected
        /// row's Generate value is flipped, the selection cleared and the flag reset, so one click
        /// toggles exactly once.
        /// </summary>
        private void dgdLetterRequests_SelectionChanged(object sender, DataGridSelectionChangedEventArgs e)
        {
            if (dgdLetterRequests.SelectedIndex == -1)
                return;

            if (!bOkayToMarkCell)
            {
                dgdLetterRequests.SelectedIndex = -1;
            }
            else
            {
                DataGridCollectionView letter_request_datastore = (DataGridCollectionView)dgdLetterRequests.ItemsSource;
                // GetItemAt uses the selected index in the collection view, the same position the
                // grid reports.
                DataRowView current_row = (DataRowView)letter_request_datastore.GetItemAt(dgdLetterRequests.SelectedIndex);

                bool generateCurrent = Convert.ToBoolean(current_row["Generate"]);
                current_row["Generate"] = !generateCurrent;

                dgdLetterRequests.SelectedIndex = -1;
                bOkayToMarkCell = false; // restore
            }
        }

        /// <summary>
        /// Same click-toggle logic as the request grid, applied to the Resend column.
        /// </summary>
        private void dgdLetterHistory_SelectionChanged(object sender, DataGridSelectionChangedEventArgs e)
        {
            if (dgdLetterHistory.SelectedIndex == -1)
                return;

            if (!bOkayToMarkCell)
            {
                dgdLetterHistory.SelectedIndex = -1;
            }
            else
            {
                DataGridCollectionView letter_history_datastore = (DataGridCollectionView)dgdLetterHistory.ItemsSource;
                DataRowView current_row = (DataRowView)letter_history_datastore.GetItemAt(dgdLetterHistory.SelectedIndex);
                bool resendCurrent = Convert.ToBoolean(current_row["Resend"]);
                current_row["Resend"] = !resendCurrent;

                dgdLetterHistory.SelectedIndex = -1;
                bOkayToMarkCell = false; // restore
            }

        }

        /// <summary>
       /// Forwards key presses in the grids to the main form's key handling.
       /// </summary>
       /// <param name="sender"></param>
       /// <param name="e"></param>
        private void dgd_KeyDown(Object sender, System.Windows.Input.KeyEventArgs e)
        {
            // Converts the WPF key to its Windows Forms key code through the virtual-key value.
            System.Windows.Forms.Keys keyCode = (System.Windows.Forms.Keys)(System.Windows.Input.KeyInterop.VirtualKeyFromKey(e.Key));

            // F10 arrives as a system key, so it is mapped explicitly and marked handled; other
            // keys are forwarded without being marked handled.
            if (e.SystemKey == System.Windows.Input.Key.F10)
            {
                keyCode = System.Windows.Forms.Keys.F10;
                e.Handled = true;
            }
            System.Windows.Forms.KeyEventArgs newEvent = new System.Windows.Forms.KeyEventArgs(keyCode);
            // Forwards the converted key to the main form's key handler, with the grid as the
            // sender.
            MainForm.htNav.MainForm.MainForm_KeyDown(sender, newEvent);
        }

        private void pageLetterHistory_Paint(object sender, PaintEventArgs e)
        {
            // Clears any initial grid selection on first paint, then unhooks; removing a new
            // delegate for the same method and target still detaches the handler, so this runs
            // once per page.
            dgdLetterHistory.SelectedIndex = -1;
            pageLetterHistory.Paint -= new PaintEventHandler(pageLetterHistory_Paint);
        }

        private void pageLetterRequest_Paint(object sender, PaintEventArgs e)
        {
            // Same one-time selection clear for the request grid.
            dgdLetterRequests.SelectedIndex = -1;
            pageLetterRequest.Paint -= new PaintEventHandler(pageLetterRequest_Paint);
        }

        private void pagePendingLetter_Paint(object sender, PaintEventArgs e)
        {
            // Same one-time selection clear for the pending grid.
            dgdPendingRequests.SelectedIndex = -1;
            pagePendingLetter.Paint -= new PaintEventHandler(pagePendingLetter_Paint);
        }

        /// <summary>
        /// Populate the signature drop downs with form required active contacts for the given facility.
        /// </summary>
        private void SetupSignatureDropDowns()
        {
            // Fills both signature lists from the facility's contacts; the designer binds FullName
            // for display and PersonID for value, and btnProcessPendingRequest_Click casts the
            // selected values to Guid.
            DataTable facilityContacts = letter_generator.FacilityContactList(MainForm.Session.Facility.Id);
            HiTrack_4_Win_PL.Common.Letters.LetterUtilities.SetupSignatureDropDowns(facilityContacts, ref ddlFirstSig, ref ddlSecondSig, letter_generator.RTFMode);
        }

        private void pnlLetterPrint_VisibleChanged(object sender, System.EventArgs e)
        {
            // While the print panel shows, Enter answers Yes and Escape answers No;
            // tabControlLetters_SelectedIndexChanged resets AcceptButton after a reload.
            if (pnlLetterPrint.Visible == true)
            {
                AcceptButton = btnYes;
                CancelButton = btnNo;
            }
        }




    }
}

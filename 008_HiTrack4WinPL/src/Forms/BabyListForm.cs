using System;
using System.Windows.Forms;
using System.Data;
using System.Drawing;
using System.IO.IsolatedStorage;
using System.Xml;
using System.Collections;
using System.Collections.Generic;

using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.Context;
using HiTrack_4_Reports;
using HiTrack_4_Win_PL;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Common.Letters;
using HiTrack_4_Win_PL.Context;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Forms;

using Xceed.Wpf.DataGrid;
using Xceed.Wpf.DataGrid.Settings;
using Xceed.Wpf.DataGrid.Views;

using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using System.Windows.Input;

using Point = System.Drawing.Point;
using Size = System.Drawing.Size;
using MessageBox = System.Windows.Forms.MessageBox;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Derives from TemplateForm, which supplies MainPanel and the settings manager field manager
    /// used here; the class is not partial, so both come from the base form.
    /// </summary>
    public class BabyListForm : HiTrack_4_Win_PL.Forms.TemplateForm
    {
        #region Declarations
        #region Constants

        private const int RangeOption = 3;
        /// <summary>
        /// GetBabyList refuses to query once the composed where clause reaches 1290 characters. It
        /// shows a message and clears ListParametersLoaded and the selection gate, so the next
        /// Refresh rebuilds the clause from scratch.
        /// </summary>
        private const int WHERECLAUSE_MAXLENGTH = 1290;
        /// <summary>
        /// SetupUI puts this text in lblListNotVisibleMessage and hides DataGridPanel; the grid
        /// panel first becomes visible when GetBabyList runs, and RedockGrid places the label at
        /// the same spot as the grid.
        /// </summary>
        private const string GRID_NOT_VISIBLE_MESSAGE = "Specify criteria and click Refresh to load the Baby List";
        /// <summary>
        /// FillBirthFacilityBox gives the inserted "-All-" row this id, and
        /// GetAdvancedFilterCriteria drops the whole birth facility filter when it meets this id
        /// among the selected items.
        /// </summary>
        private const string ALL_FACILITY_GID = "BBBBBBBB-BBBB-BBBB-BBBB-BBBBBBBBBBBB";

        #endregion
        #region UI Declarations

        // Panels
        private System.Windows.Forms.Panel BasicFilterPanel;
        private System.Windows.Forms.Panel AdvancedFilterPanel;
        private System.Windows.Forms.Panel DataGridPanel;
        private System.Windows.Forms.Panel BabyButtonPanel;

        // Buttons
        private System.Windows.Forms.Button AddBabyBtn;
        private System.Windows.Forms.Button DeleteBabyBtn;

        // Labels
        private System.Windows.Forms.Label DOBFromLbl;
        private System.Windows.Forms.Label DOBToLbl;
        /// <summary>
        /// PulseEnabled works as a "criteria changed, refresh pending" cue: edits to the criteria
        /// turn it on, and a completed load or a rejected Refresh turns it off.
        /// </summary>
        private PulsingButtonCtl ReloadBtn;
        private System.Windows.Forms.Label MedicalIDLbl;
        private System.Windows.Forms.TextBox MedicalIDBox;
        private System.Windows.Forms.Label LastNameLbl;
        private System.Windows.Forms.TextBox LastNameBox;
        private System.Windows.Forms.Label FirstNameLbl;
        private System.Windows.Forms.TextBox FirstNameBox;
        private System.Windows.Forms.Label ResultLbl;
        private System.Windows.Forms.ComboBox ResultDDL;
        private System.Windows.Forms.Label BirthFacilityLbl;
        private System.Windows.Forms.ListBox BirthFacilityBox;

        private System.Windows.Forms.DateTimePicker DOBFromPick;
        private System.Windows.Forms.DateTimePicker DOBToPick;

        /// <summary>
        /// Business-layer object that runs the list, count, delete and medical ID lookup queries.
        /// It also holds the facility list data set that BirthFacilityBox is bound to.
        /// </summary>
        private HiTrack_4.BusinessLayer.babyList HTBLBabyList;

        // Grid data
        Xceed.Wpf.DataGrid.DataGridControl HTDataGridView = new DataGridControl();

        // Data
        private string WhereClause;
        /// <summary>
        /// Holds "Y" or "N" rather than a bool because it is passed as-is to fillBabyListDataSet.
        /// LoadBabyListParameters sets "Y" only for one tracking-status folder code, and
        /// CelSelected then disables delete and merge for every row.
        /// </summary>
        private string IsTransferredOutOfList = "N";
        /// <summary>
        /// True from the end of LoadBabyListParameters until GetBabyList finishes or bails out.
        /// GetBabyList builds the where clause itself only when this is false, so ReloadBtn_Click
        /// and DeleteBabyBtn_Click, which build it first, do not get it built twice.
        /// </summary>
        private bool ListParametersLoaded = false;
        /// <summary>
        /// Set in the constructor when any access right is named "Baby"; CelSelected copies it into
        /// DeleteBabyBtn.Enabled on every selection.
        /// </summary>
        private bool bAddDeleteRights = false;

        // Button panel
        private System.Windows.Forms.Button btnPrint;

        // QuickAdd
        private System.Windows.Forms.CheckBox cbShowOnlyNotes;
        private System.Windows.Forms.Panel pnlQuickAdd;
        private HiTrack_4_Win_PL.Controls.QuickAddCtl quickAddCtl1;
        /// <summary>
        /// Shared with MainForm.Session.Facility.Settings, so every form built in the session
        /// reuses the settings loaded by the first one.
        /// </summary>
        private HiTrack_4.BusinessLayer.Settings HTBLSettings;
        /// <summary>
        /// Decided once in SetupUI from access rights and the Show_Quick_Add setting; CelSelected
        /// reads it to decide whether a selected row opens the quick-add panel.
        /// </summary>
        private bool QuickAddAvailable = false;
        private System.Windows.Forms.Label lblListNotVisibleMessage;
        private System.Collections.ArrayList arrPrevSelectedIndices;
        /// <summary>
        /// Gate for HTDataGridView_SelectionChanged. GetBabyList clears it while it replaces the
        /// grid's items and sets it again just before reselecting the session baby, so swapping
        /// ItemsSource does not rebuild the session baby from a transient row.
        /// </summary>
        private bool bNeedToSetBaby = true;
        /// <summary>
        /// Set when milestone mode is toggled, because the two modes use different column sets. The
        /// next GetBabyList then runs the reset-view routine and clears the flag.
        /// </summary>
        private bool bNeedToResetView = false;

        private System.Windows.Forms.ToolTip ttRow;
        private System.Windows.Forms.CheckBox cbMilestones;
        /// <summary>
        /// Item order matters: the selected index is passed as Int16 to GetMileStoneBabyList, and
        /// SetupUI builds the items in a fixed order with the milestone counts in their text.
        /// </summary>
        private System.Windows.Forms.ComboBox ddlMilestones;
        private System.Windows.Forms.CheckBox chkAdvancedFind;
        private System.Windows.Forms.PictureBox pbxHelpIcon;
        /// <summary>
        /// Added to BabyButtonPanel by SetupUI and made visible only for users with edit,
        /// record-combination and merge rights; refreshBabyButtonPanel moves it according to the
        /// panel width.
        /// </summary>
        private MergeTogether mergeTogetherLauncher;
        private bool MergeTogetherIsChecked = false;

        /// <summary>
        /// Built in SetupUI rather than in InitializeComponent; it is the Windows Forms host that
        /// holds HTDataGridView inside DataGridPanel.
        /// </summary>
        private System.Windows.Forms.Integration.ElementHost WPFContainer;
        Xceed.Wpf.DataGrid.Settings.SettingsRepository XceedSettingsRepository;
        private System.Windows.Forms.Button btnResetDefaultView;

        // Column definitions
        private Hashtable ColumnDefinitions;
        /// <summary>
        /// Item positions must match the case numbers in PerformDoubleClickAction; inserting an
        /// item shifts every later action.
        /// </summary>
        private System.Windows.Forms.ComboBox ddlDoubleClickAction;
        private System.Windows.Forms.Label lblDoubleClickAction;
        /// <summary>
        /// Static because EventManager.RegisterClassHandler attaches to the DataRow type for the
        /// whole process and cannot be undone, so it must run once no matter how many of these
        /// forms are created.
        /// </summary>
        private static bool FirstTime = true;
        /// <summary>
        /// Static and set only from ddlDoubleClickAction. A value of -1 matches no case in
        /// PerformDoubleClickAction, so a double-click then does nothing beyond showing the back
        /// icon.
        /// </summary>
        private static int DoubleClickActionIndex = -1;

        // New controls
        private System.Windows.Forms.Label DaysAgoLbl;
        private System.Windows.Forms.TextBox txtDaysBehind;
        private System.Windows.Forms.Label DaysFrowNowLbl;
        private System.Windows.Forms.TextBox txtDaysAhead;
        private System.Windows.Forms.Label ApptsWithinLbl;
        private System.Windows.Forms.Label RecordsFilterLbl;
        /// <summary>
        /// Its selected index is sent to fillBabyListDataSet and mapped to printed labels in
        /// BuildCriteriaListForPrinting; index 0 ("All") means no record filter.
        /// </summary>
        private System.Windows.Forms.ComboBox ddlRecords;
        /// <summary>
        /// Index 0 means DOB and index 1 means Changed. It is only visible and read while Advanced
        /// Find is checked; otherwise the date fields fall back to birth date.
        /// </summary>
        private System.Windows.Forms.ComboBox ddlDateType;

        private System.ComponentModel.IContainer components = null;
        #endregion
        #endregion

        #region Construction / Initialization

        public BabyListForm()
        {
            // Evaluated before SetBabyListRetrievalCriteriaIntoSession fills in StateCode. A group
            // facility opened with no folder chosen therefore skips the initial query and only
            // pulses Refresh.
            bool bNeedToGetBabylist = true;
            if ((MainForm.Session.BabyList.StateCode == string.Empty) && MainForm.Session.Facility.InstanceRepresentsAGroup())
                bNeedToGetBabylist = false;

            InitializeComponent();

            HTBLBabyList = new babyList(MainForm.Session.DataConnection.ConnectString,
                                        MainForm.Session.User.Name,
                                        MainForm.Session.DatabaseTimeout);

            // The settings are loaded once per session facility and cached on it, so later form
            // instances take the else branch and skip the database read.
            if (MainForm.Session.Facility.Settings == null)
            {
                HTBLSettings = new Settings(MainForm.Session.DataConnection.ConnectString,
                                            MainForm.Session.User.Name,
                                            MainForm.Session.DatabaseTimeout);
                HTBLSettings.LoadData();
                MainForm.Session.Facility.Settings = HTBLSettings;
            }
            else
                HTBLSettings = MainForm.Session.Facility.Settings;

            // SetupUI needs HTBLSettings for the quick-add setting and HTBLBabyList for the
            // facility list, so both must exist before this call.
            SetupUI();
            // Creates manager; it must follow SetupUI, because the control array it receives
            // refers to controls SetupUI configures, and precede manager.LoadSettings below.
            InitializeSettingManager();

            // Runs before the ValueChanged handlers are attached below, so the date assignments it
            // makes neither pulse Refresh nor write normalized dates back into the session.
            SetBabyListRetrievalCriteriaIntoSession();

            // SetupUI's setting of ddlMilestones.SelectedIndex fires
            // ddlMilestones_SelectedIndexChanged, which turns the pulse on; this line clears it
            // again.
            ReloadBtn.PulseEnabled = false;

            // The grid panel is placed by hand in RedockGrid rather than docked, so every resize
            // of the form has to recompute its bounds.
            this.Resize += new EventHandler(HTDataGridViewResizeHandler);

            // Events
            DOBFromPick.ValueChanged += new EventHandler(AdvancedCriteria_Changed);
            // Every criteria control reports to AdvancedCriteria_Changed, which pulses Refresh;
            // the two date pickers also write normalized start and end days into the session
            // there.
            DOBToPick.ValueChanged += new EventHandler(AdvancedCriteria_Changed);
            MedicalIDBox.TextChanged += new EventHandler(AdvancedCriteria_Changed);
            LastNameBox.TextChanged += new EventHandler(AdvancedCriteria_Changed);
            FirstNameBox.TextChanged += new EventHandler(AdvancedCriteria_Changed);
            ResultDDL.SelectedIndexChanged += new EventHandler(AdvancedCriteria_Changed);
            BirthFacilityBox.SelectedIndexChanged += new EventHandler(AdvancedCriteria_Changed);
            cbShowOnlyNotes.CheckedChanged += new EventHandler(AdvancedCriteria_Changed);
            ddlDateType.SelectedIndexChanged += new EventHandler(AdvancedCriteria_Changed);

            // A quick-add save hides the panel and reloads the list through
            // quickAddCtl1_ItemAdded.
            quickAddCtl1.ItemAdded += new QuickAddCtl.ItemAddedHandler(quickAddCtl1_ItemAdded);

            chkAdvancedFind.CheckedChanged += new EventHandler(chkAdvancedFind_CheckedChanged);

            // Merge together event
            mergeTogetherLauncher.CombineCheckedChanged += new MergeTogether.Combine_CheckedChanged(mergeTogetherLauncher_CombineCheckedChanged);

            // New event hooks
            txtDaysBehind.TextChanged += new EventHandler(AdvancedCriteria_Changed);
            txtDaysAhead.TextChanged += new EventHandler(AdvancedCriteria_Changed);
            // Both GotFocus and Click select the whole text, so typing a new number replaces the
            // old one instead of appending to it.
            txtDaysAhead.GotFocus += new EventHandler(txtDaysAhead_GotFocus);
            txtDaysAhead.Click += new EventHandler(txtDaysAhead_GotFocus);
            txtDaysBehind.GotFocus += new EventHandler(txtDaysBehind_GotFocus);
            txtDaysBehind.Click += new EventHandler(txtDaysBehind_GotFocus);

            // AccessRight "Add/Delete" Enable Add/Delete Buttons
            Context.AccessRightCollection HTAccessRights = MainForm.Session.User.AccessRights;
            // Only the exact, case-sensitive name "Baby" grants add and delete; the loop stops at
            // the first match.
            for (int i = 0; i < HTAccessRights.Count; i++)
            {
                if (HTAccessRights[i].Name == "Baby")
                {
                    this.bAddDeleteRights = true;
                    break;
                }
            }
            // Only Enabled is decided here; SetupUI has already set the button's visibility from
            // the "Add New Records" right and the demo limit.
            AddBabyBtn.Enabled = bAddDeleteRights;

            // Starts with nothing selected. chkAdvancedFind_CheckedChanged selects row 0 ("-All-")
            // when the panel opens with no selection.
            BirthFacilityBox.SelectedIndex = -1;
            // Called before the list loads and before AdvancedCriteriaPresent, so whatever it
            // restores is already in the controls when they are read.
            manager.LoadSettings();
            // SetupUI sets cbMilestones.Checked from the session, which can fire
            // cbMilestones_CheckedChanged and set this flag; clearing it here keeps the first load
            // from resetting the column layout.
            bNeedToResetView = false;
            arrPrevSelectedIndices = new ArrayList(BirthFacilityBox.SelectedIndices);

            if (bNeedToGetBabylist)
            {
                GetBabyList();
            }
            else
            {
                ReloadBtn.PulseEnabled = true;
            }

            // Restored criteria reopen the advanced panel. Checking the box fires
            // chkAdvancedFind_CheckedChanged, which pulses Refresh, so the pulse is cleared right
            // after because the list was just loaded with those criteria.
            if (AdvancedCriteriaPresent())
            {
                chkAdvancedFind.Checked = true;
                ReloadBtn.PulseEnabled = false;
            }

            // Runs last, after the advanced panel's visibility is final, so the grid bounds
            // account for it.
            RedockGrid();
        }

        #endregion

        #region Public Methods

        /// <summary>
        /// Only toggles the check box; chkAdvancedFind_CheckedChanged shows or hides the panel,
        /// clears fields and pulses Refresh.
        /// </summary>
        public void DoSearch()
        {
            chkAdvancedFind.Checked = !chkAdvancedFind.Checked;
        }

        /// <summary>
        /// Returns "" when the business object is missing, and the exception message instead of
        /// throwing when the count query fails, so callers always get a string to display.
        /// </summary>
        public string TotalBabyCountString()
        {
            if (HTBLBabyList == null)
                return "";

            bool IsTransferredOut = false;
            if (IsTransferredOutOfList.Equals("Y"))
                IsTransferredOut = true;

            try
            {
                // The transferred-out flag and the group flag are passed so the count covers the
                // same scope as the current folder; the result is suffixed with a fixed sentence.
                return HTBLBabyList.BabyFacilityCount(MainForm.Session.Facility.Id,
                    IsTransferredOut,
                    MainForm.Session.Facility.InstanceRepresentsAGroup()).ToString()
                    + " Total Records at Facility or Facility Group.";
            }
            catch (Exception ex)
            {
                return ex.Message;
            }
        }

        #endregion

        #region Private Methods
        #region Events

        private void txtDaysBehind_GotFocus(object sender, EventArgs e)
        {
            // Any exception from SelectAll is swallowed, so a focus event never breaks input.
            try { txtDaysBehind.SelectAll(); } catch { }
        }

        private void txtDaysAhead_GotFocus(object sender, EventArgs e)
        {
            try { txtDaysAhead.SelectAll(); } catch { }
        }

        /// <summary>
        /// The next_ra column exists only in the non-milestone column set. It is shown when either
        /// day box holds text, and hidden whenever milestones are checked; with no columns yet the
        /// method does nothing.
        /// </summary>
        private void ApptColumnsToggle()
        {
            if (HTDataGridView.Columns.Count > 0)
            {
                if (!cbMilestones.Checked)
                {
                    if (HTDataGridView.Columns["next_ra"] != null)
                        HTDataGridView.Columns["next_ra"].Visible = ((txtDaysAhead.Text.Trim() != "") || (txtDaysBehind.Text.Trim() != ""));
                }
                else
                {
                    if (HTDataGridView.Columns["next_ra"] != null)
                        HTDataGridView.Columns["next_ra"].Visible = false;
                }
            }
        }

        /// <summary>
        /// Public entry that prepares an appointment-window search without loading it. The text
        /// changes pulse Refresh, and the caller or the user then runs the query.
        /// </summary>
        public void SetupAppointmentFilters(int days_back, int days_ahead)
        {
            // Milestones are turned off first, because GetBabyList blanks both day boxes whenever
            // cbMilestones is checked.
            cbMilestones.Checked = false;
            ClearAdvancedFilterFields();
            // If the box was unchecked this fires chkAdvancedFind_CheckedChanged and opens the
            // panel; if it was already checked, nothing else runs and the fields cleared above
            // stay empty.
            chkAdvancedFind.Checked = true;
            txtDaysAhead.Text = Convert.ToString(days_ahead);
            txtDaysBehind.Text = Convert.ToString(days_back);
            // The records filter goes back to "All" because GetBabyList refuses to combine
            // duplicate-record filters with appointment filters.
            ddlRecords.SelectedIndex = 0;
        }

        private void mergeTogetherLauncher_CombineCheckedChanged(bool Checked)
        {
            MergeTogetherIsChecked = Checked;
            // Re-lays the button panel, since a checked merge needs room for the launcher and may
            // hide the double-click controls.
            refreshBabyButtonPanel();
        }

        /// <summary>
        /// Registered as a class handler for every Xceed DataRow in the process, so it checks both
        /// the mouse button and that the navigator is currently showing the baby list before
        /// acting.
        /// </summary>
        void HTDataGridView_DataRow_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (e.ChangedButton != MouseButton.Left)
                return;
            if (MainForm.htNav.CurrentForm != Navigator.NavigationAction.BabyList)
                return;

            PerformDoubleClickAction();
        }

        /// <summary>
        /// Decides whether the selected baby may be opened, then runs the action chosen in
        /// ddlDoubleClickAction. Keyboard Enter in HTDataGridView_KeyDown uses the same path.
        /// </summary>
        private void PerformDoubleClickAction()
        {
            bool bAllowed = false;
            // Without a centralized database every double-click is allowed. The restriction below
            // applies only when the current folder's StateCode equals the one tracking-status code
            // tested.
            if (!MainForm.Session.Centralized_Database)
                bAllowed = true;
            else
            {
                if (MainForm.Session.BabyList.StateCode.Equals("AD105D1A-B10F-ACE0-0000-000000000003"))
                {
                    // Guid.ToString yields lowercase text, so the literal is lowered to make the
                    // comparison match regardless of the literal's case.
                    string tranferredOut = "AD105D1A-B10F-ACE0-0000-000000000003".ToLower();
                    if (MainForm.Session.Baby.TrackingStatus.TrackingStatusCode.ToString().ToLower() != tranferredOut)
                    {
                        // Inside that folder, a baby whose tracking status is not that code may be
                        // opened only from a group facility; a baby whose status matches is always
                        // allowed.
                        if (MainForm.Session.Facility.InstanceRepresentsAGroup())
                            bAllowed = true;
                        else
                            bAllowed = false;
                    }
                    else
                        bAllowed = true;
                }
                else
                    bAllowed = true;
            }

            if (bAllowed)
            {
                // The back icon is shown before any action runs, even for the two actions that do
                // not navigate.
                MainForm.htNav.MainForm.frmHeader.GoBackIconVisible = true;
                Navigator.NavigationAction action = Navigator.NavigationAction.NULL;

                // Cases follow the item order of ddlDoubleClickAction. Cases 12 and 13 act in
                // place and leave action as NULL, so no navigation follows them; -1 or any other
                // index does nothing.
                switch (DoubleClickActionIndex)
                {
                    case 0: action = Navigator.NavigationAction.BabyPicture; break;
                    case 1: action = Navigator.NavigationAction.TrackingOptions; break;
                    case 2: action = Navigator.NavigationAction.Demographics; break;
                    case 3: action = Navigator.NavigationAction.Screening; break;
                    case 4: action = Navigator.NavigationAction.RiskIndicators; break;
                    case 5: action = Navigator.NavigationAction.Diagnostics; break;
                    case 6: action = Navigator.NavigationAction.HearingDisposition; break;
                    case 7: action = Navigator.NavigationAction.Amplification; break;
                    case 8: action = Navigator.NavigationAction.EIServices; break;
                    case 9: action = Navigator.NavigationAction.BabyLetters; break;
                    case 10: action = Navigator.NavigationAction.Transfer; break;
                    case 11: action = Navigator.NavigationAction.RecomActions; break;
                    case 12:
                        // The report request receives the form and the business object by ref,
                        // together with the session's baby, facility, connection and user.
                        ReportDisplayForm frm = new ReportDisplayForm();
                        HiTrack_4.BusinessLayer.EventTestFreq ETF = new HiTrack_4.BusinessLayer.EventTestFreq(MainForm.Session.DataConnection.ConnectString,
                                                                      MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
                        LetterUtilities.RequestIndividualDxReport(MainForm.Session.Baby.Id,
                                                      MainForm.Session.Facility.Id,
                                                      MainForm.Session.Facility.Name,
                                                      ref ETF,
                                                      ref frm,
                                                      MainForm.Session.DataConnection.ConnectString, true, MainForm.Session.User.Id);
                        break;
                    case 13:
                        // Adds the session baby to the basket on the docked right-hand form
                        // instead of opening a screen.
                        MainForm.htNav.MainForm.frmRightDocked.AddBabyByIDExternally(MainForm.Session.Baby.Id);
                        break;
                }

                if (action != Navigator.NavigationAction.NULL)
                {
                    // Only a NotAuthorized result is reported; any other navigation result is
                    // accepted silently.
                    if (MainForm.htNav.ChangeCurrentForm(action) == Navigator.NavigationResult.NotAuthorized)
                    {
                        MessageBox.Show("Your current access rights do not provide access to this feature.");
                    }
                }
            }
            else
            {
                // Reached only in the centralized-database case above when the baby may not be
                // opened from a single facility.
                MessageBox.Show("Record could not be opened for this baby because this baby was transferred to another Facility.");
            }
        }

        /// <summary>
        /// Attached as PreviewKeyDown, so it sees keys before the grid does. An empty grid forwards
        /// every key to the main form's handler. Up and Down move one row only inside the bounds;
        /// at the first or last row they fall through to the final branch and are forwarded. For
        /// example, with 5 rows and row 4 selected, Down is forwarded.
        /// </summary>
        private void HTDataGridView_KeyDown(object sender, System.Windows.Input.KeyEventArgs e)
        {
            if (HTDataGridView.Items.Count == 0)  // WPF grid instance of RecordCount
            {
                // Grid empty, pass to mainform KeyDown handler.
                Keys key = (Keys)System.Windows.Input.KeyInterop.VirtualKeyFromKey(e.Key);
                System.Windows.Forms.KeyEventArgs keyevent = new System.Windows.Forms.KeyEventArgs(key);
                MainForm.htNav.MainForm.MainForm_KeyDown(HTDataGridView, keyevent);
            }
            else if ((e.Key == Key.Down) && (HTDataGridView.SelectedIndex < HTDataGridView.Items.Count - 1))
            {
                HTDataGridView.SelectedIndex += 1;
            }
            else if ((e.Key == System.Windows.Input.Key.Up) && (HTDataGridView.SelectedIndex > 0))
            {
                HTDataGridView.SelectedIndex -= 1;
            }
            else if (e.Key == System.Windows.Input.Key.Home)
            {
                // Home and End set both the grid's SelectedIndex and the collection view's current
                // position, keeping selection and currency on the same row.
                HTDataGridView.SelectedIndex = 0;
                Xceed.Wpf.DataGrid.DataGridCollectionView Items = (Xceed.Wpf.DataGrid.DataGridCollectionView)HTDataGridView.ItemsSource;
                Items.MoveCurrentToPosition(0);
            }
            else if (e.Key == System.Windows.Input.Key.End)
            {
                HTDataGridView.SelectedIndex = HTDataGridView.Items.Count - 1;
                Xceed.Wpf.DataGrid.DataGridCollectionView Items = (Xceed.Wpf.DataGrid.DataGridCollectionView)HTDataGridView.ItemsSource;
                Items.MoveCurrentToPosition(HTDataGridView.Items.Count - 1);
            }
            else if (e.Key == System.Windows.Input.Key.Return)
            {
                // Enter runs the same action as a double-click on the selected row.
                PerformDoubleClickAction();
            }
            else if (e.Key == System.Windows.Input.Key.Delete)
            {
                // PerformClick only raises Click when the button can be selected, so Delete does
                // nothing while DeleteBabyBtn is disabled, as it is after every load until a row
                // is selected.
                DeleteBabyBtn.PerformClick();
            }
            else if ((System.Windows.Input.Keyboard.Modifiers == System.Windows.Input.ModifierKeys.Control)
                && (e.Key == System.Windows.Input.Key.P))
            {
                btnPrint.PerformClick();
            }
            else
            {
                // Un-handled, pass KeyDown to main form keydown handler 
                Keys key = (Keys)System.Windows.Input.KeyInterop.VirtualKeyFromKey(e.Key);
                // WPF reports F10 as e.Key == Key.System with F10 in SystemKey, so the key
                // converted from e.Key above would not be F10 without this override.
                if (e.SystemKey == System.Windows.Input.Key.F10) //Special case: Pass F10 back to parent WPF handler
                {
                    key = Keys.F10;
                    e.Handled = true; //Must return eventhandled, or WPF will use the event.
                }
                System.Windows.Forms.KeyEventArgs keyevent = new System.Windows.Forms.KeyEventArgs(key);
                MainForm.htNav.MainForm.MainForm_KeyDown(HTDataGridView, keyevent);
            }
        }

        private void HTDataGridView_SelectionChanged(object sender, DataGridSelectionChangedEventArgs e)
        {
            // CelSelected runs only while the gate is open; GetBabyList closes it while it swaps
            // the grid's items.
            if (bNeedToSetBaby)
                CelSelected();
        }

        /// <summary>
        /// After a sort, the session baby is looked up again by id, so the selection follows the
        /// baby rather than keeping its old row index.
        /// </summary>
        private void HTDataGridView_Sorted(object sender, EventArgs e)
        {
            System.Guid curr_baby = MainForm.Session.Baby.Id;
            bool bFoundBabyInNewList = false;
            SetSelectedBabyById(MainForm.Session.Baby.Id);
        }

        /// <summary>
        /// Builds the Xceed settings repository and the form's settings manager. The control array
        /// lists the quick-add panel, both date pickers and the merge launcher; the numeric and
        /// boolean arguments are passed to the factory as they stand.
        /// </summary>
        private void InitializeSettingManager()
        {
            // Don't store Date settings.
            XceedSettingsRepository = new Xceed.Wpf.DataGrid.Settings.SettingsRepository();
            System.Windows.Forms.Control[] ExScopeScreenHighlight = new System.Windows.Forms.Control[] { pnlQuickAdd, DOBFromPick, DOBToPick, mergeTogetherLauncher };
            manager = SettingsManagerFactory.CreateSettingsManager(
                1,
                this,
                new IgnoreControlTypeRequest(false, true, false, false, false, false),
                ExScopeScreenHighlight);
        }

        /// <summary>
        /// True when any advanced field differs from its cleared state, where index 0 of each
        /// drop-down is its default. BirthFacilityBox.SelectedIndex returns the lowest selected
        /// index, so a selection that includes row 0 ("-All-") does not count; for example,
        /// selecting rows 0 and 3 gives 0.
        /// </summary>
        private bool AdvancedCriteriaPresent()
        {
            if ((LastNameBox.Text != string.Empty) || (FirstNameBox.Text != string.Empty) || (MedicalIDBox.Text != string.Empty)
                || ResultDDL.SelectedIndex > 0 || ddlRecords.SelectedIndex > 0 || ddlDateType.SelectedIndex > 0
                || BirthFacilityBox.SelectedIndex > 0 || cbShowOnlyNotes.Checked
                || txtDaysBehind.Text != string.Empty || txtDaysAhead.Text != string.Empty)
                return true;
            else
                return false;
        }

        /// <summary>
        /// On the first load of the session, StateCode is empty, so a default folder code and name
        /// are chosen by whether the facility is a group, the title is set, and the start date is
        /// pushed into the picker. Later loads only restore the session dates into the pickers.
        /// </summary>
        private void SetBabyListRetrievalCriteriaIntoSession()
        {
            bool bFirstSideBarLoad = (MainForm.Session.BabyList.StateCode == string.Empty);
            if (bFirstSideBarLoad)
            {
                if (MainForm.Session.Facility.InstanceRepresentsAGroup())
                {
                    MainForm.Session.BabyList.StateCode = "BBBBBBBB-FA1C-4398-9230-045D3CE59640";
                    MainForm.Session.BabyList.StateName = "All Data for " + MainForm.Session.Facility.Name;
                }
                else
                {
                    MainForm.Session.BabyList.StateCode = "BBBBBBBB-FA1C-4398-9230-045D3CE59642";
                    MainForm.Session.BabyList.StateName = "Inpatient Screening Baby List";
                }
                MainForm.htNav.TitleHeader = MainForm.Session.BabyList.StateName;
                DOBFromPick.Value = MainForm.Session.BabyList.StartDate;
                // On the first load the end date flows the other way, from the picker's current
                // value into the session.
                MainForm.Session.BabyList.EndDate = DOBToPick.Value;
            }
            else
            {
                // Assigning DateTimePicker.Value outside MinDate..MaxDate throws
                // ArgumentOutOfRangeException, so an out-of-range session date leaves the picker's
                // current value in place.
                if (MainForm.Session.BabyList.StartDate >= DOBFromPick.MinDate && MainForm.Session.BabyList.StartDate <= DOBFromPick.MaxDate)
                    DOBFromPick.Value = MainForm.Session.BabyList.StartDate;
                if (MainForm.Session.BabyList.EndDate >= DOBToPick.MinDate && MainForm.Session.BabyList.EndDate <= DOBToPick.MaxDate)
                    DOBToPick.Value = MainForm.Session.BabyList.EndDate;
            }
        }

        private void HTDataGridViewResizeHandler(object sender, EventArgs e)
        {
            RedockGrid();
        }

        /// <summary>
        /// Places the grid panel and the "not loaded" label by hand. It starts at the advanced
        /// panel's Y and spans the form height minus the basic panel, the button panel and 20. For
        /// example, with a client height of 768, a basic panel of 83 and a button panel of 40, the
        /// height is 625. With the advanced panel (136) visible, the grid moves down 136 and the
        /// height becomes 489; the quick-add panel (168) then leaves 321.
        /// </summary>
        private void RedockGrid()
        {
            Point location = new Point(15, AdvancedFilterPanel.Location.Y);
            Size gridsize = new Size(MainPanel.ClientSize.Width - 20, this.ClientSize.Height - BasicFilterPanel.ClientSize.Height - BabyButtonPanel.ClientSize.Height - 20);
            if (AdvancedFilterPanel.Visible)
            {
                location = new Point(15, location.Y + AdvancedFilterPanel.ClientSize.Height);
                gridsize = new Size(gridsize.Width, gridsize.Height - AdvancedFilterPanel.ClientSize.Height);
            }
            if (pnlQuickAdd.Visible)
            {
                gridsize = new Size(gridsize.Width, gridsize.Height - pnlQuickAdd.Height);
            }

            lblListNotVisibleMessage.Location = location;
            DataGridPanel.Location = location;
            DataGridPanel.Size = gridsize;
        }

        /// <summary>
        /// Rebuilds WhereClause from scratch: advanced criteria first when Advanced Find is
        /// checked, then the folder qualifier. It always resets IsTransferredOutOfList first, and
        /// sets ListParametersLoaded so GetBabyList uses the result without rebuilding it.
        /// </summary>
        private void LoadBabyListParameters()
        {
            IsTransferredOutOfList = "N";
            WhereClause = "";

            // Copies the raw picker values into the session. AdvancedCriteria_Changed stores
            // start-of-day and end-of-day values instead, and GetBabyList extends the end date to
            // 23:59:59 anyway.
            MainForm.Session.BabyList.StartDate = DOBFromPick.Value;
            MainForm.Session.BabyList.EndDate = DOBToPick.Value;

            if (chkAdvancedFind.Checked)
                GetAdvancedFilterCriteria();

            string TrackingStatusOnBabyListQualifier = " tracking_status in ('AD105D1A-B10F-ACE0-0000-000000000001','AD105D1A-B10F-ACE0-0000-000000000006')";
            string TrackingStateTransferredOut = "AD105D1A-B10F-ACE0-0000-000000000003";

            // Tracking-status folders: one code expands to three baby_state alternatives joined by
            // OR, each combined with the tracking-status qualifier; one other code sets the
            // transferred-out flag and adds no clause; every other code filters tracking_status to
            // the folder's own code.
            if (MainForm.Session.BabyList.IsTrackingStatusList)
            {
                if (MainForm.Session.BabyList.StateCode.Equals("AD105D1A-B10F-ACE0-0000-000000000006")) // Lost To Follow Up
                {
                    WhereClause += " AND ((baby_state = 'BBBBBBBB-FA1C-4398-9230-045D3CE59659' AND " + TrackingStatusOnBabyListQualifier + ")";
                    WhereClause += " OR (baby_state = 'BBBBBBBB-FA1C-4398-9230-045D3CE59660' AND " + TrackingStatusOnBabyListQualifier + ")";
                    WhereClause += " OR (baby_state = 'BBBBBBBB-FA1C-4398-9230-045D3CE59685' AND " + TrackingStatusOnBabyListQualifier + "))";
                }
                else if (MainForm.Session.BabyList.StateCode.Equals(TrackingStateTransferredOut))
                    IsTransferredOutOfList = "Y";
                else
                    WhereClause += " AND tracking_status = '" + MainForm.Session.BabyList.StateCode + "'";
            }
            else
            {
                // Other folders get the tracking-status qualifier unless StateCode is the one code
                // tested here; after ToUpper both the braced and the bare spelling of that code
                // are recognised.
                if ((MainForm.Session.BabyList.StateCode.ToUpper() != "{BBBBBBBB-FA1C-4398-9230-045D3CE59640}") &&
                    (MainForm.Session.BabyList.StateCode.ToUpper() != "BBBBBBBB-FA1C-4398-9230-045D3CE59640"))
                {
                    WhereClause += " AND " + TrackingStatusOnBabyListQualifier;
                }
            }
            ListParametersLoaded = true;
        }

        /// <summary>
        /// Appends advanced criteria to WhereClause, each as a clause starting with AND. Single
        /// quotes in typed text are doubled before being placed inside SQL string literals. The
        /// method relies on the caller having reset WhereClause first, as LoadBabyListParameters
        /// does.
        /// </summary>
        public void GetAdvancedFilterCriteria()
        {
            string MedidIDBoxValue = MedicalIDBox.Text;
            if (MedidIDBoxValue != "")
            {
                // Milestone mode queries a view whose column is medical_id; the normal list
                // filters through the MEDI alias on IDNumber.
                if (MainForm.Session.BabyList.MilestoneMode)
                    WhereClause += " AND medical_id like '%" + MedidIDBoxValue.Replace("'", "''") + "%'";
                else
                    WhereClause += " AND MEDI.IDNumber like '%" + MedidIDBoxValue.Replace("'", "''") + "%'";
            }

            String LastNameBoxValue = LastNameBox.Text.Trim();
            if (LastNameBoxValue != "")
            {
                // A trimmed last name of exactly 36 characters, the length of a hyphenated GUID
                // string, is matched exactly against BF.id instead of used as a name pattern.
                if (LastNameBoxValue.Length != 36)
                    WhereClause += " AND BF.last_name like '%" + LastNameBoxValue.Replace("'", "''") + "%'";
                else
                    WhereClause += " and BF.id = '" + LastNameBoxValue.Replace("'", "''") + "'";
            }

            // Unlike the last name, the first name is not trimmed, so surrounding spaces stay
            // inside the LIKE pattern.
            String FirstNameBoxValue = FirstNameBox.Text;
            if (FirstNameBoxValue != "")
                WhereClause += " AND BF.first_name like '%" + FirstNameBoxValue.Replace("'", "''") + "%'";

            // Birth Facility
            String BirthFacilityFilter = "";
            // Builds an OR list over the selected facilities. SelectedItems follow list order, and
            // FillBirthFacilityBox puts "-All-" first and "-Unknown-" last. "-All-" is therefore
            // reached first and clears the filter, and "-Unknown-" is reached after every other
            // selection is already in the string.
            for (int i = 0; i < BirthFacilityBox.SelectedItems.Count; i++)
            {
                System.Data.DataRowView rv = (System.Data.DataRowView)BirthFacilityBox.SelectedItems[i];
                Guid facid;
                if (rv.Row.IsNull(0))
                    facid = System.Guid.Empty;
                else
                    facid = (Guid)rv.Row[0];
                if (facid.Equals(System.Guid.Empty))
                {
                    // "-Unknown-" with others: Remove(0, 5) strips the leading "AND (" from the
                    // string built so far, and the is-null test is prepended. For example,
                    // facility A then Unknown gives "AND (birthing_facility_id is null OR
                    // birthing_facility_id='A' OR ", which is terminated below.
                    if (BirthFacilityBox.SelectedItems.Count > 1)
                        BirthFacilityFilter = "AND (birthing_facility_id is null OR " + BirthFacilityFilter.Remove(0, 5); // Remove the 'and'
                    else
                        BirthFacilityFilter += " AND (birthing_facility_id is null)";
                }
                else
                {
                    if (facid.Equals(new Guid(ALL_FACILITY_GID)))
                    {
                        BirthFacilityFilter = ""; // All, no filter
                        break;
                    }
                    else
                    {
                        // With several selections, the first opens the parenthesis and each entry
                        // ends in " OR "; a single selection produces a closed clause at once.
                        if (BirthFacilityBox.SelectedItems.Count > 1)
                        {
                            if (i == 0)
                                BirthFacilityFilter += "AND (birthing_facility_id='" + facid.ToString() + "' OR ";
                            else
                                BirthFacilityFilter += "birthing_facility_id='" + facid.ToString() + "' OR ";
                        }
                        else
                            BirthFacilityFilter += " AND (birthing_facility_id='" + facid.ToString() + "')";
                    }
                }
            }
            // Cuts the trailing "OR " (3 characters) and closes the parenthesis. For example, A
            // and B give "AND (birthing_facility_id='A' OR birthing_facility_id='B' )".
            if ((BirthFacilityBox.SelectedItems.Count > 1) && (BirthFacilityFilter != "")) // Terminate the list
            {
                BirthFacilityFilter = BirthFacilityFilter.Substring(0, BirthFacilityFilter.Length - 3);
                BirthFacilityFilter += ')';
            }
            WhereClause += BirthFacilityFilter;

            // Baby Results
            String ResultFilter = "";
            // Indexes follow ResultDDL's item order. Index 0 adds nothing, 1 to 5 test membership
            // in baby_classification against fixed codes, and 6 requires an event row of type 'D'.
            // Every case except 0 also requires BF.deceased='N'.
            int ResultCriteria = ResultDDL.SelectedIndex;
            if (ResultCriteria == 1)
            {
                ResultFilter = "A1D54BAB-E500-0000-0000-000000000086";
                WhereClause += " AND BF.id in (Select baby_id From baby_classification WHERE classf_code = '" + ResultFilter + "') and BF.deceased='N' ";
            }
            else if (ResultCriteria == 2)
            {
                ResultFilter = "A1D54BAB-E500-0000-0000-00000000001A";
                WhereClause += " AND BF.id not in (Select baby_id From baby_classification WHERE classf_code = '" + ResultFilter + "') and BF.deceased='N' ";
            }
            else if (ResultCriteria == 3)
            {
                ResultFilter = "A1D54BAB-E500-0000-0000-000000000061";
                WhereClause += " AND BF.id not in (Select baby_id From baby_classification WHERE classf_code = '" + ResultFilter + "') and BF.deceased='N' ";
                // Case 3 adds a second exclusion over two more classification codes, without a
                // deceased test of its own.
                string OtherClassfSecondParam = "";
                string OtherClassfThirdParam = "";
                OtherClassfSecondParam = "A1D54BAB-E500-0000-0000-00000000001A";
                OtherClassfThirdParam = "A1D54BAB-E500-0000-0000-000000000069";
                WhereClause += " AND BF.id not in (Select baby_id From baby_classification WHERE classf_code in ('" + OtherClassfSecondParam + "','" + OtherClassfThirdParam + "')) ";
            }
            else if (ResultCriteria == 4)
            {
                ResultFilter = "A1D54BAB-E500-0000-0000-000000000081";
                WhereClause += " AND BF.id in (Select baby_id From baby_classification WHERE classf_code = '" + ResultFilter + "') and BF.deceased='N' ";
            }
            else if (ResultCriteria == 5)
            {
                ResultFilter = "A1D54BAB-E500-0000-0000-000000000085";
                WhereClause += " AND BF.id in (Select baby_id From baby_classification WHERE classf_code = '" + ResultFilter + "') and BF.deceased='N' ";
            }
            else if (ResultCriteria == 6)
            {
                WhereClause += " AND BF.id in (Select baby_id From event WHERE baby_id=BF.id and event_type='D') and BF.deceased='N' ";
            }

            if (cbShowOnlyNotes.Checked)
            {
                // Keeps babies that own at least one Property row of the fixed object type, apart
                // from rows named SourcePrimaryKey.
                WhereClause += " AND BF.id in (select obj_id from Property where obj_type = '{12121212-FA1C-4398-9230-045D3CE59602}' and property_name != 'SourcePrimaryKey')";
            }

            // Milestone queries run against a view, so every occurrence of the text BF.id is
            // rewritten to the view's name; no other text is changed.
            if (MainForm.Session.BabyList.MilestoneMode)
                WhereClause = WhereClause.Replace("BF.id", "vwBabyFullForFacility.id");
        }
        #endregion

        #region Method(s) for populating the BabyGrid
        /// <summary>
        /// Two paths lead to the same grid setup. If the session is not flagged for reload and
        /// holds a cached table, that table is reused without a query. Otherwise the where clause
        /// is built if needed, its length is checked, and the normal or milestone query runs. Both
        /// paths then rebuild the collection view, columns, title and selection.
        /// </summary>
        public void GetBabyList()
        {
            bNeedToSetBaby = false;
            System.Data.DataTable dtBabyList;
            bool bPreliminaryFilterApplied = false;
            long TotalBabies = 0;
            int DateSelect = 0;
            // The wait UI is shown here and hidden on every return path below, including the two
            // early error returns.
            MainForm.ShowUserWaitUI(true);
            DataGridPanel.Visible = true;
            DataGridPanel.BringToFront();
            MainForm.htNav.MainForm.frmHeader.GoBackIconVisible = false;
            // Runs against the columns from the previous load; the columns are cleared and rebuilt
            // further down.
            ApptColumnsToggle();

            if (!MainForm.Session.BabyList.bReloadBabyList && MainForm.Session.BabyList.dtLastBabyList != null)
            {
                dtBabyList = MainForm.Session.BabyList.dtLastBabyList;
                SetupColumnParameters();
                if (!MainForm.Session.BabyList.ReloadBabyListFacilityCount)
                {
                    // When the facility count is flagged for reload, TotalBabies stays 0 on the
                    // cached path.
                    TotalBabies = MainForm.Session.BabyList.BabyCount;
                }
            }
            else
            {
                // Milestone mode clears the appointment and duplicate-record filters before
                // querying, since those filters are not used together with milestones.
                if (cbMilestones.Checked)
                {
                    txtDaysBehind.Text = "";
                    txtDaysAhead.Text = "";
                    ddlRecords.SelectedIndex = 0;
                }
                // The date-type drop-down is read only with Advanced Find checked; otherwise
                // DateSelect stays 0.
                if (chkAdvancedFind.Checked)
                {
                    DateSelect = ddlDateType.SelectedIndex;
                }
                // The current grid settings are stored before the column definitions and the grid
                // are rebuilt.
                if (manager.ReadyToStore)
                    manager.StoreSettings();

                SetupColumnParameters();

                Guid state = Guid.Empty;
                if (!MainForm.Session.BabyList.IsTrackingStatusList)
                {
                    // Non-tracking folders pass their StateCode parsed as a GUID; the parse sits
                    // before the try block below. Tracking-status folders pass Guid.Empty.
                    state = new Guid(MainForm.Session.BabyList.StateCode);
                }

                if (!ListParametersLoaded)
                    LoadBabyListParameters();

                // Covers both freshly built and preloaded clauses; for example, many selected
                // birth facilities can push the clause past 1290 characters.
                if (WhereClause.Length >= WHERECLAUSE_MAXLENGTH)
                {
                    MainForm.ShowUserWaitUI(false);
                    MessageBox.Show("Your criteria is too complex for HI*TRACK to process successfully.\n\nPlease simplify your criteria and try again.", "HI*TRACK");
                    ListParametersLoaded = false;
                    bNeedToSetBaby = true;
                    return;
                }

                try
                {
                    if (!MainForm.Session.BabyList.MilestoneMode)
                    {
                        // -1 means "no bound". The boxes are trimmed and written back, and only
                        // numeric text is converted. For example, "14" ahead and "" behind give
                        // DaysAhead 14 and DaysBehind -1. MaxLength 5 keeps the value at most
                        // 99999.
                        int DaysAhead = -1;
                        int DaysBehind = -1;
                        txtDaysBehind.Text = txtDaysBehind.Text.Trim();
                        txtDaysAhead.Text = txtDaysAhead.Text.Trim();
                        if (txtDaysAhead.Text != "" && HiTrack_4.BusinessLayer.Common.IsNumericString(txtDaysAhead.Text))
                        {
                            DaysAhead = Convert.ToInt32(txtDaysAhead.Text);
                            bPreliminaryFilterApplied = true;
                            // Using a day filter resets the records drop-down to "All", so the
                            // query never receives both kinds of filter.
                            ddlRecords.SelectedIndex = 0;
                        }
                        if (txtDaysBehind.Text != "" && HiTrack_4.BusinessLayer.Common.IsNumericString(txtDaysBehind.Text))
                        {
                            DaysBehind = Convert.ToInt32(txtDaysBehind.Text);
                            bPreliminaryFilterApplied = true;
                            ddlRecords.SelectedIndex = 0;
                        }

                        // The end date is rebuilt at 23:59:59, so babies born at any time on the
                        // end day are included.
                        HTBLBabyList.fillBabyListDataSet(MainForm.Session.Facility.Id,
                                                         MainForm.Session.BabyList.StartDate,
                                                         new DateTime(MainForm.Session.BabyList.EndDate.Year, MainForm.Session.BabyList.EndDate.Month, MainForm.Session.BabyList.EndDate.Day, 23, 59, 59),
                                                         MainForm.Session.Facility.InstanceRepresentsAGroup(),
                                                         WhereClause,
                                                         state,
                                                         IsTransferredOutOfList,
                                                         DaysBehind,
                                                         DaysAhead,
                                                         ddlRecords.SelectedIndex,
                                                         DateSelect);
                        dtBabyList = HTBLBabyList.BabyListDataSet.Tables[0];
                    }
                    else
                    {
                        int ScreenCount = 0;
                        int HearingIDCount = 0;
                        int EnrolledCount = 0;
                        // The milestone counts are reloaded for each query and passed as Int16;
                        // Convert.ToInt16 throws OverflowException above 32767, which the catch
                        // below reports as a load failure.
                        MainForm.Session.Facility.LoadMilestoneNumbers(ref ScreenCount,
                                                                      ref HearingIDCount,
                                                                      ref EnrolledCount,
                                                                      MainForm.Session.User.Id);
                        // The milestone clause is prefixed with the date range on the chosen date
                        // column and the facility id, joined with the advanced criteria built
                        // earlier. DateTypeFilterField picks record_change_datetime only when
                        // Advanced Find is checked and "Changed" is selected.
                        WhereClause = "dbo.vwBabyFullForFacility." + DateTypeFilterField() + " >= '"
                                      + MainForm.Session.BabyList.StartDate.ToShortDateString()
                                      + " 00:00:00' and dbo.vwBabyFullForFacility." + DateTypeFilterField() + " <= '"
                                      + MainForm.Session.BabyList.EndDate.ToShortDateString()
                                      + " 23:59:59' and dbo.vwBabyFullForFacility.facility_id = '"
                                      + MainForm.Session.Facility.Id + "' " + WhereClause;

                        dtBabyList = HTBLBabyList.GetMileStoneBabyList(MainForm.Session.Facility.Id,
                                                         WhereClause,
                                                         state,
                                                         Convert.ToInt16(ScreenCount),
                                                         Convert.ToInt16(HearingIDCount),
                                                         Convert.ToInt16(EnrolledCount),
                                                         Convert.ToInt16(ddlMilestones.SelectedIndex)).Tables[0];
                    }

                    // Caches the result in the session and clears the reload flag, so returning to
                    // this form reuses the table until something flags a reload.
                    MainForm.Session.BabyList.dtLastBabyList = dtBabyList;
                    MainForm.Session.BabyList.bReloadBabyList = false;
                    // When the facility count is flagged, it is stored as -1 instead of being
                    // queried here, and the flag is cleared.
                    if (MainForm.Session.BabyList.ReloadBabyListFacilityCount)
                    {
                        TotalBabies = -1;
                        MainForm.Session.BabyList.BabyCount = TotalBabies;
                        MainForm.Session.BabyList.ReloadBabyListFacilityCount = false;
                    }
                    else
                    {
                        TotalBabies = MainForm.Session.BabyList.BabyCount;
                    }
                }
                catch (Exception ex)
                {
                    // On failure the previous ItemsSource stays in the grid, and both flags are
                    // reset so the next Refresh rebuilds the where clause.
                    MainForm.ShowUserWaitUI(false);
                    MessageBox.Show("HI*TRACK was unable to load the baby list.  You may need to restrict the range of data on the filters."
                        + "\n\nError Details:\n\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                    ListParametersLoaded = false;
                    bNeedToSetBaby = true;
                    return;
                }
            }

            // A new view is built over the table's DefaultView on each load. Auto-filters combine
            // with AND, and distinct values offered in the filter lists are limited to the rows
            // the other filters keep.
            Xceed.Wpf.DataGrid.DataGridCollectionView myGridCollection = new Xceed.Wpf.DataGrid.DataGridCollectionView(dtBabyList.DefaultView);
            myGridCollection.AutoFilterMode = AutoFilterMode.And;
            myGridCollection.DistinctValuesConstraint = DistinctValuesConstraint.Filtered;
            myGridCollection.AutoFilterValuesChanged += new EventHandler<AutoFilterValuesChangedEventArgs>(MyGridCollection_AutoFilterValuesChanged);

            try
            {
                // Existing columns are dropped so the columns created for the new ItemsSource can
                // take their definitions in ApplyGridView; a failure while clearing is ignored.
                if (HTDataGridView.Columns.Count > 0)
                    HTDataGridView.Columns.Clear();
            }
            catch { }

            HTDataGridView.ItemsSource = myGridCollection;
            ApplyGridView();

            // If a day filter was applied and the records filter is not "All" at this point, the
            // records filter is reset and the user is told the two cannot be combined.
            if ((bPreliminaryFilterApplied) && (ddlRecords.SelectedIndex > 0))
            {
                ddlRecords.SelectedIndex = 0;
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("Duplicate Record filters cannot be used at the same time as appointment filters.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }

            MainForm.htNav.TitleHeader = MainForm.Session.BabyList.StateName;
            // The title count is the grid's visible item count, with TotalBabies as the total.
            MainForm.htNav.SetTitleHeaderCountWithTotal(HTDataGridView.Items.Count, TotalBabies);

            btnResetDefaultView.Enabled = true;
            // Delete stays disabled until CelSelected runs for a selected row; an open quick-add
            // panel is closed because the old selection is gone.
            DeleteBabyBtn.Enabled = false;
            if (pnlQuickAdd.Visible)
            {
                pnlQuickAdd.Visible = false;
                RedockGrid();
            }

            bNeedToSetBaby = true;
            // The gate is reopened before the session baby is reselected, so the call below
            // reaches CelSelected and rebuilds the session baby from the new rows.
            RefreshSetSelectedBaby();
            // Marks the parameters as used, so the next load builds them again unless a caller
            // prepares them first.
            ListParametersLoaded = false;

            ReloadBtn.PulseEnabled = false;
            MainForm.ShowUserWaitUI(false);

            // An empty result with the advanced panel open is explained to the user. If a typed
            // medical ID exists outside the current criteria, the lookup text is shown and the
            // method returns; otherwise a generic message names the folder.
            if ((HTDataGridView.Items.Count == 0) && AdvancedFilterPanel.Visible)
            {
                if (MedicalIDBox.Text.Trim() != "")
                {
                    String medidCriteria = "";
                    medidCriteria = HTBLBabyList.MedicalIDLookup(MainForm.Session.Facility.Id, MedicalIDBox.Text.Trim());
                    if (medidCriteria != "")
                    {
                        MessageBox.Show("A baby with this Medical ID was found outside "
                            + " of the current folder, DOB filters or Advanced criteria:\n" + medidCriteria
                            , "HI*TRACK",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Asterisk);
                        return;
                    }
                }

                // Drops the " Baby List" suffix from the folder name; for example, "Inpatient
                // Screening Baby List" becomes "Inpatient Screening".
                string folderName = MainForm.Session.BabyList.StateName.IndexOf(" Baby List") > -1 ? MainForm.Session.BabyList.StateName.Substring(0, MainForm.Session.BabyList.StateName.IndexOf(" Baby List")) : MainForm.Session.BabyList.StateName;
                string txt = "";
                txt = "No babies matching this criteria were found in the $FOLDERNAME list.  You may need to change your filter options.".Replace("$FOLDERNAME", folderName);
                MessageBox.Show(txt, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);

                MedicalIDBox.Focus();
            }

            if (bNeedToResetView)
            {
                btnResetDefaultView_Click(null, null);
                bNeedToResetView = false;
                btnResetDefaultView_Click(null, null); //init of grid colWidth only apply on 2nd try...if done above - believe there may be a delayed WPF render?
            }

            WPFContainer.Width += 1; //This is required to make the grid canvas refresh in some circumstances! Otherwise, data rows would not show until making resize/I-Bar.
        }

        /// <summary>
        /// Column used in the milestone date-range clause. Only Advanced Find with index 1 selects
        /// the change timestamp; every other combination uses the birth date.
        /// </summary>
        private string DateTypeFilterField()
        {
            if (chkAdvancedFind.Checked)
            {
                if (ddlDateType.SelectedIndex == 1) // Last Updated
                    return "record_change_datetime";
                else
                    return "birth_datetime";
            }
            else
                return "birth_datetime";
        }

        /// <summary>
        /// Printed label matching DateTypeFilterField's choice, used at the start of the first
        /// criteria line.
        /// </summary>
        private string DateTypeFilterName()
        {
            if (chkAdvancedFind.Checked)
            {
                if (ddlDateType.SelectedIndex == 1)
                    return "Changed";
                else
                    return "DOB";
            }
            else
                return "DOB";
        }

        /// <summary>
        /// An auto-filter change subscribes a handler that runs on the next mouse move over the
        /// grid, refreshes the title, and unsubscribes itself.
        /// </summary>
        private void MyGridCollection_AutoFilterValuesChanged(object sender, Xceed.Wpf.DataGrid.AutoFilterValuesChangedEventArgs e)
        {
            this.HTDataGridView.PreviewMouseMove += new System.Windows.Input.MouseEventHandler(RefreshTitleHeaderEventHandler);
        }

        private void RefreshSetSelectedBaby()
        {
            // An empty grid hides the file-folder icon and the action form instead of selecting
            // anything.
            if (HTDataGridView.Items.Count > 0)
                SetSelectedBabyById(MainForm.Session.Baby.Id);
            else
            {
                MainForm.htNav.MainForm.frmHeader.FileFolderIconVisible = false;
                MainForm.htNav.MainForm.ActionFormVisible = false;
            }
        }

        /// <summary>
        /// Lines for the print header. Every free-text value is XML-escaped because btnPrint_Click
        /// places these lines inside a XAML attribute. Advanced criteria appear only while the
        /// advanced panel is visible; the milestone line appears whenever milestones are checked.
        /// </summary>
        private System.Collections.ArrayList BuildCriteriaListForPrinting()
        {
            System.Collections.ArrayList criteriaList = new System.Collections.ArrayList();
            criteriaList.Add(DateTypeFilterName() + " From " + DOBFromPick.Value.ToShortDateString() + " To " + DOBToPick.Value.ToShortDateString());
            if (AdvancedFilterPanel.Visible)
            {
                if (MedicalIDBox.Text.Trim() != string.Empty)
                    criteriaList.Add("Medical ID: " + System.Security.SecurityElement.Escape(MedicalIDBox.Text.Trim()));
                if (LastNameBox.Text.Trim() != string.Empty)
                    criteriaList.Add("Last Name: " + System.Security.SecurityElement.Escape(LastNameBox.Text.Trim()));
                if (FirstNameBox.Text.Trim() != string.Empty)
                    criteriaList.Add("First Name: " + System.Security.SecurityElement.Escape(FirstNameBox.Text.Trim()));
                if (ResultDDL.SelectedIndex > 0)
                    criteriaList.Add("Results: " + ResultDDL.Text);

                String BirthFacList = "Birth Facility: ";
                int HowManyItemsAdded = 1;

                // Add Birth Facilities
                for (HowManyItemsAdded = 1; HowManyItemsAdded < BirthFacilityBox.SelectedItems.Count + 1; HowManyItemsAdded++)
                {
                    System.Data.DataRowView rv = (System.Data.DataRowView)BirthFacilityBox.SelectedItems[(HowManyItemsAdded - 1)];
                    BirthFacList += System.Security.SecurityElement.Escape(rv.Row[1].ToString());
                    if (HowManyItemsAdded < BirthFacilityBox.SelectedItems.Count)
                        BirthFacList += ", ";

                    if ((HowManyItemsAdded > 0) && (HowManyItemsAdded % 2 == 0))
                    {
                        criteriaList.Add(BirthFacList);
                        BirthFacList = "               ";
                    }
                }
                // After the loop the counter is one past the item count, so an even counter means
                // an odd number of names and a partial line left to add.
                if (HowManyItemsAdded % 2 == 0)
                    criteriaList.Add(BirthFacList);

                if (cbShowOnlyNotes.Checked)
                {
                    criteriaList.Add("Only babies with notes");
                }
                // Index-to-label mapping follows ddlRecords' item order; index 0 ("All") adds
                // nothing.
                if (ddlRecords.SelectedIndex == 1)
                {
                    criteriaList.Add("Probable Duplicates");
                }
                if (ddlRecords.SelectedIndex == 2)
                {
                    criteriaList.Add("Duplicate Medical ID");
                }
                if (ddlRecords.SelectedIndex == 3)
                {
                    criteriaList.Add("CDC Lost to Follow-up (Confirmed Disposition)");
                }
                if (ddlRecords.SelectedIndex == 4)
                {
                    criteriaList.Add("CDC Lost to Follow-up (Any Disposition)");
                }
            }
            if (cbMilestones.Checked)
            {
                criteriaList.Add("Milestones: " + ddlMilestones.Text);
            }
            return criteriaList;
        }

        /// <summary>
        /// Selects the row for baby_id, scanning the collection view in display order. An empty
        /// grid does nothing; Guid.Empty, a missing id or any exception selects the first row. When
        /// the matching row is already selected, setting SelectedIndex would raise no
        /// SelectionChanged, so CelSelected is called directly.
        /// </summary>
        public void SetSelectedBabyById(Guid baby_id)
        {
            if (HTDataGridView.Items.Count == 0)
                return;
            if (baby_id == System.Guid.Empty)
            {
                HTDataGridView.SelectedIndex = 0;
                CelSelected();
            }
            else
            {
                try
                {
                    Xceed.Wpf.DataGrid.DataGridCollectionView Items = (Xceed.Wpf.DataGrid.DataGridCollectionView)HTDataGridView.ItemsSource;
                    for (int i = 0; i < Items.Count; i++)
                    {
                        System.Data.DataRowView rv = (DataRowView)Items.GetItemAt(i);
                        // The id is parsed from text; a row whose id cannot be parsed throws and
                        // lands in the catch, which falls back to the first row.
                        Guid babyID = new Guid(rv["id"].ToString());
                        if (babyID == baby_id)
                        {
                            Items.MoveCurrentToPosition(i);
                            if (HTDataGridView.SelectedIndex == i)
                                CelSelected();
                            else
                                HTDataGridView.SelectedIndex = i;
                            return;
                        }
                    }
                    HTDataGridView.SelectedIndex = 0;
                    CelSelected();
                }
                catch
                {
                    // Bad selected index.
                    HTDataGridView.SelectedIndex = 0;
                    CelSelected();
                }
            }
        }

        /// <summary>
        /// Binds the facility list with two extra rows: "-All-" with ALL_FACILITY_GID at index 0,
        /// and "-Unknown-" with Guid.Empty at the end. GetAdvancedFilterCriteria and
        /// AdvancedCriteriaPresent rely on those positions. If filling fails, the method shows the
        /// error and returns with the list box left unbound.
        /// </summary>
        private void FillBirthFacilityBox()
        {
            try
            {
                this.HTBLBabyList.fillFacilityListDataSet();
                if (HTBLBabyList.FacilityListDataSet.Tables[0].Rows.Count == 0)
                    MessageBox.Show("Facilities List was empty!", "BabyListForm.cs: FillBirthFacilityBox()");

                System.Data.DataRow row = HTBLBabyList.FacilityListDataSet.Tables[0].NewRow();
                row["party_name"] = "-All-";
                row["id"] = new Guid(ALL_FACILITY_GID);
                HTBLBabyList.FacilityListDataSet.Tables[0].Rows.InsertAt(row, 0);

                row = HTBLBabyList.FacilityListDataSet.Tables[0].NewRow();
                row["party_name"] = "-Unknown-";
                row["id"] = System.Guid.Empty;
                HTBLBabyList.FacilityListDataSet.Tables[0].Rows.Add(row);
            }
            catch (Exception ex)
            {
                MessageBox.Show("FacilityList could not be filled.  One cause is that the facility ID is invalid."
                    + "\nFacilityID:" + MainForm.Session.Facility.Id + "\n\n" + ex, "BabyListForm.cs: FillBirthFacilityBox()");
                return;
            }

            BirthFacilityBox.BeginUpdate();
            BirthFacilityBox.DisplayMember = "party_name";
            BirthFacilityBox.ValueMember = "id";
            // DataSource is set between BeginUpdate and EndUpdate, so the list box redraws once
            // after binding.
            BirthFacilityBox.DataSource = HTBLBabyList.FacilityListDataSet.Tables[0];
            BirthFacilityBox.EndUpdate();
        }
        #endregion
        #region Windows Form Designer generated code

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Returns the quick-add control's validation result; the grid settings are stored only
        /// when validation passes.
        /// </summary>
        public override bool ValidateForm()
        {
            if (quickAddCtl1.ValidateControl())
            {
                if (manager.ReadyToStore)
                    manager.StoreSettings();
                return true;
            }
            else
                return false;
        }

        /// <summary>
        /// Builds the WPF host and grid, wires grid events, applies fonts and templates, fills the
        /// drop-downs and the facility list, and sets button visibility and quick-add availability
        /// from the user's access rights. It ends by syncing the milestone check box with the
        /// session.
        /// </summary>
        private void SetupUI()
        {
            WPFContainer = new System.Windows.Forms.Integration.ElementHost();
            // The helper receives both the host and the grid by ref and places the grid inside
            // WPFContainer; the two booleans are passed as they stand.
            CommonFunctions.XceedGridApplyTemplate(ref WPFContainer, ref HTDataGridView, true, false);

            // WPF events
            HTDataGridView.SelectionChanged += new DataGridSelectionChangedEventHandler(HTDataGridView_SelectionChanged);
            HTDataGridView.PreviewKeyDown += new System.Windows.Input.KeyEventHandler(HTDataGridView_KeyDown);
            HTDataGridView.PreviewMouseLeftButtonDown += new MouseButtonEventHandler(HTDataGridView_PreviewMouseLeftButtonDown);

            // Compatible WinForms event
            if (FirstTime)
            {
                // A class handler receives MouseDoubleClick from every Xceed DataRow, which is why
                // HTDataGridView_DataRow_MouseDoubleClick checks the current navigator form.
                EventManager.RegisterClassHandler(typeof(Xceed.Wpf.DataGrid.DataRow), System.Windows.Controls.Control.MouseDoubleClickEvent, new MouseButtonEventHandler(HTDataGridView_DataRow_MouseDoubleClick));
                FirstTime = false;
            }

            WPFContainer.Dock = System.Windows.Forms.DockStyle.Fill;
            WPFContainer.Location = new System.Drawing.Point(0, 0);

            DataGridPanel.Controls.Add(WPFContainer);

            lblListNotVisibleMessage.Text = GRID_NOT_VISIBLE_MESSAGE;
            // The grid panel stays hidden until the first GetBabyList; until then the label shows
            // GRID_NOT_VISIBLE_MESSAGE.
            DataGridPanel.Visible = false;

            DOBFromLbl.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            DOBToLbl.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            MedicalIDLbl.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            LastNameLbl.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            FirstNameLbl.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            ResultLbl.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            BirthFacilityLbl.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            DaysAgoLbl.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            DaysFrowNowLbl.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            ApptsWithinLbl.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            RecordsFilterLbl.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);

            // Buttons
            CommonFunctions.ApplyButtonTemplate(ref AddBabyBtn);
            CommonFunctions.ApplyButtonTemplate(ref DeleteBabyBtn);
            CommonFunctions.ApplyButtonTemplate(ref btnPrint);
            CommonFunctions.ApplyButtonTemplate(ref btnResetDefaultView);
            ReloadBtn.ForeColor = Color.Black;
            btnResetDefaultView.Height = ReloadBtn.Height; // Standardize heights

            CommonFunctions.ApplyCalendarTemplate(ref DOBFromPick);
            CommonFunctions.ApplyCalendarTemplate(ref DOBToPick);

            int ScreenCount = 0;
            int HearingIDCount = 0;
            int EnrolledCount = 0;
            MainForm.Session.Facility.LoadMilestoneNumbers(ref ScreenCount, ref HearingIDCount, ref EnrolledCount, MainForm.Session.User.Id);
            // The counts are baked into the item text when the form is built; GetBabyList reloads
            // them for its query but does not relabel these items.
            ddlMilestones.Items.AddRange(new object[] { "Current Milestones", "Screened by " + ScreenCount, "Hearing ID by " + HearingIDCount, "Enrolled by " + EnrolledCount });
            // ddlMilestones' handler is already attached by the designer, so this selection clears
            // the day boxes and pulses Refresh.
            ddlMilestones.SelectedIndex = 0;

            ResultDDL.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.dropdown_text);
            ResultDDL.SelectedIndex = 0;

            ddlRecords.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.dropdown_text);
            ddlRecords.SelectedIndex = 0;

            ddlDateType.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.dropdown_text);
            ddlDateType.SelectedIndex = 0;

            // Fires ddlDoubleClickAction_SelectedIndexChanged, so DoubleClickActionIndex becomes 0
            // each time a form is built.
            ddlDoubleClickAction.SelectedIndex = 0;

            BirthFacilityBox.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.listbox_text);
            FillBirthFacilityBox();

            BabyButtonPanel.Controls.Add(mergeTogetherLauncher);
            mergeTogetherLauncher.Visible = false;

            pnlQuickAdd.Visible = false;

            // "Add New Records" shows Add Baby unless the demo limit is reached. Quick add also
            // needs the "Screening" right and the setting value "Y"; any other value or a missing
            // setting leaves it off.
            if (MainForm.Session.User.AccessRights.Contains("Add New Records"))
            {
                AddBabyBtn.Visible = !MainForm.Session.Demo_Limit_Reached;
                if (MainForm.Session.User.AccessRights.Contains("Screening"))
                {
                    bool Found = false;
                    QuickAddAvailable = HTBLSettings.RequestSettingValue("Show_Quick_Add",
                                                                 System.Guid.Empty,
                                                                 MainForm.Session.Facility.Id,
                                                                 System.Guid.Empty,
                                                                 MainForm.Session.User.Id,
                                                                 ref Found) == "Y" ? true : false;
                }
                else
                {
                    QuickAddAvailable = false;
                }
            }
            else
            {
                AddBabyBtn.Visible = false;
                QuickAddAvailable = false;
            }

            // Delete is shown with edit rights but starts disabled. The merge launcher
            // additionally needs both combination and merge rights and is placed right after the
            // double-click drop-down.
            if (MainForm.Session.User.AccessRights.Contains("Edit Existing Records"))
            {
                DeleteBabyBtn.Visible = true;
                DeleteBabyBtn.Enabled = false; // Only enables after selection change
                if (MainForm.Session.User.AccessRights.Contains("Record Combination") && MainForm.Session.User.AccessRights.Contains("Merge Data"))
                {
                    mergeTogetherLauncher.Location = new Point(ddlDoubleClickAction.Location.X + ddlDoubleClickAction.Width + 10, 0);
                    mergeTogetherLauncher.Visible = true;
                }
            }
            else
            {
                DeleteBabyBtn.Visible = false;
            }
            // If the session is in milestone mode, this fires cbMilestones_CheckedChanged, whose
            // bNeedToResetView flag the constructor clears afterwards.
            cbMilestones.Checked = MainForm.Session.BabyList.MilestoneMode;
            pbxHelpIcon.Image = HiTrack_4_Win_PL.Properties.Resources.HelpIcon;
        }

        /// <summary>
        /// Compares the underlying DataView count with the grid's filtered item count. For example,
        /// 120 rows with 30 passing the auto-filters gives the title with " - Filtered" and a count
        /// of 30 against the session's BabyCount. The handler then removes itself; removing a new
        /// delegate for the same target and method detaches the existing one.
        /// </summary>
        private void RefreshTitleHeaderEventHandler(Object sender, System.Windows.Input.MouseEventArgs e)
        {
            if (HTDataGridView == null || HTDataGridView.ItemsSource == null)
                return;
            Xceed.Wpf.DataGrid.DataGridCollectionView Items = (Xceed.Wpf.DataGrid.DataGridCollectionView)HTDataGridView.ItemsSource;
            System.Data.DataView dataView = (System.Data.DataView)Items.SourceCollection;

            MainForm.htNav.TitleHeader = (dataView.Count == HTDataGridView.Items.Count) ? MainForm.Session.BabyList.StateName : MainForm.Session.BabyList.StateName + " - Filtered";
            MainForm.htNav.SetTitleHeaderCountWithTotal(HTDataGridView.Items.Count, MainForm.Session.BabyList.BabyCount);

            this.HTDataGridView.PreviewMouseMove -= new System.Windows.Input.MouseEventHandler(RefreshTitleHeaderEventHandler);
        }

        /// <summary>
        /// Builds ColumnDefinitions keyed by data field from parallel arrays that line up by
        /// position: field, displayed title, width and visibility. The loop runs over
        /// ColumnNameFields.Length, so the other arrays need at least that many entries. Order is
        /// the position, so the first four milestone columns and the first normal column are the
        /// ones ApplyGridView freezes. Hashtable.Add throws on a repeated field name.
        /// </summary>
        private void SetupColumnParameters()
        {
            ColumnDefinitions = new Hashtable();
            string[] ColumnNameFields;
            string[] DisplayedColumnNames;
            int[] ColumnWidths;
            bool[] ColumnVisibility;
            int i = 0;

            if (MainForm.Session.BabyList.MilestoneMode)
            {
                // Milestone mode: 29 fields; the bracketed titles belong to the hidden identifier
                // columns.
                ColumnNameFields = new string[] { "milestone", "Milestone_Status", "target", "FullName", "IDNumber", "birth_datetime", "HeadResultIn",
                                            "InDate", "HeadResultOut", "OutDate", "stateName", "gender", "description", "birth_facility", "tracking_status", "Doctor",
                                            "entered_on", "SourceFacilityName","id", "nursery_level_code", "baby_stageCode",
                                            "birthing_facility_id", "stateCode", "tsc", "protocol_used", "responsible_facility", "baby_stageName", "actual", "g_or_f_ID"};
                DisplayedColumnNames = new string[] { "Milestone", "Standing", "Target Date", "Baby Name", "Medical ID", "Birth Date", "Inpatient", "IP Date", "Outpatient", "OP Date", "Action",
                                                  "Gender", "Nursery", "Birth Facility", "Status", "Doctor", "Entered On", "Source Facility",
                                                  "[Baby ID]", "[Nursery Level Code]", "[Baby Stage Code]",
                                                  "[Birth Facility ID]", "[State Code]", "[Tracking Status Code]", "[Protocol Used Code]", "[Responsible Facility Code]", "[Baby Stage Name]","[Actual]", "[Group or Facility ID]" };
                ColumnWidths = new int[] { 90, 80, 80, 160, 100, 85, 90, 85, 110, 85, 165, 55, 100, 175, 100, 175, 80, 175,
                                           100, 100, 100, 100, 100, 100, 100 ,100,100,100,100,100};
                ColumnVisibility = new bool[] { true, true, true, true, true, true, true, true, true, true, true, true, true, true, true, true, true, true,
                                            false, false, false, false, false, false, false, false, false ,false,false};

                for (int t = 0; t < ColumnNameFields.Length; t++)
                {
                    BabyListColumnDefinition cd = new BabyListColumnDefinition();
                    cd.Name = DisplayedColumnNames[i];
                    cd.Width = ColumnWidths[i];
                    cd.Visible = ColumnVisibility[i];
                    cd.Order = i;
                    ColumnDefinitions.Add(ColumnNameFields[i].ToString(), cd);
                    i++;
                }
            }
            else
            {
                // Normal mode: 25 fields; next_ra is the only visible column after the hidden
                // block, and ApptColumnsToggle later shows or hides it.
                ColumnNameFields = new string[] { "FullName", "IDNumber", "birth_datetime", "HeadResultIn",
                                            "InDate", "HeadResultOut", "OutDate", "stateName", "gender", "description", "birth_facility", "tracking_status", "Doctor",
                                            "entered_on", "SourceFacilityName","id", "nursery_level_code", "baby_stageCode",
                                            "birthing_facility_id", "stateCode", "tsc", "protocol_used", "responsible_facility", "baby_stageName","next_ra"};
                DisplayedColumnNames = new string[] { "Baby Name", "Medical ID", "Birth Date", "Inpatient", "IP Date", "Outpatient", "OP Date", "Action",
                                                  "Gender", "Nursery", "Birth Facility", "Status", "Doctor", "Entered On", "Source Facility",
                                                  "[Baby ID]", "[Nursery Level Code]", "[Baby Stage Code]",
                                                  "[Birth Facility ID]", "[State Code]", "[Tracking Status Code]", "[Protocol Used Code]", "[Responsible Facility Code]", "[Baby Stage Name]" , "Next Appt."};
                ColumnWidths = new int[] { 160, 100, 85, 90, 85, 110, 85, 165, 55, 100, 175, 100, 175, 80, 175,
                                           100, 100, 100, 100, 100, 100, 100, 100 ,100,100,100,100};
                ColumnVisibility = new bool[] { true, true, true, true, true, true, true, true, true, true, true, true, true, true, true,
                                           false, false, false, false, false, false, false, false, false, true};

                for (int t = 0; t < ColumnNameFields.Length; t++)
                {
                    BabyListColumnDefinition cd = new BabyListColumnDefinition();
                    cd.Name = DisplayedColumnNames[i];
                    cd.Width = ColumnWidths[i];
                    cd.Visible = ColumnVisibility[i];
                    cd.Order = i;
                    ColumnDefinitions.Add(ColumnNameFields[i].ToString(), cd);
                    i++;
                }
            }
        }

        /// <summary>
        /// Applies each column's definition by its FieldName. Every column the query returns needs
        /// an entry in ColumnDefinitions; a missing entry leaves currentDefinition null and the
        /// next line throws. Columns are made read-only and auto-filterable.
        /// </summary>
        private void AssignColumnParameters()
        {
            for (int i = (HTDataGridView.Columns.Count - 1); i > -1; i--)
            {
                Column column = (Column)HTDataGridView.Columns[i];
                column.AllowAutoFilter = true;
                column.ReadOnly = true;
                BabyListColumnDefinition currentDefinition = (ColumnDefinitions[column.FieldName] as BabyListColumnDefinition);
                column.Title = currentDefinition.Name;
                column.Width = currentDefinition.Width;
                column.Visible = currentDefinition.Visible;
                column.VisiblePosition = currentDefinition.Order;
            }
        }

        /// <summary>
        /// Freezes four columns in milestone mode and one otherwise. The definitions are applied
        /// before manager.LoadSettings, so any saved settings are applied on top of them.
        /// </summary>
        private void ApplyGridView()
        {
            TableflowView tableFlowview = (TableflowView)HTDataGridView.View;
            if (MainForm.Session.BabyList.MilestoneMode)
                tableFlowview.FixedColumnCount = 4;
            else
                tableFlowview.FixedColumnCount = 1;
            AssignColumnParameters();
            manager.LoadSettings();
        }

        /// <summary>
        /// Runs on each real selection change. It enables delete per rights, rebuilds the session
        /// baby from the selected row, and then branches: a baby deleted by someone else triggers a
        /// full reload; the transferred-out list disables delete and merge; otherwise the quick-add
        /// panel and merge launcher are updated. A null selection returns right after delete and
        /// merge are enabled.
        /// </summary>
        private void CelSelected()
        {
            bool bTransferPromptShown = false;
            DeleteBabyBtn.Enabled = bAddDeleteRights;
            mergeTogetherLauncher.Enabled = true;
            System.Data.DataRowView rv = (System.Data.DataRowView)HTDataGridView.SelectedItem;
            if (rv == null) return;

            if (!MainForm.htNav.MainForm.frmAction.FileFolderHiddenByUser)
            {
                MainForm.htNav.MainForm.frmAction.FileFolderVisible = true;
                MainForm.htNav.MainForm.ActionFormVisible = true;
                MainForm.htNav.MainForm.frmHeader.FileFolderIconVisible = false;
            }
            else
            {
                MainForm.htNav.MainForm.frmHeader.FileFolderIconVisible = true;
                MainForm.htNav.MainForm.frmAction.FileFolderVisible = false;
                MainForm.htNav.MainForm.ActionFormVisible = false;
            }
            // A missing birth date is replaced in the row view with the current time and flagged,
            // so the user is sent to Demographics below once the session baby is built.
            if (rv["birth_datetime"] == System.DBNull.Value)
            {
                MessageBox.Show("The baby you have selected has an invalid Birth Date.\n\nThe Birth Date will be set temporarily to today's date.\n\nHI*TRACK will now change to the Demographics screen for this child so that the correct birthdate can be entered.", "HI*TRACK");
                rv["birth_datetime"] = System.DateTime.Now;
                bTransferPromptShown = true;
            }
            SetSessionBabyForSelectedRow(rv.Row);
            MainForm.htNav.MainForm.frmAction.FileFolderRefresh();

            if (MainForm.Session.Baby.Deleted)
            {
                CommonUtilityMethods.DisplayMessage("HI*TRACK was unable to load this baby.\n\nThis usually occurs because another user deleted the baby before you selected it.\n\nThe baby list will be refreshed when you click OK.");
                MainForm.Session.BabyList.bReloadBabyList = true;
                MainForm.Session.BabyList.ReloadBabyListFacilityCount = true;
                MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
                // The deleted baby's id is still the session baby, so the reload's reselection
                // cannot find it and selects the first row, which runs CelSelected again for that
                // row.
                GetBabyList();
            }
            else if (IsTransferredOutOfList != "Y")
            {
                if (bTransferPromptShown)
                    MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Demographics);

                // The quick-add panel opens only for babies with this one tracking-status code and
                // only when QuickAddAvailable; any other selection closes it, and RedockGrid runs
                // only when visibility actually changes.
                if ((MainForm.Session.Baby.TrackingStatus.TrackingStatusCode == new Guid("AD105D1A-B10F-ACE0-0000-000000000001"))
                    && (QuickAddAvailable))
                {
                    quickAddCtl1.Bind();

                    if (!pnlQuickAdd.Visible)
                    {
                        pnlQuickAdd.Visible = true;
                        RedockGrid();
                    }
                }
                else
                {
                    if (pnlQuickAdd.Visible)
                    {
                        pnlQuickAdd.Visible = false;
                        RedockGrid();
                    }
                }
                if (mergeTogetherLauncher.Visible && mergeTogetherLauncher.CombineSelectionInProgress)
                {
                    // While a combine selection is in progress, the launcher receives the newly
                    // selected baby's name, birth date and medical ID as one string.
                    mergeTogetherLauncher.UpdateBabyBInfo(MainForm.Session.Baby.Name + " " + MainForm.Session.Baby.DOB.ToShortDateString() + " " + MainForm.Session.Baby.MedicalID);
                }
            }
            else
            {
                DeleteBabyBtn.Enabled = false;
                mergeTogetherLauncher.Enabled = false;
            }
        }

        /// <summary>
        /// Turns a grid row into the session's BabyContext. The state, stage, tracking status, tsc
        /// and protocol columns are cast directly, so a DBNull there throws InvalidCastException.
        /// Nullable columns get fallbacks: empty text, the current time, "Unknown" or Guid.Empty. A
        /// null FullName is written back to the row as "".
        /// </summary>
        private void SetSessionBabyForSelectedRow(System.Data.DataRow BabyListRow)
        {
            HiTrack_4.BusinessLayer.Context.ProtocolStateContext protocolStepContext = new HiTrack_4.BusinessLayer.Context.ProtocolStateContext((string)BabyListRow["stateName"], (Guid)BabyListRow["stateCode"]);
            HiTrack_4.BusinessLayer.Context.EHDIStageContext eHDIStageContext = new HiTrack_4.BusinessLayer.Context.EHDIStageContext((string)BabyListRow["baby_stageName"], (Guid)BabyListRow["baby_stageCode"]);
            HiTrack_4_Win_PL.Context.TrackingStatusContext trackingStatusContext = new HiTrack_4_Win_PL.Context.TrackingStatusContext((string)BabyListRow["tracking_status"], (Guid)BabyListRow["tsc"]);
            HiTrack_4.BusinessLayer.Context.ProtocolContext protocol = new HiTrack_4.BusinessLayer.Context.ProtocolContext("", (Guid)BabyListRow["protocol_used"]);
            if (BabyListRow.IsNull("FullName"))
                BabyListRow["FullName"] = "";
            MainForm.Session.Baby = new HiTrack_4_Win_PL.Context.BabyContext((string)BabyListRow["FullName"],
                                                  (Guid)BabyListRow["id"],
                                                  BabyListRow["IDNumber"] == System.DBNull.Value ? "" : (string)BabyListRow["IDNumber"],
                                                  protocolStepContext,
                                                  eHDIStageContext,
                                                  trackingStatusContext,
                                                  BabyListRow["birth_datetime"] == System.DBNull.Value ? System.DateTime.Now : (DateTime)BabyListRow["birth_datetime"],
                                                  protocol,
                                                  BabyListRow["birth_facility"] == System.DBNull.Value ? "Unknown" : (string)BabyListRow["birth_facility"],
                                                  BabyListRow["birthing_facility_id"] == System.DBNull.Value ? System.Guid.Empty : (Guid)BabyListRow["birthing_facility_id"],
                                                  BabyListRow["nursery_level_code"] == System.DBNull.Value ? System.Guid.Empty : (Guid)BabyListRow["nursery_level_code"]);

            Guid ResponsibleFacilityID = BabyListRow["responsible_facility"] == System.DBNull.Value ? System.Guid.Empty : (Guid)BabyListRow["responsible_facility"];
            // The responsible facility's name is looked up from its id, including for Guid.Empty
            // when the column is null.
            MainForm.Session.Baby.ResponsibleFacility = new HiTrack_4.BusinessLayer.Context.FacilityContext(ResponsibleFacilityID, CommonFunctions.GetFacilityNameFromID(ResponsibleFacilityID));
            // Group facilities also replace the session protocol with this row's protocol, giving
            // it empty starting stage and state contexts.
            if (MainForm.Session.Facility.InstanceRepresentsAGroup())
            {
                protocol.StartingEHDIStage = new HiTrack_4.BusinessLayer.Context.EHDIStageContext();
                protocol.StartingProtocolState = new HiTrack_4.BusinessLayer.Context.ProtocolStateContext();
                MainForm.Session.Protocol = protocol;
            }
        }

        /// <summary>
        /// Returns the ids of the selected rows in the order of the grid's SelectedItems.
        /// </summary>
        public System.Collections.ArrayList GetSelectedBabyIDs()
        {
            System.Data.DataRowView rv;
            System.Collections.ArrayList BabyIDs = new System.Collections.ArrayList(HTDataGridView.SelectedItems.Count);
            for (int i = 0; i < HTDataGridView.SelectedItems.Count; i++)
            {
                rv = (System.Data.DataRowView)HTDataGridView.SelectedItems[i];
                BabyIDs.Add(new Guid(rv["id"].ToString()));
            }
            return BabyIDs;
        }

        /// <summary>
        /// Reads the grid's Items, which reflect the auto-filters and sort;
        /// RefreshTitleHeaderEventHandler relies on the same difference between Items and the
        /// underlying view.
        /// </summary>
        public System.Collections.ArrayList GetAllBabyIDs()
        {
            System.Data.DataRowView rv;
            System.Collections.ArrayList BabyIDs = new System.Collections.ArrayList(HTDataGridView.Items.Count);
            for (int i = 0; i < HTDataGridView.Items.Count; i++)
            {
                rv = (System.Data.DataRowView)HTDataGridView.Items[i];
                BabyIDs.Add(new Guid(rv["id"].ToString()));
            }
            return BabyIDs;
        }

        private void StoreGridSettings()
        {
            // Copies every user-setting category of the grid into XceedSettingsRepository.
            HTDataGridView.SaveUserSettings(this.XceedSettingsRepository, Xceed.Wpf.DataGrid.Settings.UserSettings.All);
            System.Xml.Serialization.XmlSerializer serializer = new System.Xml.Serialization.XmlSerializer(typeof(Xceed.Wpf.DataGrid.Settings.SettingsRepository));
        }
        #endregion

        #region Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.BasicFilterPanel = new System.Windows.Forms.Panel();
            this.ddlDateType = new System.Windows.Forms.ComboBox();
            this.btnResetDefaultView = new System.Windows.Forms.Button();
            this.chkAdvancedFind = new System.Windows.Forms.CheckBox();
            this.ddlMilestones = new System.Windows.Forms.ComboBox();
            this.cbMilestones = new System.Windows.Forms.CheckBox();
            this.DOBToPick = new System.Windows.Forms.DateTimePicker();
            this.DOBFromPick = new System.Windows.Forms.DateTimePicker();
            this.DOBToLbl = new System.Windows.Forms.Label();
            this.DOBFromLbl = new System.Windows.Forms.Label();
            this.ReloadBtn = new HiTrack_4_Win_PL.Controls.PulsingButtonCtl();
            this.AdvancedFilterPanel = new System.Windows.Forms.Panel();
            this.RecordsFilterLbl = new System.Windows.Forms.Label();
            this.ddlRecords = new System.Windows.Forms.ComboBox();
            this.ApptsWithinLbl = new System.Windows.Forms.Label();
            this.DaysAgoLbl = new System.Windows.Forms.Label();
            this.txtDaysBehind = new System.Windows.Forms.TextBox();
            this.DaysFrowNowLbl = new System.Windows.Forms.Label();
            this.txtDaysAhead = new System.Windows.Forms.TextBox();
            this.cbShowOnlyNotes = new System.Windows.Forms.CheckBox();
            this.BirthFacilityBox = new System.Windows.Forms.ListBox();
            this.BirthFacilityLbl = new System.Windows.Forms.Label();
            this.ResultDDL = new System.Windows.Forms.ComboBox();
            this.ResultLbl = new System.Windows.Forms.Label();
            this.FirstNameBox = new System.Windows.Forms.TextBox();
            this.FirstNameLbl = new System.Windows.Forms.Label();
            this.LastNameBox = new System.Windows.Forms.TextBox();
            this.LastNameLbl = new System.Windows.Forms.Label();
            this.MedicalIDBox = new System.Windows.Forms.TextBox();
            this.MedicalIDLbl = new System.Windows.Forms.Label();
            this.DataGridPanel = new System.Windows.Forms.Panel();
            this.BabyButtonPanel = new System.Windows.Forms.Panel();
            this.ddlDoubleClickAction = new System.Windows.Forms.ComboBox();
            this.lblDoubleClickAction = new System.Windows.Forms.Label();
            this.pbxHelpIcon = new System.Windows.Forms.PictureBox();
            this.btnPrint = new System.Windows.Forms.Button();
            this.DeleteBabyBtn = new System.Windows.Forms.Button();
            this.AddBabyBtn = new System.Windows.Forms.Button();
            this.pnlQuickAdd = new System.Windows.Forms.Panel();
            this.quickAddCtl1 = new HiTrack_4_Win_PL.Controls.QuickAddCtl();
            this.mergeTogetherLauncher = new HiTrack_4_Win_PL.Controls.MergeTogether();
            this.lblListNotVisibleMessage = new System.Windows.Forms.Label();
            this.ttRow = new System.Windows.Forms.ToolTip(this.components);
            this.MainPanel.SuspendLayout();
            this.BasicFilterPanel.SuspendLayout();
            this.AdvancedFilterPanel.SuspendLayout();
            this.BabyButtonPanel.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pbxHelpIcon)).BeginInit();
            this.pnlQuickAdd.SuspendLayout();
            this.SuspendLayout();
            // 
            // MainPanel
            //
            this.MainPanel.Controls.Add(this.pnlQuickAdd);
            this.MainPanel.Controls.Add(this.BabyButtonPanel);
            this.MainPanel.Controls.Add(this.AdvancedFilterPanel);
            this.MainPanel.Controls.Add(this.BasicFilterPanel);
            this.MainPanel.Controls.Add(this.DataGridPanel);
            this.MainPanel.Controls.Add(this.lblListNotVisibleMessage);
            this.MainPanel.Padding = new System.Windows.Forms.Padding(5);
            // 
            // BasicFilterPanel
            //
            this.BasicFilterPanel.Controls.Add(this.ddlDateType);
            this.BasicFilterPanel.Controls.Add(this.btnResetDefaultView);
            this.BasicFilterPanel.Controls.Add(this.chkAdvancedFind);
            this.BasicFilterPanel.Controls.Add(this.ddlMilestones);
            this.BasicFilterPanel.Controls.Add(this.cbMilestones);
            this.BasicFilterPanel.Controls.Add(this.DOBToPick);
            this.BasicFilterPanel.Controls.Add(this.DOBFromPick);
            this.BasicFilterPanel.Controls.Add(this.DOBToLbl);
            this.BasicFilterPanel.Controls.Add(this.DOBFromLbl);
            this.BasicFilterPanel.Controls.Add(this.ReloadBtn);
            this.BasicFilterPanel.Dock = System.Windows.Forms.DockStyle.Top;
            this.BasicFilterPanel.Location = new System.Drawing.Point(5, 5);
            this.BasicFilterPanel.Name = "BasicFilterPanel";
            this.BasicFilterPanel.Size = new System.Drawing.Size(994, 83);
            this.BasicFilterPanel.TabIndex = 2;
            //
            // ddlDateType
            //
            this.ddlDateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlDateType.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ddlDateType.Items.AddRange(new object[] { "DOB", "Changed" });
            this.ddlDateType.Location = new System.Drawing.Point(13, 14);
            this.ddlDateType.Name = "ddlDateType";
            this.ddlDateType.Size = new System.Drawing.Size(78, 24);
            this.ddlDateType.TabIndex = 9;
            this.ddlDateType.Visible = false;
            //
            // btnResetDefaultView
            //
            this.btnResetDefaultView.Location = new System.Drawing.Point(395, 48);
            this.btnResetDefaultView.Name = "btnResetDefaultView";
            this.btnResetDefaultView.Size = new System.Drawing.Size(83, 27);
            this.btnResetDefaultView.TabIndex = 6;
            this.btnResetDefaultView.Text = "Reset View";
            this.btnResetDefaultView.UseVisualStyleBackColor = true;
            this.btnResetDefaultView.Click += new System.EventHandler(this.btnResetDefaultView_Click);
            //
            // chkAdvancedFind
            //
            this.chkAdvancedFind.AutoSize = true;
            this.chkAdvancedFind.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
            this.chkAdvancedFind.Location = new System.Drawing.Point(257, 16);
            this.chkAdvancedFind.Name = "chkAdvancedFind";
            this.chkAdvancedFind.Size = new System.Drawing.Size(122, 20);
            this.chkAdvancedFind.TabIndex = 2;
            this.chkAdvancedFind.Text = "Advanced Find";
            this.chkAdvancedFind.UseVisualStyleBackColor = true;
            //
            // ddlMilestones
            //
            this.ddlMilestones.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlMilestones.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ddlMilestones.Location = new System.Drawing.Point(489, 14);
            this.ddlMilestones.Name = "ddlMilestones";
            this.ddlMilestones.Size = new System.Drawing.Size(144, 24);
            this.ddlMilestones.TabIndex = 4;
            this.ddlMilestones.Visible = false;
            this.ddlMilestones.SelectedIndexChanged += new System.EventHandler(this.ddlMilestones_SelectedIndexChanged);
            //
            // cbMilestones
            //
            this.cbMilestones.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cbMilestones.Location = new System.Drawing.Point(395, 16);
            this.cbMilestones.Name = "cbMilestones";
            this.cbMilestones.Size = new System.Drawing.Size(104, 20);
            this.cbMilestones.TabIndex = 3;
            this.cbMilestones.Text = "Milestones";
            this.cbMilestones.CheckedChanged += new System.EventHandler(this.cbMilestones_CheckedChanged);
            //
            // DOBToPick
            // 
            this.DOBToPick.Location = new System.Drawing.Point(131, 49);
            this.DOBToPick.Name = "DOBToPick";
            this.DOBToPick.Size = new System.Drawing.Size(88, 20);
            this.DOBToPick.TabIndex = 1;
            //
            // DOBFromPick
            // 
            this.DOBFromPick.Location = new System.Drawing.Point(131, 14);
            this.DOBFromPick.Name = "DOBFromPick";
            this.DOBFromPick.Size = new System.Drawing.Size(88, 20);
            this.DOBFromPick.TabIndex = 0;
            //
            // DOBToLbl
            // 
            this.DOBToLbl.ForeColor = System.Drawing.Color.Black;
            this.DOBToLbl.Location = new System.Drawing.Point(98, 52);
            this.DOBToLbl.Name = "DOBToLbl";
            this.DOBToLbl.Size = new System.Drawing.Size(32, 23);
            this.DOBToLbl.TabIndex = 1;
            this.DOBToLbl.Text = "To:";
            this.DOBToLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
            //
            // DOBFromLbl
            // 
            this.DOBFromLbl.ForeColor = System.Drawing.Color.Black;
            this.DOBFromLbl.Location = new System.Drawing.Point(51, 17);
            this.DOBFromLbl.Name = "DOBFromLbl";
            this.DOBFromLbl.Size = new System.Drawing.Size(80, 23);
            this.DOBFromLbl.TabIndex = 0;
            this.DOBFromLbl.Text = "DOB From:";
            this.DOBFromLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
            //
            // ReloadBtn
            // 
            this.ReloadBtn.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(242)))), ((int)(((byte)(230)))), ((int)(((byte)(211)))));
            this.ReloadBtn.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel);
            this.ReloadBtn.Location = new System.Drawing.Point(257, 48);
            this.ReloadBtn.Name = "ReloadBtn";
            this.ReloadBtn.PulseEnabled = false;
            this.ReloadBtn.PulseRate = 2;
            this.ReloadBtn.Size = new System.Drawing.Size(75, 23);
            this.ReloadBtn.TabIndex = 5;
            this.ReloadBtn.Text = "Refresh";
            this.ReloadBtn.UseVisualStyleBackColor = false;
            this.ReloadBtn.Click += new System.EventHandler(this.ReloadBtn_Click);
            //
            // AdvancedFilterPanel
            //
            this.AdvancedFilterPanel.Controls.Add(this.RecordsFilterLbl);
            this.AdvancedFilterPanel.Controls.Add(this.ddlRecords);
            this.AdvancedFilterPanel.Controls.Add(this.ApptsWithinLbl);
            this.AdvancedFilterPanel.Controls.Add(this.DaysAgoLbl);
            this.AdvancedFilterPanel.Controls.Add(this.txtDaysBehind);
            this.AdvancedFilterPanel.Controls.Add(this.DaysFrowNowLbl);
            this.AdvancedFilterPanel.Controls.Add(this.txtDaysAhead);
            this.AdvancedFilterPanel.Controls.Add(this.cbShowOnlyNotes);
            this.AdvancedFilterPanel.Controls.Add(this.BirthFacilityBox);
            this.AdvancedFilterPanel.Controls.Add(this.BirthFacilityLbl);
            this.AdvancedFilterPanel.Controls.Add(this.ResultDDL);
            this.AdvancedFilterPanel.Controls.Add(this.ResultLbl);
            this.AdvancedFilterPanel.Controls.Add(this.FirstNameBox);
            this.AdvancedFilterPanel.Controls.Add(this.FirstNameLbl);
            this.AdvancedFilterPanel.Controls.Add(this.LastNameBox);
            this.AdvancedFilterPanel.Controls.Add(this.LastNameLbl);
            this.AdvancedFilterPanel.Controls.Add(this.MedicalIDBox);
            this.AdvancedFilterPanel.Controls.Add(this.MedicalIDLbl);
            this.AdvancedFilterPanel.Dock = System.Windows.Forms.DockStyle.Top;
            this.AdvancedFilterPanel.Location = new System.Drawing.Point(5, 88);
            this.AdvancedFilterPanel.Name = "AdvancedFilterPanel";
            this.AdvancedFilterPanel.Size = new System.Drawing.Size(994, 136);
            this.AdvancedFilterPanel.TabIndex = 3;
            this.AdvancedFilterPanel.Visible = false;
            //
            // RecordsFilterLbl
            //
            this.RecordsFilterLbl.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel);
            this.RecordsFilterLbl.ForeColor = System.Drawing.Color.Black;
            this.RecordsFilterLbl.Location = new System.Drawing.Point(501, 109);
            this.RecordsFilterLbl.Name = "RecordsFilterLbl";
            this.RecordsFilterLbl.Size = new System.Drawing.Size(64, 23);
            this.RecordsFilterLbl.TabIndex = 18;
            this.RecordsFilterLbl.Text = "Records:";
            this.RecordsFilterLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
            //
            // ddlRecords
            // 
            this.ddlRecords.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlRecords.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ddlRecords.Items.AddRange(new object[] {
                "All",
                "Probable Duplicate",
                "Duplicate Medical ID",
                "CDC Lost to Follow-up (Confirmed Disposition)",
                "CDC Lost to Follow-up (Any Disposition)"
            });
            this.ddlRecords.Location = new System.Drawing.Point(571, 104);
            this.ddlRecords.Name = "ddlRecords";
            this.ddlRecords.Size = new System.Drawing.Size(190, 24);
            this.ddlRecords.TabIndex = 8;
            //
            // ApptsWithinLbl
            //
            this.ApptsWithinLbl.ForeColor = System.Drawing.Color.Black;
            this.ApptsWithinLbl.Location = new System.Drawing.Point(548, 7);
            this.ApptsWithinLbl.Name = "ApptsWithinLbl";
            this.ApptsWithinLbl.Size = new System.Drawing.Size(153, 23);
            this.ApptsWithinLbl.TabIndex = 16;
            this.ApptsWithinLbl.Text = "Appointments Within:";
            //
            // DaysAgoLbl
            //
            this.DaysAgoLbl.ForeColor = System.Drawing.Color.Black;
            this.DaysAgoLbl.Location = new System.Drawing.Point(624, 71);
            this.DaysAgoLbl.Name = "DaysAgoLbl";
            this.DaysAgoLbl.Size = new System.Drawing.Size(153, 23);
            this.DaysAgoLbl.TabIndex = 15;
            this.DaysAgoLbl.Text = "days ago";
            //
            // txtDaysBehind
            //
            this.txtDaysBehind.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtDaysBehind.Location = new System.Drawing.Point(571, 69);
            this.txtDaysBehind.MaxLength = 5;
            this.txtDaysBehind.Name = "txtDaysBehind";
            this.txtDaysBehind.Size = new System.Drawing.Size(40, 22);
            this.txtDaysBehind.TabIndex = 7;
            //
            // DaysFrowNowLbl
            //
            this.DaysFrowNowLbl.ForeColor = System.Drawing.Color.Black;
            this.DaysFrowNowLbl.Location = new System.Drawing.Point(624, 40);
            this.DaysFrowNowLbl.Name = "DaysFrowNowLbl";
            this.DaysFrowNowLbl.Size = new System.Drawing.Size(153, 23);
            this.DaysFrowNowLbl.TabIndex = 13;
            this.DaysFrowNowLbl.Text = "days from now";
            //
            // txtDaysAhead
            //
            this.txtDaysAhead.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtDaysAhead.Location = new System.Drawing.Point(571, 38);
            this.txtDaysAhead.MaxLength = 5;
            this.txtDaysAhead.Name = "txtDaysAhead";
            this.txtDaysAhead.Size = new System.Drawing.Size(40, 22);
            this.txtDaysAhead.TabIndex = 6;
            //
            // cbShowOnlyNotes
            //
            this.cbShowOnlyNotes.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.cbShowOnlyNotes.ForeColor = System.Drawing.Color.Black;
            this.cbShowOnlyNotes.Location = new System.Drawing.Point(307, 104);
            this.cbShowOnlyNotes.Name = "cbShowOnlyNotes";
            this.cbShowOnlyNotes.Size = new System.Drawing.Size(224, 24);
            this.cbShowOnlyNotes.TabIndex = 5;
            this.cbShowOnlyNotes.Text = "Notes Entered";
            //
            // BirthFacilityBox
            // 
            this.BirthFacilityBox.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.BirthFacilityBox.ItemHeight = 16;
            this.BirthFacilityBox.Location = new System.Drawing.Point(304, 28);
            this.BirthFacilityBox.Name = "BirthFacilityBox";
            this.BirthFacilityBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended;
            this.BirthFacilityBox.Size = new System.Drawing.Size(224, 68);
            this.BirthFacilityBox.TabIndex = 4;
            //
            // BirthFacilityLbl
            // 
            this.BirthFacilityLbl.ForeColor = System.Drawing.Color.Black;
            this.BirthFacilityLbl.Location = new System.Drawing.Point(304, 7);
            this.BirthFacilityLbl.Name = "BirthFacilityLbl";
            this.BirthFacilityLbl.Size = new System.Drawing.Size(96, 23);
            this.BirthFacilityLbl.TabIndex = 8;
            this.BirthFacilityLbl.Text = "Birth Facility:";
            //
            // ResultDDL
            // 
            this.ResultDDL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ResultDDL.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ResultDDL.Items.AddRange(new object[] {
                "All",
                "Loss Confirmed",
                "Not Passing Inpatient",
                "Not Passing Outpatient",
                "Normal Confirmed",
                "Unconfirmed Loss",
                "Has Diagnostics"});
            this.ResultDDL.Location = new System.Drawing.Point(107, 104);
            this.ResultDDL.Name = "ResultDDL";
            this.ResultDDL.Size = new System.Drawing.Size(168, 24);
            this.ResultDDL.TabIndex = 3;
            //
            // ResultLbl
            // 
            this.ResultLbl.ForeColor = System.Drawing.Color.Black;
            this.ResultLbl.Location = new System.Drawing.Point(42, 107);
            this.ResultLbl.Name = "ResultLbl";
            this.ResultLbl.Size = new System.Drawing.Size(64, 23);
            this.ResultLbl.TabIndex = 6;
            this.ResultLbl.Text = "Result:";
            this.ResultLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
            //
            // FirstNameBox
            // 
            this.FirstNameBox.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.FirstNameBox.Location = new System.Drawing.Point(107, 72);
            this.FirstNameBox.MaxLength = 40;
            this.FirstNameBox.Name = "FirstNameBox";
            this.FirstNameBox.Size = new System.Drawing.Size(136, 22);
            this.FirstNameBox.TabIndex = 2;
            //
            // FirstNameLbl
            // 
            this.FirstNameLbl.ForeColor = System.Drawing.Color.Black;
            this.FirstNameLbl.Location = new System.Drawing.Point(18, 75);
            this.FirstNameLbl.Name = "FirstNameLbl";
            this.FirstNameLbl.Size = new System.Drawing.Size(88, 23);
            this.FirstNameLbl.TabIndex = 4;
            this.FirstNameLbl.Text = "First Name:";
            this.FirstNameLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
            //
            // LastNameBox
            // 
            this.LastNameBox.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.LastNameBox.Location = new System.Drawing.Point(107, 40);
            this.LastNameBox.MaxLength = 40;
            this.LastNameBox.Name = "LastNameBox";
            this.LastNameBox.Size = new System.Drawing.Size(136, 22);
            this.LastNameBox.TabIndex = 1;
            //
            // LastNameLbl
            // 
            this.LastNameLbl.ForeColor = System.Drawing.Color.Black;
            this.LastNameLbl.Location = new System.Drawing.Point(10, 43);
            this.LastNameLbl.Name = "LastNameLbl";
            this.LastNameLbl.Size = new System.Drawing.Size(96, 23);
            this.LastNameLbl.TabIndex = 2;
            this.LastNameLbl.Text = "Last Name:";
            this.LastNameLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
            //
            // MedicalIDBox
            // 
            this.MedicalIDBox.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.MedicalIDBox.Location = new System.Drawing.Point(107, 8);
            this.MedicalIDBox.MaxLength = 40;
            this.MedicalIDBox.Name = "MedicalIDBox";
            this.MedicalIDBox.Size = new System.Drawing.Size(136, 22);
            this.MedicalIDBox.TabIndex = 0;
            //
            // MedicalIDLbl
            // 
            this.MedicalIDLbl.ForeColor = System.Drawing.Color.Black;
            this.MedicalIDLbl.Location = new System.Drawing.Point(26, 11);
            this.MedicalIDLbl.Name = "MedicalIDLbl";
            this.MedicalIDLbl.Size = new System.Drawing.Size(80, 24);
            this.MedicalIDLbl.TabIndex = 0;
            this.MedicalIDLbl.Text = "Medical ID:";
            this.MedicalIDLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
            //
            // DataGridPanel
            //
            this.DataGridPanel.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)));
            this.DataGridPanel.AutoScroll = true;
            this.DataGridPanel.Location = new System.Drawing.Point(32, 232);
            this.DataGridPanel.Name = "DataGridPanel";
            this.DataGridPanel.Size = new System.Drawing.Size(300, 300);
            this.DataGridPanel.TabIndex = 0;
            this.DataGridPanel.TabStop = true;
            //
            // BabyButtonPanel
            //
            this.BabyButtonPanel.Controls.Add(this.ddlDoubleClickAction);
            this.BabyButtonPanel.Controls.Add(this.lblDoubleClickAction);
            this.BabyButtonPanel.Controls.Add(this.pbxHelpIcon);
            this.BabyButtonPanel.Controls.Add(this.btnPrint);
            this.BabyButtonPanel.Controls.Add(this.DeleteBabyBtn);
            this.BabyButtonPanel.Controls.Add(this.AddBabyBtn);
            this.BabyButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.BabyButtonPanel.Location = new System.Drawing.Point(5, 713);
            this.BabyButtonPanel.Name = "BabyButtonPanel";
            this.BabyButtonPanel.Size = new System.Drawing.Size(994, 40);
            this.BabyButtonPanel.TabIndex = 5;
            this.BabyButtonPanel.SizeChanged += new System.EventHandler(this.BabyButtonPanel_SizeChanged);
            //
            // ddlDoubleClickAction
            //
            this.ddlDoubleClickAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlDoubleClickAction.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ddlDoubleClickAction.Items.AddRange(new object[] {
                "Record Overview",
                "Tracking Options",
                "Demographics",
                "Screening",
                "Risk Indicators",
                "Diagnostics",
                "Hearing Disposition",
                "Amplification",
                "EI Services",
                "Letters",
                "Transfer",
                "Recommended Action",
                "Individual Diagnostic Rpt",
                "Add to Baby Basket"});
            this.ddlDoubleClickAction.Location = new System.Drawing.Point(456, 7);
            this.ddlDoubleClickAction.Name = "ddlDoubleClickAction";
            this.ddlDoubleClickAction.Size = new System.Drawing.Size(160, 23);
            this.ddlDoubleClickAction.TabIndex = 3;
            this.ddlDoubleClickAction.SelectedIndexChanged += new System.EventHandler(this.ddlDoubleClickAction_SelectedIndexChanged);
            //
            // lblDoubleClickAction
            //
            this.lblDoubleClickAction.AutoSize = true;
            this.lblDoubleClickAction.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDoubleClickAction.ForeColor = System.Drawing.Color.Black;
            this.lblDoubleClickAction.Location = new System.Drawing.Point(328, 11);
            this.lblDoubleClickAction.Name = "lblDoubleClickAction";
            this.lblDoubleClickAction.Size = new System.Drawing.Size(120, 15);
            this.lblDoubleClickAction.TabIndex = 18;
            this.lblDoubleClickAction.Text = "Double-Click Action:";
            this.lblDoubleClickAction.TextAlign = System.Drawing.ContentAlignment.TopRight;
            //
            // pbxHelpIcon
            //
            this.pbxHelpIcon.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.pbxHelpIcon.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pbxHelpIcon.Location = new System.Drawing.Point(972, 14);
            this.pbxHelpIcon.Name = "pbxHelpIcon";
            this.pbxHelpIcon.Size = new System.Drawing.Size(19, 23);
            this.pbxHelpIcon.TabIndex = 4;
            this.pbxHelpIcon.TabStop = false;
            this.pbxHelpIcon.Click += new System.EventHandler(this.pbxHelpIcon_Click);
            //
            // btnPrint
            //
            this.btnPrint.Location = new System.Drawing.Point(240, 10);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(75, 23);
            this.btnPrint.TabIndex = 2;
            this.btnPrint.Text = "Print List";
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            //
            // DeleteBabyBtn
            //
            this.DeleteBabyBtn.Location = new System.Drawing.Point(130, 10);
            this.DeleteBabyBtn.Name = "DeleteBabyBtn";
            this.DeleteBabyBtn.Size = new System.Drawing.Size(80, 23);
            this.DeleteBabyBtn.TabIndex = 1;
            this.DeleteBabyBtn.Text = "Delete Baby";
            this.DeleteBabyBtn.Click += new System.EventHandler(this.DeleteBabyBtn_Click);
            //
            // AddBabyBtn
            //
            this.AddBabyBtn.Location = new System.Drawing.Point(30, 10);
            this.AddBabyBtn.Name = "AddBabyBtn";
            this.AddBabyBtn.Size = new System.Drawing.Size(75, 23);
            this.AddBabyBtn.TabIndex = 0;
            this.AddBabyBtn.Text = "&Add Baby";
            this.AddBabyBtn.Click += new System.EventHandler(this.AddBabyBtn_Click);
            //
            // pnlQuickAdd
            //
            this.pnlQuickAdd.Controls.Add(this.quickAddCtl1);
            this.pnlQuickAdd.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlQuickAdd.Location = new System.Drawing.Point(5, 545);
            this.pnlQuickAdd.Name = "pnlQuickAdd";
            this.pnlQuickAdd.Padding = new System.Windows.Forms.Padding(10, 0, 0, 0);
            this.pnlQuickAdd.Size = new System.Drawing.Size(994, 168);
            this.pnlQuickAdd.TabIndex = 4;
            //
            // quickAddCtl1
            //
            this.quickAddCtl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.quickAddCtl1.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.quickAddCtl1.Location = new System.Drawing.Point(10, 0);
            this.quickAddCtl1.Name = "quickAddCtl1";
            this.quickAddCtl1.Size = new System.Drawing.Size(984, 168);
            this.quickAddCtl1.TabIndex = 0;
            //
            // mergeTogetherLauncher
            //
            this.mergeTogetherLauncher.Location = new System.Drawing.Point(0, 0);
            this.mergeTogetherLauncher.Name = "mergeTogetherLauncher";
            this.mergeTogetherLauncher.Size = new System.Drawing.Size(316, 37);
            this.mergeTogetherLauncher.TabIndex = 0;
            //
            // lblListNotVisibleMessage
            //
            this.lblListNotVisibleMessage.AutoSize = true;
            this.lblListNotVisibleMessage.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblListNotVisibleMessage.ForeColor = System.Drawing.Color.Black;
            this.lblListNotVisibleMessage.Location = new System.Drawing.Point(40, 248);
            this.lblListNotVisibleMessage.Name = "lblListNotVisibleMessage";
            this.lblListNotVisibleMessage.Size = new System.Drawing.Size(165, 16);
            this.lblListNotVisibleMessage.TabIndex = 1;
            this.lblListNotVisibleMessage.Text = "lblListNotVisibleMessage";
            //
            // ttRow
            //
            this.ttRow.AutoPopDelay = 5000;
            this.ttRow.InitialDelay = 300;
            this.ttRow.ReshowDelay = 100;
            // 
            // BabyListForm
            // 
            this.AcceptButton = this.ReloadBtn;
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(1024, 768);
            this.Name = "BabyListForm";
            this.Activated += new System.EventHandler(this.BabyListForm_Activated);
            this.MainPanel.ResumeLayout(false);
            this.MainPanel.PerformLayout();
            this.BasicFilterPanel.ResumeLayout(false);
            this.BasicFilterPanel.PerformLayout();
            this.AdvancedFilterPanel.ResumeLayout(false);
            this.AdvancedFilterPanel.PerformLayout();
            this.BabyButtonPanel.ResumeLayout(false);
            this.BabyButtonPanel.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pbxHelpIcon)).EndInit();
            this.pnlQuickAdd.ResumeLayout(false);
            this.ResumeLayout(false);
        }

        #endregion
        #endregion

        #region Event Handlers

        /// <summary>
        /// Unchecking clears every advanced field, hides the panel and the date-type drop-down, and
        /// returns the date type to DOB. Checking shows them and selects "-All-" when no facility
        /// is selected. Either way Refresh pulses and the grid is re-laid, since the panel's height
        /// changes the grid bounds.
        /// </summary>
        private void chkAdvancedFind_CheckedChanged(object sender, EventArgs e)
        {
            if (!chkAdvancedFind.Checked)
            {
                ClearAdvancedFilterFields();
                MedicalIDBox.Focus(); // Make appear that advanced find did nothing...
                AdvancedFilterPanel.Visible = false;
                ddlDateType.Visible = false;
                ddlDateType.SelectedIndex = 0;
            }
            else
            {
                AdvancedFilterPanel.Visible = true;
                if (BirthFacilityBox.SelectedIndex == -1)
                    BirthFacilityBox.SelectedIndex = 0;
                // Enter in any advanced text box then runs Refresh.
                this.AcceptButton = this.ReloadBtn;
                ddlDateType.Visible = true;
                MedicalIDBox.Focus();
            }
            ReloadBtn.PulseEnabled = true;
            RedockGrid();
        }

        /// <summary>
        /// Returns each advanced control to the state AdvancedCriteriaPresent treats as empty; the
        /// date type is left for callers to reset.
        /// </summary>
        private void ClearAdvancedFilterFields()
        {
            MedicalIDBox.Text = "";
            LastNameBox.Text = "";
            FirstNameBox.Text = "";
            ResultDDL.SelectedIndex = 0;
            BirthFacilityBox.SelectedIndex = -1;
            cbShowOnlyNotes.Checked = false;
            txtDaysAhead.Text = "";
            txtDaysBehind.Text = "";
            ddlRecords.SelectedIndex = 0;
        }

        private void ReloadBtn_Click(object sender, EventArgs e)
        {
            // The From date must be strictly earlier; equal values are rejected too, and the pulse
            // is cleared without loading.
            if (DOBFromPick.Value >= DOBToPick.Value)
            {
                System.Windows.Forms.MessageBox.Show("DOB From must be before DOB To.\n\nPlease enter a valid date range.", "HI*TRACK");
                ReloadBtn.PulseEnabled = false;
            }
            else
            {
                // The where clause is built here and the session is flagged for reload, so
                // GetBabyList queries instead of reusing the cached table.
                LoadBabyListParameters();
                MainForm.Session.BabyList.bReloadBabyList = true;
                MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
                GetBabyList();
                HTDataGridView.Focus();

                // If Advanced Find is on but every field is at its default, it is unchecked, which
                // hides the panel and pulses Refresh; the pulse is cleared on the next line.
                if (chkAdvancedFind.Checked && !AdvancedCriteriaPresent())
                    chkAdvancedFind.Checked = false;

                ReloadBtn.PulseEnabled = false;
            }
        }

        private void AddBabyBtn_Click(object sender, EventArgs e)
        {
            // The session baby is cleared before navigating, so Demographics opens for a new
            // record rather than the selected one.
            MainForm.Session.Baby.Clear();
            MainForm.htNav.MainForm.frmHeader.FileFolderIconVisible = false;
            MainForm.htNav.MainForm.frmHeader.GoBackIconVisible = true;
            MainForm.htNav.MainForm.frmAction.FileFolderVisible = false;
            MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Demographics);
        }

        private void DeleteBabyBtn_Click(object sender, EventArgs e)
        {
            // The button is only enabled after CelSelected has run for a selected row.
            System.Data.DataRowView rv = (System.Data.DataRowView)HTDataGridView.SelectedItem;
            if (System.Windows.Forms.MessageBox.Show("Do you really want to delete " + rv["FullName"].ToString() + " ?",
                "HI*TRACK", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                == System.Windows.Forms.DialogResult.Yes)
            {
                // Both reload flags are set before the delete, so the following GetBabyList
                // queries the list again and refreshes the count.
                MainForm.Session.BabyList.bReloadBabyList = true;
                MainForm.Session.BabyList.ReloadBabyListFacilityCount = true;
                MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
                HTBLBabyList.babyDelete((Guid)rv.Row["id"]);
                LoadBabyListParameters();
                if (pnlQuickAdd.Visible)
                {
                    pnlQuickAdd.Visible = false;
                    RedockGrid();
                }
                GetBabyList();
                MainForm.htNav.MainForm.frmRightDocked.RefreshBabyBasketUI();
            }
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            PrintTableView view = new PrintTableView();
            // Builds the page header as a XAML DataTemplate string. The title is XML-escaped
            // because it is placed inside a Text attribute, and the counts are the navigator's
            // current title counts.
            string headerStr = "<DataTemplate xmlns='http://schemas.microsoft.com/winfx/2006/xaml/presentation'  xmlns:x='http://schemas.microsoft.com/winfx/2006/xaml'><StackPanel><TextBlock FontSize='12' FontFamily='Arial' Text='HI*TRACK Version 4.6.4'></TextBlock><TextBlock FontSize='12' FontFamily='Arial' Text='"
                + System.Security.SecurityElement.Escape(MainForm.htNav.TitleHeader) + " (" + MainForm.htNav.TitleHeaderCount + " of " + MainForm.htNav.TitleHeaderTotalCount + ")'></TextBlock>";
            System.Collections.ArrayList criteriaList = BuildCriteriaListForPrinting();
            if (criteriaList.Count > 0)
            {
                headerStr += "<TextBlock FontSize='10' FontFamily='Arial' Text='";
                for (int i = 0; i < criteriaList.Count; i++)
                    headerStr += criteriaList[i] + " | ";
                // Criteria are joined with " | ", and Substring removes the final 3-character
                // separator before the attribute is closed.
                headerStr = headerStr.Substring(0, headerStr.Length - 3) + "'></TextBlock>";
            }
            headerStr += "<TextBlock FontSize='10' FontFamily='Arial' Text='Generated on: " + System.DateTime.Now.ToShortDateString() + " at " + System.DateTime.Now.ToShortTimeString() + "'></TextBlock></StackPanel></DataTemplate>";
            DataTemplate DataTemplateForPageHeader = (DataTemplate)System.Windows.Markup.XamlReader.Parse(headerStr);

            // The footer binds to the current page number through the Xceed view binding, so each
            // printed page shows its own number.
            DataTemplate DataTemplateForPageFooter = (DataTemplate)System.Windows.Markup.XamlReader.Parse(
                "<DataTemplate xmlns='http://schemas.microsoft.com/winfx/2006/xaml/presentation'  xmlns:x='http://schemas.microsoft.com/winfx/2006/xaml' xmlns:xcdg='http://schemas.xceed.com/wpf/xaml/datagrid'><TextBlock Text='{xcdg:ViewBinding CurrentPageNumber}' HorizontalAlignment='Center' FontWeight='Bold' FontSize='9' /></DataTemplate>");

            view.PageHeaders.Add(DataTemplateForPageHeader);
            view.PageFooters.Add(DataTemplateForPageFooter);
            HTDataGridView.PrintView = view;
            HTDataGridView.ShowPrintPreviewWindow("HI*TRACK 4 Print Preview");
        }

        /// <summary>
        /// Dispatches on the sender's type name. List box changes while the advanced panel is
        /// hidden are ignored, as happens when the constructor clears the selection. Date pickers
        /// store start-of-day and end-of-day dates in the session and flag the folder counts for
        /// reload. Every other change only pulses Refresh.
        /// </summary>
        private void AdvancedCriteria_Changed(object sender, EventArgs e)
        {
            Type t = sender.GetType();
            if (t.FullName == "System.Windows.Forms.ListBox" && AdvancedFilterPanel.Visible == false)
                return;

            if (t.FullName == "System.Windows.Forms.DateTimePicker" && MainForm.Session != null && MainForm.Session.BabyList != null)
            {
                MainForm.Session.BabyList.StartDate = HiTrack_4.BusinessLayer.Common.StartOfDayForDate(DOBFromPick.Value);
                MainForm.Session.BabyList.EndDate = HiTrack_4.BusinessLayer.Common.EndOfDayForDate(DOBToPick.Value);
                MainForm.Session.BabyList.ReloadFolderCounts = true;
            }

            ReloadBtn.PulseEnabled = true;
        }

        private void quickAddCtl1_ItemAdded()
        {
            // The panel is hidden and the grid re-laid before the load; GetBabyList then finds the
            // panel already hidden.
            pnlQuickAdd.Visible = false;
            RedockGrid();
            GetBabyList(); // refresh
        }

        private void cbMilestones_CheckedChanged(object sender, EventArgs e)
        {
            // Runs first on every change, so the appointment column follows the new check state.
            ApptColumnsToggle();
            if (cbMilestones.Checked && (MainForm.Session.BabyList.StateCode.Equals("AD105D1A-B10F-ACE0-0000-000000000003"))) // Transferred Out
            {
                // Unchecking here re-enters this handler with Checked false, which sets milestone
                // mode off, pulses Refresh and flags a view reset. Back in this call, the pulse is
                // then cleared and the message is shown.
                cbMilestones.Checked = false;
                ReloadBtn.PulseEnabled = false;
                System.Windows.Forms.MessageBox.Show("Milestones are not available for babies who have been transferred.", "HI*TRACK");
            }
            else
            {
                // Milestone mode is stored in the session because the query, column definitions
                // and fixed column count all read it from there.
                MainForm.Session.BabyList.MilestoneMode = cbMilestones.Checked;
                ddlMilestones.Visible = cbMilestones.Checked;
                ReloadBtn.PulseEnabled = true;
                bNeedToResetView = true;
                btnResetDefaultView.Enabled = false;
                // Turning milestones on clears any appointment days, with a message only when some
                // were entered, and resets the records filter.
                if (cbMilestones.Checked)
                {
                    if (txtDaysBehind.Text.Trim() != "" || txtDaysAhead.Text.Trim() != "")
                    {
                        txtDaysAhead.Text = "";
                        txtDaysBehind.Text = "";
                        MessageBox.Show("Appointment filters are unavailable with Milestone filters.", "HI*TRACK");
                    }
                    ddlRecords.SelectedIndex = 0;
                }
            }
        }

        private void ddlMilestones_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Changing the milestone choice clears the appointment and records filters and pulses
            // Refresh.
            txtDaysAhead.Text = "";
            txtDaysBehind.Text = "";
            ddlRecords.SelectedIndex = 0;
            ReloadBtn.PulseEnabled = true;
        }

        private void pbxHelpIcon_Click(object sender, EventArgs e)
        {
            // An empty folder description prompts the user to pick a folder instead of showing
            // blank text.
            if (MainForm.Session.BabyList.StateFolderDescription == "")
                System.Windows.Forms.MessageBox.Show("This icon will describe the currently selected folder.  Please select a folder.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            else
                System.Windows.Forms.MessageBox.Show(MainForm.Session.BabyList.StateFolderDescription, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
        }

        private void HTDataGridView_PreviewMouseLeftButtonDown(Object sender, MouseButtonEventArgs e)
        {
            if (sender.GetType().ToString() != "Xceed.Wpf.DataGrid.DataRow"
                || e.ButtonState == MouseButtonState.Released)
                return;

            System.Windows.Forms.DragDropEffects DDEffect = System.Windows.Forms.DragDropEffects.Copy;
            Xceed.Wpf.DataGrid.DataRow row = sender as Xceed.Wpf.DataGrid.DataRow;
            if (row == null) return;

            try
            {
                WPFContainer.DoDragDrop(row, DDEffect);
            }
            catch
            {
            }
        }

        /// <summary>
        /// Restores the default layout: grouping cleared, definitions rebuilt and reapplied, fixed
        /// columns set for the current mode, and every auto-filter value set emptied. The settings
        /// are then stored so the reset layout persists. GetBabyList calls it with null arguments
        /// after a milestone toggle.
        /// </summary>
        private void btnResetDefaultView_Click(object sender, EventArgs e)
        {
            HTDataGridView.Items.GroupDescriptions.Clear();

            TableflowView tableFlowview = (TableflowView)HTDataGridView.View;
            SetupColumnParameters();
            AssignColumnParameters();
            if (MainForm.Session.BabyList.MilestoneMode)
                tableFlowview.FixedColumnCount = 4;
            else
                tableFlowview.FixedColumnCount = 1;

            //Clear autofilter filters
            Xceed.Wpf.DataGrid.DataGridCollectionView FavoritesView = (Xceed.Wpf.DataGrid.DataGridCollectionView)HTDataGridView.ItemsSource;
            // The view is null before the first load, so there are no filters to clear.
            if (FavoritesView != null)
            {
                String[] keys = new String[FavoritesView.AutoFilterValues.Keys.Count];
                FavoritesView.AutoFilterValues.Keys.CopyTo(keys, 0);
                for (int i = 0; i < keys.Length; i++)
                    FavoritesView.AutoFilterValues[keys[i]].Clear();
            }

            if (manager.ReadyToStore)
                manager.StoreSettings();
        }

        private void ddlDoubleClickAction_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Stored in the static field that PerformDoubleClickAction reads.
            DoubleClickActionIndex = ddlDoubleClickAction.SelectedIndex;
        }

        /// <summary>
        /// Lays out the bottom buttons by panel width. With merge checked: below 500, small buttons
        /// and the launcher at x 179; 500 to 799, standard buttons with the launcher at the label's
        /// x; otherwise everything shown with the launcher after the drop-down. Without merge,
        /// below 500 hides the double-click controls and puts the launcher at x 380. For example,
        /// width 640 with merge checked takes the middle branch.
        /// </summary>
        private void refreshBabyButtonPanel()
        {
            if (MergeTogetherIsChecked)
            {
                if (BabyButtonPanel.Width < 500)
                {
                    MakeSmallBabyButtonPnlButtons(true);
                    lblDoubleClickAction.Visible = false;
                    ddlDoubleClickAction.Visible = false;
                    mergeTogetherLauncher.Location = new Point(179, 0);
                }
                else if (BabyButtonPanel.Width < 800)
                {
                    MakeSmallBabyButtonPnlButtons(false);
                    lblDoubleClickAction.Visible = false;
                    ddlDoubleClickAction.Visible = false;
                    mergeTogetherLauncher.Location = new Point(lblDoubleClickAction.Location.X, 0);
                }
                else
                {
                    MakeSmallBabyButtonPnlButtons(false);
                    lblDoubleClickAction.Visible = true;
                    ddlDoubleClickAction.Visible = true;
                    // With the designer values, 456 + 160 + 10 places the launcher at x 626.
                    mergeTogetherLauncher.Location = new Point(ddlDoubleClickAction.Location.X + ddlDoubleClickAction.Width + 10, 0);
                }
            }
            else
            {
                MakeSmallBabyButtonPnlButtons(false);
                if (BabyButtonPanel.Width < 500)
                {
                    lblDoubleClickAction.Visible = false;
                    ddlDoubleClickAction.Visible = false;
                    mergeTogetherLauncher.Location = new Point(380, 0);
                }
                else
                {
                    lblDoubleClickAction.Visible = true;
                    ddlDoubleClickAction.Visible = true;
                    mergeTogetherLauncher.Location = new Point(ddlDoubleClickAction.Location.X + ddlDoubleClickAction.Width + 10, 0);
                }
            }
        }

        /// <summary>
        /// Two fixed layouts for Add, Delete and Print. In small mode the buttons end at x 64, 137
        /// and 176, which leaves x 179 free for the merge launcher. The standard values equal the
        /// designer positions and widths. The help icon is hidden in small mode to save space.
        /// </summary>
        private void MakeSmallBabyButtonPnlButtons(bool smallMode)
        {
            Point SmallPntAddBabyBt = new Point(4, 10);
            Point SmallPntDeleteBabyBt = new Point(65, 10);
            Point SmallPntPrintListBt = new Point(139, 10);
            int SmallWidthAddBabyBt = 60; int SmallWidthDeleteBabyBt = 72; int SmallWidthPrintListBt = 37;

            Point StandardPntAddBabyBt = new Point(30, 10);
            Point StandardPntDeleteBabyBt = new Point(130, 10);
            Point StandardPntPrintListBt = new Point(240, 10);
            int StandardWidthAddBabyBt = 75; int StandardWidthDeleteBabyBt = 80; int StandardWidthPrintListBt = 75;

            if (smallMode)
            {
                AddBabyBtn.Location = SmallPntAddBabyBt;
                DeleteBabyBtn.Location = SmallPntDeleteBabyBt;
                btnPrint.Location = SmallPntPrintListBt;
                AddBabyBtn.Width = SmallWidthAddBabyBt;
                DeleteBabyBtn.Width = SmallWidthDeleteBabyBt;
                btnPrint.Width = SmallWidthPrintListBt;
                pbxHelpIcon.Visible = false;
            }
            else
            {
                AddBabyBtn.Location = StandardPntAddBabyBt;
                DeleteBabyBtn.Location = StandardPntDeleteBabyBt;
                btnPrint.Location = StandardPntPrintListBt;
                AddBabyBtn.Width = StandardWidthAddBabyBt;
                DeleteBabyBtn.Width = StandardWidthDeleteBabyBt;
                btnPrint.Width = StandardWidthPrintListBt;
                pbxHelpIcon.Visible = true;
            }
        }

        private void BabyButtonPanel_SizeChanged(object sender, EventArgs e)
        {
            // Called on every size change, so the layout chosen by width stays current while the
            // form is resized.
            refreshBabyButtonPanel();
        }
        #endregion

        #region Internal Classes
        /// <summary>
        /// A simple internal class to encapsulate column definitions.
        /// It's only used to make the code easier to maintain.
        /// </summary>
        internal class BabyListColumnDefinition
        {
            public BabyListColumnDefinition() { }
            /// <summary>
            /// Width and Order default to -1 and Visible to false; SetupColumnParameters sets all
            /// four fields for every entry it adds.
            /// </summary>
            public string Name = string.Empty;
            public int Width = -1;
            public bool Visible = false;
            public int Order = -1;
        }
        #endregion

        private void BabyListForm_Activated(object sender, EventArgs e)
        {
            // Gives the grid focus whenever the form is activated, so its PreviewKeyDown handler
            // receives the arrow, Enter and Delete keys.
            HTDataGridView.Focus();
        }
    }
}

/*
 * Hosts a tabbed maintenance screen for program information export, change and view log auditing,
 * state/regional transfer with optional automatic email, backups and conversion, key maintenance,
 * and advanced recalculation and data tools. The constructor builds the controls, then Initialize
 * loads facility settings, creates the two exporters, prepares each page, wires handlers and
 * removes the tabs the user's access rights do not cover. Handlers read shared state through
 * MainForm.Session and report through message boxes, the wait UI or the navigator's progress bar.
 * The transfer exporter must exist before tabCtrlTools_SelectedIndexChanged runs, because that
 * handler checks the exporter's public key whenever the transfer tab is selected.
 */
namespace HiTrack_4_Win_PL.Forms
{
    using System;
    using System.IO;
    using System.Data;
    using System.Drawing;
    using System.Collections;
    using System.Windows.Forms;
    using CrystalDecisions.CrystalReports.Engine;
    using HiTrack_4_Win_PL.Forms.ConversionUI;
    using HiTrack_4;
    using HiTrack_4.BusinessLayer;
    using HiTrack_4.BusinessLayer.Email;
    using HiTrack_4.BusinessLayer.Email.SMTP;
    using HiTrack_4_Win_PL.Controls;
    using HiTrack_4_Win_PL.Controls.HTExport;
    using HiTrack_4_Win_PL.Common;
    using DataGridViewAutoFilter;


    /// <summary>
    /// Form hosting the program's maintenance tools
    /// </summary>
    public class ToolsForm : TemplateForm
    {
        /// <summary>
        /// Created once in InitializeTransferPage and shared by the export selection control, the
        /// history view, the transfer handler and the key check that runs when the transfer tab is
        /// selected.
        /// </summary>
        private HTBabyInfoExporter exporter;
        /// <summary>
        /// Built in InitializeProgramInfoPage with the facility name, minus its prefix for groups;
        /// the program information export button is its only user here.
        /// </summary>
        private HTProgramInfoExporter info_exporter;
        private System.Windows.Forms.TabControl tabCtrlTools;
        private System.Windows.Forms.TabPage tabPgBackup;
        private System.Windows.Forms.TabPage tabPgTransfer;
        private HiTrack_4_Win_PL.Controls.HTExport.HTExportHistory htExportHistory1;
        private System.Windows.Forms.Panel pnlHistoryMain;
        private System.Windows.Forms.Panel pnlBtn;
        private System.Windows.Forms.Button btnback;
        private System.Windows.Forms.Panel pnlHistoryView;
        private System.Windows.Forms.Button btnTransfer;
        private System.Windows.Forms.Button btnTransferHistory;
        /// <summary>
        /// Not built with the other controls: Initialize creates it and adds it to
        /// pnlExportSelectCriteria before InitializeTransferPage calls LoadExportSelectionUI on it,
        /// so that order must be kept.
        /// </summary>
        private HiTrack_4_Win_PL.Controls.HTExport.HTExportSelection htExportSelection1;
        private System.Windows.Forms.Panel pnlExportSelectCriteria;
        private System.Windows.Forms.TabPage tabAudit;
        private System.Windows.Forms.GroupBox gbxViewChangeLog;
        /// <summary>
        /// Disabled at start and enabled only while the export option is checked, through
        /// optExportChangeLog_CheckedChanged.
        /// </summary>
        private HiTrack_4_Win_PL.Controls.FolderDialog fdExportChangLog;
        private System.Windows.Forms.RadioButton optExportChangeLog;
        private System.Windows.Forms.RadioButton optViewChangeLog;
        private System.Windows.Forms.Button btnGoChangeLog;
        private System.Windows.Forms.Label lblChangeLogInfo;
        private System.Windows.Forms.DataGridView dgdViewChangeLog;
        private HiTrack_4_Win_PL.Controls.HTCalendar htcalViewLogStartDate;
        private System.Windows.Forms.Panel pnlchangelogui;
        private System.Windows.Forms.Panel pnlFillForChangeLog;
        private System.Windows.Forms.GroupBox gbxHT35Data;
        private System.Windows.Forms.Label lblConvertHT35Info;
        private System.Windows.Forms.Button btnConvertHT35;
        private System.Windows.Forms.TabPage tabAdvanced;
        private System.Windows.Forms.GroupBox gbxMCRs;
        private System.Windows.Forms.Button btnRefreshClass;
        private System.Windows.Forms.GroupBox gbxDataUtilitiy;
        private System.Windows.Forms.Button btnRefreshMCRs;
        private System.Windows.Forms.Button btnOpenDataUtil;
        private System.Windows.Forms.Label lblStartReCalc;
        /// <summary>
        /// Lower birth-date bound used by both the classification refresh and the MCR refresh.
        /// </summary>
        private System.Windows.Forms.DateTimePicker dteRec_StartingDOB;
        private System.Windows.Forms.TabPage tabprograminfo;
        private System.Windows.Forms.Label lblProgramInfo;
        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.Button btnExportProgramInfo;
        /// <summary>
        /// Hidden at start; btnOpenDataUtil_Click docks and shows it, and
        /// GetAllBabyIDsFromDataUtility only reads from it while it is visible.
        /// </summary>
        private HiTrack_4_Win_PL.Controls.DataUtilityCtl HTDataUtilityCtl;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TabPage tabKeyMaint;
        private HiTrack_4_Win_PL.Controls.KeyMaintCtl keyMaintCtl1;
        private System.Windows.Forms.GroupBox gbxFixMedPersons;
        private HiTrack_4_Win_PL.Controls.FixSystemPersonCtl fixSystemPersonCtl1;
        private System.Windows.Forms.Button btnOpenFixUnk;
        /// <summary>
        /// Overlay panel on the Advanced tab, shown by btnOpenFixUnk_Click and hidden again by
        /// either close path.
        /// </summary>
        private System.Windows.Forms.Panel pnlFixMedPersons;
        private System.Windows.Forms.GroupBox grpBxFixUnknownCodes;
        private System.Windows.Forms.Panel pnlProgInfoUI;
        private System.Windows.Forms.Label lblFixUC_Blurb;
        private HiTrack_4_Win_PL.Controls.BackupCtl backupCtl1;
        private System.Windows.Forms.GroupBox groupBox2;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Button btnDatabaseHistory;
        /// <summary>
        /// Hidden until btnDatabaseHistory_Click shows it; its visibility drives three of the
        /// Advanced tab's group boxes through databaseHistoryViewer1_VisibleChanged.
        /// </summary>
        private HiTrack_4_Win_PL.Controls.DatabaseHistoryViewer databaseHistoryViewer1;
        private HiTrack_4_Win_PL.Controls.FolderDialog fdExportProgInfo;
        private System.Windows.Forms.CheckBox chkExPIIncludeShowOnly;
        /// <summary>
        /// Index 0 is "Change Log" and index 1 is "Record View Log"; btnGoChangeLog_Click picks the
        /// query and the column layout from this index.
        /// </summary>
        private System.Windows.Forms.ComboBox ddlMode;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.GroupBox gbxClassificationBrowser;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Button btnBrowseByClassification;
        private System.Windows.Forms.GroupBox groupBox3;
        private System.Windows.Forms.Button btnUserDefinedImports;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Button btnResetColumnFilters;
        private System.Windows.Forms.Label lblChangeLogEndDate;
        private HiTrack_4_Win_PL.Controls.HTCalendar htcalViewLogEndDate;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.Button btnCloseFixUnk;
        /// <summary>
        /// True while the pointer is over the data utility control, or right after it is opened;
        /// ToolsForm_KeyDown needs it before Ctrl+H can unlock execution.
        /// </summary>
        private bool MouseOverDataUtilButton = false;
        /// <summary>
        /// Reused for every log load; FormatDataGridForDisplay points it at the new table each time
        /// instead of creating a new source.
        /// </summary>
        private BindingSource viewChangeLogBindingSource = new BindingSource();
        private DataGridColumnFilters dgcfFilters = new DataGridColumnFilters();
        private System.ComponentModel.Container components = null;

        #region Constructor
        public ToolsForm()
        {
            // InitializeComponent must run first, because Initialize reads, templates and wires
            // the controls it creates.
            InitializeComponent();
            Initialize();
            // Docked to fill here; btnCloseFixUnk_Click sets Dock back to None when the panel
            // closes, and btnOpenFixUnk_Click docks it again.
            pnlFixMedPersons.Dock = DockStyle.Fill;
            backupCtl1.UpdateStatus();

            //Open on the backup tab for facilities marked for conversion
            string ht35 = "Z HT35";
            // Contains is a case-sensitive substring test, so any facility name holding this
            // marker anywhere opens on the backup tab, overriding the transfer tab that Initialize
            // may have selected.
            if (MainForm.Session.Facility.Name.Contains(ht35))
                tabCtrlTools.SelectedTab = tabPgBackup;
            
            // Switched off while this form is open; nothing in this class sets it back to true.
            MainForm.htNav.MainForm.frmRightDocked.BabyBasketAllowAddingAll = false;
        }

        /// <summary>
        /// Order matters here: settings are reloaded before the page initializers read them, and
        /// htExportSelection1 is created before InitializeTransferPage loads its UI.
        /// </summary>
        private void Initialize()
        {
            // Selects "Change Log" by default; with a drop-down list style the index can only
            // later move to another item, never to free text.
            ddlMode.SelectedIndex = 0;

            // Get most current settings
            MainForm.Session.Facility.Settings.LoadData();

            // Created here rather than with the other controls, and positioned inside the
            // selection panel that SwitchToHistoryView shows and hides.
            htExportSelection1 = new HTExportSelection();
            pnlExportSelectCriteria.Controls.Add(htExportSelection1);
            htExportSelection1.Location = new System.Drawing.Point(8, 8);

            CommonFunctions.ApplyTabControlTemplate(ref tabCtrlTools);
            InitializeBackupRestorePage();
            InitializeTransferPage();
            InitializeAdvancedPage();
            InitializeProgramInfoPage();
            InitializeKeyMaintainancePage();
            // Sets the grid to read-only, whole-row selection before any data is bound to it.
            InitializeChangeLog();
            CommonFunctions.ApplyButtonTemplate(ref btnGoChangeLog);

            //Event Handlers
            btnGoChangeLog.Click += new EventHandler(btnGoChangeLog_Click);
            // Keeps the export folder picker enabled only while the XML export option is the
            // checked one.
            optExportChangeLog.CheckedChanged +=new EventHandler(optExportChangeLog_CheckedChanged);
            // Enter and leave events track the pointer so the Ctrl+H shortcut only acts while the
            // data utility is under the mouse.
            HTDataUtilityCtl.MouseEnter += new EventHandler(HTDataUtilityCtl_MouseEnter);
            HTDataUtilityCtl.MouseLeave += new EventHandler(HTDataUtilityCtl_MouseLeave);
            btnOpenDataUtil.Click += new EventHandler(btnOpenDataUtil_Click);
            // KeyPreview lets the form see key presses before the focused child control, so Ctrl+H
            // still reaches ToolsForm_KeyDown while the data utility has focus.
            KeyPreview = true;
            KeyDown +=new KeyEventHandler(ToolsForm_KeyDown);
            btnConvertHT35.Click +=new EventHandler(btnConvertHT35_Click);
            // Both buttons go to the navigator's shared handler rather than to a handler in this
            // form.
            btnBrowseByClassification.Click += new EventHandler(MainForm.htNav.NavigatorEventHandler);
            btnUserDefinedImports.Click += new EventHandler(MainForm.htNav.NavigatorEventHandler);
            
            // Resizing the form keeps the tab control's margins; see ToolsForm_Resize for the
            // numbers.
            Resize += new EventHandler(ToolsForm_Resize);
            tabCtrlTools.SelectedIndexChanged += new EventHandler(tabCtrlTools_SelectedIndexChanged);
            // The history control raises this with a date range and export type when the user asks
            // to remake an export; htExportHistory1_Remake_Export reruns the transfer.
            htExportHistory1.Remake_Export += new HTExportHistory.Remake_Export_from_History_Request(htExportHistory1_Remake_Export);
            // The fix control can close itself through this request, separate from the Close
            // button below it.
            fixSystemPersonCtl1.Close_Request += new FixSystemPersonCtl.Close_Deg(fixSystemPersonCtl1_Close_Request);

            // Default audit range is the last year up to now, but the calendars' Checked state,
            // not these dates, decides whether getStartDate and getEndDate use them.
            htcalViewLogStartDate.Date = DateTime.Now.AddYears(-1);
            htcalViewLogEndDate.Date = DateTime.Now;
            htcalViewLogStartDate.MustEnterDate = false;
            htcalViewLogEndDate.MustEnterDate = false;

            // While this form is open the header's file folder icon is hidden and the action panel
            // is off, and the navigator title reads "Tools" with a zero count.
            MainForm.htNav.MainForm.frmHeader.FileFolderIconVisible = false;
            MainForm.htNav.MainForm.ActionFormVisible = false; //do not allow any actions to happen from here
            MainForm.htNav.TitleHeader = "Tools";
            MainForm.htNav.TitleHeaderCount = 0;

            // Users without "Tools" keep only Key Maintenance, plus the transfer page if they also
            // hold "State / Regional Transfer".
            if (!MainForm.Session.User.AccessRights.Contains("Tools"))
            {
                if (!MainForm.Session.User.AccessRights.Contains("State / Regional Transfer"))
                    tabCtrlTools.Controls.Remove(tabPgTransfer);
                tabCtrlTools.Controls.Remove(tabprograminfo);
                tabCtrlTools.Controls.Remove(tabAudit);
                tabCtrlTools.Controls.Remove(tabPgBackup);
                tabCtrlTools.Controls.Remove(tabAdvanced);
            }

            // Advanced Tools has its own right; removing a page that is already gone has no
            // effect, so repeating an earlier removal here does nothing.
            if (!MainForm.Session.User.AccessRights.Contains("Advanced Tools"))
            {
                tabCtrlTools.Controls.Remove(tabAdvanced);
            }
            else
            {
                // The history viewer's visibility handler is only wired when the Advanced page
                // stays on the form.
                databaseHistoryViewer1.VisibleChanged += new EventHandler(databaseHistoryViewer1_VisibleChanged);
            }
            
            if( !MainForm.Session.User.AccessRights.Contains("State / Regional Transfer"))
            {
                tabCtrlTools.Controls.Remove(tabPgTransfer);
            }
            else
            {
                // Users with transfer rights start on the transfer page; the constructor may still
                // switch to the backup page afterwards.
                tabCtrlTools.SelectedTab = tabPgTransfer;
            }
            // Called once directly so AcceptButton and the transfer key check match the starting
            // tab even when no SelectedIndexChanged event fired during setup.
            tabCtrlTools_SelectedIndexChanged(null, null);

            CommonFunctions.ApplyButtonTemplate(ref btnOpenFixUnk);
            CommonFunctions.ApplyButtonTemplate(ref btnCloseFixUnk);
            CommonFunctions.ApplyButtonTemplate(ref btnDatabaseHistory);
            CommonFunctions.ApplyButtonTemplate(ref btnBrowseByClassification);
            CommonFunctions.ApplyButtonTemplate(ref btnUserDefinedImports);
            CommonFunctions.ApplyButtonTemplate(ref btnResetColumnFilters);
        }

        #endregion

        /// <summary>
        /// Paired with HTDataUtilityCtl_MouseEnter; leaving the control clears the flag so Ctrl+H
        /// stops acting.
        /// </summary>
        void HTDataUtilityCtl_MouseLeave(object sender, EventArgs e)
        {
            MouseOverDataUtilButton = false;
        }

        void HTDataUtilityCtl_MouseEnter(object sender, EventArgs e)
        {
            MouseOverDataUtilButton = true;
        }

        /// <summary>
        /// Only the three lower group boxes are hidden while the history viewer is visible; they
        /// return as soon as it is hidden again.
        /// </summary>
        void databaseHistoryViewer1_VisibleChanged(object sender, EventArgs e)
        {
            gbxDataUtilitiy.Visible = !databaseHistoryViewer1.Visible;
            gbxClassificationBrowser.Visible = !databaseHistoryViewer1.Visible;
            groupBox3.Visible = !databaseHistoryViewer1.Visible;
        }

        void btnConvertHT35_Click(object sender, EventArgs e)
        {
            // Shown modally, so control returns here only after the wizard closes.
            ConversionWizardForm form = new ConversionWizardForm();
            form.ShowDialog();
        }

        void sc_NeedToLogConversionMessage(string message)
        {
            MainForm.ShowUserWaitUI(false);
            MessageBox.Show(message, "File Settings Conversion Message");
            MainForm.ShowUserWaitUI(true);
        }

        #region Initialize Pages

        /// <summary>
        /// Initialize program information page
        /// </summary>
        private void InitializeProgramInfoPage()
        {
            // The page's background uses the shared form background colour.
            tabprograminfo.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
            CommonFunctions.ApplyButtonTemplate(ref btnExportProgramInfo);
            // Replaces the designer's placeholder text with the real description at runtime.
            lblProgramInfo.Text = "This utility will export your program information to a file for transfer into another installation or for other screening machine software";

            string application_name = MainForm.Session.Facility.Name;
            if (MainForm.Session.Facility.InstanceRepresentsAGroup())
            {
                // Facility group names carry a one-character prefix. We need to ignore it here.
                application_name = application_name.Substring( 1 );
            }
            // The exporter keeps the connection string, facility id, trimmed name, user id and
            // timeout given here; btnExportProgramInfo_Click only passes a folder and the
            // show-only flag.
            info_exporter = new HTProgramInfoExporter( MainForm.Session.DataConnection.ConnectString, MainForm.Session.Facility.Id, application_name, MainForm.Session.User.Id, MainForm.Session.DatabaseTimeout );

            // Defaults to exporting only entries marked for showing; the user can clear it before
            // each export.
            chkExPIIncludeShowOnly.Checked = true;

            //fix
            lblFixUC_Blurb.Text = "HI*TRACK will create unknown code placeholders when importing data with unknown values.  Use this tool to resolve these placeholders.";

            //Export Path
            bool isNull = false;
            // Restores a saved folder for the export picker; when isNull comes back true the
            // picker keeps its empty designer path.
            string exportPath = MainForm.Session.Facility.Settings.RequestSettingValue("Export_PI_Path", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref isNull);
            if (!isNull) fdExportProgInfo.Path = exportPath;
        }

        private void InitializeKeyMaintainancePage()
        {
            // Loaded once when the form opens; selecting the tab later only calls Refresh on the
            // control.
            keyMaintCtl1.LoadData();
        }

        /// <summary>
        /// Initialize backup and restore tab
        /// </summary>
        private void InitializeBackupRestorePage()
        {
            CommonFunctions.ApplyButtonTemplate(ref btnConvertHT35);
        }

        /// <summary>
        /// Initialize transfer page
        /// </summary>
        private void InitializeTransferPage()
        {
            // A local copy of the settings reference is made because the exporter's constructor
            // takes it by ref.
            Settings settings = MainForm.Session.Facility.Settings;
            exporter = new HTBabyInfoExporter( MainForm.Session.DataConnection.ConnectString, Application.StartupPath, MainForm.Session.Facility.Id, MainForm.Session.Facility.Name,
                MainForm.Session.User.Id, MainForm.Session.User.Name, ref settings, MainForm.Session.DatabaseTimeout );
            // The startup folder is also assigned through the property after construction.
            exporter.ApplicationRootPath = Application.StartupPath;

            tabPgTransfer.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);

            CommonFunctions.ApplyButtonTemplate(ref btnback);
            CommonFunctions.ApplyButtonTemplate(ref btnTransfer);
            CommonFunctions.ApplyButtonTemplate(ref btnTransferHistory);

            // Both panels share one origin; SwitchToHistoryView decides which of them is visible.
            pnlHistoryMain.Location = pnlExportSelectCriteria.Location = new System.Drawing.Point( 8, 8 );
            // Needs the selection control created in Initialize and the exporter created just
            // above.
            htExportSelection1.LoadExportSelectionUI( exporter );
        }

        /// <summary>
        /// Initializ advanced page
        /// </summary>
        private void InitializeAdvancedPage()
        {
            CommonFunctions.ApplyButtonTemplate(ref btnOpenDataUtil);
            CommonFunctions.ApplyButtonTemplate(ref btnRefreshMCRs);
            CommonFunctions.ApplyButtonTemplate(ref btnRefreshClass);

            tabAdvanced.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);

            dteRec_StartingDOB.Format = DateTimePickerFormat.Short;
            // Defaults the starting DOB to 365 days before today, one day short of a calendar year
            // when the span includes a leap day.
            dteRec_StartingDOB.Value = DateTime.Today.Subtract(new TimeSpan(365, 0, 0, 0, 0));
            CommonFunctions.ApplyCalendarTemplate(ref dteRec_StartingDOB);
        }

        /// <summary>
        /// Initialize changelog tab
        /// </summary>
        private void InitializeChangeLog()
        {

            // The change log grid is read-only with whole-row selection, and users cannot add,
            // delete or resize rows.
            dgdViewChangeLog.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            // DisplayedCells sizing applies until FormatDataGridForDisplay switches sizing off and
            // sets fixed widths.
            dgdViewChangeLog.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells;
            dgdViewChangeLog.AllowUserToAddRows = false;
            dgdViewChangeLog.AllowUserToResizeRows = false;
            dgdViewChangeLog.AllowUserToDeleteRows = false;
            dgdViewChangeLog.ReadOnly = true;
        }

        #endregion

        /// <summary>
        /// Builds one text column per table column, relabels the first eight when the table has
        /// more than seven, binds through the shared binding source, rebuilds the auto-filters and
        /// sets fixed widths; the flag switches the labels and hidden columns between change log
        /// and view log layouts.
        /// </summary>
        private void FormatDataGridForDisplay(DataTable dTable, bool show_record_view_log_columns)
        {
            DataGridViewTextBoxColumn[] dataGridColumns;
            // One grid column per table column, so an empty-column table yields an empty array and
            // no relabeling.
            dataGridColumns = new DataGridViewTextBoxColumn[dTable.Columns.Count];

            //Create default columns named after Datatable Columns
            for (int colCount = 0; colCount < dataGridColumns.Length; colCount++)
            {
                dataGridColumns[colCount] = new DataGridViewTextBoxColumn();
                // By default both the binding and the header use the raw table column name.
                dataGridColumns[colCount].DataPropertyName = dataGridColumns[colCount].HeaderText = dTable.Columns[colCount].ColumnName;
                dataGridColumns[colCount].Visible = true;
            }

            // Relabels by position only, so the friendly names fit only when the query returns its
            // columns in this order; tables of seven or fewer columns keep raw names.
            if(dataGridColumns.Length > 7)
            {
                dataGridColumns[0].DataPropertyName = dTable.Columns[0].ColumnName;
                dataGridColumns[0].HeaderText = "Entity";
                dataGridColumns[1].DataPropertyName = dTable.Columns[1].ColumnName;
                dataGridColumns[1].HeaderText = "Type";
                dataGridColumns[2].DataPropertyName = dTable.Columns[2].ColumnName;
                // Third column reads "Record Area" for view logs and "Field Changed" for change
                // logs.
                if (show_record_view_log_columns) dataGridColumns[2].HeaderText = "Record Area";
                else dataGridColumns[2].HeaderText = "Field Changed";
                // Previous value, changed value and previous user are hidden when the view log
                // layout is requested.
                dataGridColumns[3].Visible = !show_record_view_log_columns;
                dataGridColumns[3].DataPropertyName = dTable.Columns[3].ColumnName;
                dataGridColumns[3].HeaderText = "Previous Value";
                dataGridColumns[4].Visible = !show_record_view_log_columns;
                dataGridColumns[4].DataPropertyName = dTable.Columns[4].ColumnName;
                dataGridColumns[4].HeaderText = "Changed Value";
                dataGridColumns[5].DataPropertyName = dTable.Columns[5].ColumnName;
                dataGridColumns[5].HeaderText = "Date";
                dataGridColumns[6].DataPropertyName = dTable.Columns[6].ColumnName;
                // User column heading also depends on the mode: "Change User" for changes, "User"
                // for views.
                if (!show_record_view_log_columns) dataGridColumns[6].HeaderText = "Change User";
                else dataGridColumns[6].HeaderText = "User";
                dataGridColumns[7].Visible = !show_record_view_log_columns;
                dataGridColumns[7].DataPropertyName = dTable.Columns[7].ColumnName;
                dataGridColumns[7].HeaderText = "Previous User";
            }
            // Columns are handed to the shared grid template by ref together with the grid.
            CommonFunctions.ApplyDataGridViewTemplate(ref dgdViewChangeLog, ref dataGridColumns);
            // An empty context menu replaces whatever menu the grid had.
            dgdViewChangeLog.ContextMenu = new ContextMenu();

            // The table is bound through a BindingSource, which the auto-filter header cells
            // filter on, rather than directly to the grid.
            viewChangeLogBindingSource.DataSource = dTable;            
            dgdViewChangeLog.DataSource = viewChangeLogBindingSource;
            // Filters are rebuilt after binding, because RefreshColumnAutoFilters returns early
            // while the grid has no data source.
            RefreshColumnAutoFilters();

            // Auto-sizing is turned off so the fixed widths below are kept instead of being
            // recomputed from the displayed cells.
            dgdViewChangeLog.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None;

            // Widths are set only for the eight-column layout; narrower results keep their current
            // widths.
            if (dgdViewChangeLog.Columns.Count > 7)
            {
                dgdViewChangeLog.Columns[0].Width = 200;
                dgdViewChangeLog.Columns[1].Width = 70;
                dgdViewChangeLog.Columns[2].Width = 223;
                dgdViewChangeLog.Columns[3].Width = 139;
                dgdViewChangeLog.Columns[4].Width = 139;
                dgdViewChangeLog.Columns[5].Width = 139;
                dgdViewChangeLog.Columns[6].Width = 128;
                dgdViewChangeLog.Columns[7].Width = 144;
            }
        }

        private DateTime getStartDate()
        {
            // An unchecked start calendar returns DATE_NULL instead of a date, so the one-year
            // default shown in the calendar is ignored.
            if (htcalViewLogStartDate.Checked)
                return HiTrack_4.BusinessLayer.Common.StartOfDayForDate(htcalViewLogStartDate.Date);
            else
                return HiTrack_4.BusinessLayer.Common.DATE_NULL;
        }

        private DateTime getEndDate()
        {
            // An unchecked end calendar falls back to the end of today rather than to a null date,
            // so the query always has an upper bound.
            if (htcalViewLogEndDate.Checked)
                return HiTrack_4.BusinessLayer.Common.EndOfDayForDate(htcalViewLogEndDate.Date);
            else
                return HiTrack_4.BusinessLayer.Common.EndOfDayForDate(DateTime.Now);
        }

        private void RefreshColumnAutoFilters()
        {
            // Nothing to filter before the first load, or after btnGoChangeLog_Click clears the
            // source.
            if (dgdViewChangeLog.DataSource == null) return;
            // Clears any filter already applied to the grid before the header cells are replaced.
            DataGridViewAutoFilterColumnHeaderCell.RemoveFilter(ref dgdViewChangeLog);
            foreach (DataGridViewColumn col in dgdViewChangeLog.Columns)
            {
                // Each column gets a new filter header built from its current header cell, which
                // also drops earlier filter choices; the reset button relies on this.
                col.HeaderCell = new DataGridViewAutoFilterColumnHeaderCell(col.HeaderCell);
            }
        }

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

        const string PLACEHOLDER_INFO = @"Place-holders will be created for unknown local codes.  " +
                    @"These placeholders can be resolved at a later time by merging Program Information files from each hospital.";

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.tabCtrlTools = new System.Windows.Forms.TabControl();
            this.tabprograminfo = new System.Windows.Forms.TabPage();
            this.pnlProgInfoUI = new System.Windows.Forms.Panel();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.chkExPIIncludeShowOnly = new System.Windows.Forms.CheckBox();
            this.fdExportProgInfo = new HiTrack_4_Win_PL.Controls.FolderDialog();
            this.lblProgramInfo = new System.Windows.Forms.Label();
            this.btnExportProgramInfo = new System.Windows.Forms.Button();
            this.tabAudit = new System.Windows.Forms.TabPage();
            this.pnlFillForChangeLog = new System.Windows.Forms.Panel();
            this.gbxViewChangeLog = new System.Windows.Forms.GroupBox();
            this.dgdViewChangeLog = new System.Windows.Forms.DataGridView();
            this.pnlchangelogui = new System.Windows.Forms.Panel();
            this.lblChangeLogEndDate = new System.Windows.Forms.Label();
            this.htcalViewLogEndDate = new HiTrack_4_Win_PL.Controls.HTCalendar();
            this.btnResetColumnFilters = new System.Windows.Forms.Button();
            this.ddlMode = new System.Windows.Forms.ComboBox();
            this.lblChangeLogInfo = new System.Windows.Forms.Label();
            this.optViewChangeLog = new System.Windows.Forms.RadioButton();
            this.htcalViewLogStartDate = new HiTrack_4_Win_PL.Controls.HTCalendar();
            this.btnGoChangeLog = new System.Windows.Forms.Button();
            this.fdExportChangLog = new HiTrack_4_Win_PL.Controls.FolderDialog();
            this.optExportChangeLog = new System.Windows.Forms.RadioButton();
            this.label3 = new System.Windows.Forms.Label();
            this.tabPgTransfer = new System.Windows.Forms.TabPage();
            this.pnlExportSelectCriteria = new System.Windows.Forms.Panel();
            this.btnTransferHistory = new System.Windows.Forms.Button();
            this.btnTransfer = new System.Windows.Forms.Button();
            this.pnlHistoryMain = new System.Windows.Forms.Panel();
            this.pnlHistoryView = new System.Windows.Forms.Panel();
            this.htExportHistory1 = new HiTrack_4_Win_PL.Controls.HTExport.HTExportHistory();
            this.pnlBtn = new System.Windows.Forms.Panel();
            this.btnback = new System.Windows.Forms.Button();
            this.tabPgBackup = new System.Windows.Forms.TabPage();
            this.backupCtl1 = new HiTrack_4_Win_PL.Controls.BackupCtl();
            this.gbxHT35Data = new System.Windows.Forms.GroupBox();
            this.btnConvertHT35 = new System.Windows.Forms.Button();
            this.lblConvertHT35Info = new System.Windows.Forms.Label();
            this.tabKeyMaint = new System.Windows.Forms.TabPage();
            this.keyMaintCtl1 = new HiTrack_4_Win_PL.Controls.KeyMaintCtl();
            this.tabAdvanced = new System.Windows.Forms.TabPage();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.btnUserDefinedImports = new System.Windows.Forms.Button();
            this.label5 = new System.Windows.Forms.Label();
            this.gbxClassificationBrowser = new System.Windows.Forms.GroupBox();
            this.btnBrowseByClassification = new System.Windows.Forms.Button();
            this.label4 = new System.Windows.Forms.Label();
            this.gbxDataUtilitiy = new System.Windows.Forms.GroupBox();
            this.label1 = new System.Windows.Forms.Label();
            this.btnOpenDataUtil = new System.Windows.Forms.Button();
            this.databaseHistoryViewer1 = new HiTrack_4_Win_PL.Controls.DatabaseHistoryViewer();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.btnDatabaseHistory = new System.Windows.Forms.Button();
            this.label2 = new System.Windows.Forms.Label();
            this.grpBxFixUnknownCodes = new System.Windows.Forms.GroupBox();
            this.btnOpenFixUnk = new System.Windows.Forms.Button();
            this.lblFixUC_Blurb = new System.Windows.Forms.Label();
            this.HTDataUtilityCtl = new HiTrack_4_Win_PL.Controls.DataUtilityCtl();
            this.gbxMCRs = new System.Windows.Forms.GroupBox();
            this.lblStartReCalc = new System.Windows.Forms.Label();
            this.dteRec_StartingDOB = new System.Windows.Forms.DateTimePicker();
            this.btnRefreshMCRs = new System.Windows.Forms.Button();
            this.btnRefreshClass = new System.Windows.Forms.Button();
            this.pnlFixMedPersons = new System.Windows.Forms.Panel();
            this.gbxFixMedPersons = new System.Windows.Forms.GroupBox();
            this.fixSystemPersonCtl1 = new HiTrack_4_Win_PL.Controls.FixSystemPersonCtl();
            this.panel1 = new System.Windows.Forms.Panel();
            this.btnCloseFixUnk = new System.Windows.Forms.Button();
            this.tabCtrlTools.SuspendLayout();
            this.tabprograminfo.SuspendLayout();
            this.pnlProgInfoUI.SuspendLayout();
            this.groupBox1.SuspendLayout();
            this.tabAudit.SuspendLayout();
            this.pnlFillForChangeLog.SuspendLayout();
            this.gbxViewChangeLog.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dgdViewChangeLog)).BeginInit();
            this.pnlchangelogui.SuspendLayout();
            this.tabPgTransfer.SuspendLayout();
            this.pnlExportSelectCriteria.SuspendLayout();
            this.pnlHistoryMain.SuspendLayout();
            this.pnlHistoryView.SuspendLayout();
            this.pnlBtn.SuspendLayout();
            this.tabPgBackup.SuspendLayout();
            this.gbxHT35Data.SuspendLayout();
            this.tabKeyMaint.SuspendLayout();
            this.tabAdvanced.SuspendLayout();
            this.groupBox3.SuspendLayout();
            this.gbxClassificationBrowser.SuspendLayout();
            this.gbxDataUtilitiy.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.grpBxFixUnknownCodes.SuspendLayout();
            this.gbxMCRs.SuspendLayout();
            this.pnlFixMedPersons.SuspendLayout();
            this.gbxFixMedPersons.SuspendLayout();
            this.panel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Size = new System.Drawing.Size(932, 606);
            // 
            // tabCtrlTools
            // 
            this.tabCtrlTools.Controls.Add(this.tabprograminfo);
            this.tabCtrlTools.Controls.Add(this.tabAudit);
            this.tabCtrlTools.Controls.Add(this.tabPgTransfer);
            this.tabCtrlTools.Controls.Add(this.tabPgBackup);
            this.tabCtrlTools.Controls.Add(this.tabKeyMaint);
            this.tabCtrlTools.Controls.Add(this.tabAdvanced);
            this.tabCtrlTools.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.tabCtrlTools.Location = new System.Drawing.Point(20, 10);
            this.tabCtrlTools.Name = "tabCtrlTools";
            this.tabCtrlTools.SelectedIndex = 0;
            this.tabCtrlTools.Size = new System.Drawing.Size(916, 590);
            this.tabCtrlTools.TabIndex = 0;
            // 
            // tabprograminfo
            // 
            this.tabprograminfo.Controls.Add(this.pnlProgInfoUI);
            this.tabprograminfo.Location = new System.Drawing.Point(4, 23);
            this.tabprograminfo.Name = "tabprograminfo";
            this.tabprograminfo.Size = new System.Drawing.Size(908, 563);
            this.tabprograminfo.TabIndex = 4;
            this.tabprograminfo.Text = "Program Information";
            this.tabprograminfo.UseVisualStyleBackColor = true;
            // 
            // pnlProgInfoUI
            // 
            this.pnlProgInfoUI.Controls.Add(this.groupBox1);
            this.pnlProgInfoUI.Location = new System.Drawing.Point(32, 24);
            this.pnlProgInfoUI.Name = "pnlProgInfoUI";
            this.pnlProgInfoUI.Size = new System.Drawing.Size(347, 256);
            this.pnlProgInfoUI.TabIndex = 10;
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.chkExPIIncludeShowOnly);
            this.groupBox1.Controls.Add(this.fdExportProgInfo);
            this.groupBox1.Controls.Add(this.lblProgramInfo);
            this.groupBox1.Controls.Add(this.btnExportProgramInfo);
            this.groupBox1.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.groupBox1.Location = new System.Drawing.Point(16, 0);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(315, 242);
            this.groupBox1.TabIndex = 4;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "Export Program Info";
            // 
            // chkExPIIncludeShowOnly
            // 
            this.chkExPIIncludeShowOnly.AutoSize = true;
            this.chkExPIIncludeShowOnly.Location = new System.Drawing.Point(19, 175);
            this.chkExPIIncludeShowOnly.Name = "chkExPIIncludeShowOnly";
            this.chkExPIIncludeShowOnly.Size = new System.Drawing.Size(176, 18);
            this.chkExPIIncludeShowOnly.TabIndex = 4;
            this.chkExPIIncludeShowOnly.Text = "Only include Show&n Entries";
            this.chkExPIIncludeShowOnly.UseVisualStyleBackColor = true;
            // 
            // fdExportProgInfo
            // 
            this.fdExportProgInfo.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
            this.fdExportProgInfo.Location = new System.Drawing.Point(19, 139);
            this.fdExportProgInfo.Name = "fdExportProgInfo";
            this.fdExportProgInfo.Path = "";
            this.fdExportProgInfo.Size = new System.Drawing.Size(272, 26);
            this.fdExportProgInfo.TabIndex = 3;
            // 
            // lblProgramInfo
            // 
            this.lblProgramInfo.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblProgramInfo.Location = new System.Drawing.Point(16, 32);
            this.lblProgramInfo.Name = "lblProgramInfo";
            this.lblProgramInfo.Size = new System.Drawing.Size(272, 64);
            this.lblProgramInfo.TabIndex = 2;
            this.lblProgramInfo.Text = "Just a place holder!!!";
            // 
            // btnExportProgramInfo
            // 
            this.btnExportProgramInfo.Location = new System.Drawing.Point(19, 199);
            this.btnExportProgramInfo.Name = "btnExportProgramInfo";
            this.btnExportProgramInfo.Size = new System.Drawing.Size(272, 24);
            this.btnExportProgramInfo.TabIndex = 1;
            this.btnExportProgramInfo.Text = "Export Program Info";
            this.btnExportProgramInfo.Click += new System.EventHandler(this.btnExportProgramInfo_Click);
            // 
            // tabAudit
            // 
            this.tabAudit.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
            this.tabAudit.Controls.Add(this.pnlFillForChangeLog);
            this.tabAudit.Location = new System.Drawing.Point(4, 23);
            this.tabAudit.Name = "tabAudit";
            this.tabAudit.Size = new System.Drawing.Size(908, 563);
            this.tabAudit.TabIndex = 2;
            this.tabAudit.Text = "Auditing";
            this.tabAudit.UseVisualStyleBackColor = true;
            // 
            // pnlFillForChangeLog
            // 
            this.pnlFillForChangeLog.Controls.Add(this.gbxViewChangeLog);
            this.pnlFillForChangeLog.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pnlFillForChangeLog.Location = new System.Drawing.Point(0, 0);
            this.pnlFillForChangeLog.Name = "pnlFillForChangeLog";
            this.pnlFillForChangeLog.Padding = new System.Windows.Forms.Padding(10);
            this.pnlFillForChangeLog.Size = new System.Drawing.Size(908, 563);
            this.pnlFillForChangeLog.TabIndex = 21;
            // 
            // gbxViewChangeLog
            // 
            this.gbxViewChangeLog.Controls.Add(this.dgdViewChangeLog);
            this.gbxViewChangeLog.Controls.Add(this.pnlchangelogui);
            this.gbxViewChangeLog.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gbxViewChangeLog.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.gbxViewChangeLog.Location = new System.Drawing.Point(10, 10);
            this.gbxViewChangeLog.Name = "gbxViewChangeLog";
            this.gbxViewChangeLog.Size = new System.Drawing.Size(888, 543);
            this.gbxViewChangeLog.TabIndex = 20;
            this.gbxViewChangeLog.TabStop = false;
            this.gbxViewChangeLog.Text = "Change and View Auditing";
            // 
            // dgdViewChangeLog
            // 
            this.dgdViewChangeLog.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dgdViewChangeLog.Location = new System.Drawing.Point(3, 120);
            this.dgdViewChangeLog.Name = "dgdViewChangeLog";
            this.dgdViewChangeLog.Size = new System.Drawing.Size(882, 420);
            this.dgdViewChangeLog.TabIndex = 20;
            // 
            // pnlchangelogui
            // 
            this.pnlchangelogui.Controls.Add(this.lblChangeLogEndDate);
            this.pnlchangelogui.Controls.Add(this.htcalViewLogEndDate);
            this.pnlchangelogui.Controls.Add(this.btnResetColumnFilters);
            this.pnlchangelogui.Controls.Add(this.ddlMode);
            this.pnlchangelogui.Controls.Add(this.lblChangeLogInfo);
            this.pnlchangelogui.Controls.Add(this.optViewChangeLog);
            this.pnlchangelogui.Controls.Add(this.htcalViewLogStartDate);
            this.pnlchangelogui.Controls.Add(this.btnGoChangeLog);
            this.pnlchangelogui.Controls.Add(this.fdExportChangLog);
            this.pnlchangelogui.Controls.Add(this.optExportChangeLog);
            this.pnlchangelogui.Controls.Add(this.label3);
            this.pnlchangelogui.Dock = System.Windows.Forms.DockStyle.Top;
            this.pnlchangelogui.Location = new System.Drawing.Point(3, 16);
            this.pnlchangelogui.Name = "pnlchangelogui";
            this.pnlchangelogui.Size = new System.Drawing.Size(882, 104);
            this.pnlchangelogui.TabIndex = 26;
            // 
            // lblChangeLogEndDate
            // 
            this.lblChangeLogEndDate.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblChangeLogEndDate.Location = new System.Drawing.Point(454, 7);
            this.lblChangeLogEndDate.Name = "lblChangeLogEndDate";
            this.lblChangeLogEndDate.Size = new System.Drawing.Size(93, 24);
            this.lblChangeLogEndDate.TabIndex = 30;
            this.lblChangeLogEndDate.Text = "End Date:";
            this.lblChangeLogEndDate.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // htcalViewLogEndDate
            // 
            this.htcalViewLogEndDate.Checked = false;
            this.htcalViewLogEndDate.Date = new System.DateTime(1900, 1, 1, 0, 0, 0, 0);
            this.htcalViewLogEndDate.Location = new System.Drawing.Point(553, 6);
            this.htcalViewLogEndDate.MaxDate = new System.DateTime(2999, 12, 31, 0, 0, 0, 0);
            this.htcalViewLogEndDate.MinDate = new System.DateTime(1970, 1, 1, 0, 0, 0, 0);
            this.htcalViewLogEndDate.MustEnterDate = false;
            this.htcalViewLogEndDate.Name = "htcalViewLogEndDate";
            this.htcalViewLogEndDate.Size = new System.Drawing.Size(112, 24);
            this.htcalViewLogEndDate.TabIndex = 29;
            // 
            // btnResetColumnFilters
            // 
            this.btnResetColumnFilters.Location = new System.Drawing.Point(187, 63);
            this.btnResetColumnFilters.Name = "btnResetColumnFilters";
            this.btnResetColumnFilters.Size = new System.Drawing.Size(115, 24);
            this.btnResetColumnFilters.TabIndex = 28;
            this.btnResetColumnFilters.Text = "Reset Auto-Filters";
            this.btnResetColumnFilters.Click += new System.EventHandler(this.btnResetColumnFilters_Click);
            // 
            // ddlMode
            // 
            this.ddlMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlMode.FormattingEnabled = true;
            this.ddlMode.Items.AddRange(new object[] {
            "Change Log",
            "Record View Log"});
            this.ddlMode.Location = new System.Drawing.Point(68, 8);
            this.ddlMode.Name = "ddlMode";
            this.ddlMode.Size = new System.Drawing.Size(171, 22);
            this.ddlMode.TabIndex = 26;
            // 
            // lblChangeLogInfo
            // 
            this.lblChangeLogInfo.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblChangeLogInfo.Location = new System.Drawing.Point(242, 9);
            this.lblChangeLogInfo.Name = "lblChangeLogInfo";
            this.lblChangeLogInfo.Size = new System.Drawing.Size(93, 24);
            this.lblChangeLogInfo.TabIndex = 21;
            this.lblChangeLogInfo.Text = "Start Date:";
            this.lblChangeLogInfo.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // optViewChangeLog
            // 
            this.optViewChangeLog.Checked = true;
            this.optViewChangeLog.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.optViewChangeLog.Location = new System.Drawing.Point(13, 33);
            this.optViewChangeLog.Name = "optViewChangeLog";
            this.optViewChangeLog.Size = new System.Drawing.Size(152, 24);
            this.optViewChangeLog.TabIndex = 23;
            this.optViewChangeLog.TabStop = true;
            this.optViewChangeLog.Text = "Browsable List";
            // 
            // htcalViewLogStartDate
            // 
            this.htcalViewLogStartDate.Checked = false;
            this.htcalViewLogStartDate.Date = new System.DateTime(1900, 1, 1, 0, 0, 0, 0);
            this.htcalViewLogStartDate.Location = new System.Drawing.Point(341, 8);
            this.htcalViewLogStartDate.MaxDate = new System.DateTime(2999, 12, 31, 0, 0, 0, 0);
            this.htcalViewLogStartDate.MinDate = new System.DateTime(1970, 1, 1, 0, 0, 0, 0);
            this.htcalViewLogStartDate.MustEnterDate = false;
            this.htcalViewLogStartDate.Name = "htcalViewLogStartDate";
            this.htcalViewLogStartDate.Size = new System.Drawing.Size(112, 24);
            this.htcalViewLogStartDate.TabIndex = 19;
            // 
            // btnGoChangeLog
            // 
            this.btnGoChangeLog.Location = new System.Drawing.Point(13, 63);
            this.btnGoChangeLog.Name = "btnGoChangeLog";
            this.btnGoChangeLog.Size = new System.Drawing.Size(115, 24);
            this.btnGoChangeLog.TabIndex = 22;
            this.btnGoChangeLog.Text = "Load Log";
            // 
            // fdExportChangLog
            // 
            this.fdExportChangLog.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
            this.fdExportChangLog.Enabled = false;
            this.fdExportChangLog.Location = new System.Drawing.Point(359, 33);
            this.fdExportChangLog.Name = "fdExportChangLog";
            this.fdExportChangLog.Path = "";
            this.fdExportChangLog.Size = new System.Drawing.Size(272, 26);
            this.fdExportChangLog.TabIndex = 25;
            // 
            // optExportChangeLog
            // 
            this.optExportChangeLog.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.optExportChangeLog.Location = new System.Drawing.Point(187, 33);
            this.optExportChangeLog.Name = "optExportChangeLog";
            this.optExportChangeLog.Size = new System.Drawing.Size(179, 24);
            this.optExportChangeLog.TabIndex = 24;
            this.optExportChangeLog.Text = "Export to XML File:";
            // 
            // label3
            // 
            this.label3.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label3.Location = new System.Drawing.Point(10, 9);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(61, 24);
            this.label3.TabIndex = 27;
            this.label3.Text = "Type:";
            // 
            // tabPgTransfer
            // 
            this.tabPgTransfer.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
            this.tabPgTransfer.Controls.Add(this.pnlExportSelectCriteria);
            this.tabPgTransfer.Controls.Add(this.pnlHistoryMain);
            this.tabPgTransfer.Location = new System.Drawing.Point(4, 23);
            this.tabPgTransfer.Name = "tabPgTransfer";
            this.tabPgTransfer.Size = new System.Drawing.Size(908, 563);
            this.tabPgTransfer.TabIndex = 1;
            this.tabPgTransfer.Text = "State/Regional Transfer";
            this.tabPgTransfer.UseVisualStyleBackColor = true;
            // 
            // pnlExportSelectCriteria
            // 
            this.pnlExportSelectCriteria.Controls.Add(this.btnTransferHistory);
            this.pnlExportSelectCriteria.Controls.Add(this.btnTransfer);
            this.pnlExportSelectCriteria.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pnlExportSelectCriteria.Location = new System.Drawing.Point(0, 0);
            this.pnlExportSelectCriteria.Name = "pnlExportSelectCriteria";
            this.pnlExportSelectCriteria.Size = new System.Drawing.Size(908, 563);
            this.pnlExportSelectCriteria.TabIndex = 1;
            // 
            // btnTransferHistory
            // 
            this.btnTransferHistory.Location = new System.Drawing.Point(23, 430);
            this.btnTransferHistory.Name = "btnTransferHistory";
            this.btnTransferHistory.Size = new System.Drawing.Size(186, 23);
            this.btnTransferHistory.TabIndex = 1;
            this.btnTransferHistory.Text = "&Remake/View Transfer History";
            this.btnTransferHistory.Click += new System.EventHandler(this.btnTransferHistory_Click);
            // 
            // btnTransfer
            // 
            this.btnTransfer.Location = new System.Drawing.Point(384, 385);
            this.btnTransfer.Name = "btnTransfer";
            this.btnTransfer.Size = new System.Drawing.Size(75, 23);
            this.btnTransfer.TabIndex = 0;
            this.btnTransfer.Text = "Transfer";
            this.btnTransfer.Click += new System.EventHandler(this.btnTransfer_Click);
            // 
            // pnlHistoryMain
            // 
            this.pnlHistoryMain.AutoScroll = true;
            this.pnlHistoryMain.Controls.Add(this.pnlHistoryView);
            this.pnlHistoryMain.Controls.Add(this.pnlBtn);
            this.pnlHistoryMain.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pnlHistoryMain.Location = new System.Drawing.Point(0, 0);
            this.pnlHistoryMain.Name = "pnlHistoryMain";
            this.pnlHistoryMain.Size = new System.Drawing.Size(908, 563);
            this.pnlHistoryMain.TabIndex = 0;
            this.pnlHistoryMain.Visible = false;
            // 
            // pnlHistoryView
            // 
            this.pnlHistoryView.AutoScroll = true;
            this.pnlHistoryView.Controls.Add(this.htExportHistory1);
            this.pnlHistoryView.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pnlHistoryView.Location = new System.Drawing.Point(0, 0);
            this.pnlHistoryView.Name = "pnlHistoryView";
            this.pnlHistoryView.Size = new System.Drawing.Size(908, 531);
            this.pnlHistoryView.TabIndex = 0;
            // 
            // htExportHistory1
            // 
            this.htExportHistory1.AutoScroll = true;
            this.htExportHistory1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.htExportHistory1.Location = new System.Drawing.Point(0, 0);
            this.htExportHistory1.Name = "htExportHistory1";
            this.htExportHistory1.Size = new System.Drawing.Size(908, 531);
            this.htExportHistory1.TabIndex = 0;
            // 
            // pnlBtn
            // 
            this.pnlBtn.Controls.Add(this.btnback);
            this.pnlBtn.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlBtn.Location = new System.Drawing.Point(0, 531);
            this.pnlBtn.Name = "pnlBtn";
            this.pnlBtn.Size = new System.Drawing.Size(908, 32);
            this.pnlBtn.TabIndex = 1;
            // 
            // btnback
            // 
            this.btnback.Location = new System.Drawing.Point(224, 8);
            this.btnback.Name = "btnback";
            this.btnback.Size = new System.Drawing.Size(75, 23);
            this.btnback.TabIndex = 0;
            this.btnback.Text = "Back";
            this.btnback.Click += new System.EventHandler(this.btnback_Click);
            // 
            // tabPgBackup
            // 
            this.tabPgBackup.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
            this.tabPgBackup.Controls.Add(this.backupCtl1);
            this.tabPgBackup.Controls.Add(this.gbxHT35Data);
            this.tabPgBackup.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.tabPgBackup.ForeColor = System.Drawing.Color.Black;
            this.tabPgBackup.Location = new System.Drawing.Point(4, 23);
            this.tabPgBackup.Name = "tabPgBackup";
            this.tabPgBackup.Size = new System.Drawing.Size(908, 563);
            this.tabPgBackup.TabIndex = 0;
            this.tabPgBackup.Text = "Back-ups/Conversion";
            this.tabPgBackup.UseVisualStyleBackColor = true;
            // 
            // backupCtl1
            // 
            this.backupCtl1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
            this.backupCtl1.Location = new System.Drawing.Point(10, 8);
            this.backupCtl1.Name = "backupCtl1";
            this.backupCtl1.Size = new System.Drawing.Size(678, 82);
            this.backupCtl1.TabIndex = 2;
            // 
            // gbxHT35Data
            // 
            this.gbxHT35Data.Controls.Add(this.btnConvertHT35);
            this.gbxHT35Data.Controls.Add(this.lblConvertHT35Info);
            this.gbxHT35Data.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.gbxHT35Data.Location = new System.Drawing.Point(16, 96);
            this.gbxHT35Data.Name = "gbxHT35Data";
            this.gbxHT35Data.Size = new System.Drawing.Size(610, 80);
            this.gbxHT35Data.TabIndex = 1;
            this.gbxHT35Data.TabStop = false;
            this.gbxHT35Data.Text = "Convert existing HITRACK 3.5 Data";
            // 
            // btnConvertHT35
            // 
            this.btnConvertHT35.Location = new System.Drawing.Point(399, 40);
            this.btnConvertHT35.Name = "btnConvertHT35";
            this.btnConvertHT35.Size = new System.Drawing.Size(191, 23);
            this.btnConvertHT35.TabIndex = 5;
            this.btnConvertHT35.Text = "Launch Conversion Wizard";
            // 
            // lblConvertHT35Info
            // 
            this.lblConvertHT35Info.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblConvertHT35Info.Location = new System.Drawing.Point(6, 16);
            this.lblConvertHT35Info.Name = "lblConvertHT35Info";
            this.lblConvertHT35Info.Size = new System.Drawing.Size(373, 47);
            this.lblConvertHT35Info.TabIndex = 4;
            this.lblConvertHT35Info.Text = "This tool will convert data from an existing HITRACK 3.5 database.  \r\nLaunch the " +
                "Conversion Wizard to begin.";
            // 
            // tabKeyMaint
            // 
            this.tabKeyMaint.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
            this.tabKeyMaint.Controls.Add(this.keyMaintCtl1);
            this.tabKeyMaint.Location = new System.Drawing.Point(4, 23);
            this.tabKeyMaint.Name = "tabKeyMaint";
            this.tabKeyMaint.Size = new System.Drawing.Size(908, 563);
            this.tabKeyMaint.TabIndex = 5;
            this.tabKeyMaint.Text = "Key Maintenance";
            this.tabKeyMaint.UseVisualStyleBackColor = true;
            // 
            // keyMaintCtl1
            // 
            this.keyMaintCtl1.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.keyMaintCtl1.Location = new System.Drawing.Point(8, 8);
            this.keyMaintCtl1.Name = "keyMaintCtl1";
            this.keyMaintCtl1.Size = new System.Drawing.Size(696, 392);
            this.keyMaintCtl1.TabIndex = 0;
            // 
            // tabAdvanced
            // 
            this.tabAdvanced.Controls.Add(this.groupBox3);
            this.tabAdvanced.Controls.Add(this.gbxClassificationBrowser);
            this.tabAdvanced.Controls.Add(this.gbxDataUtilitiy);
            this.tabAdvanced.Controls.Add(this.databaseHistoryViewer1);
            this.tabAdvanced.Controls.Add(this.groupBox2);
            this.tabAdvanced.Controls.Add(this.grpBxFixUnknownCodes);
            this.tabAdvanced.Controls.Add(this.HTDataUtilityCtl);
            this.tabAdvanced.Controls.Add(this.gbxMCRs);
            this.tabAdvanced.Controls.Add(this.pnlFixMedPersons);
            this.tabAdvanced.Location = new System.Drawing.Point(4, 23);
            this.tabAdvanced.Name = "tabAdvanced";
            this.tabAdvanced.Size = new System.Drawing.Size(908, 563);
            this.tabAdvanced.TabIndex = 3;
            this.tabAdvanced.Text = "Advanced Tools";
            this.tabAdvanced.UseVisualStyleBackColor = true;
            // 
            // groupBox3
            // 
            this.groupBox3.Controls.Add(this.btnUserDefinedImports);
            this.groupBox3.Controls.Add(this.label5);
            this.groupBox3.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.groupBox3.Location = new System.Drawing.Point(500, 161);
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.Size = new System.Drawing.Size(240, 136);
            this.groupBox3.TabIndex = 6;
            this.groupBox3.TabStop = false;
            this.groupBox3.Text = "User Defined Imports";
            // 
            // btnUserDefinedImports
            // 
            this.btnUserDefinedImports.Location = new System.Drawing.Point(47, 99);
            this.btnUserDefinedImports.Name = "btnUserDefinedImports";
            this.btnUserDefinedImports.Size = new System.Drawing.Size(144, 23);
            this.btnUserDefinedImports.TabIndex = 5;
            this.btnUserDefinedImports.Text = "Manage Imports";
            // 
            // label5
            // 
            this.label5.Font = new System.Drawing.Font("Arial", 9F);
            this.label5.Location = new System.Drawing.Point(8, 16);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(224, 80);
            this.label5.TabIndex = 2;
            this.label5.Text = "User Defined imports allow advanced users to import data from any flat delimited " +
                "text file.  Common sources include birth registries and vital records systems.";
            // 
            // gbxClassificationBrowser
            // 
            this.gbxClassificationBrowser.Controls.Add(this.btnBrowseByClassification);
            this.gbxClassificationBrowser.Controls.Add(this.label4);
            this.gbxClassificationBrowser.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.gbxClassificationBrowser.Location = new System.Drawing.Point(254, 161);
            this.gbxClassificationBrowser.Name = "gbxClassificationBrowser";
            this.gbxClassificationBrowser.Size = new System.Drawing.Size(240, 136);
            this.gbxClassificationBrowser.TabIndex = 3;
            this.gbxClassificationBrowser.TabStop = false;
            this.gbxClassificationBrowser.Text = "Classification Browser";
            // 
            // btnBrowseByClassification
            // 
            this.btnBrowseByClassification.Location = new System.Drawing.Point(47, 99);
            this.btnBrowseByClassification.Name = "btnBrowseByClassification";
            this.btnBrowseByClassification.Size = new System.Drawing.Size(144, 23);
            this.btnBrowseByClassification.TabIndex = 5;
            this.btnBrowseByClassification.Text = "Classification Browser";
            // 
            // label4
            // 
            this.label4.Font = new System.Drawing.Font("Arial", 9F);
            this.label4.Location = new System.Drawing.Point(8, 16);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(224, 80);
            this.label4.TabIndex = 2;
            this.label4.Text = "The Classification Browser tool allows program coordinators to browse baby record" +
                "s by creating combinations of classifications.";
            // 
            // gbxDataUtilitiy
            // 
            this.gbxDataUtilitiy.Controls.Add(this.label1);
            this.gbxDataUtilitiy.Controls.Add(this.btnOpenDataUtil);
            this.gbxDataUtilitiy.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.gbxDataUtilitiy.Location = new System.Drawing.Point(8, 161);
            this.gbxDataUtilitiy.Name = "gbxDataUtilitiy";
            this.gbxDataUtilitiy.Size = new System.Drawing.Size(240, 136);
            this.gbxDataUtilitiy.TabIndex = 1;
            this.gbxDataUtilitiy.TabStop = false;
            this.gbxDataUtilitiy.Text = "Data Utility";
            // 
            // label1
            // 
            this.label1.Font = new System.Drawing.Font("Arial", 9F);
            this.label1.Location = new System.Drawing.Point(8, 16);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(224, 80);
            this.label1.TabIndex = 2;
            this.label1.Text = "The Data Utility tool should only be used under direction of the HITRACK Help Des" +
                "k.";
            // 
            // btnOpenDataUtil
            // 
            this.btnOpenDataUtil.Location = new System.Drawing.Point(88, 99);
            this.btnOpenDataUtil.Name = "btnOpenDataUtil";
            this.btnOpenDataUtil.Size = new System.Drawing.Size(75, 23);
            this.btnOpenDataUtil.TabIndex = 1;
            this.btnOpenDataUtil.Text = "Launch";
            // 
            // databaseHistoryViewer1
            // 
            this.databaseHistoryViewer1.Location = new System.Drawing.Point(648, 520);
            this.databaseHistoryViewer1.Name = "databaseHistoryViewer1";
            this.databaseHistoryViewer1.Size = new System.Drawing.Size(720, 496);
            this.databaseHistoryViewer1.TabIndex = 11;
            this.databaseHistoryViewer1.Visible = false;
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.btnDatabaseHistory);
            this.groupBox2.Controls.Add(this.label2);
            this.groupBox2.Location = new System.Drawing.Point(500, 8);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(240, 152);
            this.groupBox2.TabIndex = 10;
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "Database History";
            // 
            // btnDatabaseHistory
            // 
            this.btnDatabaseHistory.Location = new System.Drawing.Point(57, 115);
            this.btnDatabaseHistory.Name = "btnDatabaseHistory";
            this.btnDatabaseHistory.Size = new System.Drawing.Size(136, 23);
            this.btnDatabaseHistory.TabIndex = 6;
            this.btnDatabaseHistory.Text = "View Database History";
            this.btnDatabaseHistory.Click += new System.EventHandler(this.btnDatabaseHistory_Click);
            // 
            // label2
            // 
            this.label2.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(8, 24);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(224, 96);
            this.label2.TabIndex = 2;
            this.label2.Text = "MCR and Classification Refresh operations are logged.  Database Backup, Restore, " +
                "and Update operations are also logged.";
            // 
            // grpBxFixUnknownCodes
            // 
            this.grpBxFixUnknownCodes.Controls.Add(this.btnOpenFixUnk);
            this.grpBxFixUnknownCodes.Controls.Add(this.lblFixUC_Blurb);
            this.grpBxFixUnknownCodes.Location = new System.Drawing.Point(254, 8);
            this.grpBxFixUnknownCodes.Name = "grpBxFixUnknownCodes";
            this.grpBxFixUnknownCodes.Size = new System.Drawing.Size(240, 152);
            this.grpBxFixUnknownCodes.TabIndex = 9;
            this.grpBxFixUnknownCodes.TabStop = false;
            this.grpBxFixUnknownCodes.Text = "Fix Unknown Codes";
            // 
            // btnOpenFixUnk
            // 
            this.btnOpenFixUnk.Location = new System.Drawing.Point(55, 115);
            this.btnOpenFixUnk.Name = "btnOpenFixUnk";
            this.btnOpenFixUnk.Size = new System.Drawing.Size(128, 23);
            this.btnOpenFixUnk.TabIndex = 6;
            this.btnOpenFixUnk.Text = "Fix Unknown Codes";
            this.btnOpenFixUnk.Click += new System.EventHandler(this.btnOpenFixUnk_Click);
            // 
            // lblFixUC_Blurb
            // 
            this.lblFixUC_Blurb.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblFixUC_Blurb.Location = new System.Drawing.Point(8, 24);
            this.lblFixUC_Blurb.Name = "lblFixUC_Blurb";
            this.lblFixUC_Blurb.Size = new System.Drawing.Size(224, 96);
            this.lblFixUC_Blurb.TabIndex = 2;
            this.lblFixUC_Blurb.Text = "Filled at runtime";
            // 
            // HTDataUtilityCtl
            // 
            this.HTDataUtilityCtl.Location = new System.Drawing.Point(16, 272);
            this.HTDataUtilityCtl.Name = "HTDataUtilityCtl";
            this.HTDataUtilityCtl.Size = new System.Drawing.Size(530, 264);
            this.HTDataUtilityCtl.TabIndex = 2;
            this.HTDataUtilityCtl.Visible = false;
            // 
            // gbxMCRs
            // 
            this.gbxMCRs.Controls.Add(this.lblStartReCalc);
            this.gbxMCRs.Controls.Add(this.dteRec_StartingDOB);
            this.gbxMCRs.Controls.Add(this.btnRefreshMCRs);
            this.gbxMCRs.Controls.Add(this.btnRefreshClass);
            this.gbxMCRs.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.gbxMCRs.Location = new System.Drawing.Point(8, 8);
            this.gbxMCRs.Name = "gbxMCRs";
            this.gbxMCRs.Size = new System.Drawing.Size(240, 152);
            this.gbxMCRs.TabIndex = 0;
            this.gbxMCRs.TabStop = false;
            this.gbxMCRs.Text = "Calculated Data";
            // 
            // lblStartReCalc
            // 
            this.lblStartReCalc.AutoSize = true;
            this.lblStartReCalc.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblStartReCalc.Location = new System.Drawing.Point(16, 25);
            this.lblStartReCalc.Name = "lblStartReCalc";
            this.lblStartReCalc.Size = new System.Drawing.Size(102, 16);
            this.lblStartReCalc.TabIndex = 3;
            this.lblStartReCalc.Text = "Starting DOB:";
            this.lblStartReCalc.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // dteRec_StartingDOB
            // 
            this.dteRec_StartingDOB.Location = new System.Drawing.Point(120, 23);
            this.dteRec_StartingDOB.Name = "dteRec_StartingDOB";
            this.dteRec_StartingDOB.Size = new System.Drawing.Size(88, 20);
            this.dteRec_StartingDOB.TabIndex = 2;
            // 
            // btnRefreshMCRs
            // 
            this.btnRefreshMCRs.Location = new System.Drawing.Point(40, 68);
            this.btnRefreshMCRs.Name = "btnRefreshMCRs";
            this.btnRefreshMCRs.Size = new System.Drawing.Size(168, 23);
            this.btnRefreshMCRs.TabIndex = 1;
            this.btnRefreshMCRs.Text = "Refresh MCRs...";
            this.btnRefreshMCRs.Click += new System.EventHandler(this.btnRefreshMCRs_Click);
            // 
            // btnRefreshClass
            // 
            this.btnRefreshClass.Location = new System.Drawing.Point(40, 115);
            this.btnRefreshClass.Name = "btnRefreshClass";
            this.btnRefreshClass.Size = new System.Drawing.Size(168, 24);
            this.btnRefreshClass.TabIndex = 0;
            this.btnRefreshClass.Text = "Refresh Classifications";
            this.btnRefreshClass.Click += new System.EventHandler(this.btnRefreshClass_Click);
            // 
            // pnlFixMedPersons
            // 
            this.pnlFixMedPersons.Controls.Add(this.gbxFixMedPersons);
            this.pnlFixMedPersons.Location = new System.Drawing.Point(552, 303);
            this.pnlFixMedPersons.Name = "pnlFixMedPersons";
            this.pnlFixMedPersons.Padding = new System.Windows.Forms.Padding(8);
            this.pnlFixMedPersons.Size = new System.Drawing.Size(560, 427);
            this.pnlFixMedPersons.TabIndex = 8;
            this.pnlFixMedPersons.Visible = false;
            // 
            // gbxFixMedPersons
            // 
            this.gbxFixMedPersons.Controls.Add(this.fixSystemPersonCtl1);
            this.gbxFixMedPersons.Controls.Add(this.panel1);
            this.gbxFixMedPersons.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gbxFixMedPersons.Location = new System.Drawing.Point(8, 8);
            this.gbxFixMedPersons.Name = "gbxFixMedPersons";
            this.gbxFixMedPersons.Size = new System.Drawing.Size(544, 411);
            this.gbxFixMedPersons.TabIndex = 5;
            this.gbxFixMedPersons.TabStop = false;
            this.gbxFixMedPersons.Text = "Fix Unknown Codes";
            // 
            // fixSystemPersonCtl1
            // 
            this.fixSystemPersonCtl1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
            this.fixSystemPersonCtl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.fixSystemPersonCtl1.ForeColor = System.Drawing.Color.Black;
            this.fixSystemPersonCtl1.Location = new System.Drawing.Point(3, 16);
            this.fixSystemPersonCtl1.Margin = new System.Windows.Forms.Padding(0);
            this.fixSystemPersonCtl1.Name = "fixSystemPersonCtl1";
            this.fixSystemPersonCtl1.Padding = new System.Windows.Forms.Padding(2);
            this.fixSystemPersonCtl1.Size = new System.Drawing.Size(538, 363);
            this.fixSystemPersonCtl1.TabIndex = 0;
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.btnCloseFixUnk);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.panel1.Location = new System.Drawing.Point(3, 379);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(538, 29);
            this.panel1.TabIndex = 6;
            // 
            // btnCloseFixUnk
            // 
            this.btnCloseFixUnk.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnCloseFixUnk.Location = new System.Drawing.Point(455, 3);
            this.btnCloseFixUnk.Name = "btnCloseFixUnk";
            this.btnCloseFixUnk.Size = new System.Drawing.Size(75, 23);
            this.btnCloseFixUnk.TabIndex = 0;
            this.btnCloseFixUnk.Text = "Close";
            this.btnCloseFixUnk.UseVisualStyleBackColor = true;
            this.btnCloseFixUnk.Click += new System.EventHandler(this.btnCloseFixUnk_Click);
            // 
            // ToolsForm
            // 
            this.AutoScroll = true;
            this.ClientSize = new System.Drawing.Size(952, 616);
            this.Controls.Add(this.tabCtrlTools);
            this.Name = "ToolsForm";
            this.Text = "ToolsForm";
            this.Controls.SetChildIndex(this.MainPanel, 0);
            this.Controls.SetChildIndex(this.tabCtrlTools, 0);
            this.tabCtrlTools.ResumeLayout(false);
            this.tabprograminfo.ResumeLayout(false);
            this.pnlProgInfoUI.ResumeLayout(false);
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.tabAudit.ResumeLayout(false);
            this.pnlFillForChangeLog.ResumeLayout(false);
            this.gbxViewChangeLog.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.dgdViewChangeLog)).EndInit();
            this.pnlchangelogui.ResumeLayout(false);
            this.tabPgTransfer.ResumeLayout(false);
            this.pnlExportSelectCriteria.ResumeLayout(false);
            this.pnlHistoryMain.ResumeLayout(false);
            this.pnlHistoryView.ResumeLayout(false);
            this.pnlBtn.ResumeLayout(false);
            this.tabPgBackup.ResumeLayout(false);
            this.gbxHT35Data.ResumeLayout(false);
            this.tabKeyMaint.ResumeLayout(false);
            this.tabAdvanced.ResumeLayout(false);
            this.groupBox3.ResumeLayout(false);
            this.gbxClassificationBrowser.ResumeLayout(false);
            this.gbxDataUtilitiy.ResumeLayout(false);
            this.groupBox2.ResumeLayout(false);
            this.grpBxFixUnknownCodes.ResumeLayout(false);
            this.gbxMCRs.ResumeLayout(false);
            this.gbxMCRs.PerformLayout();
            this.pnlFixMedPersons.ResumeLayout(false);
            this.gbxFixMedPersons.ResumeLayout(false);
            this.panel1.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion

        #region Private event handling routines

        /// <summary>
        /// Handle the Transfer History button click
        /// </summary>
        private void btnTransferHistory_Click(object sender, EventArgs e)
        {
            // The history is filled from the shared exporter before switching views, so a failure
            // leaves the selection panel showing and only reports the message.
            try
            {
                htExportHistory1.DisplayExportHistoryInfo(exporter);
                SwitchToHistoryView(true);}
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }
        }

        //Toggle the view
        private void SwitchToHistoryView(bool switch_view)
        {
            // True shows the history panel and hides the selection panel, false does the reverse,
            // so after a call exactly one of the two is visible.
            pnlHistoryMain.Visible = switch_view;
            pnlExportSelectCriteria.Visible = !switch_view;
        }

        /// <summary>
        /// Handle the transfer button click
        /// </summary>
        private void btnTransfer_Click(object sender, EventArgs e)
        {
            //Check for folder existance
            if (htExportSelection1.ExistsFolder() == false)
            {
                // No export runs without an existing target folder; nothing further is shown from
                // this handler.
                return;
            }
            
            try
            {
                // The progress bar is shown before exporting and hidden either after the result
                // messages or in the catch below.
                MainForm.htNav.ShowProgressBar(true);
                string message = "";
                string warning_message = "";
                message = "HI*TRACK has created your transfer file as:\n\n";
                // Group instances get a message naming group transfer files and telling the user
                // where to send them.
                if( MainForm.Session.Facility.InstanceRepresentsAGroup() )
                    message = "HI*TRACK has created your Facility Group transfer files as:\n(all files should be sent to your central coordinator.)\n\n";

                //Export the data
                string result = htExportSelection1.ExportData(exporter);

                //Add Warning about no baby records.
                if (exporter.LastExportContainedNoBabies)
                {
                    // Appended to every result message and, for plain XML, to the email body as
                    // well.
                    warning_message = Environment.NewLine + "Warning:  This transfer file contains no baby records.";
                }

                // An empty result means nothing was exported; a non-empty one lists created paths,
                // which the email block splits on '\n'.
                if (result != string.Empty)
                {
                    // Plain XML output adds an unencrypted-data notice to the shown message.
                    if (exporter.PlainXMLFormat)
                    {
                        CommonUtilityMethods.DisplayMessage(message + result + Environment.NewLine +
                            "Note:  This option DOES NOT ENCRYPT your data.   Sharing this data using email or any other non-secure network is NOT advised." + warning_message);
                    }
                    else
                    {
                        CommonUtilityMethods.DisplayMessage(message + result + warning_message);
                    }
                }
                else
                {
                    CommonUtilityMethods.DisplayMessage(@"No data retrieved. Check your Date Range parameters and try again.");
                }

                // Hidden before any email dialog opens, so the bar is not left showing while the
                // user composes mail.
                MainForm.htNav.ShowProgressBar(false);

                //AUTO EMAIL:
                //GET SETTINGS
                Settings _s = MainForm.Session.Facility.Settings;

                //HANDLE PROCESSING
                string hiddenTO = HiTrack_4.BusinessLayer.Common.GetTransferEmailContactParameter(ref _s).Trim();

                // Auto email runs only when data was exported and a transfer contact address is
                // configured. A blank or whitespace-only value skips the whole block.
                if (hiddenTO != string.Empty && result != string.Empty)
                {
                    // Example: "a.xml\nb.xml" gives two names; a trailing newline adds an empty
                    // third entry, which the SMTP path leaves as a null slot in the attachment
                    // array.
                    string[] fileNames = result.Split('\n');

                    // Eleven entries are the most allowed; twelve or more, blank entries included,
                    // stop the email, though the files have already been written.
                    if (fileNames.Length > 11)
                    {
                        CommonUtilityMethods.DisplayMessageOnError(@"There are too many files (12 or more) to send with a single email.  Please email them manually from the Transfer folder.");
                        return;
                    }

                    // The subject names the facility and also opens the body text.
                    string subject = "HI*TRACK 4 Data Transfer for " + MainForm.Session.Facility.Name;

                    string body = subject;
                    if (exporter.PlainXMLFormat)
                    {
                        body = subject + Environment.NewLine + Environment.NewLine + "Note:  This option DOES NOT ENCRYPT your data.   Sharing this data using email or any other non-secure network is NOT advised." + warning_message;
                    }
                    // The body always ends with a period, two line breaks and the generation date
                    // and time in short formats.
                    body = body + @"." + Environment.NewLine + Environment.NewLine + @"Generated on " + DateTime.Now.ToShortDateString() + @" at " + DateTime.Now.ToShortTimeString() + @".";

                    // SMTP task settings are read from the "NiceParameters" table and individual
                    // values are picked by code id.
                    DataTable _dt = MainForm.Session.Facility.Settings.RequestTaskSettings("Auto_Email_SMTP",
                        MainForm.Session.Facility.Id,
                        MainForm.Session.Facility.Id,
                        Guid.Empty,
                        MainForm.Session.User.Id).Tables["NiceParameters"];

                    // A "Y" value selects SMTP; otherwise the MAPI settings are checked. Indexing
                    // [0] needs a matching row, and without one the exception reaches the outer
                    // catch.
                    if (_dt.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A820'")[0]["NiceValue"].ToString() == "Y")
                    {
                        //USE SMTP
                        ServerParameters _srvParams = new ServerParameters();

                        //POPUlATE SMTP SERVER CREDENTIALS
                        _s = MainForm.Session.Facility.Settings;
                        // The settings reference is re-read into _s because the loader takes it by
                        // ref; a false result stops with an error box and no email.
                        if (!_srvParams.LoadServerParametersFromSettings(ref _s, MainForm.Session.Facility.Id, MainForm.Session.User.Id))
                        {
                            MessageBox.Show("An error occured when loading SMTP server settings.\n\nCheck your SMTP Server settings in Settings->Automatic Email.", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            return;
                        }

                        //CREATE NEW MESSAGE
                        MessageParameters _msgParams = new MessageParameters();

                        // The sender address comes from another row of the same SMTP settings
                        // table.
                        _msgParams.strFrom = _dt.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A821'")[0]["NiceValue"].ToString();
                        _msgParams.strTo = hiddenTO;
                        _msgParams.strSubject = subject;
                        _msgParams.strBody = body;

                        // Sized to every split entry; blank entries are skipped and stay null.
                        _msgParams.strAttachmentFullPaths = new string[fileNames.Length];

                        for (int t = 0; t < fileNames.Length; t++)
                        {
                            if (fileNames[t].Trim() != string.Empty)
                                _msgParams.strAttachmentFullPaths[t] = fileNames[t];
                        }

                        // MailPreview receives the message and server parameters and is shown
                        // modally to the user.
                        MailPreview mpForm = new MailPreview();
                        mpForm.PrepareForm(@"E-Mail State Data Transfer", _msgParams, _srvParams);
                        mpForm.ShowDialog();
                    }
                    else
                    {
                        // MAPI settings are read only when SMTP is off; when both are off no email
                        // is offered at all.
                        _dt = MainForm.Session.Facility.Settings.RequestTaskSettings("Auto_Email_MAPI",
                            MainForm.Session.Facility.Id,
                            MainForm.Session.Facility.Id,
                            Guid.Empty,
                            MainForm.Session.User.Id).Tables["NiceParameters"];

                        if (_dt.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A829'")[0]["NiceValue"].ToString() == "Y")
                        {
                            //USE MAPI
                            HiTrack_4.BusinessLayer.Email.MAPI _mapi = new HiTrack_4.BusinessLayer.Email.MAPI();
                            // Only the transfer contact address is added as a recipient, and each
                            // file name is trimmed before it is attached.
                            _mapi.AddRecipientTo(hiddenTO);
                            foreach (string fn in fileNames)
                                _mapi.AddAttachment(fn.Trim());
                            // Uses the same subject and body as the SMTP path.
                            _mapi.SendMailPopup(subject, body);
                        }
                    }
                }
                //END AUTO EMAIL
            }
            catch (Exception ex)
            {
                // Any failure in export or email ends here, with the progress bar hidden and the
                // exception text shown.
                MainForm.htNav.ShowProgressBar(false);
                CommonUtilityMethods.DisplayMessageOnError(@"HI*TRACK could not export the file." + "The reason is shown below:\n\n" + ex.Message);
            }
        }

        /// <summary>
        /// Handle Transfer Back button click
        /// </summary>
        private void btnback_Click(object sender, EventArgs e)
        {
            // Returns from the history view to the selection panel.
            SwitchToHistoryView(false);
        }

        
        /// <summary>
        /// Handle Go Button click
        /// </summary>
        private void btnGoChangeLog_Click(object sender, EventArgs e)
        {
            // Guard for no selection; Initialize sets index 0, so this only trips if the selection
            // is cleared.
            if (ddlMode.SelectedIndex == -1)
            {
                MessageBox.Show("Please select a type of Audit.", "HI*TRACK");
                return;
            }

            // Index 1 is the view log; loading still goes ahead after the warning when view
            // logging is off.
            if (ddlMode.SelectedIndex == 1 && !MainForm.Session.Log_User_Views)
            {
                MessageBox.Show("Warning: Record View Logging is not currently enabled.", "HI*TRACK");
            }

            // A Facility object is built for each click from the session's connection, user name
            // and timeout.
            Facility _f = new Facility(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

            // The wait UI stays up until each exit path below hides it.
            MainForm.ShowUserWaitUI(true);

            // Clearing the grid first means a failed or empty load leaves the grid blank instead
            // of showing the last result.
            dgdViewChangeLog.DataSource = null;

            DataSet dSet;
            string beginString = "", logTypeString = "Changes";
            // Default file name part is "Before" plus today's short date with ':', '/' and '\'
            // removed, so the text can go into a file name.
            string beforeString = "Before" + DateTime.Now.ToShortDateString().Replace(@":", "").Replace(@"/", "").Replace(@"\", "");
            
            try
            {
                // Index 0 loads the change log, any other index the view log; both use the same
                // facility id, date range and timeout.
                if (ddlMode.SelectedIndex == 0)
                {
                    
                    //Will return all if no start date is present
                    dSet = _f.GetChangeLog(MainForm.Session.Facility.Id, getStartDate(), getEndDate(), (int)(MainForm.Session.DatabaseTimeout));
                }
                else
                {
                    // logTypeString feeds the error text, the empty-result messages and the export
                    // file name.
                    logTypeString = "Views";
                    dSet = _f.GetViewLog(MainForm.Session.Facility.Id, getStartDate(), getEndDate(), (int)(MainForm.Session.DatabaseTimeout));
                }

            }
            catch (Exception ex)
            {
                // A failed query hides the wait UI, reports the log type with the exception text
                // and returns.
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("Could not load " + logTypeString + " log." + "\n\nError Details: " + ex.Message, "HI*TRACK"); 
                return;
            }

            string fName = "";
            // Null, no tables and a table with no rows are all treated as an empty result.
            if (dSet == null || dSet.Tables.Count == 0 || dSet.Tables[0].Rows.Count == 0)
            {
                MainForm.ShowUserWaitUI(false);
                // The empty-result message names only the bounds whose calendars are checked, for
                // example "after <start>" when only the start calendar is checked.
                if (htcalViewLogStartDate.Checked && htcalViewLogEndDate.Checked)
                    MessageBox.Show(@"No " + logTypeString + @" have been recorded for this facility after " + getStartDate().ToShortDateString()
                        + " and before " + getEndDate().ToShortDateString(), "HI*TRACK");
                else if (htcalViewLogStartDate.Checked)
                    MessageBox.Show(@"No " + logTypeString + @" have been recorded for this facility after " + getStartDate().ToShortDateString(), "HI*TRACK");
                else if (htcalViewLogEndDate.Checked)
                    MessageBox.Show(@"No " + logTypeString + @" have been recorded for this facility before " + getEndDate().ToShortDateString(), "HI*TRACK");
                else
                    MessageBox.Show(@"No " + logTypeString + @" have been recorded for this facility", "HI*TRACK");
            }
            else
            {
                try
                {
                    // Browsable List shows the rows in the grid; the other option writes an XML
                    // file.
                    if (optViewChangeLog.Checked)
                    {
                        dgdViewChangeLog.ColumnHeadersVisible = true;
                        // Passing true for the view log hides the value and previous-user columns.
                        FormatDataGridForDisplay(dSet.Tables[0], ddlMode.SelectedIndex == 1);
                    }
                    else
                    {
                        // Headers are hidden in export mode because nothing is bound to the grid
                        // on this path.
                        dgdViewChangeLog.ColumnHeadersVisible = false;
                        
                        if (htcalViewLogStartDate.Checked)
                        {
                            beginString = "Since" + htcalViewLogStartDate.Date.ToShortDateString().Replace(@":", "").Replace(@"/", "").Replace(@"\", "") + "_on_";    
                        }

                        // When the end calendar is checked its date replaces today's in the file
                        // name and gains an "_on_" suffix.
                        if (htcalViewLogEndDate.Checked)
                        {
                            beforeString = "Before" + htcalViewLogEndDate.Date.ToShortDateString().Replace(@":", "").Replace(@"/", "").Replace(@"\", "") + "_on_";
                        }

                        // The folder check runs only after the query has already been made.
                        if (fdExportChangLog.Path == string.Empty)
                        {
                            MainForm.ShowUserWaitUI(false);
                            MessageBox.Show(@"Please select a path to export to!");
                            return;
                        }

                        // The file name is joined to the folder path, for example
                        // "ViewsLogBefore..._on_.xml".
                        fName = logTypeString + @"Log" + beforeString + @".xml";
                        // WriteSchema embeds the table schema in the XML file, and a file with the
                        // same name in that folder is replaced.
                        dSet.WriteXml(System.IO.Path.Combine(fdExportChangLog.Path, fName), XmlWriteMode.WriteSchema);

                        MainForm.ShowUserWaitUI(false);
                        MessageBox.Show(System.IO.Path.Combine(fdExportChangLog.Path, fName) + @" created!");
                    }
                }
                catch (Exception ex)
                {
                    MainForm.ShowUserWaitUI(false);
                    // Covers both grid formatting errors and file write errors.
                    MessageBox.Show("Could not load/save log file:" + ex.Message);
                }
                // Also hides the wait UI after the browse path, which has no hide of its own.
                MainForm.ShowUserWaitUI(false);
            }
        }

        /// <summary>
        /// Handle Export XML Button click
        /// </summary>
        private void optExportChangeLog_CheckedChanged(object sender, EventArgs e)
        {
            // Keeps the folder picker usable only while export is the chosen option.
            fdExportChangLog.Enabled = optExportChangeLog.Checked;
        }

        private void ToolsForm_KeyDown(object sender, KeyEventArgs e)
        {
            // Ctrl+H acts only while the pointer is over the data utility or right after it was
            // opened.
            if (e.Control && MouseOverDataUtilButton)
            {
                // Runs only while execution is still off, so a repeated Ctrl+H shows no second
                // warning.
                if (e.KeyCode == Keys.H && !HTDataUtilityCtl.ExecuteIsEnabled())
                {
                    MessageBox.Show("Turning off Read-Only mode will allow you to run queries that could damage your database!" +
                        "\n\nWe recommend only running queries in this mode under the direction of HiTrack support personnel.", "HI*TRACK");
                    HTDataUtilityCtl.EnableExecuteButton();
                }
            }
        }

        /// <summary>
        /// Start the Data utility
        /// </summary>
        private void btnOpenDataUtil_Click(object sender, EventArgs e)
        {
            // Docked to fill and brought to the front over the Advanced tab's group boxes; setting
            // the flag lets Ctrl+H work at once without moving the mouse.
            HTDataUtilityCtl.Dock = DockStyle.Fill;
            HTDataUtilityCtl.Visible = true;
            HTDataUtilityCtl.BringToFront();
            HTDataUtilityCtl.Focus();
            MouseOverDataUtilButton = true;
        }

        /// <summary>
        /// Handle the Refresh Class button clicked
        /// </summary>
        private void btnRefreshClass_Click(object sender, EventArgs e)
        {
            DialogResult okCancel;
            //Warn if not disabled...
            if (btnRefreshClass.Enabled)
            {
                // A disabled button means the call came from btnRefreshMCRs_Click, which already
                // asked, so no second prompt is shown.
                okCancel = MessageBox.Show("This operation may take a long time.\n\nProceed?", "HI*TRACK", MessageBoxButtons.OKCancel);
                if (okCancel == DialogResult.Cancel)
                    return;
            }

            
            // A new processor is created for each click, and its progress event drives the
            // navigator progress bar.
            BabyTransitions _obj = new BabyTransitions(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            _obj.MultiBabyProcessedCount += new BabyTransitions.MultiBabyProcessedCountEventHandler(x_MultiBabyProcessedCount);

            // The picker date is written as yyyyMMdd with the invariant culture, so the condition
            // text does not depend on the user's locale.
            MainForm.ShowUserWaitUI(true);
            // The DOB filter is passed as a text condition built from the picker's date. It
            // includes babies born on or after that date.
            if (!_obj.UpdateClassificationsMultiBaby(" baby.birth_datetime >='" + dteRec_StartingDOB.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) + "'", MainForm.Session.Facility.Id, true))
            {
                // A failure shows the messages but does not return, so the history entry and
                // reload below still run.
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("Could not update classifications:" + _obj.Messages, "HI*TRACK");
            }

            Database_History _dbh = new Database_History(MainForm.Session.DataConnection.ConnectString);
            // The history entry is written whether or not the update succeeded and records the
            // facility name and DOB start.
            _dbh.InsertDatabaseHistoryEntry("Classifications",
                "Classifications were recalculated for babies known to the Facility/Group: '" + MainForm.Session.Facility.Name + "'. Baby DOB Start: " + dteRec_StartingDOB.Value.ToShortDateString());

            MainForm.ShowUserWaitUI(false);

            // Flags the baby list for reload and refreshes the header's file cabinet so
            // recalculated data appears.
            MainForm.Session.BabyList.bReloadBabyList = true;
            MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();

            // The final message depends on whether _obj.Messages is empty, not on the earlier
            // return value.
            if(_obj.Messages.Equals(""))
                MessageBox.Show("Refresh operation complete.\n" + DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToLongTimeString(), "HI*TRACK");
            else
                MessageBox.Show("Refresh operation did NOT finish successfully.\nPlease contact HiTrack support for troubleshooting steps.\nStopped: " + DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToLongTimeString(), "HI*TRACK");
        }

        /// <summary>
        /// Handle the Refresh MCRs button clicked
        /// </summary>
        private void btnRefreshMCRs_Click(object sender, EventArgs e)
        {
            DialogResult okCancel;
            // Always asks first; cancelling stops before any work starts.
            okCancel = MessageBox.Show("This operation may take a long time.\n\nProceed?", "HI*TRACK", MessageBoxButtons.OKCancel);
            if (okCancel == DialogResult.Cancel)
                return;

            // Asked before the long run so the classification step can follow without another
            // prompt.
            DialogResult yn = MessageBox.Show("Do you want to refresh classifications as well?", "", MessageBoxButtons.YesNo);
            
            Settings _s = MainForm.Session.Facility.Settings;
            // The processor takes the facility settings by ref through the local _s.
            MostConclusiveResults _obj = new MostConclusiveResults(MainForm.Session.DataConnection.ConnectString, 
                                                                    MainForm.Session.Facility.Id, ref _s,
                                                                    MainForm.Session.User.Name,
                                                                    MainForm.Session.DatabaseTimeout);
            string msgFault = "";

            MainForm.ShowUserWaitUI(true);
            _obj.MultiBabyProcessedCount += new MostConclusiveResults.MultiBabyProcessedCountEventHandler(mc_MultiBabyProcessedCount);
            // Uses the same birth-date condition as the classification refresh; on failure the
            // fault text is shown and processing continues.
            if (!_obj.GenerateMCRsForMultiBaby(" baby.birth_datetime >='" + dteRec_StartingDOB.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) + "'", ref msgFault))
            {
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show(@"Could not update MCRS:" +  msgFault);
            }

            bool isNull = false;
            Database_History _dbh = new Database_History(MainForm.Session.DataConnection.ConnectString);
            // The calculation range is read only to record it in the history text.
            int range = System.Convert.ToInt16(MainForm.Session.Facility.Settings.RequestSettingValue("MCR_Calculation_Range", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref isNull));
            _dbh.InsertDatabaseHistoryEntry("MCRs",
                "MCRs were recalculated for babies known to Facility/Group: '" + MainForm.Session.Facility.Name + "'. Baby DOB Start: " + dteRec_StartingDOB.Value.ToShortDateString() + " MCR Window: " + range.ToString());

            // The history entry below this point is written regardless of the MCR result.
            MainForm.ShowUserWaitUI(false);

            MainForm.Session.BabyList.bReloadBabyList = true;
            MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();

            // No shows the completion message now; Yes leaves the final message to the
            // classification refresh.
            if (yn == DialogResult.No)
            {
                MessageBox.Show("Refresh operation complete.", "HI*TRACK"); 
            }
            else if (yn == DialogResult.Yes)
            {
                //Classifications must be updated after refreshing MCRs.
                //Run the Refresh Classifications handler without its confirmation message.
                btnRefreshClass.Enabled = false;
                // The same sender and arguments are passed on to the classification handler.
                btnRefreshClass_Click(sender, e);
                btnRefreshClass.Enabled = true;
            }
        }

        /// <summary>
        /// Handle the export program information button click
        /// </summary>
        private void btnExportProgramInfo_Click(object sender, EventArgs e)
        {
            string exportPath = fdExportProgInfo.Path;
            // Adds a trailing separator when the path does not already end with one, so "Exports"
            // becomes "Exports" plus the separator.
            if (exportPath.LastIndexOf( System.IO.Path.DirectorySeparatorChar ) != exportPath.Length - 1) exportPath += System.IO.Path.DirectorySeparatorChar;
            if (exportPath.Trim() == string.Empty)
            {
                CommonUtilityMethods.DisplayMessage("HI*TRACK requires a directory to be specified for exporting information. Please " +
                    "specify the directory in which the export files are to be generated.");
                return;
            }

            // The exporter checks the folder first and IsErrorFatal turns that result into stop or
            // continue.
            HTProgramInfoExporter.ErrorType ErrType = HTProgramInfoExporter.IsExportPossible(exportPath);
            if (IsErrorFatal(ErrType) == true)
            {
                return;
            }

            // Always put into settings
            SavePIExportPathInSettings();
            // The folder is saved to settings before exporting, so it is kept even when the export
            // below fails.
            try
            {
                MainForm.htNav.ShowProgressBar(true);
                // The second argument limits the export to show-only entries when the box is
                // checked.
                info_exporter.Export( exportPath, chkExPIIncludeShowOnly.Checked );
                MainForm.htNav.ShowProgressBar(false);
            }
            catch (Exception ex)
            {
                MainForm.htNav.ShowProgressBar(false);
                CommonUtilityMethods.DisplayMessage("HI*TRACK could not export the file.The reason is shown below:\n\n" + ex.Message);
                return;
            }
            MessageBox.Show("Program Information was exported successfully.", "HI*TRACK");
        }

        /// <summary>
        /// NO_ERROR continues; a missing directory stops after a message; existing export files
        /// stop unless the user agrees to overwrite them; any other value throws
        /// ApplicationException.
        /// </summary>
        private bool IsErrorFatal(HTProgramInfoExporter.ErrorType error)
        {
            if (error == HTProgramInfoExporter.ErrorType.NO_ERROR)
            {
                return false;
            }
            else if (error == HTProgramInfoExporter.ErrorType.DIRECTORY_NOT_FOUND)
            {
                CommonUtilityMethods.DisplayMessage("HI*TRACK cannot find this directory. Please make sure that your path is " +
                    "valid");
                return true;
            }
            else if (error == HTProgramInfoExporter.ErrorType.PREVIOUS_EXPORT_FILES_EXIST)
            {
                bool retVal = CommonUtilityMethods.GetConfirmationFromUser("HI*TRACK has detected that there are previously " +
                    "exported files in this directory. Do you want HI*TRACK to overwrite them?");
                return !retVal;
            }
            else throw new ApplicationException("Invalid ErrorType returned by HI*TRACK");

        }

        /// <summary>
        /// Handle the form resize
        /// </summary>
        private void ToolsForm_Resize(object sender, EventArgs e)
        {
            // Keeps 40 pixels of width and 30 of height for margins; a 952 by 616 client area
            // gives a 912 by 586 tab control.
            tabCtrlTools.Width = ClientRectangle.Width - 40;
            tabCtrlTools.Height = ClientRectangle.Height - 30;
        }

        /// <summary>
        /// Handle the tab change
        /// </summary>
        private void tabCtrlTools_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Each tab sets its own AcceptButton so Enter triggers that tab's main button, or
            // none; CancelButton is cleared on each tab.
            if (tabCtrlTools.SelectedTab == tabprograminfo)
            {
                this.AcceptButton = btnExportProgramInfo;
                this.CancelButton = null;
            }
            else if (tabCtrlTools.SelectedTab == tabAudit)
            {
                this.AcceptButton = btnGoChangeLog;
                this.CancelButton = null;
            }
            else if (tabCtrlTools.SelectedTab == tabPgTransfer)
            {
                this.AcceptButton = btnTransfer;
                this.CancelButton = null;

                //Need to check for the public key and notify the user
                //trying to export data.
                if (exporter.CheckForInstalledPublicKey(MainForm.Session.Facility.Id,
                    MainForm.Session.User.Id) == false)
                {
                    // Without an installed public key the Transfer button is disabled and the
                    // encryption notice is shown; with one both are reversed. This runs every time
                    // the tab is selected.
                    MainForm.ShowUserWaitUI(false);
                    btnTransfer.Enabled = false;
                    htExportSelection1.ShowEncryptionNotInstalledInfo();
                }
                else
                {
                    MainForm.ShowUserWaitUI(false);
                    btnTransfer.Enabled = true;
                    htExportSelection1.ShowEncryptionNotInstalledInfo(false);
                }
            }
            else if (tabCtrlTools.SelectedTab == tabPgBackup)
            {
                this.AcceptButton = null;
                this.CancelButton = null;
            }
            else if (tabCtrlTools.SelectedTab == tabKeyMaint)
            {
                this.AcceptButton = null;
                this.CancelButton = null;

                // Key maintenance data was loaded once when the form opened; selecting the tab
                // only refreshes the control.
                keyMaintCtl1.Refresh();
            }
            else if (tabCtrlTools.SelectedTab == tabAdvanced)
            {
                this.AcceptButton = null;
                this.CancelButton = null;
            }
        }

        #endregion

        #region Private event handlers

        /// <summary>
        /// Handle the Remake_Export event
        /// </summary>
        void htExportHistory1_Remake_Export(DateTime begin, DateTime end, string type)
        {
            // Loads the requested range and type into the selection control, switches back to it,
            // then runs the normal transfer with null arguments, so a remake goes through the
            // whole transfer handler including email.
            htExportSelection1.Setup_Maitenance_Export(begin, end, type);
            btnback_Click(null, null);
            btnTransfer_Click(null, null);
        }

        #endregion

        #region FIX UNKNOWN CODE
        
        private void btnOpenFixUnk_Click(object sender, EventArgs e)
        {
            // Covers the Advanced tab with the fix panel and loads its data behind the wait UI.
            MainForm.ShowUserWaitUI(true);
            pnlFixMedPersons.Dock = DockStyle.Fill;
            pnlFixMedPersons.Visible = true;
            pnlFixMedPersons.BringToFront();
            pnlFixMedPersons.Focus();
            fixSystemPersonCtl1.LoadDataForControl();
            // The program information panel stays disabled until one of the close paths re-enables
            // it.
            pnlProgInfoUI.Enabled = false;
            MainForm.ShowUserWaitUI(false);
        }

        private void btnCloseFixUnk_Click(object Sender, EventArgs e)
        {
            // Undoes the open step by step: hide, undock, send back, move focus to the tabs,
            // re-enable.
            MainForm.ShowUserWaitUI(true);
            pnlFixMedPersons.Visible = false;
            pnlFixMedPersons.Dock = DockStyle.None;
            pnlFixMedPersons.SendToBack();
            tabCtrlTools.Focus();
            pnlProgInfoUI.Enabled = true;
            MainForm.ShowUserWaitUI(false);
        }

        void fixSystemPersonCtl1_Close_Request()
        {
            // A close request from the control only hides the panel and re-enables the program
            // information panel; unlike btnCloseFixUnk_Click it leaves Dock set to Fill.
            pnlFixMedPersons.Visible = false;
            pnlProgInfoUI.Enabled = true;
        }

        #endregion
        
        #region Event Handlers

        //Report progress while processing
        void mc_MultiBabyProcessedCount(long Current, long Total)
        {
            // Each progress event passes the current and total counts straight to the navigator
            // progress bar with a task label.
            MainForm.htNav.HTProgBar.SetProgressBarInfo("Processing MCRs for Baby: ", Current, Total);
        }

        void x_MultiBabyProcessedCount(long Current, long Total)
        {
            MainForm.htNav.HTProgBar.SetProgressBarInfo("Classifying Baby: ", Current, Total);
        }

        private void btnDatabaseHistory_Click(object sender, EventArgs e)
        {
            // The viewer is refreshed before it is shown; making it visible triggers
            // databaseHistoryViewer1_VisibleChanged, which hides three group boxes.
            databaseHistoryViewer1.RefreshControl();
            databaseHistoryViewer1.Dock = DockStyle.Fill;
            databaseHistoryViewer1.Visible = true;
            databaseHistoryViewer1.Focus();
        }

        /// <summary>
        /// Add/Update the Export PI Path to the Settings table for persistence
        /// </summary>
        private void SavePIExportPathInSettings()
        {
            // Looks for this facility's row by parameter code, adds one when none exists or
            // changes the first match, then saves; a failure is shown and does not stop the export
            // that follows.
            try
            {
                Settings _s = MainForm.Session.Facility.Settings;
                DataSet _dsets = _s.GetAllSettingsDataSet();

                string _strFilter = @"parameter_code='4415242A-BBBB-4398-9230-045D3CE5A805' AND obj_id='" + MainForm.Session.Facility.Id.ToString() + @"'";
                DataRow[] _drows;
                _drows = _dsets.Tables["Setting"].Select(_strFilter);

                // Zero matching rows call AddSetting; one or more modify only the first row's id,
                // with the path passed as both value arguments.
                if (_drows.Length == 0)
                    _s.AddSetting(Guid.Empty, new Guid("4415242A-BBBB-4398-9230-045D3CE5A805"), "F", MainForm.Session.Facility.Id, fdExportProgInfo.Path, fdExportProgInfo.Path);
                else
                    _s.ModifySetting((Guid)_drows[0]["id"], fdExportProgInfo.Path, fdExportProgInfo.Path);
                _s.SaveSettings();
            }
            catch (Exception ex)
            {
                MessageBox.Show(@"Could not save Export PI Path setting:" + ex.Message);
            }
        }

        /// <summary>
        /// Event Handler for the Reset Filter Button
        /// </summary>
        private void btnResetColumnFilters_Click(object sender, EventArgs e)
        {
            // Rebuilding the filter header cells drops every column filter the user had chosen.
            RefreshColumnAutoFilters();
        }
        
        /// <summary>
        /// Return all baby ids from datautility if enabled...
        /// </summary>
        /// <returns></returns>
        public ArrayList GetAllBabyIDsFromDataUtility()
        {
            // Returns null unless the data utility has been opened and is visible, so callers must
            // handle a null list.
            if(HTDataUtilityCtl.Visible)
            {
                return HTDataUtilityCtl.GetAllBabyIDs();
            }
            return null;
        }

        #endregion
    }
}

/*
 * Runs a Windows Forms tool that finds a local SQL Server instance, logs into it, and lets an
 * administrator attach, detach, back up, restore, update and reindex the two HI*TRACK 4 databases
 * and manage the 'hitrack4' login. Start-up runs Main (administrator check), then the constructor,
 * then MainForm_Load, which takes either the installer path (/C: install a server instance through
 * a setup process whose Exited event continues into InitializeDatabaseConfiguration) or
 * RefreshDatabaseStatus for interactive use. RefreshDatabaseStatus chains
 * UpdateDatabaseInstalledStatus (fills dtInstances and iSelectedInstance),
 * UpdateFilesAttachedStatus (ServerLogin, then button and label state) and
 * UpdateHTUsersPresentInDB. Operations work through the shared dcConnection that ServerLogin
 * replaces, and most bracket their work with ShowProgressBar(true) and ShowProgressBar(false),
 * whose flag a separate progress window polls. Many failure paths end in btnClose_Click, which
 * exits the application.
 */
using System;
using System.Windows.Forms;
using HiTrack_4_Database_Toolkit;
using Microsoft.Win32;
using System.Security.Principal;
using System.IO;
using Microsoft;
using System.Data;
using System.Threading;
using System.ServiceProcess;
using System.Management;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Diagnostics;
using System.Configuration;
using HiTrack_4.BusinessLayer;

namespace HiTrack_4_Database_Manager
{
    /// <summary>
    /// MainForm for the HI*TRACK 4 Database Manager
    /// </summary>
    public class MainForm : Form
    {
        /// <summary>
        /// Shared start-up mode flag: true while the installer path (/C) runs, so the main window
        /// stays hidden and MyProcess_Exited continues into InitializeDatabaseConfiguration instead
        /// of RefreshDatabaseStatus. RefreshDatabaseStatus also sets it after starting an install,
        /// and UpdateHTUsersPresentInDB clears it once an installed, logged-in server is confirmed.
        /// </summary>
        public static bool bRunSilent = false;

        /// <summary>
        /// Borderless-looking host window for the PasswordPromptDialog control. One instance
        /// (HTPasswordDialog) serves every password prompt in the form, so each caller sets
        /// AllowBlankPassword, EnforcePassword and UseSmallHeight on ctlPasswordDialog right before
        /// calling PromptForPassword.
        /// </summary>
        private class frmPassword : System.Windows.Forms.Form
        {
            /// <summary>
            /// Public so callers can set prompt options before a prompt and read DialogWasCanceled
            /// after it.
            /// </summary>
            public PasswordPromptDialog ctlPasswordDialog;

            /// <summary>
            /// Constructor: Instantiates a new UC that represents HI*TRACK's Password Entry window.  The window is
            /// contained in it's own hosting form that's shaped according to the control geometry.
            /// </summary>
            public frmPassword()
            {
                // The control is created first because the form's AcceptButton and size below are
                // both taken from it.
                this.ctlPasswordDialog = new PasswordPromptDialog();

                this.MaximizeBox = false;
                this.MinimizeBox = false;
                this.ControlBox = false;
                this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
                this.ShowInTaskbar = false;
                this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
                this.TopMost = true;
                this.TopLevel = true;
                // Kept hidden until PromptForPassword calls ShowDialog; constructing the host
                // shows nothing.
                this.Visible = false;
                // Pressing Enter anywhere in the window triggers the control's OK button.
                this.AcceptButton = ctlPasswordDialog.btnOK;
                this.Controls.Add(ctlPasswordDialog);
                
                // The host adds 32 px of height and 20 px of width around the control, and the
                // next lines centre the control horizontally: a 300 px wide control gives a 320 px
                // form and an x offset of (320 - 300) / 2 = 10.
                this.Height = ctlPasswordDialog.Height + 32;
                this.Width = ctlPasswordDialog.Width + 20;
                ctlPasswordDialog.Location = new System.Drawing.Point((this.Width - ctlPasswordDialog.Width) / 2, 0);
            }

            /// <summary>
            /// Resets the hosting window as well as the UC.
            /// </summary>
            public void Reset()
            {
                // Only the hosted control is reset; the host's own title is replaced on the next
                // prompt anyway.
                this.ctlPasswordDialog.Reset();
            }

            /// <summary>
            /// Helper function that encapsulates shortcut mechanisms
            /// </summary>
            /// <param name="WindowTitle">String value for the title of the dialog</param>
            /// <param name="PromptText">String value that specifies the description text</param>
            /// <param name="AllowCancel">Boolean value that dictates whether or not the UI should have a cancel button</param>
            /// <returns></returns>
            public string PromptForPassword(string WindowTitle, string PromptText, bool AllowCancel)
            {
                // Reset runs before the new title and description are applied, since the same
                // control instance is reused for every prompt in the form.
                this.ctlPasswordDialog.Reset();
                this.Text = WindowTitle;
                this.ctlPasswordDialog.Description = PromptText;
                this.ctlPasswordDialog.AllowCancel = AllowCancel;

                // TopLevel and TopMost are set again before showing so the prompt appears above
                // the main window and the progress window.
                this.TopLevel = true;
                this.TopMost = true;
                this.BringToFront();
                this.Focus();
                // ShowDialog blocks until the control closes the host; the result is then read
                // back from the control.
                this.ShowDialog();

                // Cancel returns an empty string, which is indistinguishable from a blank entry
                // where blanks are allowed, so callers that must tell them apart check
                // ctlPasswordDialog.DialogWasCanceled afterwards, as the login, backup and restore
                // paths do.
                if (this.ctlPasswordDialog.DialogWasCanceled)
                    return string.Empty;
                else
                    return this.ctlPasswordDialog.Password;
            }
        }

        private const string CstrPassword = "HT4_Encrypted";
        private const string CstrWindowName = "HI*TRACK 4 Database Manager";
        private const string CstrDBInstallingDescription = "Please wait while Microsoft SQL Server is installed and configured.";
        private const string CstrDBInstalledButNoAttach = "Status: A Database Server is installed. A HI*TRACK 4 database is NOT attached.";
        private const string CstrDBInstalledAndHasUsers = "Status: A Database Server is installed. A HI*TRACK 4 database is attached.";
        private const string CstrAttachAvailable = "Clicking this button will allow you to attach HI*TRACK 4 Database files to the Database Server.";
        private const string CstrAttachUnavailable = "HI*TRACK 4 Database files are already attached to the Server.";
        private const string CstrDetachAvailable = "Clicking this button will allow you to detach the Database files from the Database Server.";
        private const string CstrDetachUnavailable = "HI*TRACK 4 Database files are not attached to the local Database Server.";
        private const string CstrUpdateDescription = "Update your HI*TRACK 4 Database.";
        private const string CstrCreateLoginAvailable = "Clicking this button will create a 'hitrack4' login account on the Database Server. If the account already exists, it will be recreated.";
        private const string CstrCreateLoginUnavailable = "HI*TRACK 4 Database files are not attached to the local Database Server.";
        private const string CstrRemoveLoginAvailable = "Clicking this button will remove the 'hitrack4' login account from the Database Server.";
        private const string CstrRemoveLoginUnavailable = "A 'hitrack4' login account is not present on the Database Server.";
        private const string CstrBackupAvailable = "Backup your HI*TRACK 4 Database";
        private const string CstrBackupUnavailable = "A HI*TRACK 4 database is NOT attached.  Backup is disabled.";
        private const string CstrUpdateAvailable = "Update your HI*TRACK 4 Database";
        private const string CstrUpdateUnavailable = "A HI*TRACK 4 database is NOT attached.  Update is disabled.";
        private const string CstrCannotLogin = "HI*TRACK cannot connect to a local Database Server.";
        private const string CstrRebuildIndexes = "Clicking this button will rebuild indexes for performance reasons.";
        private const string CstrNamedInstanceDetected = "This computer has a database server installed, but it is configured as a 'named instance'.\n\nWould you like to connect with a specifc instance name?";
        private const string CstrInstallDatabasePrompt = "This computer is not currently set up to host a HI*TRACK 4 Database.\n\nDo you want to start hosting a HI*TRACK 4 Database?";
        /// <summary>
        /// Shown by CreateHiTrackLogin with EnforcePassword turned on; the rules listed in this
        /// text are enforced, if at all, by the password control, not by this form.
        /// </summary>
        private const string CstrPasswordPrompt = "HI*TRACK requires you to assign a password to the database login. The username and password will be used by client workstations to access this database.\n\nIn order to safeguard your data, the password must meet the following criteria:\n\n1. Not contain the username used to login to Windows\n2. Be at least six characters in length\n3. Contain characters from three of the following categories:\n   A. English uppercase characters (A through Z)\n   B. English lowercase characters (a through z)\n   C. Base 10 digits (0 through 9)\n   D. Non-alphabetic characters (for example, !, $, #, %)\n\nPlease enter a suitable database access password:";
        /// <summary>
        /// Shown by MainForm_Load when any first argument other than /C is given, after which the
        /// application exits.
        /// </summary>
        private const string CstrInvalidParameters = "Invalid command line parameters!\n\nAccepted Parameters:\n/C  Complete operation (used by installer) - Install SQL Server and restore the default blank database files.\n/p:<path>  Default path to use in backup and restore operations.";
        private const string CstrUnrecognizedDBVersion = "HI*TRACK does not recognize your version of SQL Server. Execution will continue, but you should contact the HI*TRACK Help Desk to obtain a newer version of the HI*TRACK Database Manager.";
        private const string CstrDataFolderLocation = "\\Data";
        /// <summary>
        /// Composed paths are relative to Application.StartupPath, e.g. a startup folder X gives
        /// X\Data\HiTrack_4.mdf; InitializeDatabaseConfiguration checks these two files to detect
        /// pre-existing databases.
        /// </summary>
        private const string CstrDefaultActiveDBPath = CstrDataFolderLocation + "\\HiTrack_4.mdf";
        private const string CstrDefaultMergeDBPath = CstrDataFolderLocation + "\\HT4Merge.mdf";
        /// <summary>
        /// Zipped stock databases restored from the startup folder: the blank one by
        /// InitializeDatabaseConfiguration during install, the demo one by btnFirstStart_Click.
        /// </summary>
        private const string CstrStockBlankDBPath = "\\Utilities\\HT4_Blank_DB.zip";
        private const string CstrStockDemoDBPath = "\\Utilities\\HT4_Demo_DB.zip";
        /// <summary>
        /// Display name used in dtInstances for the default (unnamed) instance; ServerLogin and
        /// StartSQLServer compare against it to decide whether to add an instance part to the
        /// server name and service name.
        /// </summary>
        private const string CstrBlankInstanceUIName = "[blank]";
        private const string CstrRestorePrompt = "Please enter the password for the backup file. Leave the entry field blank if the backup was made without a password.";
        private const string CstrBackupPrompt = "Please enter a password for the backup file. Leave the entry field blank to create the backup without a password (NOT RECOMMENDED).";
        private const string CstrDemoPrompt = "The HI*TRACK Demo database is now ready to use.\nLogin to HI*TRACK with the following information:\n\nUsername: demo\nPassword: demo";
        private const string CstrOlderDBUpdatePrompt = "The database update script is either the same version or older than the current HI*TRACK database.\n\nAn Update procedure should not be necessary.\n\nDo you want to continue with the Update procedure?";
        private const string CstrRequireAdminPrompt = "Administrator privaleges were not detected!\n\nThe HI*TRACK Database Manager requires Administrator privileges in order to run.";
        private const string CstrHTUserAvailable = "User Account for external database access is present.";
        private const string CstrHTUserUnavailable = "User Account for external database access is NOT present.";
        /// <summary>
        /// Instance name passed to the SQL Server setup in InstallDBInstance;
        /// UpdateDatabaseInstalledStatus looks it up in install mode to reuse an instance installed
        /// earlier.
        /// </summary>
        private const string CstrHTInstalledInstanceName = "HITRACK";
        private const string CstrInvalidDBConnection = "The HI*TRACK Database manager was unable to establish a valid connection to SQL Server.";

        /// <summary>
        /// Character pools for the random password built in InstallDBInstance, which draws two
        /// characters from each pool.
        /// </summary>
        private const string CstrPasswordCharsLower = "abcdefgijkmnopqrstwxyz";
        private const string CstrPasswordCharsUpper = "ABCDEFGHJKLMNPQRSTWXYZ";
        private const string CstrPasswordCharsNumeric= "123456789";
        private const string CstrPasswordCharsSpecial = "*$-+?_&=!%{}/";

        /// <summary>
        /// Title for the next progress window. frmProgBar reads it only when it is constructed, so
        /// it must be set before ShowProgressBar(true); a title set while the window is already
        /// open appears on the next window. When empty, the window shows a connecting message
        /// instead.
        /// </summary>
        public static string strProgressBarTitle = string.Empty;

        private System.Windows.Forms.Button btnAttachFiles;
        private System.Windows.Forms.Button btnDetachFiles;
        private System.Windows.Forms.Label lblTop;
        private System.Windows.Forms.Label lblAttachDescription;
        private System.Windows.Forms.Label lblDetachDescription;
        private System.Windows.Forms.Button btnClose;
        private System.Windows.Forms.Label lblLoginDescription;
        private System.Windows.Forms.Button btnCreateLogin;
        private System.Windows.Forms.Label lblUpdateDescription;
        private System.Windows.Forms.Button btnUpdateDatabase;
        private System.Windows.Forms.Button btnBackupDatabase;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Button btnRestoreDatabase;
        /// <summary>
        /// Current server connection, replaced by ServerLogin and passed by reference into toolkit
        /// objects; the operation handlers validate it before use.
        /// </summary>
        private HiTrack_4_Database_Toolkit.DatabaseConnection dcConnection;
        
        private GroupBox gbxBasicOptions;
        private GroupBox gbxAdvancedOptions;
        private Panel pnlButtons;

        /// <summary>
        /// Raw command-line arguments; only the first element is inspected, by RunningInstallMode.
        /// </summary>
        string[] BootArgs;
        private Button btnToggleAdvancedOptions;
        private Button btnRefresh;
        private Label lblBackupDescription;
        private Button btnIndexes;
        private Label lblRebuildindexes;
        private Button btnRemoveLogin;
        private Label lblRemoveLogin;
        /// <summary>
        /// Makes MainForm_Load's start-up logic run once even if Load fires again.
        /// </summary>
        private bool bFirstTime = true;
        /// <summary>
        /// Paired with iSelectedInstance: when true, iSelectedInstance indexes a valid row of
        /// dtInstances (StartSQLServer relies on this); when false it is -1 or ignored.
        /// </summary>
        private bool bLocalServerInstalled = false;
        private bool bDatabasesAttached = false;
        /// <summary>
        /// Set by UpdateFilesAttachedStatus after ServerLogin; RefreshDatabaseStatus only touches
        /// the databases when both this and bDatabasesAttached are true.
        /// </summary>
        private bool bLoggedIn = false;
        /// <summary>
        /// Whether the 'hitrack4' login exists on the server; only checked when the databases are
        /// attached, false otherwise.
        /// </summary>
        private bool bDatabaseUserPresent = false;
        /// <summary>
        /// Single reused password window; see frmPassword for the per-prompt option rules.
        /// </summary>
        private frmPassword HTPasswordDialog = new frmPassword();
        /// <summary>
        /// Reused dialog that offers restore, demo or first-start choices; its ReturnState and
        /// BackupPath are read after Launch returns.
        /// </summary>
        private FirstStartForm HTFirstStartDialog = new FirstStartForm();

        /// <summary>
        /// The progress window currently open, or null before the first one; a closed window is
        /// replaced on the next ShowProgressBar(true).
        /// </summary>
        private Form frmPB = null;
        /// <summary>
        /// Visibility flag polled through ShouldShowProgressBar by the HTProgressBar control; it is
        /// the state ShowProgressBar was last asked for.
        /// </summary>
        private bool bShowProgressBar = false;
        /// <summary>
        /// Progress control inside frmPB; dbUpdater_Feedback writes to it, so a progress window
        /// must have been opened before an update runs.
        /// </summary>
        public HTProgressBar HTProgBar = null;
        
        /// <summary>
        /// The last connection string tried or used; ServerLogin also pre-fills the manual
        /// connection prompt with it.
        /// </summary>
        private string ConnectionString = String.Empty;
        private string DataFolderPath = String.Empty;
        /// <summary>
        /// Detected server instances with columns InstanceName and ServerType; ServerType stays
        /// empty until ServerLogin fills it from the server's version number.
        /// </summary>
        private DataTable dtInstances = new DataTable();
        /// <summary>
        /// Row index into dtInstances of the instance in use, -1 when none is chosen.
        /// </summary>
        private int iSelectedInstance = -1;
        /// <summary>
        /// Administrator password handed to the SQL Server setup by InstallDBInstance.
        /// </summary>
        private string SAPassword = String.Empty;
        private System.ComponentModel.Container components = null;

        #region Controls

        /// <summary>
        /// Event handler. Represents the constructor of the HI*TRACK 4 Database Manager
        /// </summary>
        public MainForm(string[] args)
        {
            // Required designer variable.
            //
            InitializeComponent();

            // Initialize events
            //
            this.Disposed += new System.EventHandler(this.MainForm_Disposed);
            // Load, VisibleChanged and the Rebuild Indexes click are wired here; the other button
            // handlers are wired in InitializeComponent.
            this.Load += new System.EventHandler(this.MainForm_Load);
            this.gbxAdvancedOptions.VisibleChanged +=new EventHandler(gbxAdvancedOptions_VisibleChanged);
            // btnIndexes has no click handler in InitializeComponent, so without this line the
            // Rebuild Indexes button would do nothing.
            this.btnIndexes.Click +=new EventHandler(btnIndexes_Click);
                        
            // Common block of code to run when the application starts
            //
            this.Text = CstrWindowName;

            // bRunSilent is still false here on a normal start; MainForm_Load sets it from the
            // arguments after construction.
            if (bRunSilent)
                this.lblTop.Text = CstrDBInstallingDescription;
            else
                this.lblTop.Text = CstrDBInstalledAndHasUsers;

            this.lblUpdateDescription.Text = CstrUpdateDescription;
            
            // Stored for RunningInstallMode and MainForm_Load, which both run after construction.
            this.BootArgs = args;

            // Set data folder paths
            //
            if (Directory.Exists(Application.StartupPath + CstrDataFolderLocation))
            {
                // A Data folder next to the executable wins; otherwise a folder under Program
                // Files is used and created when missing, so DataFolderPath always names an
                // existing folder after the constructor.
                this.DataFolderPath = Application.StartupPath + CstrDataFolderLocation;
            }
            else
            {
                string strDefaultDataPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\\BRILENIA\\HiTrack 4 for Windows\\Data";

                if (!Directory.Exists(strDefaultDataPath))
                    Directory.CreateDirectory(strDefaultDataPath);

                DataFolderPath = strDefaultDataPath;
            }

            // Tells the user in advance where restores will write their files, since restores use
            // DataFolderPath.
            this.label2.Text = "Restore a HI*TRACK 4 database backup to:\n" + DataFolderPath;

            // Initialize UI Controls
            //
            this.BackColor = Common.GetHITRACKColor(Common.HITRACKColors.formbackground);
            // The template is passed by reference, so it can restyle or replace each button field
            // in place.
            Common.ApplyButtonTemplate(ref this.btnToggleAdvancedOptions);
            Common.ApplyButtonTemplate(ref this.btnAttachFiles);
            Common.ApplyButtonTemplate(ref this.btnDetachFiles);
            Common.ApplyButtonTemplate(ref this.btnCreateLogin);
            Common.ApplyButtonTemplate(ref this.btnRemoveLogin);
            Common.ApplyButtonTemplate(ref this.btnUpdateDatabase);
            Common.ApplyButtonTemplate(ref this.btnBackupDatabase);
            Common.ApplyButtonTemplate(ref this.btnRestoreDatabase);
            Common.ApplyButtonTemplate(ref this.btnClose);
            Common.ApplyButtonTemplate(ref this.btnRefresh);
            Common.ApplyButtonTemplate(ref this.btnIndexes);

            // The form starts collapsed; setting Visible here fires the VisibleChanged handler,
            // and ResizeWindow is also called directly to apply the collapsed size.
            this.gbxAdvancedOptions.Visible = false;
            ResizeWindow();
        }

        #endregion

        #region Event Handlers

        /// <summary>
        /// Event handler. Request the form to resize on window size change
        /// </summary>
        private void gbxAdvancedOptions_VisibleChanged(object sender, EventArgs e)
        {
            // Keeps the window height in step with the Advanced Options box whenever its
            // visibility changes, including from the toggle button.
            ResizeWindow();
        }

        /// <summary>
        /// Helper function that sizes the window according to the visibility of the Advanced Options group box
        /// </summary>
        private void ResizeWindow()
        {
            // Size, MinimumSize and MaximumSize are pinned to the same value so the user cannot
            // resize the window: 520 x 596 with advanced options shown, 520 x 312 without.
            if (this.gbxAdvancedOptions.Visible)
                this.Size = this.MinimumSize = this.MaximumSize = new Size(520, 596);
            else
                this.Size = this.MinimumSize = this.MaximumSize = new Size(520, 312);
        }

        /// <summary>
        /// Event handler. Toggles the visibility of the Advanced Options group box
        /// </summary>
        private void btnToggleAdvancedOptions_Click(object sender, EventArgs e)
        {
            // Toggling Visible fires gbxAdvancedOptions_VisibleChanged, which resizes the window;
            // this handler only flips the state and updates the button caption.
            this.gbxAdvancedOptions.Visible = !this.gbxAdvancedOptions.Visible;

            if (this.gbxAdvancedOptions.Visible)
                this.btnToggleAdvancedOptions.Text = "Hide Advanced Options";
            else
                this.btnToggleAdvancedOptions.Text = "Show Advanced Options";
        }

        /// <summary>
        /// Helper function that determines if the program was started by the installer (/C parameter)
        /// </summary>
        private bool RunningInstallMode()
        {
            // Only the first argument counts, trimmed and case-insensitive: "/C", "/c" and " /c "
            // all select install mode, while "/p:somepath" returns false and MainForm_Load then
            // rejects it as an invalid parameter.
            if (BootArgs.Length > 0)
                return BootArgs[0].ToLower().Trim() == "/c";
            else
                return false;
        }

        /// <summary>
        /// Event handler. Loads the main form of the Database Manager
        /// </summary>
        private void MainForm_Load(object sender, EventArgs e)
        {
            // Start-up logic runs once, on the first Load only.
            if (bFirstTime)
            {
                bFirstTime = false;

                if (BootArgs.Length > 0)
                {
                    // Install mode: silent, with the form disabled while the server is found or
                    // installed.
                    if (RunningInstallMode())
                    {
                        bRunSilent = true;
                        
                        this.Enabled = false;
                        // Passing true lets the instance prompt offer installing a new instance
                        // instead of using an existing one.
                        UpdateDatabaseInstalledStatus(true);

                        // No usable instance means a setup run whose exit handler continues the
                        // configuration; an existing instance goes straight to configuration.
                        if (!bLocalServerInstalled)
                            InstallDBInstance();
                        else
                            InitializeDatabaseConfiguration();
                    }
                    else
                    {
                        // Any first argument other than /C is rejected and the application closes.
                        MessageBox.Show(CstrInvalidParameters, CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                        this.btnClose_Click(null, null);
                    }
                }
                else
                {
                    bRunSilent = false;
                    // Interactive start: detects the server, logs in and updates the buttons,
                    // possibly prompting along the way.
                    RefreshDatabaseStatus();
                }

                if (!bRunSilent)
                {
                    // The designer starts the form minimized; it is restored here only on an
                    // interactive start.
                    this.WindowState = FormWindowState.Normal;

                    // The instance name is added to the title only when more than one instance was
                    // detected, so a user with several instances can see which one is in use.
                    if (this.bLocalServerInstalled && (this.dtInstances != null) && (this.dtInstances.Rows.Count > 1))
                    {
                        if (this.iSelectedInstance > -1)
                        {
                            System.Data.DataRow oDataRow = this.dtInstances.Rows[this.iSelectedInstance];
                            // With the default instance the title shows "[blank]".
                            this.Text = "HI*TRACK 4 Database Manager (" + HiTrack_4.BusinessLayer.Common.NonNullDataItemString(ref oDataRow, "InstanceName") + ")";
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Event handler. Responds to the Exited event of the SQL Server setup process.
        /// </summary>
        private void MyProcess_Exited(object sender, System.EventArgs e)
        {
            // Write the registry entry that denotes that SQL Server was installed. This will help us find
            // the server if it is named 'HITRACK' at any point in the HI*TRACK product life-cycle.
            //
            RegistryKey rkeyEditor;
            try
            {
                // Records in the local machine registry that the server was installed; the key is
                // created when it does not yet exist, and failures only show a message and do not
                // stop the sequence.
                rkeyEditor = Registry.LocalMachine.OpenSubKey("Software\\BRILENIA\\HiTrack_4", true);

                if (rkeyEditor == null)
                    rkeyEditor = Registry.LocalMachine.CreateSubKey("Software\\BRILENIA\\HiTrack_4");

                rkeyEditor.SetValue("SQLServer", "INSTALLED");
            }
            catch (Exception Ex)
            {
                MessageBox.Show("An error occurred when the Database Manager was writing SQL Server status information to the registry.\n\nMake sure that you have Administrator system rights.\n\nDetails: " + Ex.Message, CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }

            // The form was hidden while setup ran; it is shown again unless the installer path is
            // running silently.
            this.Visible = !bRunSilent;
            // StartSQLServer first re-runs instance detection, which now sees the new instance,
            // and then starts its service when it is stopped.
            this.StartSQLServer();

            // Silent runs continue with database configuration; interactive runs refresh the
            // status display.
            if (bRunSilent)
                InitializeDatabaseConfiguration();
            else
                this.RefreshDatabaseStatus();
        }

        /// <summary>
        /// Event handler. Responds when the 'Attach' button is clicked
        /// </summary>
        private void btnAttachFiles_Click(object sender, EventArgs e)
        {
            FolderBrowserDialog fbAttach = new FolderBrowserDialog();
            fbAttach.ShowNewFolderButton = true;
            fbAttach.Description = "Select HI*TRACK 4 Data folder location";

            // Cancelling the folder browser does nothing; AttachAllHiTrackDBFiles may still ask
            // for individual files.
            if (fbAttach.ShowDialog() == DialogResult.OK)
            {
                AttachAllHiTrackDBFiles(fbAttach.SelectedPath);
            }
        }

        /// <summary>
        /// Event handler. Responds when the 'Detach' button is clicked
        /// </summary>
        private void btnDetachFiles_Click(object sender, EventArgs e)
        {
            // Records whether any database failed, to suppress the success summary.
            bool bErrorDetected = false;
            strProgressBarTitle = "Detaching Files ...";
            ShowProgressBar(true);

            string strMessage = string.Empty;
            string strDBGoodJob = "The file detachment operation completed successfully.\n\n";
            // Each name in Common.DatabaseNames is detached in turn; a failure does not stop the
            // loop, so the remaining databases are still detached.
            foreach (string strDBName in HiTrack_4_Database_Toolkit.Common.DatabaseNames)
            {
                // The file location is read before the detach call, while the database is still on
                // the server, and collected into the summary message.
                strDBGoodJob += "Database '" + strDBName + "' File Location: " + HiTrack_4_Database_Toolkit.Common.GetFilePathOfDatabase(ref this.dcConnection, strDBName) + "\n\n";
                
                // On failure the progress window is hidden to show the error; it is not shown
                // again for the remaining databases.
                if (!DetachDatabase(strDBName, ref strMessage))
                {
                    ShowProgressBar(false);
                    MessageBox.Show(strMessage, CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                    bErrorDetected = true;
                }
            }

            ShowProgressBar(false);

            if (!bErrorDetected)
                MessageBox.Show(strDBGoodJob, CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Information);

            // Refreshes the buttons, which after a detach switch to the not-attached state.
            this.RefreshDatabaseStatus();
        }

        /// <summary>
        /// Create the HI*TRACK login account
        /// </summary>
        private void btnCreateLogin_Click(object sender, EventArgs e)
        {
            string strMessage = string.Empty;
            // true forces a new login: CreateHiTrackLogin always prompts for a password and
            // recreates the login from this button.
            if (!CreateHiTrackLogin(true, ref strMessage))
            {
                // The progress window is hidden on both outcomes because CreateHiTrackLogin may
                // return with it still shown.
                ShowProgressBar(false);
                MessageBox.Show("The Database Manager was unable to create the login on the server.\n\nDetails: " + strMessage, CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                ShowProgressBar(false);
                MessageBox.Show("The Login was created successfully.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Information);
                this.RefreshDatabaseStatus();
            }
        }
        
        /// <summary>
        /// Event handler.  Responds when the 'Close' button is clicked 
        /// </summary>
        private void btnClose_Click(object sender, System.EventArgs e)
        {
            // Visibility is captured before anything else closes, to tell a start-up failure (form
            // never shown) from a normal close.
            bool bShown = this.Visible;
            ShowProgressBar(false);
            // Application.Exit only ends the message loop once control returns to it, so code
            // after a call to this handler keeps running; callers therefore return right after
            // calling it.
            Application.ExitThread();
            Application.Exit();
            // Closed before the form shows (a failed start, or /c), Mono's message loop starts after the
            // exit, on the closed form, and never ends
            if (!bShown)
                Environment.Exit(1);
        }

        /// <summary>
        /// Helper function that refreshes the server, database and login status shown by the form
        /// </summary>
        private void RefreshDatabaseStatus()
        {
            // false: no new-instance option is offered from the interactive path.
            this.UpdateDatabaseInstalledStatus(false);

            if (!bLocalServerInstalled)
            {
                // With no server, the only choices are installing one or leaving the program.
                if (MessageBox.Show(CstrInstallDatabasePrompt, CstrWindowName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                {
                    this.InstallDBInstance();
                    // Set after launching setup so that MyProcess_Exited continues into
                    // InitializeDatabaseConfiguration once setup finishes.
                    bRunSilent = true;
                }
                else
                {
                    btnClose_Click(null, null);
                }
            }
            else
            {
                // Logs in and updates bLoggedIn, bDatabasesAttached and the buttons; on a failed
                // login it closes the application.
                UpdateFilesAttachedStatus();

                // Databases left in single-user mode are switched back to multi-user so other
                // clients can connect.
                if (this.bDatabasesAttached && this.bLoggedIn)
                {
                    // Set databases to MULTI_USER mode
                    //
                    try
                    {
                        // ServerType was set by ServerLogin from the server version; SQL Server
                        // 2000 has no sys.databases view, so it reads sysdatabases instead.
                        bool bServerTypeIs2000 = (this.dtInstances.Rows[this.iSelectedInstance]["ServerType"].ToString() == "SQL Server 2000") ? true : false;

                        if (bServerTypeIs2000)
                        {
                            // SQL Server 2000
                            //
                            DataSet dsInfo = new DataSet();
                            foreach (string strDBName in HiTrack_4_Database_Toolkit.Common.DatabaseNames)
                            {
                                // The database name is embedded as a string literal with each '
                                // doubled, e.g. a'b becomes 'a''b'; the ALTER statement below uses
                                // bracket quoting with each ] doubled instead.
                                this.dcConnection.Fill("select status from sysdatabases where name = '" + strDBName.Replace("'", "''") + "'", ref dsInfo);

                                // Only a status value whose text equals 4120 triggers the switch;
                                // other status values are left alone.
                                if ((dsInfo.Tables.Count > 0) && (dsInfo.Tables[0].Rows.Count > 0) && (dsInfo.Tables[0].Rows[0][0].ToString().ToUpper() == "4120"))
                                    this.dcConnection.ExecuteNonQuery("ALTER DATABASE [" + strDBName.Replace("]", "]]") + "] SET MULTI_USER");
                            }
                        }
                        else
                        {
                            // SQL Server 2005 and Newer
                            //
                            DataSet dsInfo = new DataSet();
                            foreach (string strDBName in HiTrack_4_Database_Toolkit.Common.DatabaseNames)
                            {
                                this.dcConnection.Fill("select user_access_desc from master.sys.databases where name = '" + strDBName.Replace("'", "''") + "'", ref dsInfo);

                                // On newer servers the access mode is read by name, and only
                                // SINGLE_USER triggers the switch.
                                if ((dsInfo.Tables.Count > 0) && (dsInfo.Tables[0].Rows.Count > 0) && (dsInfo.Tables[0].Rows[0][0].ToString().ToUpper() == "SINGLE_USER"))
                                    this.dcConnection.ExecuteNonQuery("ALTER DATABASE [" + strDBName.Replace("]", "]]") + "] SET MULTI_USER");
                            }
                        }
                    }
                    catch (Exception Ex)
                    {
                        ShowProgressBar(false);
                        MessageBox.Show("An error occurred when setting database to MULTI_USER.\n\nPlease STOP and START your SQL Server by going to ControlPanel->Administrative Tools->Services->MSSQLSERVER.  Afterward, relaunch the HI*TRACK 4 Database Manager application.\n\nDetails: " + Ex.Message, CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                        // A failure here marks the session as not logged in and ends the program,
                        // so the user check below is skipped.
                        this.bLoggedIn = false;

                        btnClose_Click(null, null);
                    }
                }

                // User presence is only checked on a working connection with attached databases;
                // it may open the first-start dialog.
                if (this.bDatabasesAttached && this.bLoggedIn)
                    UpdateHTUsersPresentInDB();

                // Restores the window from the minimized start state once, on interactive runs.
                if (!bRunSilent && this.WindowState != FormWindowState.Normal)
                {
                    this.WindowState = FormWindowState.Normal;
                    base.Show();
                }
            }
        }

        /// <summary>
        /// Event handler. Occurs when the Main Form is disposed
        /// </summary>
        private void MainForm_Disposed(object sender, System.EventArgs e)
        {
            // A progress window may still be open when the main form goes away;
            // ShowProgressBar(false) closes it.
            if (frmPB != null)
            {
                ShowProgressBar(false);
            }
        }

        #endregion

        #region File Attaching and Detaching

        /// <summary>
        /// Attaches all HI*TRACK database files to the server, using the specified path. 
        /// </summary>
        /// <param name="DBFilePath">String value for the folder location in which to look for the DB files.</param>
        private void AttachAllHiTrackDBFiles(string DBFilePath)
        {
            // Sets the title for any progress window opened later in this path; the method itself
            // does not show one.
            strProgressBarTitle = "Attaching Files ...";
            string strMessage = string.Empty;
            string strActiveDB = string.Empty;
            string strMergeDB = string.Empty;

            // The active database file is looked for as HiTrack4.mdf first, then HiTrack_4.mdf;
            // only when neither exists is the user asked to pick a file, and cancelling aborts the
            // whole attach.
            if (File.Exists(DBFilePath + "\\HiTrack4.mdf"))
            {
                strActiveDB = DBFilePath + "\\HiTrack4.mdf";
            }
            else if (File.Exists(DBFilePath + "\\HiTrack_4.mdf"))
            {
                strActiveDB = DBFilePath + "\\HiTrack_4.mdf";
            }
            else
            {
                OpenFileDialog dlgOpenActive = new OpenFileDialog();
                dlgOpenActive.InitialDirectory = DBFilePath;
                dlgOpenActive.Filter = "(SQL Server Database File (*.mdf) | *.mdf";
                dlgOpenActive.Title = "Select the file to attach as the HiTrack_4 database.";

                if (dlgOpenActive.ShowDialog() == DialogResult.OK)
                {
                    strActiveDB = dlgOpenActive.FileName;
                }
                else
                {
                    MessageBox.Show("The attachment operation cannot continue without a valid HiTrack_4 database file.", MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return;
                }
            }

            // The merge database file is looked for as HT4Merge.mdf; otherwise the user picks one,
            // and cancelling aborts before anything is attached.
            if (File.Exists(DBFilePath + "\\HT4Merge.mdf"))
            {
                strMergeDB = DBFilePath + "\\HT4Merge.mdf";
            }
            else
            {
                OpenFileDialog dlgOpenMerge = new OpenFileDialog();
                dlgOpenMerge.InitialDirectory = DBFilePath;
                dlgOpenMerge.Filter = "(SQL Server Database File (*.mdf) | *.mdf";
                dlgOpenMerge.Title = "Select the file to attach as the HT4Merge database.";

                if (dlgOpenMerge.ShowDialog() == DialogResult.OK)
                {
                    strMergeDB = dlgOpenMerge.FileName;
                }
                else
                {
                    MessageBox.Show("The attachment operation cannot continue without a valid HT4Merge database file.", MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return;
                }
            }

            // The active file is attached under the first name in Common.DatabaseNames and the
            // merge file under the second; the merge attach is only tried when the first succeeds,
            // so a failure there can leave just the active database attached.
            if (!AttachFile(strActiveDB, HiTrack_4_Database_Toolkit.Common.DatabaseNames[0], ref strMessage))
            {
                MessageBox.Show("The Database Manager was unable to attach the HiTrack_4 database file.\n\nDetails: " + strMessage, MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                if (!AttachFile(strMergeDB, HiTrack_4_Database_Toolkit.Common.DatabaseNames[1], ref strMessage))
                {
                    MessageBox.Show("The Database Manager was unable to attach the HT4Merge database file.\n\nDetails: " + strMessage, MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                }
                else
                {
                    // Only full success hides the progress window and refreshes the status
                    // display.
                    ShowProgressBar(false);
                    MessageBox.Show("The file attachment operation completed successfully.", MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    this.RefreshDatabaseStatus();
                }
            }
        }

        #endregion
        
        #region SQL Server / Database State Logic

        /// <summary>
        /// Helper function that determines where a LOCALHOST (running) Database Instance is installed.
        /// </summary>
        /// <param name="allow_new_instance_to_be_installed">Boolean value that dictates if the user should be allowed to install
        /// a new instance as opposed to using an available install</param>
        private void UpdateDatabaseInstalledStatus(bool allow_new_instance_to_be_installed)
        {
            // If the database is present, there is no need to go any further
            //
            if (this.bLocalServerInstalled && (this.iSelectedInstance != -1))
                return;

            // Reaching this point means no instance has been selected yet (an earlier successful
            // detection returns above); the instance table and the installed flag are rebuilt from
            // scratch.
            int iInstancePosition = -1;
            this.dtInstances = new DataTable();
            this.dtInstances.Columns.Add("InstanceName", Type.GetType("System.String"));
            this.dtInstances.Columns.Add("ServerType", Type.GetType("System.String"));
            this.bLocalServerInstalled = false;

            // Scratch table of upper-cased service names, queried below with DataTable.Select
            // filters.
            DataTable dtTemp = new DataTable();
            dtTemp.Columns.Add("name", typeof(string));
            // With the query type 'S', rows hold service names rather than display names.
            char charQueryType = 'S';

            #region Look for running instances

            try
            {
                // Any failure to enumerate services is swallowed, leaving the scratch table empty
                // so only the configuration fallback below can supply an instance.
                ServiceController[] oServices = ServiceController.GetServices();

                for (int i = 0; i < oServices.Length; i++)
                {
                    DataRow oRow = dtTemp.NewRow();
                    switch (charQueryType)
                    {
                        case 'D':
                            oRow["name"] = oServices[i].DisplayName.ToUpper();
                            break;
                        case 'S':
                            // Names are upper-cased so the filters below match regardless of how a
                            // service name is cased.
                            oRow["name"] = oServices[i].ServiceName.ToUpper();
                            break;
                        default:
                            oRow["name"] = string.Empty;
                            break;
                    }
                    dtTemp.Rows.Add(oRow);
                }
            }
            catch { }

            // The default instance runs as the MSSQLSERVER service and is listed under the
            // "[blank]" display name.
            DataRow[] oInstances = dtTemp.Select("name = 'MSSQLSERVER'");
            if (oInstances.Length > 0)
            {
                // This is the default SQL Server instance (which runs as service MSSQLSERVER)
                //
                DataRow oNewRow = this.dtInstances.NewRow();
                oNewRow["ServerType"] = string.Empty;
                oNewRow["InstanceName"] = CstrBlankInstanceUIName;
                this.dtInstances.Rows.Add(oNewRow);
            }

            // In a Select filter, % is a wildcard, so this matches every service whose name starts
            // with MSSQL$.
            oInstances = dtTemp.Select("name like 'MSSQL$%'");
            foreach (DataRow oInstance in oInstances)
            {
                // This is a named instance (which runs as MSSQL$NAMEDINSTANCE)
                //
                string strInstanceName = oInstance["name"].ToString();
                DataRow oNewRow = this.dtInstances.NewRow();
                oNewRow["ServerType"] = string.Empty;
                // The instance name is the text after the first $, e.g. MSSQL$HITRACK gives
                // HITRACK.
                oNewRow["InstanceName"] = strInstanceName.Remove(0, strInstanceName.IndexOf("$") + 1);
                this.dtInstances.Rows.Add(oNewRow);
            }

            // A server named by the DatabaseServer setting is the default instance when no
            // instance service was found (service control is not available on every platform)
            //
            if ((this.dtInstances.Rows.Count == 0) && (ConfigurationManager.AppSettings["DatabaseServer"] ?? string.Empty) != string.Empty)
            {
                // Only when no instance service was found and the DatabaseServer setting is
                // non-empty is a default-instance row added, so ServerLogin then connects to that
                // configured server.
                DataRow oNewRow = this.dtInstances.NewRow();
                oNewRow["ServerType"] = string.Empty;
                oNewRow["InstanceName"] = CstrBlankInstanceUIName;
                this.dtInstances.Rows.Add(oNewRow);
            }

            #endregion
            #region Look for a previously installed database instance

            // Outside install mode a single detected instance is used without asking.
            if (!RunningInstallMode() && (this.dtInstances.Rows.Count == 1))
            {
                this.iSelectedInstance = 0;
                this.bLocalServerInstalled = true;
            }
            else
            {
                // In install mode an instance named HITRACK (from an earlier install) is reused
                // without asking.
                iInstancePosition = InstanceIndexForName(CstrHTInstalledInstanceName);

                if (RunningInstallMode() && (iInstancePosition > -1))
                {
                    this.iSelectedInstance = iInstancePosition;
                    this.bLocalServerInstalled = true;
                }
                else
                {
                    // If there are any instances that we can pick from, ask the user to make
                    // a specific instance selection
                    //
                    if (dtInstances.Rows.Count > 0)
                    {
                        // Otherwise, with any instances at all, the user picks one by name; the
                        // prompt can also offer installing a new instance when the caller allows
                        // it.
                        string[] strInstanceNames = new string[dtInstances.Rows.Count];
                        for (int i = 0; i < dtInstances.Rows.Count; i++)
                        {
                            strInstanceNames[i] = dtInstances.Rows[i][0].ToString();
                        }

                        InstancePrompt frmInstancePrompt = new InstancePrompt();
                        frmInstancePrompt.Bind(strInstanceNames);
                        frmInstancePrompt.ShowNewInstanceOption(allow_new_instance_to_be_installed);
                        frmInstancePrompt.ShowDialog();

                        // Choosing the new-instance option leaves no instance selected, which
                        // makes MainForm_Load run the setup.
                        if (allow_new_instance_to_be_installed && frmInstancePrompt.NewInstanceSelected)
                        {
                            // Install a new instance during INSTALL mode
                            bLocalServerInstalled = false;
                            this.iSelectedInstance = -1;
                        }
                        else
                        {
                            // Select an instance from the drop down box
                            this.bLocalServerInstalled = true;
                            // The selected index from the prompt is taken as a row index into
                            // dtInstances, since the names were bound in table order.
                            this.iSelectedInstance = frmInstancePrompt.SelectedIndex;
                        }
                    }
                    else
                    {
                        bLocalServerInstalled = false;
                        this.iSelectedInstance = -1;
                    }
                }
            }

            #endregion
        }

        /// <summary>
        /// Helper function that searches the data table containing the instances for the specified instance name
        /// </summary>
        /// <param name="instance_name">String value that represents the name of an instance</param>
        /// <returns>Integer value that represents the index of the row where the instance was found, -1 if not found</returns>
        private int InstanceIndexForName(string instance_name)
        {
            // Case-insensitive, whitespace-trimmed comparison: "hitrack " matches a row named
            // HITRACK; returns the first matching row, or -1.
            int iPosition = 0;

            for (iPosition = 0; iPosition < this.dtInstances.Rows.Count; iPosition++)
            {
                if (this.dtInstances.Rows[iPosition]["InstanceName"].ToString().Trim().ToUpper() == instance_name.Trim().ToUpper())
                    return iPosition;
            }

            return -1;
        }

        /// <summary>
        /// Helper function that gives the database server: the DatabaseServer setting, or this computer's name
        /// </summary>
        private static string ServerName()
        {
            // A non-empty DatabaseServer application setting overrides the local host name; a
            // missing or empty setting falls back to the DNS host name of this computer.
            string strServer = ConfigurationManager.AppSettings["DatabaseServer"];
            return (strServer == null || strServer == string.Empty) ? System.Net.Dns.GetHostName() : strServer;
        }

        /// <summary>
        /// Updates booleans for loggin status and database attached statuses..
        /// </summary>
        private void UpdateFilesAttachedStatus()
        {
            // ServerLogin is only called when an instance is known (the || stops first), and it is
            // called with false, so no administrator password prompt is offered from here.
            if (!bLocalServerInstalled || !ServerLogin(false))
            {
                // Failed to login to the server
                this.bLoggedIn = false;
                // On any login failure the application shows a message and closes; the caller must
                // not rely on a connection afterwards.
                ShowProgressBar(false);

                if (bLocalServerInstalled)
                    MessageBox.Show("Cannot connect to the database.\n\nPlease make sure your SQL Server is running, and that you have appropriate access rights. Then, relaunch the HI*TRACK 4 Database Manager application.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                else
                    MessageBox.Show("Could not detect a local SQL Server.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);

                btnClose_Click(null, null);
            }
            else
            {
                // From here dcConnection holds a validated connection.
                this.bLoggedIn = true;

                // Check if we have our databases ready to rock
                //
                bool bHadToDetachExisting = false;
                // The toolkit decides whether the HI*TRACK databases are on the server; the two
                // branches set the buttons and descriptions so only the actions that fit the
                // current state are enabled.
                if (HiTrack_4_Database_Toolkit.Common.AreHiTrackDatabasesPresentOnServer(ref this.dcConnection, false, ref bHadToDetachExisting))
                {
                    // Yep databases are attached
                    //
                    this.bDatabasesAttached = true;
                    this.gbxBasicOptions.Enabled = true;
                    this.gbxAdvancedOptions.Enabled = true;
                    this.btnAttachFiles.Enabled = false;

                    // With databases attached, everything except Attach is enabled.
                    this.btnBackupDatabase.Enabled = true;
                    this.btnRestoreDatabase.Enabled = true;
                    this.btnUpdateDatabase.Enabled = true;
                    this.btnDetachFiles.Enabled = true;
                    this.btnCreateLogin.Enabled = true;
                    this.btnIndexes.Enabled = true;

                    this.lblLoginDescription.Text = CstrCreateLoginAvailable;
                    this.lblAttachDescription.Text = CstrAttachUnavailable;
                    this.lblDetachDescription.Text = CstrDetachAvailable;
                    this.lblBackupDescription.Text = CstrBackupAvailable;
                    this.lblUpdateDescription.Text = CstrUpdateAvailable;
                    this.lblRebuildindexes.Text = CstrRebuildIndexes;
                }
                else
                {
                    // Nope databases are NOT attached
                    //
                    this.lblTop.Text = CstrDBInstalledButNoAttach;
                    this.bDatabasesAttached = false;
                    this.gbxBasicOptions.Enabled = true;
                    this.gbxAdvancedOptions.Enabled = true;
                    // Without attached databases only Attach and Restore stay enabled among the
                    // database actions.
                    this.btnBackupDatabase.Enabled = false;
                    this.btnRestoreDatabase.Enabled = true;
                    this.btnUpdateDatabase.Enabled = false;
                    this.btnAttachFiles.Enabled = true;
                    this.btnDetachFiles.Enabled = false;
                    this.btnCreateLogin.Enabled = false;
                    this.btnIndexes.Enabled = false;

                    this.lblLoginDescription.Text = "HI*TRACK 4 Database files are not attached to the local Database Server.";
                    this.lblAttachDescription.Text = CstrAttachAvailable;
                    this.lblDetachDescription.Text = "HI*TRACK 4 Database files are not attached to the local Database Server.";
                    this.lblBackupDescription.Text = CstrBackupUnavailable;
                    this.lblUpdateDescription.Text = CstrUpdateUnavailable;
                    this.lblRebuildindexes.Text = CstrRebuildIndexes;
                }

                // Check if our HiTrack_4 account is present
                //
                if (this.bDatabasesAttached)
                {
                    // The login check needs attached databases; otherwise the login is treated as
                    // absent.
                    DatabaseLogin dlHT4 = new DatabaseLogin(ref this.dcConnection);
                    bDatabaseUserPresent = dlHT4.CheckDatabaseLoginExists("hitrack4");
                }
                else
                    bDatabaseUserPresent = false;

                // The login state is appended to the top label and decides whether Remove Login is
                // enabled.
                if (this.bDatabaseUserPresent)
                {
                    lblTop.Text += " " + CstrHTUserAvailable;
                    btnRemoveLogin.Enabled = true;
                    this.lblRemoveLogin.Text = CstrRemoveLoginAvailable;
                }
                else
                {
                    lblTop.Text += " " + CstrHTUserUnavailable;
                    btnRemoveLogin.Enabled = false;
                    this.lblRemoveLogin.Text = CstrRemoveLoginUnavailable;
                }
            }
        }

        /// <summary>
        /// Updates the status lable that says if HiTrack Users are present in the DB or not.
        /// </summary>
        private void UpdateHTUsersPresentInDB()
        {
            // Check if users are present in the databases
            //
            if (this.bLocalServerInstalled && this.bLoggedIn)
            {
                // A confirmed server ends silent mode, so dialogs opened from here (first start)
                // are shown normally.
                bRunSilent = false;

                if (this.bDatabasesAttached)
                {
                    // Databases without any HI*TRACK users lock the option groups and run the
                    // first-start flow, which ends by closing the application.
                    if (!HiTrack_4_Database_Toolkit.Common.AreUsersInHiTrackDatabases(ref this.dcConnection))
                    {
                        this.gbxBasicOptions.Enabled = false;
                        this.gbxAdvancedOptions.Enabled = false;

                        btnFirstStart_Click(null, null);
                    }
                    else
                    {
                        // The top label is rebuilt from scratch here, replacing any status text
                        // appended earlier.
                        this.lblTop.Text = CstrDBInstalledAndHasUsers;

                        if (this.bDatabaseUserPresent)
                            this.lblTop.Text += " " + CstrHTUserAvailable;
                        else
                            this.lblTop.Text += " " + CstrHTUserUnavailable;
                    }
                }
            }
        }

        /// <summary>
        /// Helper function that encapsulates the mechanisms to perform a database login.
        /// </summary>
        /// <param name="QuerySAPassword">Boolean value that dictates if the SA password should be requested when the integrated login fails</param>
        /// <returns>Boolean value that represents if the login succeeded</returns>
        private bool ServerLogin(bool QuerySAPassword)
        {
            // Tries, in order: integrated Windows login to the selected instance, an optional
            // administrator password login, then a connection string typed by the user; the first
            // that validates wins. Afterwards the server version sets ServerType for the selected
            // instance.
            bool bSucceeded = false;

            // StartSQLServer also re-runs instance detection, so an instance is selected before
            // the row lookups below.
            ShowProgressBar(true);
            this.StartSQLServer();

            // The previous connection object is disposed before being replaced.
            if (this.dcConnection != null)
                this.dcConnection.Dispose();

            try
            {
                // Named instance: Server=host\instance, e.g. host PC1 and instance HITRACK give
                // "Integrated Security=SSPI;Server=PC1\HITRACK;"; the default instance uses the
                // host alone.
                if (!dtInstances.Rows[iSelectedInstance]["InstanceName"].Equals(CstrBlankInstanceUIName))
                    this.ConnectionString = "Integrated Security=SSPI;Server=" + ServerName() + "\\" + dtInstances.Rows[iSelectedInstance]["InstanceName"].ToString() + ";";
                else
                    this.ConnectionString = "Integrated Security=SSPI;Server=" + ServerName() + ";";

                try
                {
                    this.dcConnection = new DatabaseConnection(this.ConnectionString);
                    bSucceeded = this.dcConnection.ValidateConnection();
                }
                catch
                {
                    bSucceeded = false;
                }
            }
            catch
            {
                bSucceeded = false;
            }

            // The administrator password route is only taken when the caller asked for it;
            // UpdateFilesAttachedStatus passes false.
            if (!bSucceeded && QuerySAPassword)
            {
                #region SA password logic

                string strPassword2query;
                ShowProgressBar(false);

                // The prompt accepts a blank password and skips strength checks, since it is the
                // server's existing password.
                this.HTPasswordDialog.ctlPasswordDialog.AllowBlankPassword = true;
                this.HTPasswordDialog.ctlPasswordDialog.EnforcePassword = false;
                this.HTPasswordDialog.ctlPasswordDialog.UseSmallHeight = true;
                strPassword2query = HTPasswordDialog.PromptForPassword(CstrWindowName, "Please enter the SA password for your database:", false);

                ShowProgressBar(true);

                try
                {
                    // This route connects to localhost with uid=sa regardless of the selected
                    // instance or the DatabaseServer setting.
                    this.ConnectionString = "server=localhost; uid=sa; pwd=" + strPassword2query + "; Persist Security Info=true";
                    this.dcConnection = new DatabaseConnection(this.ConnectionString);
                    bSucceeded = this.dcConnection.ValidateConnection();
                }
                catch
                {
                    bSucceeded = false;
                }

                #endregion
            }

            // Last resort: the user edits the connection string, starting from the one that just
            // failed; an empty result, a failed validation or an exception closes the application
            // and returns false.
            if (!bSucceeded)
            {
                ConnectionStringPrompt dlgConnection = new ConnectionStringPrompt();
                dlgConnection.ConnectionString = this.ConnectionString;
                dlgConnection.ShowDialog();

                this.ConnectionString = dlgConnection.ConnectionString;

                if (this.ConnectionString == String.Empty)
                {
                    MessageBox.Show(CstrInvalidDBConnection, MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                    this.btnClose_Click(null, null);
                    return false;
                }

                try
                {
                    this.dcConnection = new DatabaseConnection(this.ConnectionString);
                    if (!this.dcConnection.ValidateConnection())
                    {
                        MessageBox.Show(CstrInvalidDBConnection, MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                        this.btnClose_Click(null, null);
                        return false;
                    }
                }
                catch
                {
                    MessageBox.Show(CstrInvalidDBConnection, MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                    this.btnClose_Click(null, null);
                    return false;
                }

                // Reaching here means the user-supplied connection validated.
                bSucceeded = true;
            }

            try
            {
                // Major version numbers map to the ServerType text the rest of the form compares
                // against; only "SQL Server 2000" changes behaviour elsewhere (multi-user query,
                // login and index options).
                int iSQLServerVersion = HiTrack_4_Database_Toolkit.Common.GetSQLServerVersion(ref this.dcConnection);
                switch (iSQLServerVersion)
                {
                    case 8:
                        this.dtInstances.Rows[this.iSelectedInstance]["ServerType"] = "SQL Server 2000";
                        break;
                    case 9:
                        this.dtInstances.Rows[this.iSelectedInstance]["ServerType"] = "SQL Server 2005";
                        break;
                    case 10:
                        this.dtInstances.Rows[this.iSelectedInstance]["ServerType"] = "SQL Server 2008";
                        break;
                    // -1 means the version could not be read; this is treated as fatal and the
                    // application closes.
                    case (-1):
                        MessageBox.Show("HI*TRACK was unable to query the SQL Server for the version number.\n\nThis is a critical failure - the Database Manager will exit.", MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                        btnClose_Click(null, null);
                        return false;
                    // Unknown versions, e.g. 11, warn the user and are then handled like SQL
                    // Server 2008.
                    default:
                        MessageBox.Show(MainForm.CstrUnrecognizedDBVersion, MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        this.dtInstances.Rows[this.iSelectedInstance]["ServerType"] = "SQL Server 2008";
                        break;
                }
            }
            catch (Exception e)
            {
                MessageBox.Show("HI*TRACK was unable to query the SQL Server for the version number.\n\nThis is a critical failure - the Database Manager will exit.\n\nDetails: " + e.Message, MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                btnClose_Click(null, null);
                return false;
            }

            // The progress window is hidden only on the success path; each failure path above
            // closes the application instead.
            ShowProgressBar(false);
            return bSucceeded;
        }

        #endregion

        #region Encryption Methods

        /// <summary>
        /// Helper function that encrypts a string. 
        /// </summary>
        /// <param name="Password">String value for the password to encrypt</param>
        /// <returns>String value, encrypted string, empty string if the encrypted string does not decrypt back to the password</returns>
        private string EncryptPassword(string Password)
        {
            // Each character is shifted up by twice its distance from the end of the string,
            // wrapping by 89 above 'z' (122). Example "ya": 'y' (121) + 4 = 125 wraps to 36 '$',
            // 'a' (97) + 2 = 99 'c', giving "$c".
            int i, j;
            string strEncrypted = string.Empty;

            for (i = 0; i < Password.Length; i++)
            {
                j = Password[i];
                int iShiftKey = (Password.Length - i) * 2;

                // The result is decrypted again below, and an empty string is returned unless the
                // round trip gives back the input exactly; e.g. "z" shifts to 124, wraps to 35,
                // and decrypts to 33, so "z" returns empty.
                if ((j + iShiftKey) <= 122)
                    strEncrypted += (char)(j + iShiftKey);
                else
                    strEncrypted += (char)(j + iShiftKey - 89);
            }

            // Check for potential Errors
            //
            if (DecryptPassword(strEncrypted) != Password)
                return string.Empty;
            else
                return strEncrypted;
        }

        /// <summary>
        /// Helper function that decrypts a string. This function does NOT throw an unhandled exception when bad data is given to it.
        /// You should ALWAYS check that the input string is different than the returned value to determine if decryption succeded!!!
        /// </summary>
        /// <param name="EncryptedString">String value for the password to decrypt</param>
        /// <returns>String value, decrypted string or the original string if the password failed to decrypt</returns>
        private string DecryptPassword(string EncryptedString)
        {
            // Reverses EncryptPassword: each character is shifted down by twice its distance from
            // the end, adding 89 back when the result drops below 33. Example "$c": 36 - 4 = 32 is
            // below 33, so 32 + 89 = 121 'y'; 99 - 2 = 97 'a', giving "ya".
            int i, j;
            string strString = string.Empty;

            for (i = 0; i < EncryptedString.Length; i++)
            {
                j = EncryptedString[i];
                int iShiftKey = (EncryptedString.Length - i) * 2;

                if ((j - iShiftKey) >= 33)
                    strString += (char)(j - iShiftKey);
                else
                    strString += (char)(j - iShiftKey + 89);
            }

            return strString;
        }

        #endregion

        #region Database File Operations

        /// <summary>
        /// Helper function that attaches a HI*TRACK 4 database file to the server.
        /// </summary>
        /// <p> Assumption:
        /// The database connection service has already logged into the server before this function is called.
        /// </p>
        /// <param name="Filename">String value that represents the source file location</param>
        /// <param name="DatabaseName">String value that represents the Logical File Name of the HI*TRACK 4 database</param>
        /// <param name="ErrorMessages">String Output Parameter. Container is expected to be non-null. Must be an empty string as input</param>
        /// <returns>Boolean value that represents if the operation succeeded</returns>
        private bool AttachFile(string Filename, string DatabaseName, ref string ErrorMessages)
        {
            // When validation fails, the message is shown here and ErrorMessages is left as passed
            // in, so the caller may show an empty detail text.
            if (!this.dcConnection.ValidateConnection())
            {
                MessageBox.Show("Database Connection could not be validated.\n\nPlease close this program, relaunch it, and try again.\n\nIf you continue to receive this error, you may need to restart the database server.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }

            // The attacher shares the form's connection by reference; its Messages text is copied
            // out only on failure.
            DatabaseAttachAndDetach oAttacher = new DatabaseAttachAndDetach(ref this.dcConnection);

            if (!oAttacher.AttachFile(Filename, DatabaseName))
            {
                ErrorMessages = oAttacher.Messages;
                return false;
            }
            else
                return true;
        }

        /// <summary>
        /// Helper function that detaches a HI*TRACK 4 database file from the server.
        /// </summary>
        /// <p> Assumption:
        /// The database connection service has already logged into the server before this function is called.
        /// </p>
        /// <param name="DatabaseName">String value that represents the Logical File Name of the HI*TRACK 4 database</param>
        /// <param name="ErrorMessages">String Output Parameter. Container is expected to be non-null. Must be an empty string as input</param>
        /// <returns>Boolean value that represents if the operation succeeded</returns>
        private bool DetachDatabase(string DatabaseName, ref string ErrorMessages)
        {
            // Same validation rule as AttachFile: on failure the message is shown here and
            // ErrorMessages is not set.
            if (!this.dcConnection.ValidateConnection())
            {
                MessageBox.Show("Database Connection could not be validated.\n\nPlease close this program, relaunch it, and try again.\n\nIf you continue to receive this error, you may need to restart the database server.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }

            // The detacher shares the form's connection by reference; its Messages text is copied
            // out only on failure.
            DatabaseAttachAndDetach oDetacher = new DatabaseAttachAndDetach(ref this.dcConnection);

            if (!oDetacher.DetachDatabase(DatabaseName))
            {
                ErrorMessages = oDetacher.Messages;
                return false;
            }
            else
                return true;
        }

        #endregion

        #region Database Login Methods

        /// <summary>
        /// Helper function that creates the HI*TRACK login account on the server and assigns it to the HI*TRACK databases.
        /// </summary>
        /// <p> Assumption:
        /// The database connection service has already logged into the server before this function is called.
        /// </p>
        /// <param name="ForceNewLogin">Boolean value that dictates if the login should be recreated even when it already exists</param>
        /// <param name="Messages">String Output Parameter. Container is expected to be non-null. Must be an empty string as input</param>
        /// <returns>Boolean value that represents if the operation succeeded</returns>
        private bool CreateHiTrackLogin(bool ForceNewLogin, ref string Messages)
        {
            // The progress window is shown up front and hidden around each password prompt; the
            // caller hides it after this returns, on success or failure.
            strProgressBarTitle = "Creating Login ...";
            ShowProgressBar(true);

            if (!dcConnection.ValidateConnection())
            {
                ShowProgressBar(false);
                MessageBox.Show("Database Connection could not be validated.\n\nPlease close this program, relaunch it, and try the operation again.\n\nIf you continue to receive this error, you may need to restart the database server.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }

            // Also, if this is SQL Server 2000, save it's server datatype for later access
            //
            bool bServer2000 = (this.dtInstances.Rows[this.iSelectedInstance]["ServerType"].ToString() == "SQL Server 2000") ? true : false;

            string strPassword = string.Empty;
            bool bResult;
            // A separate login object is built from the connection string; its Messages text
            // becomes the caller's error detail on failure.
            DatabaseLogin oLoginObject = new DatabaseLogin(dcConnection.ConnectionString);

            // If the login doesn't already exist, we will need to prompt for password
            //
            if (ForceNewLogin || !oLoginObject.CheckDatabaseLoginExists("hitrack4"))
            {
                // Forced, or the login is absent: always prompt for a strong, non-blank password
                // and recreate the login on the HI*TRACK databases.
                ShowProgressBar(false);

                HTPasswordDialog.ctlPasswordDialog.AllowBlankPassword = false;
                HTPasswordDialog.ctlPasswordDialog.EnforcePassword = true;
                HTPasswordDialog.ctlPasswordDialog.UseSmallHeight = false;

                strPassword = HTPasswordDialog.PromptForPassword(CstrWindowName, CstrPasswordPrompt, true);

                // Cancelling sets Messages and returns false without touching the server.
                if (HTPasswordDialog.ctlPasswordDialog.DialogWasCanceled)
                {
                    Messages = "The Create Database Login operation was canceled.";
                    return false;
                }

                // The SQL Server 2000 flag is passed through because the recreate step depends on
                // the server type.
                bResult = oLoginObject.RecreateLoginOnHiTrackDBs("hitrack4", strPassword, bServer2000);
                if (!bResult)
                {
                    Messages = oLoginObject.Messages;
                    return false;
                }
            }
            else
            {
                // If the login already exists, we will try to assign it to the databases
                // first.  If this fails - we will prompt the user for a strong password
                // and recreate the login.
                //
                bResult = oLoginObject.AssignLoginToHiTrackDBs("hitrack4");
                // An existing login is first just mapped to the databases; only when that fails is
                // the user asked for a new password and the login recreated.
                if (!bResult)
                {
                    ShowProgressBar(false);

                    HTPasswordDialog.ctlPasswordDialog.AllowBlankPassword = false;
                    HTPasswordDialog.ctlPasswordDialog.EnforcePassword = true;
                    HTPasswordDialog.ctlPasswordDialog.UseSmallHeight = false;
                    strPassword = HTPasswordDialog.PromptForPassword(CstrWindowName, CstrPasswordPrompt, true);

                    if (HTPasswordDialog.ctlPasswordDialog.DialogWasCanceled)
                    {
                        Messages = "The Create Database Login operation was canceled.";
                        return false;
                    }

                    // The progress window is shown again for the recreate step after the prompt
                    // closes.
                    ShowProgressBar(true);

                    bResult = oLoginObject.RecreateLoginOnHiTrackDBs("hitrack4", strPassword, bServer2000);
                    if (!bResult)
                    {
                        Messages = oLoginObject.Messages;
                        return false;
                    }
                }
            }

            return true;
        }

        #endregion

        #region SQL Server Management

        /// <summary>
        /// Helper function that attempts to start SQL Server and also updates the service controller the user
        /// might have been using to control SQL Server.
        /// </summary>
        private void StartSQLServer()
        {
            // Detection runs first, so an instance is selected (or the method returns) before the
            // service name is built.
            this.UpdateDatabaseInstalledStatus(false);

            if (!bLocalServerInstalled)
                return;

            ServiceController scSQLServerInfo = new ServiceController();

            // The service name follows the instance: MSSQL$ plus the instance name for a named
            // instance, e.g. MSSQL$HITRACK, or MSSQLServer for the default instance.
            try
            {
                // iSelectedInstance must be > -1 if bLocalServerInstalled == true
                //
                if (this.dtInstances.Rows[this.iSelectedInstance]["InstanceName"].ToString() != CstrBlankInstanceUIName)
                    scSQLServerInfo.ServiceName = "MSSQL$" + dtInstances.Rows[this.iSelectedInstance]["InstanceName"];
                else
                    scSQLServerInfo.ServiceName = "MSSQLServer";

                // Only a stopped service is started; a running or pending service is left as it
                // is.
                if (scSQLServerInfo.Status == ServiceControllerStatus.Stopped)
                {
                    scSQLServerInfo.Start();

                    int i = 0;
                    // Polls up to 10 times, 2 seconds apart, so at most about 20 seconds, stopping
                    // early once the service reports Running.
                    for (i = 0; i < 10; i++)
                    {
                        Thread.Sleep(2000);
                        scSQLServerInfo.Refresh();
                        if (scSQLServerInfo.Status == ServiceControllerStatus.Running)
                            break;
                    }

                    // Only a service still in the Stopped state counts as failure and closes the
                    // application; any other state lets the method continue.
                    if (scSQLServerInfo.Status == ServiceControllerStatus.Stopped)
                    {
                        MessageBox.Show("The HI*TRACK Database Manager was unable to start the SQL Server.\n\nPlease restart your computer, then relaunch the HI*TRACK 4 Database Manager application.", MainForm.CstrWindowName);
                        this.btnClose_Click(null, null);
                        return;
                    }
                }
            }
            catch (NotImplementedException)
            {
                // Service control is not available on this platform: there is no service to start
                return;
            }
            catch (Exception e)
            {
                MessageBox.Show("An error occurred when starting Microsoft SQL Server.\n\nDetails: " + e.Message, MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                btnClose_Click(null, null);
                return;
            }

            // Disposed only on the normal path; the early returns above leave the controller to
            // the garbage collector.
            scSQLServerInfo.Dispose();
        }

        /// <summary>
        /// Helper function that makes the HI*TRACK 4 databases available on the server during installation,
        /// either by attaching pre-existing database files or by restoring the stock blank database.
        /// </summary>
        private void InitializeDatabaseConfiguration()
        {
            // Install-mode configuration: log in, then either attach pre-existing files (with the
            // user's consent) or restore the stock blank database, then check for users. Every
            // path ends by closing the application.
            strProgressBarTitle = "Configuring Server ...";
            ShowProgressBar(true);
            // A failed login inside this call closes the application before anything below runs.
            UpdateFilesAttachedStatus();

            if (!this.bDatabasesAttached)
            {
                // Offer to host database files that are already present in the data folder
                //
                if (File.Exists(Application.StartupPath + CstrDefaultActiveDBPath) || File.Exists(Application.StartupPath + CstrDefaultMergeDBPath))
                {
                    // Files in the startup Data folder trigger a choice between attaching them and
                    // overwriting them with the stock database.
                    ShowProgressBar(false);

                    if (MessageBox.Show("Pre-existing database files were detected! Do you want HI*TRACK to host the existing database files?\n\nAnswer 'Yes' to attach the existing database files. You should choose this option if you are reinstalling HI*TRACK on this computer.\n\nAnswer 'No' to overwrite the existing database files. Please note that any data in the pre-existing database files will be permanently ERASED!", CstrWindowName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) == DialogResult.Yes)
                    {
                        // Attaching existing files replaces the blank-database restore entirely,
                        // and the application then closes.
                        AttachAllHiTrackDBFiles(Application.StartupPath + CstrDataFolderLocation);
                        btnClose_Click(null, null);
                        return;
                    }
                }

                // Without the stock blank zip there is nothing to restore; the user is told to
                // restore manually, and the application closes.
                if (!File.Exists(Application.StartupPath + CstrStockBlankDBPath))
                {
                    ShowProgressBar(false);
                    MessageBox.Show("Database file to Restore (" + Application.StartupPath + CstrStockBlankDBPath + ") was not found.\n\nAutomatic database initalization failed.\n\nPlease use the HI*TRACK 4 Database Manager to restore the initial database files.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                    btnClose_Click(null, null);
                    return;
                }

                // Restores extract through a Temp folder under the startup path into
                // DataFolderPath; the spanning callback asks for disks if the zip spans several.
                DatabaseBackupAndRestore dbStack = new DatabaseBackupAndRestore(ref this.dcConnection, this.DataFolderPath, Application.StartupPath + "\\Temp");
                dbStack.ZipSpanEvent += new DatabaseBackupAndRestore.ZipSpanDelegate(this.RestoreObject_ZipSpanEvent);

                // Empty password and no completion prompt; PerformRestoreOperation also runs a
                // database update after a successful restore.
                this.PerformRestoreOperation(Application.StartupPath + CstrStockBlankDBPath, ref dbStack, string.Empty, false);

                // Success is judged by the restore object's Messages text being empty, not by a
                // return value.
                if (dbStack.Messages != string.Empty)
                {
                    ShowProgressBar(false);
                    MessageBox.Show("An error occurred when restoring the database file " + Application.StartupPath + CstrStockBlankDBPath + "\n\nAutomatic database initialization failed.\n\nPlease use the HI*TRACK 4 Database Manager to restore the inital database files.\n\nDetails: " + dbStack.Messages, CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                    btnClose_Click(null, null);
                    return;
                }

                this.bDatabasesAttached = true;
            }

            ShowProgressBar(false);
            // With users missing this opens the first-start flow; either way the application
            // closes afterwards.
            UpdateHTUsersPresentInDB();
            btnClose_Click(null, null);
        }

        #endregion

        #region Progress Bar Logic

        /// <summary>
        /// Public function that shows or hides the progress bar UI element
        /// </summary>
        /// <param name="ShowBar">Boolean value that shows or hides the progress bar</param>
        public void ShowProgressBar(bool ShowBar)
        {
            if (this != null)
            {
                // The flag is stored first because the progress control polls it through
                // ShouldShowProgressBar.
                bShowProgressBar = ShowBar;

                if (ShowBar)
                {
                    this.Cursor = Cursors.WaitCursor;
                    // A window is created only when none exists or the last one was closed;
                    // closing a modeless form disposes it, so each show after a hide builds a new
                    // window with the current title.
                    if (frmPB == null || frmPB.IsDisposed)
                        OpenProgressBarForm();
                }
                else
                {
                    try
                    {
                        // Errors while restoring the cursor or closing the window are ignored, so
                        // a window that is already gone does not stop the caller.
                        this.Cursor = Cursors.Default;

                        if (frmPB != null)
                            frmPB.Close();
                    }
                    catch { }
                }
            }
        }

        /// <summary>
        /// Plain fixed-size window that hosts the HTProgressBar control; it has no control box, so
        /// the user cannot close it.
        /// </summary>
        private class frmProgBar : System.Windows.Forms.Form
        {
            public frmProgBar()
            {
                // User painting with double buffering reduces flicker while the progress control
                // repaints.
                this.SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.DoubleBuffer, true);
                // The title is read once, here, from the static strProgressBarTitle.
                this.Text = MainForm.strProgressBarTitle == string.Empty ? "Connecting to Local Database ..." : MainForm.strProgressBarTitle;
                this.MaximizeBox = false;
                this.MinimizeBox = false;
                this.ControlBox = false;
                this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
                this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
                this.ShowInTaskbar = false;
                this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            }            
        }

        /// <summary>
        /// Shows the HI*TRACK logo progress bar, on the UI thread (Mono's Windows Forms keeps one)
        /// </summary>
        private void OpenProgressBarForm()
        {
            try
            {
                // Initialize UI elements
                frmPB = new frmProgBar();
                // The control is given ShouldShowProgressBar as its visibility callback, so it
                // reads the form's bShowProgressBar flag rather than being told directly.
                HTProgBar = new HTProgressBar(new ProgressBarStatusDelegate(ShouldShowProgressBar), true);
                HTProgBar.LauncherForm = this;

                frmPB.Icon = this.Icon;
                frmPB.Controls.Add(this.HTProgBar);
                // The window height follows the control: 32 px added to the control's height.
                frmPB.Height = this.HTProgBar.Height + 32;
                // Not modal, so the main form stays enabled; it shows and paints now, as the job then
                // blocks the loop
                frmPB.Show();
                // Processing pending messages lets the window appear and paint before the calling
                // operation blocks the UI thread.
                Application.DoEvents();
            }
            catch (ThreadAbortException) { }
            catch (Exception e)
            {
                MessageBox.Show(e.ToString());
            }
        }

        /// <summary>
        /// Delegate that represents the callback function to use when polling if the UC should be visible.
        /// </summary>
        public delegate bool ProgressBarStatusDelegate();

        /// <summary>
        /// Private helper function. Return the state of the progress bar visibility
        /// </summary>
        private bool ShouldShowProgressBar()
        {
            // Read by the progress control and by RestoreObject_ZipSpanEvent to learn whether the
            // bar is currently meant to be shown.
            return bShowProgressBar;
        }

        #endregion


        /// <summary>
        /// Checks if a given string consists of alphanumeric characters
        /// </summary>
        /// <param name="strToCheck">String value to check</param>
        /// <returns>If the string consists of alphanumeric characters</returns>
        public static bool IsAlphanumeric(string strToCheck)
        {
            // The pattern matches any character outside a-z, A-Z and 0-9, so the result is true
            // when none is found: "abc1" gives true, "ab-c" false, and an empty string true.
            Regex objAlphaPattern = new Regex("[^a-zA-Z0-9]");
            return !objAlphaPattern.IsMatch(strToCheck);
        }

        /// <summary>
        /// Performs common logic to restore a database backup with a known password.
        /// </summary>
        /// <param name="FullPathToFile">String value that represents the path to backup or restore</param>
        /// <param name="RestoreObject">DatabaseBackupAndRestore object that represents the database that will be restored</param>
        /// <param name="Password">String value that represents the password for the backup</param>
        /// <param name="PromptOnFinish">Boolean value that determines if this function should prompt with a Message Box
        /// when the operation completes</param>
        private void PerformRestoreOperation(string FullPathToFile, ref DatabaseBackupAndRestore RestoreObject, string Password, bool PromptOnFinish)
        {
            // The progress window is shown for the restore and hidden again before any message
            // box.
            strProgressBarTitle = "Restoring Database ...";
            ShowProgressBar(true);

            // A failed restore shows the restore object's Messages text and skips the schema
            // update.
            if (!RestoreObject.Restore(FullPathToFile, Password))
            {
                ShowProgressBar(false);
                MessageBox.Show(RestoreObject.Messages, "An ERROR occurred!", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            else
            {
                // When applicable, this always conducts an update to let HI*TRACK know that it
                // should always be running on an up-to-date database schemata
                //
                ShowProgressBar(false);
                // A null sender makes btnUpdateDatabase_Click skip its version question and return
                // quietly when the update script is not newer than the database.
                btnUpdateDatabase_Click(null, null);
                ShowProgressBar(false);

                if (PromptOnFinish)
                    MessageBox.Show("The Database was restored successfully.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
        }

        /// <summary>
        /// Performs common logic to restore a database backup, prompting for the backup password.
        /// </summary>
        /// <param name="FullPathToFile">String value that represents the path to backup or restore</param>
        /// <param name="RestoreObject">DatabaseBackupAndRestore object that represents the database that will be restored</param>
        /// <param name="PromptOnFinish">Boolean value that determines if this function should prompt with a Message Box
        /// when the operation completes</param>
        private void PerformRestoreOperation(string FullPathToFile, ref DatabaseBackupAndRestore RestoreObject, bool PromptOnFinish)
        {
            // Blank passwords are accepted because a backup may have been made without one;
            // strength rules are off.
            this.HTPasswordDialog.ctlPasswordDialog.AllowBlankPassword = true;
            this.HTPasswordDialog.ctlPasswordDialog.EnforcePassword = false;
            this.HTPasswordDialog.ctlPasswordDialog.UseSmallHeight = true;
            string strRestorePassword = this.HTPasswordDialog.PromptForPassword(CstrWindowName, CstrRestorePrompt, true);

            // Cancelling shows a message and skips the restore; a blank entry is passed on as an
            // empty password.
            if (this.HTPasswordDialog.ctlPasswordDialog.DialogWasCanceled)
            {
                MessageBox.Show("The Database Restore operation was canceled.", CstrWindowName);
            }
            else
                this.PerformRestoreOperation(FullPathToFile, ref RestoreObject, strRestorePassword, PromptOnFinish);
        }

        #region Program Startup Logic & Initialization

        // Clean up any resources being used.
        //
        protected override void Dispose(bool disposing)
        {
            // Designer-generated disposal of the components container; the progress window is
            // closed separately by MainForm_Disposed.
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
        /// Program entrypoint.  Responsible for making sure that the program is started with Administrator rights
        /// </summary>
        [STAThread]
        static int Main(string[] args)
        {
            // Without administrator rights the program relaunches itself elevated and this process
            // ends; with them it runs the main form until the application exits.
            if (!IsAnAdministrator())
                RestartElevated();
            else
            {
                Application.EnableVisualStyles();
                Application.DoEvents();
                Application.Run(new MainForm(args));
            }

            // The exit code is 1 on every path out of Main.
            return 1;
        }

        /// <summary>
        /// Helper function that polls the current user context if running as Administrator
        /// </summary>
        private static bool IsAnAdministrator()
        {
            // Checks the current Windows identity for membership in the built-in Administrators
            // role.
            WindowsIdentity identity = WindowsIdentity.GetCurrent();
            WindowsPrincipal principal = new WindowsPrincipal(identity);
            return principal.IsInRole(WindowsBuiltInRole.Administrator);
        }

        /// <summary>
        /// Helper function that restarts the application as Administrator
        /// </summary>
        internal static void RestartElevated()
        {
            try
            {
                // UseShellExecute with the "runas" verb asks Windows to start the executable
                // elevated, in the same working directory.
                ProcessStartInfo startInfo = new ProcessStartInfo();
                startInfo.UseShellExecute = true;
                startInfo.WorkingDirectory = Environment.CurrentDirectory;
                startInfo.FileName = Application.ExecutablePath;
                startInfo.Verb = "runas";

                Process p = Process.Start(startInfo);
                Application.Exit();
            }
            catch
            {
                // Reached when starting the elevated process throws, for example when the user
                // declines elevation; the program then only shows the requirement.
                MessageBox.Show(CstrRequireAdminPrompt, CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        #region Windows Form Designer generated code
        /// <summary>
        /// Mandatory designer method.  Contains initialization code for UI controls
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(MainForm));
            this.btnAttachFiles = new System.Windows.Forms.Button();
            this.btnDetachFiles = new System.Windows.Forms.Button();
            this.lblTop = new System.Windows.Forms.Label();
            this.lblAttachDescription = new System.Windows.Forms.Label();
            this.lblDetachDescription = new System.Windows.Forms.Label();
            this.btnClose = new System.Windows.Forms.Button();
            this.btnCreateLogin = new System.Windows.Forms.Button();
            this.lblLoginDescription = new System.Windows.Forms.Label();
            this.lblUpdateDescription = new System.Windows.Forms.Label();
            this.btnUpdateDatabase = new System.Windows.Forms.Button();
            this.lblBackupDescription = new System.Windows.Forms.Label();
            this.btnBackupDatabase = new System.Windows.Forms.Button();
            this.label2 = new System.Windows.Forms.Label();
            this.btnRestoreDatabase = new System.Windows.Forms.Button();
            this.gbxBasicOptions = new System.Windows.Forms.GroupBox();
            this.gbxAdvancedOptions = new System.Windows.Forms.GroupBox();
            this.btnIndexes = new System.Windows.Forms.Button();
            this.lblRebuildindexes = new System.Windows.Forms.Label();
            this.pnlButtons = new System.Windows.Forms.Panel();
            this.btnToggleAdvancedOptions = new System.Windows.Forms.Button();
            this.btnRefresh = new System.Windows.Forms.Button();
            this.btnRemoveLogin = new System.Windows.Forms.Button();
            this.lblRemoveLogin = new System.Windows.Forms.Label();
            this.gbxBasicOptions.SuspendLayout();
            this.gbxAdvancedOptions.SuspendLayout();
            this.pnlButtons.SuspendLayout();
            this.SuspendLayout();
            // 
            // btnAttachFiles
            // 
            this.btnAttachFiles.Location = new System.Drawing.Point(6, 19);
            this.btnAttachFiles.Name = "btnAttachFiles";
            this.btnAttachFiles.Size = new System.Drawing.Size(136, 24);
            this.btnAttachFiles.TabIndex = 4;
            this.btnAttachFiles.Text = "Attach Database Files";
            this.btnAttachFiles.Click += new System.EventHandler(this.btnAttachFiles_Click);
            // 
            // btnDetachFiles
            // 
            this.btnDetachFiles.Location = new System.Drawing.Point(6, 70);
            this.btnDetachFiles.Name = "btnDetachFiles";
            this.btnDetachFiles.Size = new System.Drawing.Size(136, 24);
            this.btnDetachFiles.TabIndex = 5;
            this.btnDetachFiles.Text = "Detach Database Files";
            this.btnDetachFiles.Click += new System.EventHandler(this.btnDetachFiles_Click);
            // 
            // lblTop
            // 
            this.lblTop.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTop.Location = new System.Drawing.Point(8, 0);
            this.lblTop.Name = "lblTop";
            this.lblTop.Size = new System.Drawing.Size(496, 40);
            this.lblTop.TabIndex = 3;
            this.lblTop.Text = "lblTop";
            this.lblTop.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // lblAttachDescription
            // 
            this.lblAttachDescription.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAttachDescription.Location = new System.Drawing.Point(152, 19);
            this.lblAttachDescription.Name = "lblAttachDescription";
            this.lblAttachDescription.Size = new System.Drawing.Size(336, 40);
            this.lblAttachDescription.TabIndex = 5;
            // 
            // lblDetachDescription
            // 
            this.lblDetachDescription.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDetachDescription.Location = new System.Drawing.Point(152, 70);
            this.lblDetachDescription.Name = "lblDetachDescription";
            this.lblDetachDescription.Size = new System.Drawing.Size(336, 40);
            this.lblDetachDescription.TabIndex = 6;
            // 
            // btnClose
            // 
            this.btnClose.Location = new System.Drawing.Point(424, 8);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(75, 23);
            this.btnClose.TabIndex = 7;
            this.btnClose.Text = "Close";
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnCreateLogin
            // 
            this.btnCreateLogin.Location = new System.Drawing.Point(6, 121);
            this.btnCreateLogin.Name = "btnCreateLogin";
            this.btnCreateLogin.Size = new System.Drawing.Size(136, 24);
            this.btnCreateLogin.TabIndex = 6;
            this.btnCreateLogin.Text = "Create Login";
            this.btnCreateLogin.Click += new System.EventHandler(this.btnCreateLogin_Click);
            // 
            // lblLoginDescription
            // 
            this.lblLoginDescription.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLoginDescription.Location = new System.Drawing.Point(152, 121);
            this.lblLoginDescription.Name = "lblLoginDescription";
            this.lblLoginDescription.Size = new System.Drawing.Size(336, 40);
            this.lblLoginDescription.TabIndex = 9;
            // 
            // lblUpdateDescription
            // 
            this.lblUpdateDescription.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblUpdateDescription.Location = new System.Drawing.Point(152, 136);
            this.lblUpdateDescription.Name = "lblUpdateDescription";
            this.lblUpdateDescription.Size = new System.Drawing.Size(336, 40);
            this.lblUpdateDescription.TabIndex = 13;
            // 
            // btnUpdateDatabase
            // 
            this.btnUpdateDatabase.Location = new System.Drawing.Point(8, 136);
            this.btnUpdateDatabase.Name = "btnUpdateDatabase";
            this.btnUpdateDatabase.Size = new System.Drawing.Size(136, 24);
            this.btnUpdateDatabase.TabIndex = 3;
            this.btnUpdateDatabase.Text = "Update Database";
            this.btnUpdateDatabase.Click += new System.EventHandler(this.btnUpdateDatabase_Click);
            // 
            // lblBackupDescription
            // 
            this.lblBackupDescription.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblBackupDescription.Location = new System.Drawing.Point(152, 24);
            this.lblBackupDescription.Name = "lblBackupDescription";
            this.lblBackupDescription.Size = new System.Drawing.Size(336, 40);
            this.lblBackupDescription.TabIndex = 15;
            this.lblBackupDescription.Text = "Backup your HI*TRACK 4 database.";
            // 
            // btnBackupDatabase
            // 
            this.btnBackupDatabase.Location = new System.Drawing.Point(8, 24);
            this.btnBackupDatabase.Name = "btnBackupDatabase";
            this.btnBackupDatabase.Size = new System.Drawing.Size(136, 24);
            this.btnBackupDatabase.TabIndex = 1;
            this.btnBackupDatabase.Text = "Backup Database";
            this.btnBackupDatabase.Click += new System.EventHandler(this.btnBackupDatabase_Click);
            // 
            // label2
            // 
            this.label2.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(152, 80);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(336, 40);
            this.label2.TabIndex = 17;
            this.label2.Text = "Restore a HI*TRACK 4 database backup.";
            // 
            // btnRestoreDatabase
            // 
            this.btnRestoreDatabase.Location = new System.Drawing.Point(8, 80);
            this.btnRestoreDatabase.Name = "btnRestoreDatabase";
            this.btnRestoreDatabase.Size = new System.Drawing.Size(136, 24);
            this.btnRestoreDatabase.TabIndex = 2;
            this.btnRestoreDatabase.Text = "Restore Database";
            this.btnRestoreDatabase.Click += new System.EventHandler(this.btnRestoreDatabase_Click);
            // 
            // gbxBasicOptions
            // 
            this.gbxBasicOptions.Controls.Add(this.lblBackupDescription);
            this.gbxBasicOptions.Controls.Add(this.btnBackupDatabase);
            this.gbxBasicOptions.Controls.Add(this.label2);
            this.gbxBasicOptions.Controls.Add(this.btnRestoreDatabase);
            this.gbxBasicOptions.Controls.Add(this.lblUpdateDescription);
            this.gbxBasicOptions.Controls.Add(this.btnUpdateDatabase);
            this.gbxBasicOptions.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.gbxBasicOptions.Location = new System.Drawing.Point(8, 40);
            this.gbxBasicOptions.Name = "gbxBasicOptions";
            this.gbxBasicOptions.Size = new System.Drawing.Size(491, 184);
            this.gbxBasicOptions.TabIndex = 20;
            this.gbxBasicOptions.TabStop = false;
            this.gbxBasicOptions.Text = "Basic Options";
            // 
            // gbxAdvancedOptions
            // 
            this.gbxAdvancedOptions.Controls.Add(this.btnRemoveLogin);
            this.gbxAdvancedOptions.Controls.Add(this.lblRemoveLogin);
            this.gbxAdvancedOptions.Controls.Add(this.btnIndexes);
            this.gbxAdvancedOptions.Controls.Add(this.lblRebuildindexes);
            this.gbxAdvancedOptions.Controls.Add(this.lblDetachDescription);
            this.gbxAdvancedOptions.Controls.Add(this.btnCreateLogin);
            this.gbxAdvancedOptions.Controls.Add(this.lblLoginDescription);
            this.gbxAdvancedOptions.Controls.Add(this.lblAttachDescription);
            this.gbxAdvancedOptions.Controls.Add(this.btnAttachFiles);
            this.gbxAdvancedOptions.Controls.Add(this.btnDetachFiles);
            this.gbxAdvancedOptions.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.gbxAdvancedOptions.Location = new System.Drawing.Point(8, 232);
            this.gbxAdvancedOptions.Name = "gbxAdvancedOptions";
            this.gbxAdvancedOptions.Size = new System.Drawing.Size(491, 284);
            this.gbxAdvancedOptions.TabIndex = 21;
            this.gbxAdvancedOptions.TabStop = false;
            this.gbxAdvancedOptions.Text = "Advanced Options";
            // 
            // btnIndexes
            // 
            this.btnIndexes.Location = new System.Drawing.Point(6, 223);
            this.btnIndexes.Name = "btnIndexes";
            this.btnIndexes.Size = new System.Drawing.Size(136, 24);
            this.btnIndexes.TabIndex = 10;
            this.btnIndexes.Text = "Rebuild Indexes";
            // 
            // lblRebuildindexes
            // 
            this.lblRebuildindexes.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblRebuildindexes.Location = new System.Drawing.Point(152, 223);
            this.lblRebuildindexes.Name = "lblRebuildindexes";
            this.lblRebuildindexes.Size = new System.Drawing.Size(336, 40);
            this.lblRebuildindexes.TabIndex = 11;
            // 
            // pnlButtons
            // 
            this.pnlButtons.Controls.Add(this.btnToggleAdvancedOptions);
            this.pnlButtons.Controls.Add(this.btnRefresh);
            this.pnlButtons.Controls.Add(this.btnClose);
            this.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlButtons.Location = new System.Drawing.Point(0, 499);
            this.pnlButtons.Name = "pnlButtons";
            this.pnlButtons.Size = new System.Drawing.Size(508, 40);
            this.pnlButtons.TabIndex = 23;
            // 
            // btnToggleAdvancedOptions
            // 
            this.btnToggleAdvancedOptions.Location = new System.Drawing.Point(8, 9);
            this.btnToggleAdvancedOptions.Name = "btnToggleAdvancedOptions";
            this.btnToggleAdvancedOptions.Size = new System.Drawing.Size(152, 23);
            this.btnToggleAdvancedOptions.TabIndex = 12;
            this.btnToggleAdvancedOptions.Text = "Show Advanced Options";
            this.btnToggleAdvancedOptions.Click += new System.EventHandler(this.btnToggleAdvancedOptions_Click);
            // 
            // btnRefresh
            // 
            this.btnRefresh.Location = new System.Drawing.Point(219, 9);
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.Size = new System.Drawing.Size(75, 23);
            this.btnRefresh.TabIndex = 11;
            this.btnRefresh.Text = "Refresh";
            this.btnRefresh.Visible = false;
            // 
            // btnRemoveLogin
            // 
            this.btnRemoveLogin.Location = new System.Drawing.Point(6, 172);
            this.btnRemoveLogin.Name = "btnRemoveLogin";
            this.btnRemoveLogin.Size = new System.Drawing.Size(136, 24);
            this.btnRemoveLogin.TabIndex = 12;
            this.btnRemoveLogin.Text = "Remove Login";
            this.btnRemoveLogin.Click += new System.EventHandler(this.btnRemoveLogin_Click);
            // 
            // lblRemoveLogin
            // 
            this.lblRemoveLogin.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblRemoveLogin.Location = new System.Drawing.Point(152, 172);
            this.lblRemoveLogin.Name = "lblRemoveLogin";
            this.lblRemoveLogin.Size = new System.Drawing.Size(336, 40);
            this.lblRemoveLogin.TabIndex = 13;
            // 
            // MainForm
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(6, 14);
            this.ClientSize = new System.Drawing.Size(508, 539);
            this.Controls.Add(this.pnlButtons);
            this.Controls.Add(this.gbxAdvancedOptions);
            this.Controls.Add(this.gbxBasicOptions);
            this.Controls.Add(this.lblTop);
            this.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.Name = "MainForm";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "MainForm";
            this.WindowState = System.Windows.Forms.FormWindowState.Minimized;
            this.gbxBasicOptions.ResumeLayout(false);
            this.gbxAdvancedOptions.ResumeLayout(false);
            this.pnlButtons.ResumeLayout(false);
            this.ResumeLayout(false);
        }
        #endregion


        /// <summary>
        /// Helper function that encapsulates grabbing random characters from a given string
        /// </summary>
        /// <param name="strSource">String value that represents the source / donor of characters</param>
        /// <param name="iNumOfCharacters">Integer value that represents how many characters to randomly grab</param>
        /// <returns></returns>
        private string GrabRandomCharactersFromString(string strSource, int iNumOfCharacters)
        {
            // Each character is picked with 4 bytes from the cryptographic generator read as an
            // unsigned integer, taken modulo the pool length; e.g. from the 9-character digit
            // pool, 1000 % 9 = 1 picks '2'.
            string strResult = string.Empty;

            using (System.Security.Cryptography.RNGCryptoServiceProvider rndNumber = new System.Security.Cryptography.RNGCryptoServiceProvider())
            {
                byte[] bytRandom = new byte[4];

                for (int i = 0; i < iNumOfCharacters; i++)
                {
                    rndNumber.GetBytes(bytRandom);
                    strResult += strSource[(int)(BitConverter.ToUInt32(bytRandom, 0) % (uint)strSource.Length)];
                }
            }

            return strResult;
        }

        /// <summary>
        /// Helper function that installs a database server instance onto the current computer.
        /// </summary>
        private void InstallDBInstance()
        {
            // The setup program must sit in an MSDE folder under the startup path; without it the
            // application closes.
            if (!File.Exists(Application.StartupPath + "\\MSDE\\Server_Setup.exe"))
            {
                MessageBox.Show("HI*TRACK cannot install Microsoft SQL Server because the files needed to install the software are missing.\n\nPlease make sure that you have a MSDE sub-folder present in the HI*TRACK 4 folder.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                btnClose_Click(null, null);
                return;
            }

            // Compose a random database password and write it to the system registry
            //
            string strPassword = string.Empty;
            // The password is 8 characters in fixed order: 2 uppercase, 2 lowercase, 2 digits,
            // then 2 special characters, drawn from the pools above.
            strPassword += this.GrabRandomCharactersFromString(CstrPasswordCharsUpper, 2);
            strPassword += this.GrabRandomCharactersFromString(CstrPasswordCharsLower, 2);
            strPassword += this.GrabRandomCharactersFromString(CstrPasswordCharsNumeric, 2);
            strPassword += this.GrabRandomCharactersFromString(CstrPasswordCharsSpecial, 2);

            RegistryKey rkeyPassword;

            try
            {
                rkeyPassword = Registry.LocalMachine.OpenSubKey("Software\\BRILENIA\\HiTrack_4", true);

                if (rkeyPassword == null)
                    rkeyPassword = Registry.LocalMachine.CreateSubKey("Software\\BRILENIA\\HiTrack_4");

                // The generated password is stored under the DBCode value; a registry failure is
                // reported but setup still continues.
                rkeyPassword.SetValue("DBCode", strPassword);
            }
            catch (Exception Ex)
            {
                MessageBox.Show("An error occurred when HI*TRACK was writing SQL Server information to the registry.\n\nMake sure that you have Administrator system rights.\n\nThis is a recoverable error: SQL Server installation will continue.\n\nDetails: " + Ex.Message, CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }

            // Prefix our password and launch the SQL server install
            //
            this.SAPassword = "sa" + strPassword + "as";
            // SAPassword wraps the 8-character password in fixed prefix and suffix text, giving 12
            // characters, and it is passed on the setup command line.
            Process myProcess = new Process();

            myProcess.StartInfo.FileName = Application.StartupPath + "\\MSDE\\Server_Setup.exe";
            // Quiet install of the database engine as instance HITRACK with SQL authentication,
            // the built-in Administrators group as system administrators, and TCP enabled.
            myProcess.StartInfo.Arguments = "/QS /ACTION=\"INSTALL\" /FEATURES=\"SQLENGINE\" /AGTSVCACCOUNT=\"NT AUTHORITY\\System\" /SQLSVCACCOUNT=\"NT AUTHORITY\\SYSTEM\" /SQLSYSADMINACCOUNTS=\"BUILTIN\\Administrators\" /INSTANCENAME=\"HITRACK\" /SECURITYMODE=\"SQL\" /sapwd=\"" + this.SAPassword + "\" /TCPENABLED=1";

            myProcess.StartInfo.UseShellExecute = false;
            myProcess.EnableRaisingEvents = true;
            // SynchronizingObject makes the Exited event run on the form's UI thread, so
            // MyProcess_Exited can touch the form directly.
            myProcess.SynchronizingObject = this;
            myProcess.Exited +=new EventHandler(this.MyProcess_Exited);
            // The form hides while setup runs and stays hidden until MyProcess_Exited decides
            // whether to show it.
            this.Visible = false;
            myProcess.Start();
        }

        /// <summary>
        /// Event handler. Handles the backup button click event
        /// </summary>
        private void btnBackupDatabase_Click(object sender, EventArgs e)
        {
            // Every database action first validates the shared connection and stops with a message
            // when it fails.
            if (!dcConnection.ValidateConnection())
            {
                MessageBox.Show("Database Connection could not be validated.\n\nPlease close this program, relaunch it, and try again.\n\nIf you continue to receive this error, you may need to restart the database server.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            // Settings reads the HiTrack_4 catalog through the same connection string, to recall
            // the last folder used for backups.
            Settings oSettings = new Settings(dcConnection.ConnectionString + ";Initial Catalog=HiTrack_4;", "db_manager", 90);
            String strSaveRestorePath = HiTrack_4_Database_Toolkit.Common.RetrieveDefaultSaveRestorePath(oSettings);
            FolderBrowserDialog dlgSave = new FolderBrowserDialog();

            // The remembered folder is preselected only if it still exists.
            if (Directory.Exists(strSaveRestorePath))
                dlgSave.SelectedPath = strSaveRestorePath;

            dlgSave.ShowNewFolderButton = true;
            dlgSave.Description = "Select Destination for HI*TRACK 4 Backup Files";

            if (dlgSave.ShowDialog() == DialogResult.OK)
            {
                #region Password logic

                this.HTPasswordDialog.ctlPasswordDialog.AllowBlankPassword = true;
                // Blank is allowed, but a non-blank password must pass the strength rules.
                this.HTPasswordDialog.ctlPasswordDialog.EnforcePassword = true;
                this.HTPasswordDialog.ctlPasswordDialog.UseSmallHeight = true;
                string strBackupPassword = this.HTPasswordDialog.PromptForPassword(CstrWindowName, CstrBackupPrompt, true);
                
                if (this.HTPasswordDialog.ctlPasswordDialog.DialogWasCanceled)
                {
                    MessageBox.Show("The Backup operation was canceled.", CstrWindowName);
                    return;
                }

                #endregion 

                strProgressBarTitle = "Backing Up Database ...";
                ShowProgressBar(true);

                // Same Temp and Data folders as the restore paths; the backup spanning callback
                // asks the user to swap disks.
                DatabaseBackupAndRestore dbStack = new DatabaseBackupAndRestore(ref this.dcConnection, this.DataFolderPath, Application.StartupPath + "\\Temp");
                dbStack.ZipSpanEvent += new DatabaseBackupAndRestore.ZipSpanDelegate(this.BackupObject_ZipSpanEvent);

                // On failure the backup object's Messages text is shown; the remembered folder is
                // updated only after a successful backup.
                if (!dbStack.Backup(dlgSave.SelectedPath, strBackupPassword))
                {
                    ShowProgressBar(false);
                    MessageBox.Show(dbStack.Messages, CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                }
                else
                {
                    ShowProgressBar(false);
                    MessageBox.Show("Database Backup completed successfully.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    HiTrack_4_Database_Toolkit.Common.SaveNewDefaultSaveRestorePath(oSettings, dlgSave.SelectedPath);
                }
            }
        }

        /// <summary>
        /// Event handler. Handles the restore button click event
        /// </summary>
        private void btnRestoreDatabase_Click(object sender, EventArgs e)
        {
            if (!dcConnection.ValidateConnection())
            {
                MessageBox.Show("Database Connection could not be validated.\n\nPlease close this program, relaunch it, and try again.\n\nIf you continue to receive this error, you may need to restart the database server.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            // The restore object is created before the dialog because FirstStartForm.Launch
            // receives it by reference.
            DatabaseBackupAndRestore dbStack = new DatabaseBackupAndRestore(ref this.dcConnection, this.DataFolderPath, Application.StartupPath + "\\Temp");
            dbStack.ZipSpanEvent += new DatabaseBackupAndRestore.ZipSpanDelegate(this.RestoreObject_ZipSpanEvent);

            // true opens the dialog for a restore from the menu; the user's choice comes back
            // through ReturnState and BackupPath.
            this.HTFirstStartDialog.Launch(this.dcConnection, ref dbStack, true);

            // Only a Restore choice restores, prompting for the backup's password first; any
            // choice ends with a status refresh.
            if (this.HTFirstStartDialog.ReturnState == FirstStartForm.ReturnTypes.Restore)
                this.PerformRestoreOperation(this.HTFirstStartDialog.BackupPath, ref dbStack, true);

            this.RefreshDatabaseStatus();
        }

        /// <summary>
        /// Event handler. Performs the first start logic
        /// </summary>
        private void btnFirstStart_Click(object sender, EventArgs e)
        {
            // Brings the main form to the front, since this flow can start from silent or
            // status-refresh paths.
            this.Activate();

            if (!dcConnection.ValidateConnection())
            {
                MessageBox.Show("Database Connection could not be validated.\n\nPlease close this program, relaunch it, and try again.\n\nIf you continue to receive this error, you may need to restart the database server.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            DatabaseBackupAndRestore dbStack = new DatabaseBackupAndRestore(ref this.dcConnection, this.DataFolderPath, Application.StartupPath + "\\Temp");
            dbStack.ZipSpanEvent += new DatabaseBackupAndRestore.ZipSpanDelegate(RestoreObject_ZipSpanEvent);

            // false opens the dialog in first-start mode, where it can also initialize the
            // database itself.
            this.HTFirstStartDialog.Launch(this.dcConnection, ref dbStack, false);

            if (this.HTFirstStartDialog.ReturnState == FirstStartForm.ReturnTypes.Restore)
                this.PerformRestoreOperation(this.HTFirstStartDialog.BackupPath, ref dbStack, true);

            // The demo choice restores the stock demo zip without a password and then shows the
            // demo login details.
            if (this.HTFirstStartDialog.ReturnState == FirstStartForm.ReturnTypes.Demo)
            {
                this.PerformRestoreOperation(Application.StartupPath + CstrStockDemoDBPath, ref dbStack, string.Empty, false);
                MessageBox.Show(CstrDemoPrompt, CstrWindowName);
            }

            if (this.HTFirstStartDialog.ReturnState == FirstStartForm.ReturnTypes.FirstStart)
                MessageBox.Show("Your database has been initialized.\n\nYou may now login to HI*TRACK with the username and password you specified.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Information);

            // The first-start flow always ends the application, whatever the user chose.
            btnClose_Click(null, null);
        }

        /// <summary>
        /// Callback function for the Backup object to manage disk spanning
        /// </summary>
        private bool BackupObject_ZipSpanEvent(int DiskNumber)
        {
            // The progress window is hidden so the disk-swap message is not covered, then shown
            // again before returning; the answer tells the backup to continue (OK) or stop
            // (Cancel).
            this.ShowProgressBar(false);

            // The label number is one less than DiskNumber: DiskNumber 2 asks to label the full
            // disk as #1 before a blank one is inserted.
            bool bReply = (MessageBox.Show("Remove this disk from the drive and label it as 'HI*TRACK 4 Backup Disk #" + (DiskNumber - 1)  + "'\n\nThen, insert a blank disk and press OK to continue.", MainForm.CstrWindowName, MessageBoxButtons.OKCancel) == DialogResult.OK);
            
            ShowProgressBar(true);
            return bReply;
        }

        /// <summary>
        /// Callback function for the Restore object to manage disk spanning
        /// </summary>
        private bool RestoreObject_ZipSpanEvent(int DiskNumber)
        {
            // The progress window is hidden and shown again only if it was meant to be visible
            // when the callback started.
            bool bWasVisible = this.ShouldShowProgressBar();
            bool bAnswer = false;

            if (bWasVisible)
                this.ShowProgressBar(false);

            // DiskNumber 0 means the first disk of a set was inserted, so the user is asked for
            // the last disk; other numbers ask for that disk.
            if (DiskNumber == 0)
                bAnswer = MessageBox.Show("This is the first disk of a multi-disk set.\n\nInsert the last disk and press OK to continue.", CstrWindowName, MessageBoxButtons.OKCancel) == DialogResult.OK;
            else
                bAnswer = MessageBox.Show("Insert disk #" + DiskNumber + " and press OK to continue.", CstrWindowName, MessageBoxButtons.OKCancel) == DialogResult.OK;

            if (bWasVisible)
                this.ShowProgressBar(true);

            return bAnswer;
        }

        /// <summary>
        /// Event handler. This event fires when the update button is clicked
        /// </summary>
        private void btnUpdateDatabase_Click(object sender, EventArgs e)
        {
            // Runs CREATEHT4.sql from the startup folder through the toolkit updater, after
            // checking that the script's version is newer than the database's.
            HiTrack_4_Database_Toolkit.Database_Updater oUpdater = null;
            string strSQLFile = Application.StartupPath + "\\CREATEHT4.sql";
            string strTempBuffer = string.Empty;
            int iVersion = -1;
            int iDatabaseVersion = 0;

            try
            {
                StreamReader srReadFile = new StreamReader(strSQLFile);
                // The first line of the script carries its version: a line like "-- Database
                // Version: 42" is cut after the first colon, and " 42" converts to 42. Without
                // that marker iVersion stays -1.
                strTempBuffer = srReadFile.ReadLine();

                // Get the DB version of the new update
                if (strTempBuffer.ToUpper().IndexOf("DATABASE VERSION:") > -1)
                {
                    // Get the version number
                    iVersion = System.Convert.ToInt16(strTempBuffer.Remove(0, strTempBuffer.IndexOf(":") + 1));
                }

                //Get the DB database version
                string connStr = this.dcConnection.ConnectionString;
                // The connection string is turned into one that targets the HiTrack_4 database
                // before reading its recorded version.
                connStr = HiTrack_4_Database_Toolkit.Common.GetHiTrack_4DBSpecificStringFromAnyConnectionString(connStr);

                // Any exception in this block is swallowed below, and the update then proceeds as
                // if the script were newer.
                HiTrack_4.BusinessLayer.Database_History dhDatabase = new HiTrack_4.BusinessLayer.Database_History(connStr);
                iDatabaseVersion = dhDatabase.GetDatabaseVersion();

                // Check to make sure that the version to be deployed is indeed newer than the current version
                if (iVersion <= iDatabaseVersion)
                {
                    // This check is only relevant to the GUI process
                    if (sender == null)
                        return;

                    // From the button, an older or equal script asks whether to continue; calls
                    // with a null sender (after a restore) return without asking.
                    if (MessageBox.Show(CstrOlderDBUpdatePrompt, CstrWindowName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) == DialogResult.No)
                        return;
                }
            }
            catch { }

            // Validation happens after the version check, so an invalid connection may first
            // surface as a skipped version check.
            if (!dcConnection.ValidateConnection())
            {
                MessageBox.Show("Database Connection could not be validated.\n\nPlease close this program, relaunch it, and try again.\n\nIf you continue to receive this error, you may need to restart the database server.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            // Warn if Binary data is not present, but allow execution to continue
            if (System.IO.Directory.GetFiles(Application.StartupPath, "*.bcp").Length == 0)
            {
                // Missing .bcp files only warn; the update still runs.
                MessageBox.Show("Warning:  The Database Manager could not locate any BCP files that are be required to update the database.\n\nThe Update operation will still proceed.\n\nLooking in directory:\n\n" + Application.StartupPath, MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }

            strProgressBarTitle = "Updating Database ...";
            ShowProgressBar(true);
            
            try
            {
                // The updater receives the server type flag and the instance name from the
                // selected instance row; a failure to construct it hides the progress window and
                // aborts.
                bool bServerTypeIs2000 = (this.dtInstances.Rows[this.iSelectedInstance]["ServerType"].ToString() == "SQL Server 2000") ? true : false;
                oUpdater = new HiTrack_4_Database_Toolkit.Database_Updater(ref this.dcConnection, Application.StartupPath + "\\Temp", Application.StartupPath + "\\Logs", new string[0], bServerTypeIs2000, false, this.dtInstances.Rows[this.iSelectedInstance]["InstanceName"].ToString());
            }
            catch (Exception Ex)
            {
                MessageBox.Show("The Database Manager was unable to initialize a database connection.\n\nPlease restart the Database Manager tool and try again.\n\nIf you continue to receive this error, please make sure that your SQL Server is running, and that you are logged in with Administrator rights. It may also be necessary to reboot the computer.\n\nDetails: " + Ex.Message, MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                ShowProgressBar(false);
                return;
            }

            // The updater reports progress through dbUpdater_Feedback, which writes into the
            // progress window opened above.
            oUpdater.Feedback += new HiTrack_4_Database_Toolkit.Database_Updater.FeedbackDelegate(this.dbUpdater_Feedback);

            // The same script path read for the version check is executed; the result message
            // reports failure with the updater's Messages text.
            if (!oUpdater.UpdateDatabases(Application.StartupPath + "\\CREATEHT4.sql"))
            {
                ShowProgressBar(false);
                MessageBox.Show(oUpdater.Messages, CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                ShowProgressBar(false);
                MessageBox.Show("Database Update has completed.", MainForm.CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Information);
            }

            oUpdater.Dispose();
        }

        /// <summary>
        /// Callback function. Attaches an event handler for the db updater object
        /// </summary>
        /// <param name="Messages">String value that represents the message to display to the end user</param>
        /// <param name="Index">Integer value that represents the SQL command currently being executed</param>
        /// <param name="Count">Integer value that represents the total amount of SQL commands to execute</param>
        private void dbUpdater_Feedback(string Messages, int Index, int Count)
        {
            // Three display modes chosen by the arguments: an empty message resets the bar's text,
            // Index and Count both -1 show the message alone, and anything else shows the message
            // with its position, e.g. ("Running script", 5, 40).
            if (Messages == string.Empty)
            {
                this.HTProgBar.SetProgressBarInfo();
            }
            else if (Index == -1 && Count == -1)
            {
                this.HTProgBar.SetProgressBarInfo(Messages);
            }
            else
                this.HTProgBar.SetProgressBarInfo(Messages, Index, Count);
        }            

        #endregion

        /// <summary>
        /// Event handler. This event fires when the remove login button is clicked
        /// </summary>
        private void btnRemoveLogin_Click(object sender, EventArgs e)
        {
            // The progress window stays shown through the status refresh at the end when no login
            // exists.
            strProgressBarTitle = "Removing Login ...";
            ShowProgressBar(true);

            if (!dcConnection.ValidateConnection())
            {
                ShowProgressBar(false);
                MessageBox.Show("Database Connection could not be validated.\n\nPlease close this program, relaunch it, and try the operation again.\n\nIf you continue to receive this error, you may need to restart the database server.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            DatabaseLogin oLoginObject = new DatabaseLogin(dcConnection.ConnectionString);
            // A missing login is not an error: nothing is removed and the status is simply
            // refreshed.
            if (oLoginObject.CheckDatabaseLoginExists("hitrack4"))
            {
                if (oLoginObject.RemoveDatabaseLogin("hitrack4"))
                {
                    ShowProgressBar(false);
                    MessageBox.Show("The Login was removed successfully.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
                else
                {
                    ShowProgressBar(false);
                    MessageBox.Show("The Database Manager was unable to remove the login on the server.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                    // A failed removal returns without refreshing, so the buttons keep their
                    // previous state.
                    return;
                }
            }

            RefreshDatabaseStatus();
        }

        /// <summary>
        /// Rebuilds the indexes for all the HiTrack Databases
        /// </summary>
        private void btnIndexes_Click(object sender, System.EventArgs e)
        {
            // The SQL Server 2000 flag from the selected instance row is passed to the toolkit's
            // index rebuild.
            strProgressBarTitle = "Rebuilding Indexes";
            this.ShowProgressBar(true);
            
            string errorMessages = "";
            bool bServer2000 = false;

            // Also, if this is SQL Server 2000, save it's server datatype for later access
            //
            bServer2000 = (this.dtInstances.Rows[this.iSelectedInstance]["ServerType"].ToString() == "SQL Server 2000") ? true : false;

            // The toolkit returns its error text, and an empty string means success.
            errorMessages = HiTrack_4_Database_Toolkit.Common.RebuildIndexes(this.dcConnection.ConnectionString,bServer2000);
            
            this.ShowProgressBar(false);

            if (errorMessages != "")
            {
                MessageBox.Show(errorMessages);
            }
            else
            {
                MessageBox.Show("Indexes rebuilt successfully.", CstrWindowName, MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
        }
       
        #region Registry Helper Functions

        /// <summary>
        /// Helper function that queries for a registry value in HKEY_LOCAL_MACHINE, such as the path to the database files
        /// </summary>
        /// <param name="RegKeyPath">String value that represents a valid path in the registry</param>
        /// <param name="KeyValue">String value that represents a valid key value in the registry path</param>
        /// <returns>String value that represents the Registry Key Value, String.Empty if failed</returns>
        private string GetRegistryValueFromLocalMachine(string RegKeyPath, string KeyValue)
        {
            // Tries to open the key path as given and, when that fails, again with a leading
            // backslash; a key that cannot be opened gives an empty string.
            string strReturn = String.Empty;
            RegistryKey Key;

            // A path starting with a backslash has its first two characters removed before the
            // first attempt.
            if (RegKeyPath.StartsWith("\\"))
                RegKeyPath = RegKeyPath.Substring(2, RegKeyPath.Length - 2);

            Key = Registry.LocalMachine.OpenSubKey(RegKeyPath);
            if (Key == null)
                Key = Registry.LocalMachine.OpenSubKey("\\" + RegKeyPath);
        
            // The "as string" cast yields null when the value is missing or not a string, so the
            // result can be null as well as empty.
            if (Key != null)
                strReturn = Key.GetValue(KeyValue) as string;

            return strReturn;
        }
        #endregion
    }
}

/*
 * Hosts the application's MDI main window and is also the process entry point. The window docks a
 * header, a left action panel, a right panel and the current content form. Main scans the command
 * line: a MERGE argument runs a silent merge that writes failures to a dated log file and exits
 * without opening a window. Otherwise the form is built and the login page is shown through a
 * static Navigator, which other forms and the static helpers here share with the static Session.
 * Layout is redone by DockForms on load, on resize and whenever a side panel is shown or hidden.
 * Exceptions escaping the message loop are caught in Main, which offers to send details to a
 * reporting web service and falls back to opening a shortened mail message.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Context;
using System.Diagnostics;
using HiTrack_4_Win_PL.Common;
using HiTrack_4.BusinessLayer;

using System.IO;

using ExceptionReporterWS;


namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// MainForm
    /// </summary>
    public class MainForm : Form
    {
        #region Global Variables
        
        /// <summary>
        /// Shared across the application through the static field; its login state decides in
        /// DockForms whether the header and side panels are laid out and shown, and its facility,
        /// user and baby values are copied into crash reports and log lines.
        /// </summary>
        public static SessionContext Session = new SessionContext();
        /// <summary>
        /// Left-docked panel, 248 wide when visible and 0 when hidden; the logged-in content form
        /// starts at its width.
        /// </summary>
        public ActionForm frmAction;
        /// <summary>
        /// Header across the top; its Height sets where the side panels and the logged-in content
        /// form begin.
        /// </summary>
        public HeaderForm frmHeader;
        /// <summary>
        /// Right-docked panel sized like the action panel; RightDockedFormVisible reads it
        /// directly, so InitAllForms must create it before that property is used.
        /// </summary>
        public RightDockedForm frmRightDocked = null;
        /// <summary>
        /// The page shown in the middle of the window; DockForms sizes it into the space the panels
        /// leave, and the keyboard shortcuts cast it to the page type they act on.
        /// </summary>
        public Form frmCurrent;
        /// <summary>
        /// Created in DisplayLoginForm with this form as owner; the static helpers and shortcut
        /// handlers call through it, so it is null until the constructor reaches that call.
        /// </summary>
        public static Navigator htNav;
        /// <summary>
        /// Set from an LR argument while Main scans the command line, before the main form is
        /// constructed.
        /// </summary>
        public static bool LowRes;
        public const string VersionCode = "4.6.4";
        #endregion Global Variables
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.Container components = null;

        #region Constructors and Initialization
        public MainForm(string[] args)
        {
            // User painting of everything in WM_PAINT plus double buffering reduces flicker while
            // the MDI children are moved around by DockForms.
            this.SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.DoubleBuffer, true);
            InitializeComponent();

            // Handlers are attached before DisplayLoginForm so that the Show inside it already
            // raises Load and runs the first layout.
            this.Load += new EventHandler(MainForm_Load);
            this.Resize += new EventHandler(MainForm_Resize);

            // Support keyboard shortcuts up to F12, and using Escape as back-button
            this.KeyPreview = true;
            this.KeyDown += new KeyEventHandler(MainForm_KeyDown);

            // Shows this form and the login page from inside the constructor, so the form is
            // already visible when Application.Run receives it.
            DisplayLoginForm();
        }

        /// <summary>
        /// Creates the three docked panels as MDI children of this window; the visibility setters
        /// below call DockForms and read the panels, so each must exist before its property is set.
        /// </summary>
        public void InitAllForms()
        {
            // ########## Initialize frmHeader ##########
            frmHeader = new HeaderForm();
            frmHeader.MdiParent = this;
            frmHeader.Top = 0;

            // ########## Initialize frmAction ##########
            frmAction = new ActionForm();
            frmAction.MdiParent = this;
            frmAction.Left = 0;

            // ########## Initialize frmRightDocked ##########
            frmRightDocked = new RightDockedForm();
            frmRightDocked.MdiParent = this;

            // ########## In order for panels to properly initialize,
            // ########## they need to be toggled on and off
            this.ActionFormVisible = false;
            this.ActionFormVisible = true;
            // Hides the right panel; if it is already hidden this setter does nothing.
            this.RightDockedFormVisible = false;
        }


        /// <summary>
        /// Builds the navigator for this window and opens the login page before the message loop
        /// starts.
        /// </summary>
        private void DisplayLoginForm()
        {
            htNav = new Navigator(this);
            // After this call frmCurrent is expected to hold the LoginForm, which the cast just
            // below relies on.
            htNav.ChangeCurrentForm(Navigator.NavigationAction.Login);
            Show();
            
            // * Show ODBC check message, with option to goto Wiz
            if (((LoginForm)frmCurrent).blnShowConnectionProfiles)
            {
                MessageBox.Show("No connection profile has been selected. \nPlease select a connection using Connection Wizard.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                ConnectionWizardForm frmConn = new ConnectionWizardForm();
                // The wizard is modal, so activating the login page waits until the user closes
                // it.
                frmConn.ShowDialog();
            }
            // Makes the login page the active MDI child so it has focus once any wizard is closed.
            ActivateMdiChild(frmCurrent);
        }
        #endregion Constructors and Initialization

        #region Command-line Merging
        /// <summary>
        /// Needs to be static since it seems to be called prior to initialization 
        /// </summary>
        /// <param name="merge_cmd_args"></param>
        static void LaunchSilentMerge(string[] merge_cmd_args)
        {
            // Expects the token MERGE followed by five values: source ID, source database name,
            // source folder, facility GUID and letter facility GUID, so at least six arguments are
            // needed.
            if (merge_cmd_args.Length < 6)
            {
                WriteMessageToDatedLog("Too few Merge parameters (expecting 5)");
                return;
            }
            else
            {
                int ParamCount = 0;
                // MERGE need not be the first argument; the scan moves ParamCount to its index and
                // the five values are read relative to it. Example: for LR MERGE 7 db folder g1 g2
                // the scan stops at 1 and the source ID comes from index 2. Main only calls this
                // after seeing MERGE, so the scan stops on that argument.
                if (merge_cmd_args[0].ToUpper() != "MERGE")
                {
                    ParamCount = 1;
                    while (merge_cmd_args[ParamCount].ToUpper() != "MERGE" && ParamCount < merge_cmd_args.Length)
                        ParamCount++;
                    if (ParamCount == merge_cmd_args.Length)
                    {
                        WriteMessageToDatedLog("Too few Merge parameters (expecting 5)");
                        return;
                    }
                }

                // Each value is parsed in its own try so the log line names the value that failed;
                // a parse error ends the merge before any connection is opened.
                int intSource_ID = 0;
                Exception ex;
                try { intSource_ID = Convert.ToInt32(merge_cmd_args[ParamCount + 1]); }
                catch (Exception ex1) { ex = ex1; WriteMessageToDatedLog("Invalid Merge Source ID, " + ex.Message); return; }

                string source_dbname = merge_cmd_args[ParamCount + 2];
                string source_folder = merge_cmd_args[ParamCount + 3];
                Guid merge_facility_id = Guid.Empty;
                Guid merge_letter_facility_id = Guid.Empty;

                try { merge_facility_id = new Guid(merge_cmd_args[ParamCount + 4]); }
                catch (Exception ex1) { ex = ex1; WriteMessageToDatedLog("Invalid Facility ID, " + ex.Message); return; }

                try { merge_letter_facility_id = new Guid(merge_cmd_args[ParamCount + 5]); }
                catch (Exception ex1) { ex = ex1; WriteMessageToDatedLog("Invalid Letter Facility ID, " + ex.Message); return; }

                try
                {

                    HiTrack_4.BusinessLayer.MergerSilent merger;
                    string source_connection;

                    string conn_profile = "";
                    // The connection string is read from the saved connection profile file under
                    // the application startup folder, the profiles the connection wizard manages.
                    source_connection = CommonFunctions.GetSelectedConnectionString(Application.StartupPath + ConnectionWizardForm.strConnectProfilesPath, ref conn_profile);
                    merger = new MergerSilent(source_connection, intSource_ID, source_dbname, source_folder, merge_facility_id, merge_letter_facility_id, Application.StartupPath);

                    HiTrack_4.BusinessLayer.Merger.BatchStatus status;
                    string error_detail = "";
                    // error_detail is filled by reference; only a status other than
                    // MergeSuccessfulNoProblems is logged, with a pointer to the merge screen when
                    // no detail came back.
                    status = merger.MergeFile(ref error_detail);

                    if (status != Merger.BatchStatus.MergeSuccessfulNoProblems)
                    {
                        if (error_detail == "")
                            error_detail = "Please log in to HITRACK 4's Merge Screen for complete details.";

                        WriteMessageToDatedLog(status.ToString() + " Details:" + error_detail);
                    }
                }

                catch (Exception ex1)
                {
                    // Failures while connecting or merging are written to the log instead of being
                    // thrown, since this path runs with no main window.
                    ex = ex1;
                    WriteMessageToDatedLog("Could not Merge:" + ex.Message);
                }
            }
        }
        #endregion

        #region Generic
        //Chooses BusyCursor vs Default Cursor
        static public void ShowUserWaitUI(bool show)
        {
            // Requires htNav to have been created by DisplayLoginForm. Shows the navigator's
            // progress bar and a wait cursor on the main form while work runs and restores both
            // afterwards; when a timeout is configured the inactivity timer is then called with
            // true once the wait UI is cleared and false while it is shown.
            if (show)
            {
                htNav.ShowProgressBar(true);

                htNav.MainForm.Cursor = Cursors.WaitCursor;
            }
            else
            {
                htNav.ShowProgressBar(false);

                htNav.MainForm.Cursor = Cursors.Default;
            }

            // * * * Timeout capability, begin or reset count:
            if (Session.WinPL_Timeout > 0) // If configured
                htNav.Start_Inactivity_Timer(!show, "");
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // When the current content form is a TemplateForm whose ValidateForm returns false,
            // the method returns before disposing components or calling the base Dispose; in every
            // other case disposal proceeds normally.
            if (disposing)
            {
                bool valid = true;

                // LOOKING AT ANY CHANGES
                if (htNav != null)
                {
                    if (htNav.MainForm.frmCurrent is TemplateForm)
                    {
                        TemplateForm frmTemp = (TemplateForm)htNav.MainForm.frmCurrent;
                        valid = frmTemp.ValidateForm();
                    }
                }
                if (!valid)
                {
                    return;
                }

                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }
        #endregion Generic

        #region Code generated by the Windows Form Designer
        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(MainForm));
            this.SuspendLayout();
            // 
            // MainForm
            // 
            this.AutoScaleBaseSize = CommonFunctions.HT4AutoScaleSize();
            this.AutoScaleMode = AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(624, 442);
            this.Cursor = Cursors.Default;
            this.Font = new System.Drawing.Font("Arial", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.IsMdiContainer = true;
            this.Name = "MainForm";
            this.Text = "HI*TRACK Version 4.6.4";
            this.WindowState = FormWindowState.Maximized;
            this.ResumeLayout(false);
        }
        #endregion Code generated by the Windows Form Designer

        #region Load and Resize
        /// <summary>
        /// Runs the same docking as a resize so the panels are placed for the initial window size,
        /// including the maximized state set in InitializeComponent.
        /// </summary>
        private void MainForm_Load(object sender, EventArgs e)
        {
            MainForm_Resize(sender, e);
        }

        /// <summary>
        /// Fires on every size change, maximize and restore included, so all docked children follow
        /// the new client area.
        /// </summary>
        private void MainForm_Resize(object sender, EventArgs e)
        {
            //// This makes the main form components have the correct margins
            this.RedockForms();
        }
        #endregion Load and Resize

        #region Main
        public bool ActionFormVisible
        {
            // Shows or hides the left action panel by setting its width to 248 or 0; setting the
            // current value does nothing, any real change redoes the whole layout so the content
            // form takes or gives back that width.
            get { return frmAction.IsVisible; }
            set { 
                    if (frmAction.IsVisible != value)
                    {
                        frmAction.IsVisible = value;

                        if (frmAction.IsVisible)
                            frmAction.Width = 248;
                        else
                            frmAction.Width = 0;

                        this.DockForms(ClientRectangle.Width, ClientRectangle.Height);
                    }
            }
        }// End ActionFormVisible(bool value)
        //##########END ActionFormVisible Property ############

        //########## RightDockedFormVisible Property ############
        public bool RightDockedFormVisible
        {
            // Same pattern as ActionFormVisible for the right panel: width 248 when shown, 0 when
            // hidden, followed by a full DockForms pass; setting the current value does nothing.
            get { return frmRightDocked.IsVisible; }
            set 
            {
                    if (frmRightDocked.IsVisible != value)
                    {
                        frmRightDocked.IsVisible = value;
                        if (frmRightDocked.IsVisible)
                            frmRightDocked.Width = 248;
                        else
                            frmRightDocked.Width = 0;
                        this.DockForms(ClientRectangle.Width, ClientRectangle.Height);
                    }
            }
        }
        //##########END RightDockedFormVisible Property ############

        public void RedockForms()
        {
            // Uses the current client area, then invalidates so the MDI background is repainted
            // around the moved children.
            this.DockForms(ClientRectangle.Width, ClientRectangle.Height);
            this.Invalidate();
        }
        /// <summary>
        /// Redocks all the forms based off MainForms size
        /// </summary>
        /// <param name="intMaxWidth"></param>
        /// <param name="intMaxHeight"></param>
        public void DockForms(int intMaxWidth, int intMaxHeight)
        {
            // Places everything inside a 4 pixel right and bottom margin: header across the top,
            // side panels under it, content between them. Example: client 1024x700, header height
            // 60, action panel shown (248), right panel hidden (0): the header is 1020 wide, the
            // action panel sits at top 60 with height 636, and a logged-in content form sits at
            // left 248 with size 772x636.
            try
            {
                if (frmHeader != null)
                {
                    frmHeader.Top = 0;
                    frmHeader.Left = 0;
                    frmHeader.Width = intMaxWidth - 4;
                }
                // ##########
                if (frmAction != null)
                {
                    // Side panels start directly under the header, so the header is positioned
                    // first.
                    frmAction.Top = frmHeader.Height;
                    frmAction.Left = 0;
                    frmAction.Height = intMaxHeight - frmHeader.Height - 4;
                }
                // ##########
                if (frmRightDocked != null)
                {
                    frmRightDocked.Top = frmHeader.Height;
                    // Aligned to the right edge, so a hidden panel of width 0 sits at intMaxWidth
                    // - 4.
                    frmRightDocked.Left = intMaxWidth - frmRightDocked.Width - 4;
                    frmRightDocked.Height = intMaxHeight - frmHeader.Height - 4;
                }
                // ##########
                if (frmCurrent != null)
                {
                    // ** If the person is logged in, assign the proper positions
                    if (Session.IsLoggedIn())
                    {
                        // Logged in: the content form fills the gap between the two side panels,
                        // under the header.
                        frmCurrent.MdiParent = this;
                        frmCurrent.Top = frmHeader.Height;
                        frmCurrent.Left = frmAction.Width;
                        frmCurrent.Size = new Size(intMaxWidth - frmAction.Width - frmRightDocked.Width - 4,
                                                                            intMaxHeight - frmHeader.Height - 4);
                    }

                    // ** Otherwise, set all to defaults where there are no panels or headers
                    else
                    {
                        // Before login, the login page among them, the content form takes the
                        // whole client area minus the margin, since no header or panels are shown.
                        frmCurrent.MdiParent = this;
                        frmCurrent.Top = 0;
                        frmCurrent.Left = 0;
                        frmCurrent.Size = new Size(intMaxWidth - 4, intMaxHeight - 4);
                    }

                }

                // ********** Show the forms and activate the headerform's parents to eliminate flicker **********
                if (Session.IsLoggedIn())
                {
                    // The header and panels are only shown after login, so the login page appears
                    // on its own.
                    frmHeader.TitleHeaderCenter();
                    frmHeader.Show();
                    frmAction.Show();
                    frmRightDocked.Show();
                }
                // Activating the content form last brings it in front after the panels are shown.
                ActivateCurrent();
            }
            catch
            { }
        }

        /// <summary>
        /// Show and activate the current active form (and action panel buttons enabled if necessary)
        /// </summary>
        public void ActivateCurrent()
        {
            // Does nothing while no content form is set. Focus is only moved when the form can
            // take it, so Select and Focus are not called on a hidden or disabled form.
            if (frmCurrent != null)
            {
                frmCurrent.Show();
                frmCurrent.Activate();
                ActivateMdiChild(frmCurrent);

                if (frmCurrent.CanFocus)
                {
                    frmCurrent.Select();
                    frmCurrent.Focus();
                }
            }
        }
        #region WriteLogEntry
        /// <summary>
        /// If MERGE appears anywhere in the cmd-line then it's handled, otherwise the exe launches normally
        /// </summary>
        /// <param name="args"></param>
        /// <returns></returns>
        [STAThread]
        static int Main(string[] args)
        {

            // Check for command-line parameters (Merge is the only command-line function)
            bool MakeMerge = false;
            if (args.Length > 0)
            {
                // Every argument is checked; MERGE in any position turns on merge mode.
                foreach (string arg in args)
                {
                    if (arg.ToUpper() == "MERGE") // Check for Merge Command-line directive
                    {
                        MakeMerge = true;
                    }

                    // Allows the forms to dock better in the low resolution situation by changing the location of the action panel
                    if (arg.ToUpper() == "LR")
                        LowRes = true;
                    else
                        LowRes = false;
                }
            }

            // If the Merge param was found then do it directly then exit
            if (MakeMerge)
            {
                // The silent merge runs on this thread with no window; Application.Exit then
                // returns without a message loop having run, and Main returns 1.
                LaunchSilentMerge(args);
                Application.Exit();
            }
            else
            {
                // make sure TypeConverter knows about the "pack" UriScheme
                if (!UriParser.IsKnownScheme("pack"))
                    UriParser.Register(new GenericUriParser(GenericUriParserOptions.GenericAuthority), "pack", -1);

                // Sets the grid library's license key before any form that uses the grid is
                // created.
                Xceed.Wpf.DataGrid.Licenser.LicenseKey = "YOUR-XCEED-LICENSE-KEY";

                // ########## If the desktop resolution is less than 1024x768, give out a warning message ##########
                if (Screen.PrimaryScreen.Bounds.Width < 1024 || Screen.PrimaryScreen.Bounds.Height < 768)
                {
                    // Only a warning: the program carries on at lower resolutions.
                    MessageBox.Show("WARNING: \nYou must have your screen resolution set to at least 1024x768 resolution\n in order to fully access HiTrack.\n\n(You can change this setting by going to Display inside the Windows Control Panel.)\n\nThe application will run but functionality will be limited.", "HI*TRACK");
                }
                // ################################### END ##################################
                // ********** Win 7 Support Fix (see http://support.microsoft.com/default.aspx?scid=kb;en-us;ID972776) ********** 
                OperatingSystem winOS = Environment.OSVersion;
                Version win = winOS.Version;
                // Visual styles are enabled only when the OS major version is below 6; at 6 and
                // above the application runs without this call.
                if (win.Major < 6) // Win 7 = 6
                {
                    Application.EnableVisualStyles();
                    Application.DoEvents();
                }
                // ********** End ********** 
                try
                {
         
                    // Application.Run blocks until the main form closes; an exception escaping the
                    // message loop lands in the catch below, and Main still returns 1 afterwards.
                    Application.Run(new MainForm(args));
                }
                catch (Exception e)
                {
                    DialogResult response = MessageBox.Show("HI*TRACK has experienced an unexpected error and was forced to close.\n Would you like to submit this error's details to HI*TRACK's Help Desk?\n"
                        + Environment.NewLine + e.Message + Environment.NewLine + Environment.NewLine, "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error);
                    // The user decides whether details are sent; answering No ends the handling
                    // there.
                    if (response == DialogResult.Yes)
                    {
                        // The exception type becomes the subject of the fallback mail below.
                        string msg = "ERROR: " + e.GetType().ToString();
                        string text = "";
                        try
                        {
                            // Facility, user and baby details are added only when present, one per
                            // line, ahead of the full exception text.
                            if (Session != null)
                            {
                                if (Session.Facility != null && Session.Facility.Id != null)
                                    text += "Facility ID: " + Session.Facility.Id + "\n";
                                if (Session.Facility != null && Session.Facility.Name != null)
                                    text += "Facility Name: " + Session.Facility.Name + "\n";
                                if (Session.User != null && Session.User.Id != null)
                                    text += "User ID: " + Session.User.Id + "\n";
                                if (Session.User != null && Session.User.Id != null)
                                    text += "User Name: " + Session.User.Name + "\n";
                                if (Session.Baby != null && Session.Baby.Id != null)
                                    text += "Baby Id: " + Session.Baby.Id + "\n";
                                if (Session.Baby != null && Session.Baby.Name != null)
                                    text += "Baby Name: " + Session.Baby.Name + "\n";
                            }
                            text += "\n" + e.ToString();
                            // Line breaks become %0A, the URL encoding of a line feed, before the
                            // text goes to the reporting service.
                            text = text.Replace("\n", "%0A");
                            // If building or sending the report through the web service throws,
                            // the catch below rebuilds a shorter report for a mail link instead.
                            ReporterService rs = new ReporterService();
                            rs.SendExceptionInfo(text);
                        }
                        catch
                        {
                            // The fallback starts over with only the IDs, already joined with %0A,
                            // because this text becomes part of a mailto URL.
                            text = "";
                            if (Session != null)
                            {
                                if (Session.Facility != null && Session.Facility.Id != null)
                                    text += "Facility: " + Session.Facility.Id + "%0A";
                                if (Session.User != null && Session.User.Id != null)
                                    text += "User: " + Session.User.Id + "%0A";
                                if (Session.Baby != null && Session.Baby.Id != null)
                                    text += "Baby: " + Session.Baby.Id + "%0A";
                            }
                            text += "%0A" + e.ToString();
                            // Walking backwards, each ')' records the position before it and the
                            // next '(' found ahead of it removes everything in between, so a stack
                            // frame such as Foo(String a, Int32 b) becomes Foo(). This shortens
                            // the trace for the mail body.
                            int start = -1;
                            for (int i = text.Length - 1; i > 0; i--)
                            {
                                if (text[i] == ')')
                                    start = i - 1;
                                else if (text[i] == '(' && start > -1 && start > i)
                                {
                                    text = text.Remove(i + 1, start - i);
                                    start = -1;
                                }
                            }
                            // Namespace prefixes and the word at are abbreviated to shorten the
                            // body further.
                            text = text.Replace("Windows.", "W.");
                            text = text.Replace("System.", "S.");
                            text = text.Replace(" at ", "@");

                            // Opens the default mail client with subject and body filled in from
                            // the link.
                            CommonFunctions.OpenOnDesktop("mailto:helpdesk@support-desk.example?subject=" + msg + @"&body=" + text);
                        }
                    }
                }
            }
            return 1;
        }
        #endregion WriteLogEntry
        #region Log
        /// <summary>
        /// Merge Files only
        /// </summary>
        /// <param name="message_text"></param>
        /// <returns></returns>
        private static string WriteMessageToDatedLog(string message_text)
		{
			// Used by the silent merge path. Creates a Logs folder under the startup path when
			// missing and writes the session summary followed by the message, appending when the
			// file already exists.
			System.IO.StreamWriter w = null;
            string log_file="";

			try
			{
                if (!System.IO.Directory.Exists(System.IO.Path.Combine(Application.StartupPath, "Logs")))
                    System.IO.Directory.CreateDirectory(System.IO.Path.Combine(Application.StartupPath, "Logs"));

                // Path.Combine gives the Logs\Error prefix and the name from
                // CommonFunctions.UniqueFilename for the current time is concatenated directly
                // onto it, so the file sits in Logs with a name starting with Error.
                log_file=System.IO.Path.Combine(Application.StartupPath, "Logs", "Error") + CommonFunctions.UniqueFilename(DateTime.Now, "txt");
				if (System.IO.File.Exists(log_file))
				{
					w = new System.IO.StreamWriter(log_file,true);
				}
				else
				{
					w = new System.IO.StreamWriter(log_file);
				}
				// The session line comes first so each entry can be tied to a facility, baby or
				// person.
				w.WriteLine(SessionInfoText());
				w.WriteLine(message_text);
				w.Close();
			}
			catch(Exception ex)
			{
				// On any failure the user gets a message box, even during a silent merge, and an
				// empty path is returned.
				log_file="";
				MessageBox.Show("Could not write log file:" + ex.Message);
			}
			finally
			{
                w = null;
			}

            // Returns the full path of the file written, or an empty string when writing failed.
            return log_file;
		}
		/// <summary>
		/// Builds a one-line summary such as Session: F=&lt;facility id&gt;,B=&lt;baby
		/// id&gt;,P=&lt;person id&gt;; the baby part appears only when its isset flag is true and
		/// the person part only when its ID is not Guid.Empty. Without a session or facility it
		/// returns (Session not set).
		/// </summary>
		private static string SessionInfoText()
		{
			string text;
			if (Session != null && Session.Facility != null)
			{
				text = "Session: F=" + Session.Facility.Id;
				if (Session.Baby != null && Session.Baby.isset)
				{
					text += ",B=" + Session.Baby.Id.ToString();
				}
				if (Session.Person != null && !Session.Person.Id.Equals(Guid.Empty))
				{
					text += ",P=" + Session.Person.Id.ToString();
				}
			}
			else
			{
				text = "(Session not set)";
			}	
		    return text;
		}
        #endregion Log
        #endregion Main

        /// <summary>
        /// This is a compilation of various keyboard shortcut algorithms, to allow navigation and action calling, key combinations are:
        /// -	Esc : go back
        /// -	F1 : display a help message
        /// -	F2 : toggle the action panel
        /// -	F3 : search for babies
        /// -	F4 : toggle the file folder panel
        /// -	F5 : refresh the baby list
        /// -	F6 : toggle the baby basket panel
        /// -	F7 : focus on the facility dropdownlist
        /// -	F8 : go to letters page
        /// -	F9 : go to reports page
        /// -	F10 : go to merge page
        /// -	F11 : go to tools page
        /// -	F12 : go to setup page
        /// </summary>
        /// <param name="sender">Truly unnecessary, but needed to make this an eventHandler</param>
        /// <param name="e">Generic key event arguments, used to get the actual short cut that was hit</param>
        public void MainForm_KeyDown(object sender, KeyEventArgs e)
        {
            // Shortcuts only fire for a bare key; any combination with Shift, Alt or Control is
            // ignored here.
            if (!e.Shift && !e.Alt && !e.Control)
            {
                switch (e.KeyCode)
                {
                    case Keys.Escape:
                        // Every case first checks that a user is logged in past the login page;
                        // when not, that check shows a hint and the key does nothing.
                        if (CheckAndNotifyKeyboardShortcutOK())
                        {
                            // The go-back button has to be visible since it's only configured when using the Navigator
                            // that works on regular forms, not MDI types.  If not visible then no one cares.
                            if (frmHeader.GoBackIconVisible)
                            {
                                // The navigator dispatches on the sender's Name, so a new control
                                // named like the header's back icon reproduces a click on that
                                // icon.
                                PictureBox pb = new PictureBox();
                                pb.Name = "imgGoBackIcon"; // Dummy parameter
                                htNav.NavigatorEventHandler(pb, null);
                            }
                        }
                        break;
                        
                    case Keys.F1:
                        if (CheckAndNotifyKeyboardShortcutOK())
                        {
                            MessageBox.Show(this, "Our Help Desk will happily assist you with any questions or technical issues.\n\nThey can be phoned at (555)555-0100 or emailed at helpdesk@support-desk.example .\n\nOur website has video tours, quick start " +
                                "guides, and a detailed manual available, all at http://www.support-desk.example .", "Hi*Track Help", MessageBoxButtons.OK, MessageBoxIcon.Information);
                        }
                        break;

                    case Keys.F2:
                        if (CheckAndNotifyKeyboardShortcutOK())
                        {
                            // Same as clicking the action panel toggle in the header.
                            frmHeader.ActionClicked();
                        }
                        break;

                    case Keys.F3:
                        // To make sure that the search function doesnt throw up error messages, check for a session
                        // and also, only do the search when on the babyListForm
                        if (CheckAndNotifyKeyboardShortcutOK())
                        {
                            // The cast is only made when the navigator reports the baby list as
                            // the current page.
                            if (htNav.CurrentForm == Navigator.NavigationAction.BabyList)
                                ((BabyListForm)frmCurrent).DoSearch();
                        }
                        break;

                    case Keys.F4:
                        if (CheckAndNotifyKeyboardShortcutOK())
                        {
                            // Opens the file folder through the header's folder icon when that
                            // icon is shown; otherwise, when the action panel already shows the
                            // folder, hides it through its hide link.
                            if (frmHeader.FileFolderIconVisible)
                            {
                                PictureBox pb = new PictureBox();
                                pb.Name = "imgMinFolder"; // Dummy parameter
                                htNav.NavigatorEventHandler(pb, null);
                            }
                            else if (frmAction.FileFolderVisible) // Only the actionpanel is here
                            {
                                LinkLabel ll = new LinkLabel();
                                ll.Name = "FileFolderHideButton"; // Dummy parameter
                                htNav.NavigatorEventHandler(ll, null);
                            }
                        }
                        break;

                    case Keys.F5:
                        if (CheckAndNotifyKeyboardShortcutOK())
                        {
                            // Same as the hitting of the refresh button
                            if (htNav.MainForm.frmCurrent is BabyListForm)
                            {
                                BabyListForm blf = (BabyListForm)htNav.MainForm.frmCurrent;

                                Session.BabyList.bReloadBabyList = true;
                                blf.GetBabyList();
                            }
                        }
                        break;

                    case Keys.F6:
                        if (CheckAndNotifyKeyboardShortcutOK())
                        {
                            // Opens the baby basket through the header icon when it is shown;
                            // otherwise, when the right panel shows the basket, hides it through
                            // its hide link.
                            if (frmHeader.BabyBasketIconVisible)
                            {
                                PictureBox pb = new PictureBox();
                                pb.Name = "imgBabyBasket"; // Dummy parameter
                                htNav.NavigatorEventHandler(pb, null);
                            }
                            else if (frmRightDocked.BabyBasketVisible)
                            {
                                LinkLabel ll = new LinkLabel();
                                ll.Name = "BabyBasketHideButton"; // Dummy parameter
                                htNav.NavigatorEventHandler(ll, null);
                            }
                        }
                        break;

                    case Keys.F7:
                        if (CheckAndNotifyKeyboardShortcutOK())
                            frmHeader.FocusOnFacilityDDl();
                        break;

                    case Keys.F8:
                        if (CheckAndNotifyKeyboardShortcutOK())
                        {
                            // Page shortcuts only navigate when the navigator says the user may
                            // open that page; otherwise the key has no effect.
                            if (htNav.UserAuthorizedForNavigation(Navigator.NavigationAction.FacilityLetters))
                            {
                                Label lbl = new Label();
                                lbl.Name = "lblLetters"; // Navigational parameter
                                htNav.NavigatorEventHandler(lbl, null);
                            }
                        }
                        break;

                    case Keys.F9:
                        if (CheckAndNotifyKeyboardShortcutOK())
                        {
                            if (htNav.UserAuthorizedForNavigation(Navigator.NavigationAction.Reports))
                            {
                                Label lbl = new Label();
                                lbl.Name = "lblReports"; // Navigational parameter
                                htNav.NavigatorEventHandler(lbl, null);
                            }
                        }
                        break;

                    case Keys.F10:
                        if (CheckAndNotifyKeyboardShortcutOK())
                        {
                            if (htNav.UserAuthorizedForNavigation(Navigator.NavigationAction.Merge))
                            {
                                Label lbl = new Label();
                                lbl.Name = "lblMerge"; // Navigational parameter
                                htNav.NavigatorEventHandler(lbl, null);
                            }
                        }
                        break;

                    case Keys.F11:
                        if (CheckAndNotifyKeyboardShortcutOK())
                        {
                            if (htNav.UserAuthorizedForNavigation(Navigator.NavigationAction.Tools))
                            {
                                Label lbl = new Label();
                                lbl.Name = "lblTools"; // Navigational parameter
                                htNav.NavigatorEventHandler(lbl, null);
                            }
                        }
                        break;

                    case Keys.F12:
                        if (CheckAndNotifyKeyboardShortcutOK())
                        {
                            if (htNav.UserAuthorizedForNavigation(Navigator.NavigationAction.Setup))
                            {
                                Label lbl = new Label();
                                lbl.Name = "lblSetup"; // Navigational parameter
                                htNav.NavigatorEventHandler(lbl, null);
                            }
                        }
                        break;
                }
            }
        }

        /// <summary>
        /// Returns false after showing a login hint while there is no navigator, session, active
        /// form or current form, or while the current form is the login page, recognised by its
        /// full type name.
        /// </summary>
        private bool CheckAndNotifyKeyboardShortcutOK()
        {
            if (htNav == null || Session == null || Form.ActiveForm == null || frmCurrent == null)
            {
                MessageBox.Show("Log in to use Keyboard Shortcuts!", "Login", MessageBoxButtons.OK, MessageBoxIcon.Information);
                return false;
            }
            else if (frmCurrent != null && frmCurrent.GetType().ToString() == "HiTrack_4_Win_PL.Forms.LoginForm")
            {
                MessageBox.Show("Log in to use Keyboard Shortcuts!", "Login", MessageBoxButtons.OK, MessageBoxIcon.Information);
                return false;
            }

            return true;
        }
      
    }// End Class MainForm
}// End Namespace HiTrack_4_Win_PL.Forms

/*
 * Drives the sign-in screen. The constructor makes sure a connection profile file exists, loads
 * the selected connection string into the shared MainForm.Session, and asks RegCodeValidator for
 * the license state to decide whether the registration panel and demo mode apply. StartClicked
 * passes the typed name and password to Login and gets back a DataSet. Its table 1 lists the
 * user's facilities and table 3 holds access rights; these fill the session and the facility
 * dropdown. Three panels on the login picture box take turns being shown: the prompt, the error
 * message and the facility list. Choosing a facility hands control to MainForm.htNav, and an
 * expired password forces a change-password popup that reopens until the change succeeds.
 */
using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Data;
using System.Diagnostics;
using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.Context;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Controls;

namespace HiTrack_4_Win_PL.Forms
{
    public class LoginForm : System.Windows.Forms.Form
    {
        /// <summary>
        /// Failed name/password logins allowed before lockout is tried. With 3, the third
        /// consecutive bad attempt, and every one after it, calls LockOutAccount when lockout is
        /// enabled.
        /// </summary>
        private const int MAXIMUM_NUMBER_OF_LOGIN_ATTEMPTS = 3;

        private System.Windows.Forms.Panel pnlLogin;
        private System.Windows.Forms.PictureBox picBoxSignIn;
        /// <summary>
        /// Result of the last Login call. Null means the login failed. Table 1 holds facility rows
        /// with related_party_id and related_party_name, and table 3 holds access rights.
        /// PopulateFacilities, SetUserSession and StartClicked all read it.
        /// </summary>
        private System.Data.DataSet dsLoginInfo;
        private System.Windows.Forms.Panel pnlLoginPrompt;
        private System.Windows.Forms.PictureBox picBoxPassword;
        private System.Windows.Forms.TextBox txtPassword;
        private System.Windows.Forms.PictureBox picBoxUserName;
        private System.Windows.Forms.LinkLabel linkLabelStart;
        private System.Windows.Forms.TextBox txtUserName;
        private System.Windows.Forms.Panel pnlInvalidPassword;
        private System.Windows.Forms.Label lblInvalid;
        private System.Windows.Forms.LinkLabel linkLabelTryAgain;
        private System.Windows.Forms.Panel pnlFacilityList;
        private System.Windows.Forms.Label lblWelcomeUser;
        private System.Windows.Forms.ComboBox comBoxFacility;
        private System.Windows.Forms.PictureBox picBoxFacility;
        private System.Windows.Forms.LinkLabel linkLabelContinue;
        private System.Windows.Forms.PictureBox pbLoginBox;
        private System.Windows.Forms.PictureBox pbLogo;
        private System.Windows.Forms.PictureBox PlugInPicture;
        private ToolTip toolTipPlugIn;
        private System.Windows.Forms.Panel pnlInfo;
        private System.Windows.Forms.Label lblInfo;
        private System.Windows.Forms.Panel pnlEvaluationUI;
        private System.Windows.Forms.Panel pnlRegCode;
        private System.Windows.Forms.Label lblThankYouTitle;
        private System.Windows.Forms.Button btnRegister;
        private System.Windows.Forms.TextBox txtRegCodeEntry;
        private System.Windows.Forms.Label lblRegisterInfo;
        /// <summary>
        /// One validator, created in the constructor, serves both the license check at startup and
        /// the Register button.
        /// </summary>
        private RegCodeValidator rc;
        private System.Windows.Forms.LinkLabel lnkCreditsLink;
        /// <summary>
        /// Built once in the constructor but only copied into lblInfo by LoginForm_Resize.
        /// </summary>
        private string VersionText = string.Empty;
        /// <summary>
        /// Set to true when no connection string could be read from the profile file. Nothing in
        /// this form reads it afterwards.
        /// </summary>
        public bool blnShowConnectionProfiles = false;
        /// <summary>
        /// True when the license is blank, expired, or a typed registration code was rejected.
        /// While true, StartClicked recomputes Session.Demo_Limit_Reached on each login attempt.
        /// </summary>
        private bool go_demo = false;

        /// <summary>
        /// Counts bad name/password results for this form instance, whatever username was typed. It
        /// is never reset, so once it reaches 2, every later bad attempt takes the lockout branch.
        /// </summary>
        private int current_login_attempts = 0;
        /// <summary>
        /// The change-password popup currently open. It is replaced on each
        /// LaunchChangePasswordDialog call, and the PasswordChanged/Canceled handlers close it.
        /// </summary>
        private Form frmPopup;
        private PictureBox facebookLogo;
        private ToolTip toolTip1;
        private System.ComponentModel.IContainer components = null;
        /// <summary>
        /// Tells frmPopup_FormClosed whether to reopen the change-password dialog. Only
        /// HTChangePassword_PasswordChanged sets it to true.
        /// </summary>
        private bool blnPasswordWasChanged = false; //Used in change password dialog


        public LoginForm()
        {
            // Must run first, because every control used below is created here.
            InitializeComponent();

            // setup UI defaults
            pnlLoginPrompt.Enabled = true;
            pnlLoginPrompt.Visible = true;
            // Only the login prompt starts active. The invalid-password and facility panels are
            // both hidden and disabled, so keyboard focus and tab order cannot reach them.
            pnlInvalidPassword.Enabled = false;
            pnlInvalidPassword.Visible = false;
            pnlFacilityList.Enabled = false;
            pnlFacilityList.Visible = false;

            // Perform Z-Ordering
            pbLoginBox.SendToBack();
            // The logo and login box go to the back and the transparent pnlLogin comes to the
            // front, so the artwork shows through behind the input panels.
            pnlLogin.BackColor = Color.Transparent;
            pbLogo.SendToBack();
            pnlLogin.BringToFront();

            // Parent controls
            pnlLoginPrompt.Parent = pbLoginBox;
            pnlLoginPrompt.BringToFront();

            // Each input panel is reparented onto pbLoginBox, so the Locations set below are
            // measured from the picture box's corner, not from pnlLogin.
            pnlInvalidPassword.Parent = pbLoginBox;
            pnlInvalidPassword.BringToFront();

            pnlFacilityList.Parent = pbLoginBox;
            pnlFacilityList.BringToFront();

            pnlLoginPrompt.Location = new Point(0,17);
            pnlInvalidPassword.Location = new Point(0,17);
            pnlFacilityList.Location = new Point(0,5);

            // event registration
            this.Resize += new EventHandler(LoginForm_Resize);
            // Enter in the password box or the facility dropdown works like clicking Start or
            // Continue; see the KeyDown handlers.
            txtPassword.KeyDown += new KeyEventHandler(txtPassword_KeyDown);
            comBoxFacility.KeyDown += new KeyEventHandler(comBoxFacility_KeyDown);
            lnkCreditsLink.LinkColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridtext);
            lnkCreditsLink.LinkClicked += new LinkLabelLinkClickedEventHandler(lnkCreditsLink_LinkClicked); 
            // Set colors and fonts



            this.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.appbackground);
            txtPassword.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.data_entry);
            txtUserName.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.data_entry);

            //Apply the button template
            CommonFunctions.ApplyButtonTemplate(ref btnRegister);

            // Instantiate Registration Code Validator. We will use this
            // both for entering code, expiration notice, and evaluation limit pause!
            rc = new RegCodeValidator(System.Windows.Forms.Application.StartupPath + "\\");

            // setup our plugin icon tooltip
            toolTipPlugIn = new ToolTip();
            // The plug-in icon opens the connection wizard, and its tooltip tells the user so.
            toolTipPlugIn.SetToolTip(PlugInPicture, "Configure Data Connections");

            // Setup Register for evaluation UI defaults
            lblRegisterInfo.Text = "";
            toolTipPlugIn.SetToolTip(btnRegister, "After entering your Registration Code click here to register HITRACK.");
            
            // fixup the buttons
            CommonFunctions.ApplyButtonTemplate(ref btnRegister);
            btnRegister.BackColor = Color.LightGray;

            // check to see that we have a connection profiles file to work with, if not, create one with the defaults
            if (!File.Exists(Application.StartupPath + ConnectionWizardForm.strConnectProfilesPath))
            {
                // Creates an empty profile file and then closes the stream, so
                // AddDefaultConnection can reopen the same path and write the default entry into
                // it.
                FileStream fs = File.Create(Application.StartupPath + ConnectionWizardForm.strConnectProfilesPath);
                fs.Close();
                AddDefaultConnection();
            }

            // grab our connection info
            string ProfileName = "";
            // ProfileName comes back by ref with the selected profile's name. An empty connection
            // string means no usable profile, and the session connection strings are then left as
            // they were.
            string connectionstring = CommonFunctions.GetSelectedConnectionString(Application.StartupPath + ConnectionWizardForm.strConnectProfilesPath, ref ProfileName);

            if (connectionstring == "") blnShowConnectionProfiles = true;
            else
            {
                MainForm.Session.DataConnection.ConnectString = connectionstring; //Main App Connection String
                // The merge connection is derived by swapping the catalog name inside the main
                // connection string. If that exact text is absent, the merge connection ends up
                // identical to the main one.
                MainForm.Session.MergeDataConnection.ConnectString = connectionstring.Replace("Initial Catalog=HiTrack_4", "Initial Catalog=HT4Merge"); //HT4Merge Connection String
                Form m = MainForm.htNav.MainForm;
                // Appends the profile name to the main window's caption, so the user can see which
                // database is in use.
                m.Text = m.Text + " Profile: " + ProfileName;
            }

            // On low-resolution screens the large logo is hidden so it does not crowd the login
            // controls.
            if (MainForm.LowRes)
            {
                this.pbLogo.Visible = false;
                this.pbLogo.Refresh();
                this.Refresh();
            }

            // The build date is read from the executable file's last write time, not from a
            // compiled-in value.
            VersionText = "Version: 4.6.4     Build Date: " + new FileInfo(Application.ExecutablePath).LastWriteTime + "     (C) 2004 - 2017 HI*TRACK";
            this.pnlEvaluationUI.Visible = false;
            string TrialMessageText = String.Empty;

            // Only Blank and Expired turn on demo mode. ExpireWarning just shows the panel with a
            // red title, and NoExpireNeeded leaves the registration panel hidden.
            switch (rc.LicenseExpired(ref TrialMessageText, true))
            {
                case RegCodeValidator.ExpireState.Blank:
                    //The demo is ONLY limited when they are adding (or when they hit limit) they can enter registration code
                    //AND login. That way they can rnter registration code without wiping out the database.
                    go_demo = true;

                    //If they have expired show different reg pane
                    ShowRegMessage("Thank you for evaluating HITRACK!", "If you or your state have purchased HITRACK please enter your Registration code below." +
                        "  For purchase information call the HITRACK Help Desk at 1-555-010-4477.", false);
                    break;

                // Finish and shutdown if the trial has expired
                case RegCodeValidator.ExpireState.Expired:
                    //This lets them stull login, but not add anything
                    go_demo = true;

                    //If they have expired show different reg pane
                    ShowRegMessage("Expired Registration Code", "Your HITRACK registration has expired." +
                        "  Call the HITRACK Help Desk at 1-555-010-4477 for a Registration code.",
                        true);
                    break;

                case RegCodeValidator.ExpireState.ExpireWarning:
                    ShowRegMessage("Expiration Approaching", "Your HITRACK registration will expire soon and some features will be disabled." +
                        "  Call the HITRACK Help Desk at 1-555-010-4477 for a Registration code.", true);
                    break;

                case RegCodeValidator.ExpireState.NoExpireNeeded:
                    break;
            }
            
            lnkCreditsLink.Visible = true;
        }

        private void lnkCreditsLink_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            CreditsForm cf = new CreditsForm();
            cf.ShowDialog();
        }
         
        /// <summary>
        /// This sets up the evaluation UI with the proper messages
        /// for our various states, including the normal demo limit.
        /// </summary>
        private void ShowRegMessage(string title, string message, bool alert)
        {
            this.pnlEvaluationUI.Visible = true;
            // When alert is false the title keeps its designer color. A red title set by an
            // earlier alert call would not be cleared here.
            lblThankYouTitle.Text = title;
            lblRegisterInfo.Text = message;
            if (alert) lblThankYouTitle.ForeColor = Color.Red;
        }
        private void AddDefaultConnection()
        {
            StreamWriter sw = null;
            // Builds the single default profile line as *localhost="<default connection>" and
            // stores it encrypted.
            ConnectionString conn = new ConnectionString();
            string defaultconnections = conn.GetDefaultConnection();

            try
            {
                // create a writer for the connection file
                sw = new StreamWriter(Application.StartupPath + ConnectionWizardForm.strConnectProfilesPath);
                // A new StreamWriter overwrites the file, so any existing profiles at that path
                // are lost. The constructor only calls this when the file was just created.
                sw.WriteLine(HiTrack_4.BusinessLayer.Common.EncryptText("*localhost=\"" + defaultconnections + "\"", ""));
            }
            catch (Exception ex)
            {                
                // A write failure is reported but not rethrown, so startup goes on with whatever
                // the file holds.
                MessageBox.Show("Exception while trying to add a default connection: " + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally
            {
                // Closes the writer on success and on failure alike, which releases the file
                // handle before GetSelectedConnectionString reads the file.
                if (sw != null) sw.Close();
            }
        }
        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose( bool disposing )
        {
            if( disposing )
            {
                if (components != null) 
                {
                    components.Dispose();
                }
            }
            base.Dispose( disposing );
        }

        #region Windows Form Designer generated code
        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(HiTrack_4_Win_PL.Forms.LoginForm));
            this.pnlLogin = new System.Windows.Forms.Panel();
            this.pnlFacilityList = new System.Windows.Forms.Panel();
            this.lblWelcomeUser = new System.Windows.Forms.Label();
            this.comBoxFacility = new System.Windows.Forms.ComboBox();
            this.picBoxFacility = new System.Windows.Forms.PictureBox();
            this.linkLabelContinue = new System.Windows.Forms.LinkLabel();
            this.pbLoginBox = new System.Windows.Forms.PictureBox();
            this.picBoxSignIn = new System.Windows.Forms.PictureBox();
            this.pnlLoginPrompt = new System.Windows.Forms.Panel();
            this.picBoxPassword = new System.Windows.Forms.PictureBox();
            this.txtPassword = new System.Windows.Forms.TextBox();
            this.picBoxUserName = new System.Windows.Forms.PictureBox();
            this.linkLabelStart = new System.Windows.Forms.LinkLabel();
            this.txtUserName = new System.Windows.Forms.TextBox();
            this.pnlInvalidPassword = new System.Windows.Forms.Panel();
            this.lblInvalid = new System.Windows.Forms.Label();
            this.linkLabelTryAgain = new System.Windows.Forms.LinkLabel();
            this.PlugInPicture = new System.Windows.Forms.PictureBox();
            this.pbLogo = new System.Windows.Forms.PictureBox();
            this.pnlInfo = new System.Windows.Forms.Panel();
            this.facebookLogo = new System.Windows.Forms.PictureBox();
            this.lblInfo = new System.Windows.Forms.Label();
            this.lnkCreditsLink = new System.Windows.Forms.LinkLabel();
            this.pnlEvaluationUI = new System.Windows.Forms.Panel();
            this.pnlRegCode = new System.Windows.Forms.Panel();
            this.txtRegCodeEntry = new System.Windows.Forms.TextBox();
            this.btnRegister = new System.Windows.Forms.Button();
            this.lblRegisterInfo = new System.Windows.Forms.Label();
            this.lblThankYouTitle = new System.Windows.Forms.Label();
            this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
            this.pnlLogin.SuspendLayout();
            this.pnlFacilityList.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.picBoxFacility)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbLoginBox)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picBoxSignIn)).BeginInit();
            this.pnlLoginPrompt.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.picBoxPassword)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picBoxUserName)).BeginInit();
            this.pnlInvalidPassword.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.PlugInPicture)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbLogo)).BeginInit();
            this.pnlInfo.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.facebookLogo)).BeginInit();
            this.pnlEvaluationUI.SuspendLayout();
            this.pnlRegCode.SuspendLayout();
            this.SuspendLayout();
            // 
            // pnlLogin
            // 
            this.pnlLogin.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.pnlLogin.BackColor = System.Drawing.Color.Transparent;
            this.pnlLogin.Controls.AddRange(new System.Windows.Forms.Control[] {
            this.pnlFacilityList,
            this.pbLoginBox,
            this.picBoxSignIn,
            this.pnlLoginPrompt,
            this.pnlInvalidPassword,
            this.PlugInPicture});
            this.pnlLogin.Location = new System.Drawing.Point(584, 410);
            this.pnlLogin.Name = "pnlLogin";
            this.pnlLogin.Padding = new System.Windows.Forms.Padding(0, 200, 0, 0);
            this.pnlLogin.Size = new System.Drawing.Size(400, 168);
            this.pnlLogin.TabIndex = 0;
            // 
            // pnlFacilityList
            // 
            this.pnlFacilityList.BackColor = System.Drawing.Color.Transparent;
            this.pnlFacilityList.Controls.AddRange(new System.Windows.Forms.Control[] {
            this.lblWelcomeUser,
            this.comBoxFacility,
            this.picBoxFacility,
            this.linkLabelContinue});
            this.pnlFacilityList.Location = new System.Drawing.Point(32, 118);
            this.pnlFacilityList.Name = "pnlFacilityList";
            this.pnlFacilityList.Size = new System.Drawing.Size(360, 72);
            this.pnlFacilityList.TabIndex = 9;
            this.pnlFacilityList.Visible = false;
            // 
            // lblWelcomeUser
            // 
            this.lblWelcomeUser.BackColor = System.Drawing.Color.Transparent;
            this.lblWelcomeUser.Font = new System.Drawing.Font("Arial", 14.25F, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblWelcomeUser.ForeColor = System.Drawing.Color.DarkSlateGray;
            this.lblWelcomeUser.Location = new System.Drawing.Point(8, 8);
            this.lblWelcomeUser.Name = "lblWelcomeUser";
            this.lblWelcomeUser.Size = new System.Drawing.Size(336, 23);
            this.lblWelcomeUser.TabIndex = 13;
            // 
            // comBoxFacility
            // 
            this.comBoxFacility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comBoxFacility.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.comBoxFacility.ImeMode = System.Windows.Forms.ImeMode.Off;
            this.comBoxFacility.ItemHeight = 16;
            this.comBoxFacility.Location = new System.Drawing.Point(80, 48);
            this.comBoxFacility.Name = "comBoxFacility";
            this.comBoxFacility.Size = new System.Drawing.Size(204, 24);
            this.comBoxFacility.TabIndex = 0;
            // 
            // picBoxFacility
            // 
            this.picBoxFacility.BackColor = System.Drawing.Color.Transparent;
            this.picBoxFacility.Image = ((System.Drawing.Image)(resources.GetObject("picBoxFacility.Image")));
            this.picBoxFacility.Location = new System.Drawing.Point(8, 48);
            this.picBoxFacility.Name = "picBoxFacility";
            this.picBoxFacility.Size = new System.Drawing.Size(72, 24);
            this.picBoxFacility.TabIndex = 10;
            this.picBoxFacility.TabStop = false;
            // 
            // linkLabelContinue
            // 
            this.linkLabelContinue.Cursor = System.Windows.Forms.Cursors.Hand;
            this.linkLabelContinue.Image = ((System.Drawing.Image)(resources.GetObject("linkLabelContinue.Image")));
            this.linkLabelContinue.Location = new System.Drawing.Point(272, 48);
            this.linkLabelContinue.Name = "linkLabelContinue";
            this.linkLabelContinue.Size = new System.Drawing.Size(100, 23);
            this.linkLabelContinue.TabIndex = 1;
            this.linkLabelContinue.Click += new System.EventHandler(this.linkLabelContinue_Click);
            // 
            // pbLoginBox
            // 
            this.pbLoginBox.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("pbLoginBox.BackgroundImage")));
            this.pbLoginBox.Location = new System.Drawing.Point(8, 72);
            this.pbLoginBox.Name = "pbLoginBox";
            this.pbLoginBox.Size = new System.Drawing.Size(366, 88);
            this.pbLoginBox.TabIndex = 5;
            this.pbLoginBox.TabStop = false;
            // 
            // picBoxSignIn
            // 
            this.picBoxSignIn.BackColor = System.Drawing.Color.Transparent;
            this.picBoxSignIn.Image = ((System.Drawing.Image)(resources.GetObject("picBoxSignIn.Image")));
            this.picBoxSignIn.Location = new System.Drawing.Point(9, 9);
            this.picBoxSignIn.Name = "picBoxSignIn";
            this.picBoxSignIn.Size = new System.Drawing.Size(192, 48);
            this.picBoxSignIn.TabIndex = 4;
            this.picBoxSignIn.TabStop = false;
            // 
            // pnlLoginPrompt
            // 
            this.pnlLoginPrompt.BackColor = System.Drawing.Color.Transparent;
            this.pnlLoginPrompt.Controls.AddRange(new System.Windows.Forms.Control[] {
            this.picBoxPassword,
            this.txtPassword,
            this.picBoxUserName,
            this.linkLabelStart,
            this.txtUserName});
            this.pnlLoginPrompt.Location = new System.Drawing.Point(16, 0);
            this.pnlLoginPrompt.Name = "pnlLoginPrompt";
            this.pnlLoginPrompt.Size = new System.Drawing.Size(328, 56);
            this.pnlLoginPrompt.TabIndex = 0;
            // 
            // picBoxPassword
            // 
            this.picBoxPassword.BackColor = System.Drawing.Color.Transparent;
            this.picBoxPassword.Image = ((System.Drawing.Image)(resources.GetObject("picBoxPassword.Image")));
            this.picBoxPassword.Location = new System.Drawing.Point(8, 32);
            this.picBoxPassword.Name = "picBoxPassword";
            this.picBoxPassword.Size = new System.Drawing.Size(96, 24);
            this.picBoxPassword.TabIndex = 8;
            this.picBoxPassword.TabStop = false;
            // 
            // txtPassword
            // 
            this.txtPassword.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.txtPassword.Location = new System.Drawing.Point(120, 32);
            this.txtPassword.MaxLength = 128;
            this.txtPassword.Name = "txtPassword";
            this.txtPassword.PasswordChar = '*';
            this.txtPassword.Size = new System.Drawing.Size(120, 22);
            this.txtPassword.TabIndex = 1;
            this.txtPassword.Text = "";
            this.txtPassword.WordWrap = false;
            // 
            // picBoxUserName
            // 
            this.picBoxUserName.BackColor = System.Drawing.Color.Transparent;
            this.picBoxUserName.Image = ((System.Drawing.Image)(resources.GetObject("picBoxUserName.Image")));
            this.picBoxUserName.Location = new System.Drawing.Point(8, 0);
            this.picBoxUserName.Name = "picBoxUserName";
            this.picBoxUserName.Size = new System.Drawing.Size(100, 24);
            this.picBoxUserName.TabIndex = 7;
            this.picBoxUserName.TabStop = false;
            // 
            // linkLabelStart
            // 
            this.linkLabelStart.Cursor = System.Windows.Forms.Cursors.Hand;
            this.linkLabelStart.Image = ((System.Drawing.Image)(resources.GetObject("linkLabelStart.Image")));
            this.linkLabelStart.Location = new System.Drawing.Point(241, 32);
            this.linkLabelStart.Name = "linkLabelStart";
            this.linkLabelStart.Size = new System.Drawing.Size(80, 23);
            this.linkLabelStart.TabIndex = 2;
            this.linkLabelStart.Click += new System.EventHandler(this.linkLabelStart_Click);
            // 
            // txtUserName
            // 
            this.txtUserName.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.txtUserName.Location = new System.Drawing.Point(120, 0);
            this.txtUserName.MaxLength = 20;
            this.txtUserName.Name = "txtUserName";
            this.txtUserName.Size = new System.Drawing.Size(120, 22);
            this.txtUserName.TabIndex = 0;
            this.txtUserName.Text = "";
            this.txtUserName.WordWrap = false;
            // 
            // pnlInvalidPassword
            // 
            this.pnlInvalidPassword.BackColor = System.Drawing.Color.Transparent;
            this.pnlInvalidPassword.Controls.AddRange(new System.Windows.Forms.Control[] {
            this.lblInvalid,
            this.linkLabelTryAgain});
            this.pnlInvalidPassword.Location = new System.Drawing.Point(16, 56);
            this.pnlInvalidPassword.Name = "pnlInvalidPassword";
            this.pnlInvalidPassword.Size = new System.Drawing.Size(344, 56);
            this.pnlInvalidPassword.TabIndex = 0;
            this.pnlInvalidPassword.Visible = false;
            // 
            // lblInvalid
            // 
            this.lblInvalid.BackColor = System.Drawing.Color.Transparent;
            this.lblInvalid.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblInvalid.ForeColor = System.Drawing.Color.Red;
            this.lblInvalid.Location = new System.Drawing.Point(8, 0);
            this.lblInvalid.Name = "lblInvalid";
            this.lblInvalid.Size = new System.Drawing.Size(248, 56);
            this.lblInvalid.TabIndex = 0;
            this.lblInvalid.Text = "The Username and Password are not associated with an active user.";
            // 
            // linkLabelTryAgain
            // 
            this.linkLabelTryAgain.Cursor = System.Windows.Forms.Cursors.Hand;
            this.linkLabelTryAgain.Image = ((System.Drawing.Image)(resources.GetObject("linkLabelTryAgain.Image")));
            this.linkLabelTryAgain.Location = new System.Drawing.Point(248, 32);
            this.linkLabelTryAgain.Name = "linkLabelTryAgain";
            this.linkLabelTryAgain.Size = new System.Drawing.Size(100, 23);
            this.linkLabelTryAgain.TabIndex = 1;
            this.linkLabelTryAgain.Click += new System.EventHandler(this.linkLabelTryAgain_Click);
            this.linkLabelTryAgain.PreviewKeyDown += new System.Windows.Forms.PreviewKeyDownEventHandler(this.linkLabelTryAgain_PreviewKeyDown);
            // 
            // PlugInPicture
            // 
            this.PlugInPicture.BackColor = System.Drawing.Color.Transparent;
            this.PlugInPicture.Cursor = System.Windows.Forms.Cursors.Hand;
            this.PlugInPicture.Image = ((System.Drawing.Image)(resources.GetObject("PlugInPicture.Image")));
            this.PlugInPicture.Location = new System.Drawing.Point(352, 44);
            this.PlugInPicture.Name = "PlugInPicture";
            this.PlugInPicture.Size = new System.Drawing.Size(23, 22);
            this.PlugInPicture.TabIndex = 7;
            this.PlugInPicture.TabStop = false;
            this.PlugInPicture.Click += new System.EventHandler(this.PlugInPicture_Click);
            // 
            // pbLogo
            // 
            this.pbLogo.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("pbLogo.BackgroundImage")));
            this.pbLogo.Location = new System.Drawing.Point(0, 0);
            this.pbLogo.Name = "pbLogo";
            this.pbLogo.Size = new System.Drawing.Size(736, 632);
            this.pbLogo.TabIndex = 8;
            this.pbLogo.TabStop = false;
            // 
            // pnlInfo
            // 
            this.pnlInfo.Controls.AddRange(new System.Windows.Forms.Control[] {
            this.facebookLogo,
            this.lblInfo,
            this.lnkCreditsLink});
            this.pnlInfo.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlInfo.Location = new System.Drawing.Point(0, 702);
            this.pnlInfo.Name = "pnlInfo";
            this.pnlInfo.Size = new System.Drawing.Size(1024, 66);
            this.pnlInfo.TabIndex = 9;
            // 
            // facebookLogo
            // 
            this.facebookLogo.BackColor = System.Drawing.Color.Transparent;
            this.facebookLogo.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("facebookLogo.BackgroundImage")));
            this.facebookLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center;
            this.facebookLogo.Cursor = System.Windows.Forms.Cursors.Hand;
            this.facebookLogo.Location = new System.Drawing.Point(3, 3);
            this.facebookLogo.Name = "facebookLogo";
            this.facebookLogo.Size = new System.Drawing.Size(22, 22);
            this.facebookLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize;
            this.facebookLogo.TabIndex = 11;
            this.facebookLogo.TabStop = false;
            this.toolTip1.SetToolTip(this.facebookLogo, "Find us on Facebook");
            this.facebookLogo.Click += new System.EventHandler(this.facebookLogo_Click);
            // 
            // lblInfo
            // 
            this.lblInfo.AutoSize = true;
            this.lblInfo.ForeColor = System.Drawing.Color.Black;
            this.lblInfo.Location = new System.Drawing.Point(0, 49);
            this.lblInfo.Name = "lblInfo";
            this.lblInfo.Size = new System.Drawing.Size(35, 13);
            this.lblInfo.TabIndex = 0;
            this.lblInfo.Text = "lblInfo";
            // 
            // lnkCreditsLink
            // 
            this.lnkCreditsLink.AutoSize = true;
            this.lnkCreditsLink.Location = new System.Drawing.Point(0, 28);
            this.lnkCreditsLink.Name = "lnkCreditsLink";
            this.lnkCreditsLink.Size = new System.Drawing.Size(140, 13);
            this.lnkCreditsLink.TabIndex = 1;
            this.lnkCreditsLink.TabStop = true;
            this.lnkCreditsLink.Text = "About and Legal Information";
            // 
            // pnlEvaluationUI
            // 
            this.pnlEvaluationUI.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.pnlEvaluationUI.Controls.AddRange(new System.Windows.Forms.Control[] {
            this.pnlRegCode,
            this.lblRegisterInfo,
            this.lblThankYouTitle});
            this.pnlEvaluationUI.Location = new System.Drawing.Point(742, 12);
            this.pnlEvaluationUI.Name = "pnlEvaluationUI";
            this.pnlEvaluationUI.Size = new System.Drawing.Size(274, 139);
            this.pnlEvaluationUI.TabIndex = 10;
            // 
            // pnlRegCode
            // 
            this.pnlRegCode.Controls.AddRange(new System.Windows.Forms.Control[] {
            this.txtRegCodeEntry,
            this.btnRegister});
            this.pnlRegCode.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlRegCode.Location = new System.Drawing.Point(0, 105);
            this.pnlRegCode.Name = "pnlRegCode";
            this.pnlRegCode.Size = new System.Drawing.Size(274, 34);
            this.pnlRegCode.TabIndex = 2;
            // 
            // txtRegCodeEntry
            // 
            this.txtRegCodeEntry.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtRegCodeEntry.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.txtRegCodeEntry.Location = new System.Drawing.Point(6, 3);
            this.txtRegCodeEntry.MaxLength = 11;
            this.txtRegCodeEntry.Name = "txtRegCodeEntry";
            this.txtRegCodeEntry.Size = new System.Drawing.Size(180, 22);
            this.txtRegCodeEntry.TabIndex = 0;
            this.txtRegCodeEntry.Text = "";
            // 
            // btnRegister
            // 
            this.btnRegister.Location = new System.Drawing.Point(192, 4);
            this.btnRegister.Name = "btnRegister";
            this.btnRegister.Size = new System.Drawing.Size(78, 23);
            this.btnRegister.TabIndex = 0;
            this.btnRegister.Text = "Register";
            this.btnRegister.UseVisualStyleBackColor = true;
            this.btnRegister.Click += new System.EventHandler(this.btnRegister_Click);
            // 
            // lblRegisterInfo
            // 
            this.lblRegisterInfo.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblRegisterInfo.ForeColor = System.Drawing.Color.Black;
            this.lblRegisterInfo.Location = new System.Drawing.Point(3, 35);
            this.lblRegisterInfo.Name = "lblRegisterInfo";
            this.lblRegisterInfo.Size = new System.Drawing.Size(267, 67);
            this.lblRegisterInfo.TabIndex = 1;
            this.lblRegisterInfo.Click += new System.EventHandler(this.lblRegisterInfo_Click);
            // 
            // lblThankYouTitle
            // 
            this.lblThankYouTitle.AutoSize = true;
            this.lblThankYouTitle.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblThankYouTitle.ForeColor = System.Drawing.Color.Black;
            this.lblThankYouTitle.Location = new System.Drawing.Point(3, 9);
            this.lblThankYouTitle.Name = "lblThankYouTitle";
            this.lblThankYouTitle.Size = new System.Drawing.Size(231, 16);
            this.lblThankYouTitle.TabIndex = 1;
            this.lblThankYouTitle.Text = "Thank you for evaluating HITRACK.";
            // 
            // LoginForm
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.BackColor = System.Drawing.SystemColors.Window;
            this.ClientSize = new System.Drawing.Size(1024, 768);
            this.ControlBox = false;
            this.Controls.AddRange(new System.Windows.Forms.Control[] {
            this.pnlEvaluationUI,
            this.pnlInfo,
            this.pbLogo,
            this.pnlLogin});
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "LoginForm";
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.Text = "Login";
            this.pnlLogin.ResumeLayout(false);
            this.pnlFacilityList.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.picBoxFacility)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbLoginBox)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picBoxSignIn)).EndInit();
            this.pnlLoginPrompt.ResumeLayout(false);
            this.pnlLoginPrompt.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.picBoxPassword)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picBoxUserName)).EndInit();
            this.pnlInvalidPassword.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.PlugInPicture)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbLogo)).EndInit();
            this.pnlInfo.ResumeLayout(false);
            this.pnlInfo.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.facebookLogo)).EndInit();
            this.pnlEvaluationUI.ResumeLayout(false);
            this.pnlEvaluationUI.PerformLayout();
            this.pnlRegCode.ResumeLayout(false);
            this.pnlRegCode.PerformLayout();
            this.ResumeLayout(false);

        }
        #endregion


        private void StartClicked()
        {
            
            string msg = string.Empty;
            bool success = false;
            // Starts as the bad-credentials state; Login overwrites it by ref together with
            // UserID, success and msg.
            Login.LoginStates loginState = Login.LoginStates.Bad_Username_Or_Password;

            //go ahead and create the login object now, use it in other places
            Login LoginDB = new Login(MainForm.Session.DataConnection.ConnectString);
            // Stays empty unless Login fills it in. It is passed to SetUserSession to become the
            // session user's Id.
            Guid UserID = Guid.Empty;

            txtUserName.Text = txtUserName.Text;
            txtPassword.Text = txtPassword.Text;

            //setup the globals and stuff
            dsLoginInfo = LoginDB.Login(txtUserName.Text.ToString(), txtPassword.Text.ToString(), ref UserID, ref success, ref loginState, ref msg);

            //some kind of fatal error (invalid connection string, etc.)
            if (!success)
            {
                //SHOW THE ERROR MESSAGE HERE
                int index = msg.IndexOf("\n");
                // Keeps only the text before the first newline. For "Login failed\nmore", index is
                // 12 and "Login failed" is shown. With no newline, all but the last character is
                // used.
                if (index < 1) index = msg.Length - 1;
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("HI*TRACK was unable to connect to the database." + 
                    "\n\nException Details: " + msg.Substring(0,index) +
                    "\n\nCommon causes of this error include:" + 
                    "\n1) The database configuration is incorrect." + 
                    "\n2) The database server isn't running." + 
                    "\n3) Your computer is unable to communicate with the database server (network problems)." + 
                    "\n\nWhen you click OK, the Connection Profiles dialogue will open so that you can verify HI*TRACK's database connections.", 
                    "HI*TRACK");
                // After the error the connection wizard opens modally. Flow then carries on below
                // with a null dsLoginInfo.
                ConnectionWizardForm cw = new ConnectionWizardForm();
                cw.ShowDialog();
                
            }

            //here's our baby demo logic
            if (go_demo) MainForm.Session.Demo_Limit_Reached = HiTrack_4.BusinessLayer.Common.BabyDemoLimitReached(8177, MainForm.Session.DataConnection.ConnectString);

            //now check our logins
            if (dsLoginInfo != null)
            {
                // display any and all messages we have
                if (msg != string.Empty) MessageBox.Show(msg, "HI*TRACK Login", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                
                //fill in our tooltips
                MainForm.Session.LoadFacilityList();

                //here we actually populate our facility list dropdown
                PopulateFacilities();

                //this handles session work
                SetUserSession(ref UserID);

                //THIS IS THE CLIENT VERSION, USED THROUGHOUT THE APPLICATION (CHANGE HERE ONLY)
                Database_History dh = new Database_History(MainForm.Session.DataConnection.ConnectString);
                // Compared with the version stored in the database. For example, 91 against 90
                // warns that the database is behind, 91 against 92 warns that the client is
                // behind, and equal values are silent. Both cases only warn, and login continues.
                int ClientVersion = 91;
                int DatabaseVersion = dh.GetDatabaseVersion();
                if (ClientVersion > DatabaseVersion)
                    MessageBox.Show("Your HI*TRACK Database needs to be updated.\n\nYou may continue using HI*TRACK, but crashes or unexpected behavior may occur!\n\nCLIENT VERSION: " + ClientVersion + "\nDATABASE VERSION: " + DatabaseVersion, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                if (ClientVersion < DatabaseVersion)
                    MessageBox.Show("Your HI*TRACK Client needs to be updated.\n\nYou may continue using HI*TRACK, but crashes or unexpected behavior may occur!\n\nCLIENT VERSION: " + ClientVersion + "\nDATABASE VERSION: " + DatabaseVersion, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);

                //now we check the people and the jumps according to their security rights
                if (dsLoginInfo.Tables[1].Rows.Count == 0)
                {
                    // Returning here skips ShowFacilities and the step that disables the text
                    // boxes, so the user can try another account straight away.
                    MessageBox.Show("This user is not associated with any facilities.\n\nContact your HITRACK Administrator or the HITRACK Help Desk for support.","HITRACK");
                    return;
                }
                else if (dsLoginInfo.Tables[1].Rows.Count == 1)
                {
                    // PopulateFacilities has already selected index 0, so the only facility is
                    // used without asking. A name containing the marker below goes to Tools and
                    // any other to the baby list.
                    MainForm.htNav.FacilityChange((FacilityContext)comBoxFacility.SelectedItem);
                    string strFacilityCheck = "";
                    strFacilityCheck = "Z HT35";
                    if (MainForm.Session.Facility.Name.Contains(strFacilityCheck)) GotoTools();
                    else GotoBabyList();
                }
                // Runs even after the single-facility branch has navigated away, so the facility
                // panel is left ready behind the new form.
                ShowFacilities();


                //password expired!
                if (loginState == Login.LoginStates.Password_Expired)
                {
                    MessageBox.Show("Your password has expired or has been reset. Click OK to set a new password.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    // Runs after SetUserSession, which the dialog needs because it reads
                    // Session.User.Name and Id. Passing false means the user cannot cancel.
                    LaunchChangePasswordDialog(false);
                }
            }
            else
            {  //something went wrong?
                // A null result with success true means the database was reached but refused the
                // user. When success is false the connection error has already been shown above.
                if (success)
                {
                    switch (loginState)
                    {
                        case Login.LoginStates.Account_Disabled:
                            lblInvalid.Text = "Your account is disabled. Contact your coordinator to reactivate your account.";
                            break;
                        case Login.LoginStates.Account_Expired:
                            lblInvalid.Text = "Your account has expired. Contact your coordinator to renew your account.";
                            break;
                        default:
                            lblInvalid.Text = "The Username and Password are not associated with an active user.";
                            // Disabled and expired accounts do not count toward lockout. Only the
                            // bad name/password case increments the counter or triggers lockout.
                            if ((current_login_attempts + 1) < MAXIMUM_NUMBER_OF_LOGIN_ATTEMPTS)
                            {
                                current_login_attempts++;
                            }
                            else
                            {
                                // Lockout happens only if the database reports that it is enabled.
                                // Otherwise a third failure just shows the usual error.
                                if (HiTrack_4.BusinessLayer.Common.AccountLockoutEnabled(MainForm.Session.DataConnection.ConnectString))
                                {
                                    HiTrack_4.BusinessLayer.Common.LockOutAccount(MainForm.Session.DataConnection.ConnectString, txtUserName.Text);
                                    MessageBox.Show("Your account is disabled. Contact your coordinator to reactivate your account.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                                }
                            }
                            break;
                    }

                    //show the error msg
                    ShowErrorMsg();
                }
            }

            // After any call that reached the database, even a rejected one, the inputs stay
            // locked until Try Again calls linkLabelTryAgain_Click, which re-enables them.
            if (success)
            {
                //disable the text box so people don't fill them up. dumb!
                this.txtUserName.Enabled = false;
                this.txtPassword.Enabled = false;
            }
        }

        private void LaunchChangePasswordDialog(bool AllowCancel)
        {
            // Builds the change-password control in its own fixed-size borderless popup. Both
            // outcome events close that popup, and FormClosed decides whether to reopen it.
            UserMaintainence user = new UserMaintainence(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            HiTrack_4_Win_PL.Controls.ChangePassword cp = new HiTrack_4_Win_PL.Controls.ChangePassword();
            cp.Initialize(ref user, MainForm.Session.User.Name, MainForm.Session.User.Id, AllowCancel);
            cp.PasswordChanged += new HiTrack_4_Win_PL.Controls.ChangePassword.PasswordChangedHandler(HTChangePassword_PasswordChanged);
            cp.PasswordChangeCanceled += new HiTrack_4_Win_PL.Controls.ChangePassword.PasswordChangeCanceledHandler(HTChangePassword_PasswordChangeCanceled);

            frmPopup = new Form();
            frmPopup.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
            frmPopup.MinimizeBox = false;
            frmPopup.MaximizeBox = false;
            frmPopup.ControlBox = false;

            frmPopup.Text = "Change Password for " + MainForm.Session.User.Name;
            frmPopup.ShowInTaskbar = false;
            frmPopup.MaximumSize = frmPopup.MinimumSize = new Size(390, 390);
            frmPopup.WindowState = FormWindowState.Normal;
            frmPopup.StartPosition = FormStartPosition.CenterParent;
            frmPopup.Controls.Add(cp);

            frmPopup.FormClosed += new FormClosedEventHandler(frmPopup_FormClosed);
            // Modal: this call returns only after the popup closes, including any reopened popups
            // nested inside it.
            frmPopup.ShowDialog();
        }

        void frmPopup_FormClosed(object sender, FormClosedEventArgs e)
        {
            // A cancel or any other close without a successful change opens a fresh dialog, so the
            // user cannot get past this step without a new password.
            if (!blnPasswordWasChanged)
            {
                LaunchChangePasswordDialog(false);
            }
        }

        private void linkLabelStart_Click(object sender, System.EventArgs e)
        {
            StartClicked();
        }

        private void ContinueClicked()
        {
            // With nothing selected, Continue re-runs the whole login using the text still in the
            // disabled boxes.
            if (comBoxFacility.SelectedIndex == -1)
            {
                StartClicked();
            }
            else
            {
                // Unlike the single-facility path in StartClicked, an explicit Continue always
                // goes to the baby list.
                MainForm.htNav.FacilityChange((FacilityContext)comBoxFacility.SelectedItem);
                GotoBabyList();
            }
        }

        private void GotoBabyList()
        {
            PrepForms();
            MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.BabyList);
        }

        private void PrepForms()
        {
            this.pbLogo.Visible = false;
            // Requires this form to be shown as an MDI child of MainForm. All working forms are
            // initialized before any navigation.
            MainForm mdip = (MainForm)this.MdiParent;
            mdip.InitAllForms();
        }

        private void GotoTools()
        {
            PrepForms();
            MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Tools);
        }

        private void SetUserSession(ref Guid UserID)
        {
            MainForm.Session.User.Name = txtUserName.Text.ToString();
            MainForm.Session.Letter_Generator_BasePath = Application.StartupPath;
            MainForm.Session.User.Id = UserID;
            // Table 1 gives facility ids and names and table 3 the access rights, both from the
            // current login result.
            MainForm.Session.User.setFacilities(dsLoginInfo.Tables[1], "related_party_id", "related_party_name");
            MainForm.Session.User.setAccessRights(dsLoginInfo.Tables[3]);
        }

        private void ShowLoginBox()
        {
            // Clears both boxes so a retry starts fresh.
            this.txtUserName.Text = string.Empty;
            this.txtPassword.Text = string.Empty;

            this.pnlFacilityList.Enabled = false;
            this.pnlFacilityList.Visible = false;
            this.pnlInvalidPassword.Enabled = false;
            this.pnlInvalidPassword.Visible = false;

            this.pnlLoginPrompt.Enabled = true;
            this.pnlLoginPrompt.Visible = true;

            // The plug-in icon is only shown with the login prompt. The facility and error views
            // hide it.
            this.PlugInPicture.Visible = true;

            this.txtUserName.Focus();
        }

        private void ShowFacilities()
        {
            this.pnlLoginPrompt.Enabled = false;
            this.pnlLoginPrompt.Visible = false;
            this.pnlInvalidPassword.Enabled = false;
            this.pnlInvalidPassword.Visible = false;
            // Hides the connection icon once the user is signed in, so connections cannot be
            // changed from the facility view.
            this.PlugInPicture.Visible = false;

            this.pnlFacilityList.Enabled = true;
            // Greets the user with the name typed in, not a name returned from the database.
            this.lblWelcomeUser.Text = "Welcome " + txtUserName.Text;
            this.pnlFacilityList.Visible = true;

            this.comBoxFacility.Focus();
        }

        private void ShowErrorMsg()
        {
            this.pnlLoginPrompt.Enabled = false;
            this.pnlLoginPrompt.Visible = false;
            this.pnlFacilityList.Enabled = false;
            this.pnlFacilityList.Visible = false;
            this.PlugInPicture.Visible = false;

            this.pnlInvalidPassword.Enabled = true;
            this.pnlInvalidPassword.Visible = true;
            this.linkLabelTryAgain.Focus();
        }

        private void PopulateFacilities()
        {
            // Cleared first so a repeated login, for example from ContinueClicked, does not
            // duplicate entries.
            this.comBoxFacility.Items.Clear();

            comBoxFacility.DisplayMember = "Name";
            comBoxFacility.ValueMember = "Id";
            comBoxFacility.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.dropdown_text);

            foreach (DataRow dr in dsLoginInfo.Tables[1].Rows)
                comBoxFacility.Items.Add(new FacilityContext((Guid)dr["related_party_id"], dr["related_party_name"].ToString()));
            

            //pre-select the first item which is alphebetized
            if (this.comBoxFacility.Items.Count > 0) this.comBoxFacility.SelectedIndex = 0;
        }

        private void linkLabelTryAgain_Click(object sender, System.EventArgs e)
        {
            // Undoes the lock placed on the inputs after a login attempt, before ShowLoginBox
            // clears them and sets focus.
            txtUserName.Enabled = true;
            txtPassword.Enabled = true;
            ShowLoginBox();
        }

        private void linkLabelContinue_Click(object sender, System.EventArgs e)
        {
            ContinueClicked();
        }

        private void txtPassword_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) StartClicked();
        }

        private void comBoxFacility_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) ContinueClicked();
        }

        private void PlugInPicture_Click(object sender, System.EventArgs e)
        {
            ConnectionWizardForm cw = new ConnectionWizardForm();
            cw.ShowDialog();
        }

        private void LoginForm_Resize(object sender, EventArgs e)
        {
            lblInfo.Text = VersionText;
            // Pins pnlLogin 20 pixels from the bottom-right corner. In a 1024x768 client with the
            // 400x168 panel it lands at (604, 580).
            this.pnlLogin.Location = new Point(this.ClientRectangle.Width - this.pnlLogin.Width - 20, this.ClientRectangle.Height - this.pnlLogin.Height - 20);
            // Keeps the registration panel 20 pixels from the right edge and 12 from the top; at a
            // width of 1024 it sits at x=730.
            this.pnlEvaluationUI.Location = new Point(this.ClientRectangle.Width - this.pnlEvaluationUI.Width - 20, 12);
        }

        private void lblRegisterInfo_Click(object sender, EventArgs e)
        {
            // Shows the full registration message in a message box.
            MessageBox.Show(this.lblRegisterInfo.Text);
        }

        private void btnRegister_Click(object sender, EventArgs e)
        {
            // A valid code clears the demo limit in the session and hides the registration panel.
            if (rc.RegisterCode(this.txtRegCodeEntry.Text))
            {
                MainForm.Session.Demo_Limit_Reached = false;
                go_demo = false;
                this.pnlEvaluationUI.Visible = false;
            }
            else
            {
                MessageBox.Show("Invalid code!");
                // A rejected code turns on demo mode even when the license state had only been a
                // warning.
                go_demo = true;
            }
        }

        private void HTChangePassword_PasswordChangeCanceled()
        {
            blnPasswordWasChanged = false;
            // Leaves blnPasswordWasChanged false, so frmPopup_FormClosed opens the dialog again.
            frmPopup.Close();
        }

        private void HTChangePassword_PasswordChanged()
        {
            blnPasswordWasChanged = true;
            frmPopup.Close();
        }

        private void linkLabelTryAgain_PreviewKeyDown(object sender, PreviewKeyDownEventArgs e)
        {
            // Lets Enter trigger Try Again. The click handler does not use its arguments, so
            // passing nulls is enough.
            if (e.KeyCode == Keys.Return) linkLabelTryAgain_Click(null, null);
        }

        private void facebookLogo_Click(object sender, EventArgs e)
        {
            CommonFunctions.OpenOnDesktop("https://www.facebook.com/example.page");
        }
    }
}

/*
 * Loads, validates and saves the automatic e-mail settings: either SMTP or MAPI sending, plus an
 * optional contact address for state data transfers. SetupUI fills the controls from the
 * facility's settings, and only then creates the settings manager that ValidateSelf asks about
 * pending changes. Save and the Test button both run ReadyToSave first. Save then writes or
 * removes settings keyed by code GUIDs and commits them with SaveSettings. The SMTP and MAPI check
 * boxes clear each other through their CheckedChanged handlers, and either one being on enables
 * the automatic e-mail group and the Test button.
 */
using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;
using Microsoft.Win32;
using System.IO;
using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.Email.SMTP;
using HiTrack_4.BusinessLayer.Email;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.Settings
{
  public partial class AutomaticEmailSettings : UserControl
  {
    #region Variables

    /// <summary>
    /// Created at the end of SetupUI. ValidateSelf reads its PendingChanges, and Save calls
    /// StoreSettings before committing.
    /// </summary>
    private SettingsManager manager;

    #endregion

    #region Constructor

    public AutomaticEmailSettings()
    {
      this.InitializeComponent();

      // Deletes any test export left in Temp\EmailTest, so a later Test click does not reuse an
      // old file.
      this.CleanTempFolder();

      this.SetupUI();
    }

    #endregion

    #region Private Methods

    private void SetupUI()
    {
      CommonFunctions.ApplyButtonTemplate(ref this.btnSave);
      CommonFunctions.ApplyButtonTemplate(ref this.btnTest);

      // Run the handlers once so the enabled states match the designer defaults before values
      // load. With None selected and SMTP off, the credentials panel, the SMTP fields, the Test
      // button and the automatic e-mail group all start disabled.
      this.rbAuthSpecify_CheckedChanged(null, null);
      this.cbSMTPEnabled_CheckedChanged(null, null);

      //load values from NICESettings
      DataTable dtMySettings = MainForm.Session.Facility.Settings.RequestTaskSettings("Auto_Email_SMTP", MainForm.Session.Facility.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id).Tables["NiceParameters"];
      this.cbSMTPEnabled.Checked = (dtMySettings.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A820'")[0]["NiceValue"].ToString() == "Y");
      if (this.cbSMTPEnabled.Checked)
      {
        this.txtSenderAddress.Text = dtMySettings.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A821'")[0]["NiceValue"].ToString();

        this.txtSMTPServer.Text = dtMySettings.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A822'")[0]["NiceValue"].ToString();
        this.txtPort.Text = dtMySettings.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A827'")[0]["NiceValue"].ToString();
        this.cbUseSSLConnection.Checked = (dtMySettings.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A826'")[0]["NiceValue"].ToString() == "Y");
        // The stored authentication type matches the numbers Save writes. "1" selects Windows. "2"
        // selects Specify and loads the user name, password and domain. Any other number selects
        // None, and a non-numeric value throws.
        switch (Convert.ToInt16(dtMySettings.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A828'")[0]["NiceValue"].ToString()))
        {
          case 1:
            this.rbAuthWindows.Checked = true;
            break;
          case 2:
            this.rbAuthSpecify.Checked = true;
            this.txtUserName.Text = dtMySettings.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A823'")[0]["NiceValue"].ToString();
            this.txtPassword.Text = dtMySettings.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A824'")[0]["NiceValue"].ToString();
            this.txtDomain.Text = dtMySettings.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A825'")[0]["NiceValue"].ToString();
            break;
          default:
            this.rbAuthNone.Checked = true;
            break;
        }

        // cbStateDataTransfers is not yet checked at this point, so this call only disables the
        // contact address box and its label.
        this.cbStateDataTransfers_CheckedChanged(null, null);
      }
      else
      {
        // The MAPI flag is read only when SMTP is off, because the two options clear each other.
        dtMySettings = MainForm.Session.Facility.Settings.RequestTaskSettings("Auto_Email_MAPI", MainForm.Session.Facility.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id).Tables["NiceParameters"];
        this.cbMAPIEnabled.Checked = (dtMySettings.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A829'")[0]["NiceValue"].ToString() == "Y");
      }

      HiTrack_4.BusinessLayer.Settings facilitySettings = MainForm.Session.Facility.Settings;
      this.txtContactEmailAddress.Text = HiTrack_4.BusinessLayer.Common.GetTransferEmailContactParameter(ref facilitySettings).Trim();
      // The box is checked only when a contact address is stored. Checking it raises its handler,
      // which unchecks it again if no encryption key is installed.
      this.cbStateDataTransfers.Checked = (this.txtContactEmailAddress.Text != String.Empty);

      // Created only after every control holds its stored value, and loaded straight away.
      this.manager = SettingsManagerFactory.CreateSettingsManager(142, this);

      this.manager.LoadNewSettings();
    }

    /// <summary>
    /// Asks the user about unsaved changes only when the manager reports some. Yes returns whether
    /// Save succeeded, No discards the changes and returns true, and any other answer returns false
    /// to keep the user here.
    /// </summary>
    internal bool ValidateSelf()
    {
      if (this.manager.PendingChanges)
      {
        DialogResult result = CommonFunctions.ValidationPrompt("Automatic E-Mail SMTP Settings");
        if (result == DialogResult.Yes) return this.Save();
        else if (result == DialogResult.No) return true;
        else return false;
      }
      else return true;
    }

    /// <summary>
    /// Checks the form field by field and returns at the first failure after showing a message. It
    /// trims the text boxes in place, so the trimmed values are what Save and the test e-mail use.
    /// The SMTP fields are checked only when SMTP is enabled.
    /// </summary>
    public bool ReadyToSave()
    {
      if (this.cbSMTPEnabled.Checked)
      {
        this.txtSenderAddress.Text = this.txtSenderAddress.Text.Trim();
        if (this.txtSenderAddress.Text == String.Empty)
        {
          MessageBox.Show("Sender E-Mail address cannot be empty.", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
          return false;
        }
        else if (this.txtSenderAddress.Text.IndexOf("@") < 0)
        {
          MessageBox.Show("Sender E-Mail does not appear to be a valid e-mail address.", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
          return false;
        }

        this.txtSMTPServer.Text = this.txtSMTPServer.Text.Trim();
        if (this.txtSMTPServer.Text == String.Empty)
        {
          MessageBox.Show("SMTP Server cannot be empty.", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
          return false;
        }

        this.txtPort.Text = this.txtPort.Text.Trim();
        if (this.txtPort.Text == String.Empty)
        {
          MessageBox.Show("Port cannot be empty.", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
          return false;
        }
        else
        {
          try
          {
            // Convert.ToInt16 throws on text like "abc" or on values beyond the Int16 range, and
            // the catch below turns that into a message.
            Int16 intPort = Convert.ToInt16(this.txtPort.Text);
            if (intPort < 0 || intPort > 65536)
            {
              MessageBox.Show("Port must be between 0 and 65536.", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
              return false;
            }
          }
          catch
          {
            MessageBox.Show("Port must be a number between 0 and 65536.", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
            return false;
          }
        }

        // Domain is trimmed but may stay empty. User name and password are both required.
        if (this.rbAuthSpecify.Checked)
        {
          this.txtUserName.Text = this.txtUserName.Text.Trim();
          this.txtPassword.Text = this.txtPassword.Text.Trim();
          this.txtDomain.Text = this.txtDomain.Text.Trim();
          if (this.txtUserName.Text == String.Empty)
          {
            MessageBox.Show("User Name cannot be empty.", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
            return false;
          }
          else if (this.txtPassword.Text == String.Empty)
          {
            MessageBox.Show("Password cannot be empty.", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
            return false;
          }
        }
      }

      // The contact address is validated whenever the box is checked, whether SMTP or MAPI is in
      // use.
      if (this.cbStateDataTransfers.Checked)
      {
        this.txtContactEmailAddress.Text = this.txtContactEmailAddress.Text.Trim();
        if (this.txtContactEmailAddress.Text == String.Empty)
        {
          MessageBox.Show("Contact E-Mail address cannot be empty.", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
          return false;
        }
        else if (this.txtContactEmailAddress.Text.IndexOf("@") < 0)
        {
          MessageBox.Show("Contact E-Mail does not appear to be a valid e-mail address.", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
          return false;
        }
      }

      return true;
    }

    /// <summary>
    /// Runs ReadyToSave, then updates the in-memory settings, stores the manager's state and
    /// commits with SaveSettings. It returns false on failed validation or a failed commit.
    /// </summary>
    private bool Save()
    {
      //validate settings
      if (!this.ReadyToSave()) return false;
      
      //save values to NICESettings
      if (this.cbSMTPEnabled.Checked)
      {
        string strConnection = (this.cbUseSSLConnection.Checked ? "Y" : "N");
        
        int intAuthType = 0;
        DataTable dtFormSettings;
        // None and Windows authentication carry no credentials, so any stored user name, password
        // and domain rows are removed. The settings are reloaded before the Setting table is read,
        // and that table is used only to look up row ids.
        if (this.rbAuthNone.Checked || this.rbAuthWindows.Checked)
        {
          MainForm.Session.Facility.Settings.LoadData();
          dtFormSettings = MainForm.Session.Facility.Settings.GetAllSettingsDataSet().Tables["Setting"];

          this.RemoveSettingHelper(ref dtFormSettings, "4415242A-BBBB-4398-9230-045D3CE5A823");
          this.RemoveSettingHelper(ref dtFormSettings, "4415242A-BBBB-4398-9230-045D3CE5A824");
          this.RemoveSettingHelper(ref dtFormSettings, "4415242A-BBBB-4398-9230-045D3CE5A825");
        }

        // intAuthType stays 0 for None. SetupUI maps the 0, 1 and 2 written here back to the radio
        // buttons.
        if (this.rbAuthWindows.Checked) intAuthType = 1;
        if (this.rbAuthSpecify.Checked)
        {
          intAuthType = 2;
          MainForm.Session.Facility.Settings.AddorModifySetting(new Guid("4415242A-BBBB-4398-9230-045D3CE5A823"), "U", MainForm.Session.User.Id, this.txtUserName.Text.ToString(), this.txtUserName.Text.ToString());
          MainForm.Session.Facility.Settings.AddorModifySetting(new Guid("4415242A-BBBB-4398-9230-045D3CE5A824"), "U", MainForm.Session.User.Id, this.txtPassword.Text.ToString(), this.txtPassword.Text.ToString());
          MainForm.Session.Facility.Settings.AddorModifySetting(new Guid("4415242A-BBBB-4398-9230-045D3CE5A825"), "U", MainForm.Session.User.Id, this.txtDomain.Text.ToString(), this.txtDomain.Text.ToString());
        }
        MainForm.Session.Facility.Settings.AddorModifySetting(new Guid("4415242A-BBBB-4398-9230-045D3CE5A820"), "U", MainForm.Session.User.Id, "Y", "Y");
        MainForm.Session.Facility.Settings.AddorModifySetting(new Guid("4415242A-BBBB-4398-9230-045D3CE5A821"), "U", MainForm.Session.User.Id, this.txtSenderAddress.Text, this.txtSenderAddress.Text);

        MainForm.Session.Facility.Settings.AddorModifySetting(new Guid("4415242A-BBBB-4398-9230-045D3CE5A822"), "U", MainForm.Session.User.Id, this.txtSMTPServer.Text, this.txtSMTPServer.Text);
        MainForm.Session.Facility.Settings.AddorModifySetting(new Guid("4415242A-BBBB-4398-9230-045D3CE5A827"), "U", MainForm.Session.User.Id, this.txtPort.Text, this.txtPort.Text);
        MainForm.Session.Facility.Settings.AddorModifySetting(new Guid("4415242A-BBBB-4398-9230-045D3CE5A826"), "U", MainForm.Session.User.Id, strConnection, strConnection);
        MainForm.Session.Facility.Settings.AddorModifySetting(new Guid("4415242A-BBBB-4398-9230-045D3CE5A828"), "U", MainForm.Session.User.Id, intAuthType.ToString(), intAuthType.ToString());
      }
      else
      {
        // With SMTP off, every SMTP setting is removed, including the enabled flag, so SetupUI
        // then finds no SMTP row for that code.
        MainForm.Session.Facility.Settings.LoadData();
        DataTable dtFormSettings = MainForm.Session.Facility.Settings.GetAllSettingsDataSet().Tables["Setting"];

        this.RemoveSettingHelper(ref dtFormSettings, "4415242A-BBBB-4398-9230-045D3CE5A820");
        this.RemoveSettingHelper(ref dtFormSettings, "4415242A-BBBB-4398-9230-045D3CE5A823");
        this.RemoveSettingHelper(ref dtFormSettings, "4415242A-BBBB-4398-9230-045D3CE5A824");
        this.RemoveSettingHelper(ref dtFormSettings, "4415242A-BBBB-4398-9230-045D3CE5A825");
        this.RemoveSettingHelper(ref dtFormSettings, "4415242A-BBBB-4398-9230-045D3CE5A821");
        this.RemoveSettingHelper(ref dtFormSettings, "4415242A-BBBB-4398-9230-045D3CE5A822");
        this.RemoveSettingHelper(ref dtFormSettings, "4415242A-BBBB-4398-9230-045D3CE5A827");
        this.RemoveSettingHelper(ref dtFormSettings, "4415242A-BBBB-4398-9230-045D3CE5A826");
        this.RemoveSettingHelper(ref dtFormSettings, "4415242A-BBBB-4398-9230-045D3CE5A828");

        // MAPI is stored as "Y" only when enabled. Otherwise its row is removed rather than set to
        // "N".
        if (this.cbMAPIEnabled.Checked)
        {
          MainForm.Session.Facility.Settings.AddorModifySetting(new Guid("4415242A-BBBB-4398-9230-045D3CE5A829"), "U", MainForm.Session.User.Id, "Y", "Y");
        }
        else
        {
          this.RemoveSettingHelper(ref dtFormSettings, "4415242A-BBBB-4398-9230-045D3CE5A829");
        }
      }

      HiTrack_4.BusinessLayer.Settings facilitySettings = MainForm.Session.Facility.Settings;
      // An unchecked box stores an empty address, which SetupUI reads as "state data transfers
      // off".
      if (this.cbStateDataTransfers.Checked) HiTrack_4.BusinessLayer.Common.SetTransferEmailContactParameter(ref facilitySettings, this.txtContactEmailAddress.Text.Trim());
      else HiTrack_4.BusinessLayer.Common.SetTransferEmailContactParameter(ref facilitySettings, String.Empty);

      // Clears the test export so a later test builds a fresh file from the saved settings.
      this.CleanTempFolder();

      this.manager.StoreSettings();

      if (!MainForm.Session.Facility.Settings.SaveSettings())
      {
        //the saving wasn't successful, so notify the user.
        MessageBox.Show("An error occurrend when saving settings.\n\nPlease log out of HI*TRACK, log back in, and try again.", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
        return false;
      }
      else
      {
        MessageBox.Show("Settings saved successfully.", "HI*TRACK 4");
        return true;
      }
    }

    /// <summary>
    /// Returns the first file already in Temp\EmailTest if there is one. Otherwise it exports baby
    /// records with birth dates from one day ago until now into that folder. Any exception, or an
    /// export that leaves no file, yields an empty string, and callers skip the attachment because
    /// File.Exists is false for it.
    /// </summary>
    private string GenerateTestDataTransfer()
    {
      if (System.IO.Directory.Exists(System.IO.Path.Combine(Application.StartupPath, "Temp", "EmailTest") + System.IO.Path.DirectorySeparatorChar))
      {
        string[] files = System.IO.Directory.GetFiles(System.IO.Path.Combine(Application.StartupPath, "Temp", "EmailTest") + System.IO.Path.DirectorySeparatorChar);
        if (files.Length > 0) return files[0];
      }

      System.IO.Directory.CreateDirectory(System.IO.Path.Combine(Application.StartupPath, "Temp", "EmailTest") + System.IO.Path.DirectorySeparatorChar);

      try
      {
        HiTrack_4.BusinessLayer.Settings settings = MainForm.Session.Facility.Settings;

        HTBabyInfoExporter Exporter = new HTBabyInfoExporter(HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.ConnectString, Application.StartupPath, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Name, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name, ref settings, HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.Timeout);
        string strFileLocation = Exporter.ExportBabyInfoBasedOnBirthDate(DateTime.Now.AddDays(-1), DateTime.Now, System.IO.Path.Combine(Application.StartupPath, "Temp", "EmailTest") + System.IO.Path.DirectorySeparatorChar);
        if (File.Exists(strFileLocation))
        {
          return strFileLocation;
        }
      }
      catch
      {
      }

      return String.Empty;
    }

    /// <summary>
    /// Deletes the files first because Directory.Delete only removes an empty folder. Every
    /// exception is swallowed, so a locked file or a subfolder leaves the folder in place silently.
    /// </summary>
    private void CleanTempFolder()
    {
      try
      {
        if (System.IO.Directory.Exists(System.IO.Path.Combine(Application.StartupPath, "Temp", "EmailTest") + System.IO.Path.DirectorySeparatorChar))
        {
          string[] files = System.IO.Directory.GetFiles(System.IO.Path.Combine(Application.StartupPath, "Temp", "EmailTest") + System.IO.Path.DirectorySeparatorChar);
          foreach (string file in files) File.Delete(file);
          System.IO.Directory.Delete(System.IO.Path.Combine(Application.StartupPath, "Temp", "EmailTest") + System.IO.Path.DirectorySeparatorChar);
        }
      }
      catch
      {
      }
    }

    #endregion

    #region Private Properties

    /// <summary>
    /// Disabling the group also unchecks State Data Transfers. That raises its handler, which
    /// disables the contact address box and its label, and it also turns off the Test button.
    /// </summary>
    private bool AutomaticEmailGroupBoxEnabled
    {
      get { return this.gbAutomaticEmail.Enabled; }
      set
      {
        this.gbAutomaticEmail.Enabled = value;
        this.btnTest.Enabled = value;
        if (!value) this.cbStateDataTransfers.Checked = false;
      }
    }

    #endregion

    #region Event Handlers

    private void rbAuthSpecify_CheckedChanged(object sender, EventArgs e)
    {
      this.pnlSMTPServerCredentials.Enabled = this.rbAuthSpecify.Checked;
    }

    private void cbSMTPEnabled_CheckedChanged(object sender, EventArgs e)
    {
      // The chained assignment enables or disables all of these controls from the single Checked
      // value.
      this.btnTest.Enabled = this.txtPort.Enabled = this.cbUseSSLConnection.Enabled = this.rbAuthWindows.Enabled = this.rbAuthSpecify.Enabled = this.rbAuthNone.Enabled = this.txtUserName.Enabled = this.txtSMTPServer.Enabled = this.txtSenderAddress.Enabled = this.txtPassword.Enabled = this.txtDomain.Enabled = this.cbSMTPEnabled.Checked;
      // On a fresh enable with no sender address, the SSL handler sets a default port. With SSL
      // off and the port empty, the port becomes "25".
      if (this.cbSMTPEnabled.Checked && this.txtSenderAddress.Text.Trim() == String.Empty) this.cbUseSSLConnection_CheckedChanged(null, null);
      // Unchecking MAPI raises cbMAPIEnabled_CheckedChanged. That handler re-enables the SMTP
      // group, because MAPI is now off.
      if (this.cbSMTPEnabled.Checked && this.cbMAPIEnabled.Checked) this.cbMAPIEnabled.Checked = false;
      this.gbMAPI.Enabled = !this.cbSMTPEnabled.Checked;
      this.AutomaticEmailGroupBoxEnabled = (this.cbSMTPEnabled.Checked || this.cbMAPIEnabled.Checked);
    }

    private void btnTest_Click(object sender, EventArgs e)
    {
      if (!this.ReadyToSave()) return;

      //Prepare email.
      string strSubject = "HI*TRACK 4 Test Email - Generated on " + DateTime.Now.ToShortDateString() + " at " + DateTime.Now.ToShortTimeString();
      string strBody = "This is a test email message generated by the HI*TRACK 4 program.";

      if (this.cbSMTPEnabled.Checked)
      {
        MessageParameters Message = new MessageParameters();
        ServerParameters Server = new ServerParameters();

        Server.strSMTPServerAddress = txtSMTPServer.Text.Trim();
        Server.bUseSSLConnection = this.cbUseSSLConnection.Checked;
        Server.iPort = Convert.ToInt16(this.txtPort.Text.Trim());
        if (this.rbAuthNone.Checked) Server.AuthenticationType = ServerParameters.Authentication.None;
        if (this.rbAuthWindows.Checked) Server.AuthenticationType = ServerParameters.Authentication.Windows;
        if (this.rbAuthSpecify.Checked)
        {
          Server.AuthenticationType = ServerParameters.Authentication.Specify;
          Server.strAuthenticationUsername = this.txtUserName.Text;
          Server.strAuthenticationPassword = this.txtPassword.Text;
          Server.strAuthenticationDomain = this.txtDomain.Text;
        }

        Message.strFrom = this.txtSenderAddress.Text;

        if (this.cbStateDataTransfers.Checked)
        {
          Message.strTo = this.txtContactEmailAddress.Text;
          strBody += Environment.NewLine + Environment.NewLine + "Do not merge the attached test file.";
          string strFileLocation = GenerateTestDataTransfer();
          if (File.Exists(strFileLocation))
          {
            Message.strAttachmentFullPaths = new string[1];
            Message.strAttachmentFullPaths[0] = strFileLocation;
          }
        }

        Message.strSubject = strSubject;
        Message.strBody = strBody;
        
        // The SMTP test message is handed to a preview dialog together with the server parameters.
        MailPreview Preview = new MailPreview();
        Preview.PrepareForm("Test Email", Message, Server);
        Preview.ShowDialog();
      }
      else if (this.cbMAPIEnabled.Checked)
      {
        // The MAPI test is shown through MAPI's own send pop-up. The trimmed contact address is
        // the only recipient added.
        MAPI Mapi = new MAPI();

        if (this.cbStateDataTransfers.Checked)
        {
          Mapi.AddRecipientTo(this.txtContactEmailAddress.Text.Trim());
          strBody += Environment.NewLine + Environment.NewLine + "Do not merge the attached test file.";
          string strFileLocation = GenerateTestDataTransfer();
          if (File.Exists(strFileLocation)) Mapi.AddAttachment(strFileLocation);
        }

        Mapi.SendMailPopup(strSubject, strBody);
      }
    }

    private void btnSave_Click(object sender, EventArgs e)
    {
      this.Save();
    }

    /// <summary>
    /// Finds the setting row whose parameter_code equals the given code and removes the setting by
    /// that row's id. Only the first match is removed, and a code with no row is ignored.
    /// </summary>
    private void RemoveSettingHelper(ref DataTable dtFormSettings, string Parameter_Code)
    {
      DataRow[] rows = dtFormSettings.Select("parameter_code='" + Parameter_Code + "'");
      if (rows.Length == 0) return;
      
      MainForm.Session.Facility.Settings.RemoveSetting(new Guid(rows[0]["id"].ToString()));
    }

    private void cbUseSSLConnection_CheckedChanged(object sender, EventArgs e)
    {
      // Only the standard defaults are swapped: 25 or empty becomes 465 when SSL is turned on, and
      // 465 or empty becomes 25 when it is turned off. A custom port such as 587 is left as typed.
      if (this.cbUseSSLConnection.Checked && (this.txtPort.Text == "25" || this.txtPort.Text == String.Empty)) this.txtPort.Text = "465";
      else if (!this.cbUseSSLConnection.Checked && (this.txtPort.Text == "465" || this.txtPort.Text == String.Empty)) this.txtPort.Text = "25";
    }

    private void cbStateDataTransfers_CheckedChanged(object sender, EventArgs e)
    {
      if (this.cbStateDataTransfers.Checked)
      {
        bool fromDatabase = false;

        // State data transfer files need an encryption key, so an empty key value refuses the
        // check.
        if (MainForm.Session.Facility.Settings.RequestSettingValue("Encryption_Key", Guid.Empty, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref fromDatabase).Trim() == String.Empty)
        {
          MessageBox.Show("An Encryption Key is not installed, so state data transfer files cannot be generated.\n\nYou can resolve this problem by going to Key Management in Tools.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
          // Unchecking here re-enters this handler with the box unchecked, and both passes end by
          // disabling the contact fields.
          this.cbStateDataTransfers.Checked = false;
        }
      }

      this.txtContactEmailAddress.Enabled = this.lblContactEmailAddress.Enabled = this.cbStateDataTransfers.Checked;
    }

    private void cbMAPIEnabled_CheckedChanged(object sender, EventArgs e)
    {
      // Mirrors the SMTP handler: enabling MAPI unchecks SMTP, and that handler's run re-enables
      // the MAPI group because SMTP is then off.
      if (this.cbSMTPEnabled.Checked && this.cbMAPIEnabled.Checked) this.cbSMTPEnabled.Checked = false;
      this.gbSMTP.Enabled = !this.cbMAPIEnabled.Checked;
      this.AutomaticEmailGroupBoxEnabled = (this.cbSMTPEnabled.Checked || this.cbMAPIEnabled.Checked);
    }
    
    #endregion

    #region Forwarding Events for Accept and Cancel Buttons on Dialog
    /// <summary>
    /// While focus is inside this control, the parent form's accept key triggers Save. Leave clears
    /// it again so other pages are not affected.
    /// </summary>
    private void AutomaticEmailSettings_Enter(object sender, EventArgs e)
    {
      this.ParentForm.AcceptButton = this.btnSave;
    }

    private void AutomaticEmailSettings_Leave(object sender, EventArgs e)
    {
      this.ParentForm.AcceptButton = null;
    }
    #endregion
  }
}

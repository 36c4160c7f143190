namespace HiTrack_4_Win_PL.Controls.Settings
{
  partial class AutomaticEmailSettings
  {
    private System.ComponentModel.IContainer components = null;

    protected override void Dispose(bool disposing)
    {
      if (disposing && (components != null))
      {
        components.Dispose();
      }
      base.Dispose(disposing);
    }

    #region Component Designer generated code

    private void InitializeComponent()
    {
      System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(AutomaticEmailSettings));
      this.gbSMTP = new System.Windows.Forms.GroupBox();
      this.label1 = new System.Windows.Forms.Label();
      this.txtPort = new System.Windows.Forms.TextBox();
      this.pnlSMTPServerCredentials = new System.Windows.Forms.Panel();
      this.label14 = new System.Windows.Forms.Label();
      this.label11 = new System.Windows.Forms.Label();
      this.txtDomain = new System.Windows.Forms.TextBox();
      this.txtUserName = new System.Windows.Forms.TextBox();
      this.label13 = new System.Windows.Forms.Label();
      this.label12 = new System.Windows.Forms.Label();
      this.txtPassword = new System.Windows.Forms.TextBox();
      this.cbSMTPEnabled = new System.Windows.Forms.CheckBox();
      this.rbAuthSpecify = new System.Windows.Forms.RadioButton();
      this.label8 = new System.Windows.Forms.Label();
      this.rbAuthWindows = new System.Windows.Forms.RadioButton();
      this.label2 = new System.Windows.Forms.Label();
      this.txtSenderAddress = new System.Windows.Forms.TextBox();
      this.cbUseSSLConnection = new System.Windows.Forms.CheckBox();
      this.rbAuthNone = new System.Windows.Forms.RadioButton();
      this.txtSMTPServer = new System.Windows.Forms.TextBox();
      this.label9 = new System.Windows.Forms.Label();
      this.label10 = new System.Windows.Forms.Label();
      this.btnSave = new System.Windows.Forms.Button();
      this.btnTest = new System.Windows.Forms.Button();
      this.gbMAPI = new System.Windows.Forms.GroupBox();
      this.label4 = new System.Windows.Forms.Label();
      this.cbMAPIEnabled = new System.Windows.Forms.CheckBox();
      this.gbAutomaticEmail = new System.Windows.Forms.GroupBox();
      this.txtContactEmailAddress = new System.Windows.Forms.TextBox();
      this.lblContactEmailAddress = new System.Windows.Forms.Label();
      this.cbStateDataTransfers = new System.Windows.Forms.CheckBox();
      this.gbSMTP.SuspendLayout();
      this.pnlSMTPServerCredentials.SuspendLayout();
      this.gbMAPI.SuspendLayout();
      this.gbAutomaticEmail.SuspendLayout();
      this.SuspendLayout();
      // 
      // gbSMTP
      // 
      this.gbSMTP.Controls.Add(this.label1);
      this.gbSMTP.Controls.Add(this.txtPort);
      this.gbSMTP.Controls.Add(this.pnlSMTPServerCredentials);
      this.gbSMTP.Controls.Add(this.cbSMTPEnabled);
      this.gbSMTP.Controls.Add(this.rbAuthSpecify);
      this.gbSMTP.Controls.Add(this.label8);
      this.gbSMTP.Controls.Add(this.rbAuthWindows);
      this.gbSMTP.Controls.Add(this.label2);
      this.gbSMTP.Controls.Add(this.txtSenderAddress);
      this.gbSMTP.Controls.Add(this.cbUseSSLConnection);
      this.gbSMTP.Controls.Add(this.rbAuthNone);
      this.gbSMTP.Controls.Add(this.txtSMTPServer);
      this.gbSMTP.Controls.Add(this.label9);
      this.gbSMTP.Controls.Add(this.label10);
      this.gbSMTP.Location = new System.Drawing.Point(3, 2);
      this.gbSMTP.Name = "gbSMTP";
      this.gbSMTP.Size = new System.Drawing.Size(653, 251);
      this.gbSMTP.TabIndex = 7;
      this.gbSMTP.TabStop = false;
      this.gbSMTP.Text = "SMTP E-Mail";
      // 
      // label1
      // 
      this.label1.AutoSize = true;
      this.label1.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.label1.ForeColor = System.Drawing.Color.Black;
      this.label1.Location = new System.Drawing.Point(498, 63);
      this.label1.Name = "label1";
      this.label1.Size = new System.Drawing.Size(32, 15);
      this.label1.TabIndex = 23;
      this.label1.Text = "Port:";
      // 
      // txtPort
      // 
      this.txtPort.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.txtPort.Location = new System.Drawing.Point(530, 61);
      this.txtPort.MaxLength = 1024;
      this.txtPort.Name = "txtPort";
      this.txtPort.Size = new System.Drawing.Size(62, 21);
      this.txtPort.TabIndex = 7;
      // 
      // pnlSMTPServerCredentials
      // 
      this.pnlSMTPServerCredentials.Controls.Add(this.label14);
      this.pnlSMTPServerCredentials.Controls.Add(this.label11);
      this.pnlSMTPServerCredentials.Controls.Add(this.txtDomain);
      this.pnlSMTPServerCredentials.Controls.Add(this.txtUserName);
      this.pnlSMTPServerCredentials.Controls.Add(this.label13);
      this.pnlSMTPServerCredentials.Controls.Add(this.label12);
      this.pnlSMTPServerCredentials.Controls.Add(this.txtPassword);
      this.pnlSMTPServerCredentials.Location = new System.Drawing.Point(92, 142);
      this.pnlSMTPServerCredentials.Name = "pnlSMTPServerCredentials";
      this.pnlSMTPServerCredentials.Size = new System.Drawing.Size(389, 107);
      this.pnlSMTPServerCredentials.TabIndex = 19;
      // 
      // label14
      // 
      this.label14.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.label14.Location = new System.Drawing.Point(3, 87);
      this.label14.Name = "label14";
      this.label14.Size = new System.Drawing.Size(105, 16);
      this.label14.TabIndex = 11;
      this.label14.Text = "(may be optional)";
      // 
      // label11
      // 
      this.label11.AutoSize = true;
      this.label11.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.label11.ForeColor = System.Drawing.Color.Black;
      this.label11.Location = new System.Drawing.Point(10, 6);
      this.label11.Name = "label11";
      this.label11.Size = new System.Drawing.Size(74, 15);
      this.label11.TabIndex = 13;
      this.label11.Text = "User Name:";
      // 
      // txtDomain
      // 
      this.txtDomain.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.txtDomain.Location = new System.Drawing.Point(86, 66);
      this.txtDomain.MaxLength = 1024;
      this.txtDomain.Name = "txtDomain";
      this.txtDomain.Size = new System.Drawing.Size(143, 21);
      this.txtDomain.TabIndex = 2;
      // 
      // txtUserName
      // 
      this.txtUserName.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.txtUserName.Location = new System.Drawing.Point(85, 3);
      this.txtUserName.MaxLength = 1024;
      this.txtUserName.Name = "txtUserName";
      this.txtUserName.Size = new System.Drawing.Size(143, 21);
      this.txtUserName.TabIndex = 0;
      // 
      // label13
      // 
      this.label13.AutoSize = true;
      this.label13.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.label13.ForeColor = System.Drawing.Color.Black;
      this.label13.Location = new System.Drawing.Point(30, 69);
      this.label13.Name = "label13";
      this.label13.Size = new System.Drawing.Size(54, 15);
      this.label13.TabIndex = 17;
      this.label13.Text = "Domain:";
      // 
      // label12
      // 
      this.label12.AutoSize = true;
      this.label12.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.label12.ForeColor = System.Drawing.Color.Black;
      this.label12.Location = new System.Drawing.Point(18, 38);
      this.label12.Name = "label12";
      this.label12.Size = new System.Drawing.Size(66, 15);
      this.label12.TabIndex = 15;
      this.label12.Text = "Password:";
      // 
      // txtPassword
      // 
      this.txtPassword.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.txtPassword.Location = new System.Drawing.Point(85, 35);
      this.txtPassword.MaxLength = 1024;
      this.txtPassword.Name = "txtPassword";
      this.txtPassword.PasswordChar = '*';
      this.txtPassword.Size = new System.Drawing.Size(143, 21);
      this.txtPassword.TabIndex = 1;
      this.txtPassword.UseSystemPasswordChar = true;
      // 
      // cbSMTPEnabled
      // 
      this.cbSMTPEnabled.AutoSize = true;
      this.cbSMTPEnabled.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.cbSMTPEnabled.ForeColor = System.Drawing.Color.Black;
      this.cbSMTPEnabled.Location = new System.Drawing.Point(21, 15);
      this.cbSMTPEnabled.Name = "cbSMTPEnabled";
      this.cbSMTPEnabled.Size = new System.Drawing.Size(194, 19);
      this.cbSMTPEnabled.TabIndex = 0;
      this.cbSMTPEnabled.Text = "Use SMTP for sending e-mails";
      this.cbSMTPEnabled.UseVisualStyleBackColor = true;
      this.cbSMTPEnabled.CheckedChanged += new System.EventHandler(this.cbSMTPEnabled_CheckedChanged);
      // 
      // rbAuthSpecify
      // 
      this.rbAuthSpecify.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.rbAuthSpecify.ForeColor = System.Drawing.Color.Black;
      this.rbAuthSpecify.Location = new System.Drawing.Point(403, 116);
      this.rbAuthSpecify.Name = "rbAuthSpecify";
      this.rbAuthSpecify.Size = new System.Drawing.Size(72, 20);
      this.rbAuthSpecify.TabIndex = 6;
      this.rbAuthSpecify.Text = "Specifiy";
      this.rbAuthSpecify.CheckedChanged += new System.EventHandler(this.rbAuthSpecify_CheckedChanged);
      // 
      // label8
      // 
      this.label8.AutoSize = true;
      this.label8.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.label8.ForeColor = System.Drawing.Color.Black;
      this.label8.Location = new System.Drawing.Point(56, 63);
      this.label8.Name = "label8";
      this.label8.Size = new System.Drawing.Size(119, 15);
      this.label8.TabIndex = 5;
      this.label8.Text = "Your E-Mail Address:";
      // 
      // rbAuthWindows
      // 
      this.rbAuthWindows.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.rbAuthWindows.ForeColor = System.Drawing.Color.Black;
      this.rbAuthWindows.Location = new System.Drawing.Point(266, 116);
      this.rbAuthWindows.Name = "rbAuthWindows";
      this.rbAuthWindows.Size = new System.Drawing.Size(114, 20);
      this.rbAuthWindows.TabIndex = 5;
      this.rbAuthWindows.Text = "Windows Login";
      // 
      // label2
      // 
      this.label2.AutoSize = true;
      this.label2.Location = new System.Drawing.Point(18, 40);
      this.label2.Name = "label2";
      this.label2.Size = new System.Drawing.Size(328, 13);
      this.label2.TabIndex = 3;
      this.label2.Text = "E-mails that HI*TRACK generates will be sent via your SMTP server.";
      // 
      // txtSenderAddress
      // 
      this.txtSenderAddress.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.txtSenderAddress.Location = new System.Drawing.Point(177, 61);
      this.txtSenderAddress.MaxLength = 1024;
      this.txtSenderAddress.Name = "txtSenderAddress";
      this.txtSenderAddress.Size = new System.Drawing.Size(298, 21);
      this.txtSenderAddress.TabIndex = 2;
      // 
      // cbUseSSLConnection
      // 
      this.cbUseSSLConnection.AutoSize = true;
      this.cbUseSSLConnection.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.cbUseSSLConnection.ForeColor = System.Drawing.Color.Black;
      this.cbUseSSLConnection.Location = new System.Drawing.Point(501, 92);
      this.cbUseSSLConnection.Name = "cbUseSSLConnection";
      this.cbUseSSLConnection.Size = new System.Drawing.Size(141, 19);
      this.cbUseSSLConnection.TabIndex = 8;
      this.cbUseSSLConnection.Text = "Use SSL Connection";
      this.cbUseSSLConnection.UseVisualStyleBackColor = true;
      this.cbUseSSLConnection.CheckedChanged += new System.EventHandler(this.cbUseSSLConnection_CheckedChanged);
      // 
      // rbAuthNone
      // 
      this.rbAuthNone.Checked = true;
      this.rbAuthNone.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.rbAuthNone.ForeColor = System.Drawing.Color.Black;
      this.rbAuthNone.Location = new System.Drawing.Point(178, 116);
      this.rbAuthNone.Name = "rbAuthNone";
      this.rbAuthNone.Size = new System.Drawing.Size(56, 20);
      this.rbAuthNone.TabIndex = 4;
      this.rbAuthNone.TabStop = true;
      this.rbAuthNone.Text = "None";
      // 
      // txtSMTPServer
      // 
      this.txtSMTPServer.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.txtSMTPServer.Location = new System.Drawing.Point(177, 90);
      this.txtSMTPServer.MaxLength = 1024;
      this.txtSMTPServer.Name = "txtSMTPServer";
      this.txtSMTPServer.Size = new System.Drawing.Size(298, 21);
      this.txtSMTPServer.TabIndex = 3;
      // 
      // label9
      // 
      this.label9.AutoSize = true;
      this.label9.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.label9.ForeColor = System.Drawing.Color.Black;
      this.label9.Location = new System.Drawing.Point(96, 93);
      this.label9.Name = "label9";
      this.label9.Size = new System.Drawing.Size(80, 15);
      this.label9.TabIndex = 7;
      this.label9.Text = "SMTP Server:";
      // 
      // label10
      // 
      this.label10.AutoSize = true;
      this.label10.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.label10.ForeColor = System.Drawing.Color.Black;
      this.label10.Location = new System.Drawing.Point(89, 119);
      this.label10.Name = "label10";
      this.label10.Size = new System.Drawing.Size(87, 15);
      this.label10.TabIndex = 9;
      this.label10.Text = "Authentication:";
      // 
      // btnSave
      // 
      this.btnSave.Location = new System.Drawing.Point(581, 402);
      this.btnSave.Name = "btnSave";
      this.btnSave.Size = new System.Drawing.Size(75, 23);
      this.btnSave.TabIndex = 10;
      this.btnSave.Text = "Save";
      this.btnSave.UseVisualStyleBackColor = true;
      this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
      // 
      // btnTest
      // 
      this.btnTest.Location = new System.Drawing.Point(480, 402);
      this.btnTest.Name = "btnTest";
      this.btnTest.Size = new System.Drawing.Size(75, 23);
      this.btnTest.TabIndex = 9;
      this.btnTest.Text = "Test";
      this.btnTest.UseVisualStyleBackColor = true;
      this.btnTest.Click += new System.EventHandler(this.btnTest_Click);
      // 
      // gbMAPI
      // 
      this.gbMAPI.Controls.Add(this.label4);
      this.gbMAPI.Controls.Add(this.cbMAPIEnabled);
      this.gbMAPI.Location = new System.Drawing.Point(3, 255);
      this.gbMAPI.Name = "gbMAPI";
      this.gbMAPI.Size = new System.Drawing.Size(654, 75);
      this.gbMAPI.TabIndex = 8;
      this.gbMAPI.TabStop = false;
      this.gbMAPI.Text = "MAPI E-Mail";
      // 
      // label4
      // 
      this.label4.Location = new System.Drawing.Point(18, 42);
      this.label4.Name = "label4";
      this.label4.Size = new System.Drawing.Size(632, 31);
      this.label4.TabIndex = 3;
      this.label4.Text = resources.GetString("label4.Text");
      // 
      // cbMAPIEnabled
      // 
      this.cbMAPIEnabled.AutoSize = true;
      this.cbMAPIEnabled.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.cbMAPIEnabled.ForeColor = System.Drawing.Color.Black;
      this.cbMAPIEnabled.Location = new System.Drawing.Point(21, 18);
      this.cbMAPIEnabled.Name = "cbMAPIEnabled";
      this.cbMAPIEnabled.Size = new System.Drawing.Size(189, 19);
      this.cbMAPIEnabled.TabIndex = 2;
      this.cbMAPIEnabled.Text = "Use MAPI for sending e-mails";
      this.cbMAPIEnabled.UseVisualStyleBackColor = true;
      this.cbMAPIEnabled.CheckedChanged += new System.EventHandler(this.cbMAPIEnabled_CheckedChanged);
      // 
      // gbAutomaticEmail
      // 
      this.gbAutomaticEmail.Controls.Add(this.txtContactEmailAddress);
      this.gbAutomaticEmail.Controls.Add(this.lblContactEmailAddress);
      this.gbAutomaticEmail.Controls.Add(this.cbStateDataTransfers);
      this.gbAutomaticEmail.Location = new System.Drawing.Point(3, 332);
      this.gbAutomaticEmail.Name = "gbAutomaticEmail";
      this.gbAutomaticEmail.Size = new System.Drawing.Size(653, 68);
      this.gbAutomaticEmail.TabIndex = 9;
      this.gbAutomaticEmail.TabStop = false;
      this.gbAutomaticEmail.Text = "Automatic E-Mail Generation";
      // 
      // txtContactEmailAddress
      // 
      this.txtContactEmailAddress.Enabled = false;
      this.txtContactEmailAddress.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.txtContactEmailAddress.Location = new System.Drawing.Point(177, 38);
      this.txtContactEmailAddress.MaxLength = 1024;
      this.txtContactEmailAddress.Name = "txtContactEmailAddress";
      this.txtContactEmailAddress.Size = new System.Drawing.Size(298, 21);
      this.txtContactEmailAddress.TabIndex = 7;
      // 
      // lblContactEmailAddress
      // 
      this.lblContactEmailAddress.AutoSize = true;
      this.lblContactEmailAddress.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.lblContactEmailAddress.ForeColor = System.Drawing.Color.Black;
      this.lblContactEmailAddress.Location = new System.Drawing.Point(37, 41);
      this.lblContactEmailAddress.Name = "lblContactEmailAddress";
      this.lblContactEmailAddress.Size = new System.Drawing.Size(137, 15);
      this.lblContactEmailAddress.TabIndex = 6;
      this.lblContactEmailAddress.Text = "Contact E-Mail Address:";
      // 
      // cbStateDataTransfers
      // 
      this.cbStateDataTransfers.AutoSize = true;
      this.cbStateDataTransfers.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.cbStateDataTransfers.ForeColor = System.Drawing.Color.Black;
      this.cbStateDataTransfers.Location = new System.Drawing.Point(21, 19);
      this.cbStateDataTransfers.Name = "cbStateDataTransfers";
      this.cbStateDataTransfers.Size = new System.Drawing.Size(139, 19);
      this.cbStateDataTransfers.TabIndex = 5;
      this.cbStateDataTransfers.Text = "State Data Transfers";
      this.cbStateDataTransfers.UseVisualStyleBackColor = true;
      this.cbStateDataTransfers.CheckedChanged += new System.EventHandler(this.cbStateDataTransfers_CheckedChanged);
      // 
      // AutomaticEmailSettings
      // 
      this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
      this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
      this.Controls.Add(this.gbAutomaticEmail);
      this.Controls.Add(this.gbMAPI);
      this.Controls.Add(this.btnSave);
      this.Controls.Add(this.gbSMTP);
      this.Controls.Add(this.btnTest);
      this.Name = "AutomaticEmailSettings";
      this.Size = new System.Drawing.Size(662, 428);
      this.Enter += new System.EventHandler(this.AutomaticEmailSettings_Enter);
      this.Leave += new System.EventHandler(this.AutomaticEmailSettings_Leave);
      this.gbSMTP.ResumeLayout(false);
      this.gbSMTP.PerformLayout();
      this.pnlSMTPServerCredentials.ResumeLayout(false);
      this.pnlSMTPServerCredentials.PerformLayout();
      this.gbMAPI.ResumeLayout(false);
      this.gbMAPI.PerformLayout();
      this.gbAutomaticEmail.ResumeLayout(false);
      this.gbAutomaticEmail.PerformLayout();
      this.ResumeLayout(false);
    }

    #endregion

    private System.Windows.Forms.GroupBox gbSMTP;
    private System.Windows.Forms.Panel pnlSMTPServerCredentials;
    private System.Windows.Forms.Label label14;
    private System.Windows.Forms.Label label11;
    private System.Windows.Forms.TextBox txtDomain;
    private System.Windows.Forms.TextBox txtUserName;
    private System.Windows.Forms.Label label13;
    private System.Windows.Forms.Label label12;
    private System.Windows.Forms.TextBox txtPassword;
    private System.Windows.Forms.RadioButton rbAuthSpecify;
    private System.Windows.Forms.RadioButton rbAuthWindows;
    private System.Windows.Forms.RadioButton rbAuthNone;
    private System.Windows.Forms.Label label10;
    private System.Windows.Forms.CheckBox cbUseSSLConnection;
    private System.Windows.Forms.TextBox txtSMTPServer;
    private System.Windows.Forms.Label label9;
    private System.Windows.Forms.TextBox txtSenderAddress;
    private System.Windows.Forms.Label label8;
    private System.Windows.Forms.Label label2;
    private System.Windows.Forms.CheckBox cbSMTPEnabled;
    private System.Windows.Forms.Button btnTest;
    private System.Windows.Forms.Button btnSave;
    private System.Windows.Forms.Label label1;
    private System.Windows.Forms.TextBox txtPort;
    private System.Windows.Forms.GroupBox gbMAPI;
    private System.Windows.Forms.Label label4;
    private System.Windows.Forms.CheckBox cbMAPIEnabled;
    private System.Windows.Forms.GroupBox gbAutomaticEmail;
    private System.Windows.Forms.CheckBox cbStateDataTransfers;
    private System.Windows.Forms.TextBox txtContactEmailAddress;
    private System.Windows.Forms.Label lblContactEmailAddress;
  }
}

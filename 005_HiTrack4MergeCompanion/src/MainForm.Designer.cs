namespace HiTrack_4_MergeCompanion
{
    partial class MainForm
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(MainForm));
            this.gbxNewData = new System.Windows.Forms.GroupBox();
            this.lblSourcePath = new System.Windows.Forms.Label();
            this.txtUserFace = new System.Windows.Forms.TextBox();
            this.btnStart = new System.Windows.Forms.Button();
            this.label5 = new System.Windows.Forms.Label();
            this.ddlMergeSource = new System.Windows.Forms.ComboBox();
            this.lblSourceDll = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.panel1 = new System.Windows.Forms.Panel();
            this.gbxStatusInfo = new System.Windows.Forms.GroupBox();
            this.txtStatusInfo = new System.Windows.Forms.TextBox();
            this.panel2 = new System.Windows.Forms.Panel();
            this.btnClose = new System.Windows.Forms.Button();
            this.gbxConfigure = new System.Windows.Forms.GroupBox();
            this.txtFacilityName = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.txtUsername = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.btnTestWebService = new System.Windows.Forms.Button();
            this.lblURLInstructions = new System.Windows.Forms.Label();
            this.txtHTWebUrl = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.linkLabel1 = new System.Windows.Forms.LinkLabel();
            this.TimerOneMinute = new System.Windows.Forms.Timer(this.components);
            this.TimerToStartWSCheck = new System.Windows.Forms.Timer(this.components);
            this.gbxNewData.SuspendLayout();
            this.panel1.SuspendLayout();
            this.gbxStatusInfo.SuspendLayout();
            this.panel2.SuspendLayout();
            this.gbxConfigure.SuspendLayout();
            this.SuspendLayout();
            // 
            // gbxNewData
            // 
            this.gbxNewData.Controls.Add(this.lblSourcePath);
            this.gbxNewData.Controls.Add(this.txtUserFace);
            this.gbxNewData.Controls.Add(this.btnStart);
            this.gbxNewData.Controls.Add(this.label5);
            this.gbxNewData.Controls.Add(this.ddlMergeSource);
            this.gbxNewData.Controls.Add(this.lblSourceDll);
            this.gbxNewData.Controls.Add(this.label2);
            this.gbxNewData.Dock = System.Windows.Forms.DockStyle.Top;
            this.gbxNewData.ForeColor = System.Drawing.Color.Black;
            this.gbxNewData.Location = new System.Drawing.Point(5, 147);
            this.gbxNewData.Name = "gbxNewData";
            this.gbxNewData.Size = new System.Drawing.Size(525, 106);
            this.gbxNewData.TabIndex = 0;
            this.gbxNewData.TabStop = false;
            this.gbxNewData.Text = "Merge New Data";
            // 
            // lblSourcePath
            // 
            this.lblSourcePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lblSourcePath.Font = new System.Drawing.Font("Arial", 9F);
            this.lblSourcePath.Location = new System.Drawing.Point(144, 44);
            this.lblSourcePath.Name = "lblSourcePath";
            this.lblSourcePath.Size = new System.Drawing.Size(348, 22);
            this.lblSourcePath.TabIndex = 2;
            this.lblSourcePath.Text = "A:\\";
            this.lblSourcePath.Click += new System.EventHandler(this.lblSourcePath_Click);
            // 
            // txtUserFace
            // 
            this.txtUserFace.AcceptsReturn = true;
            this.txtUserFace.Location = new System.Drawing.Point(144, 73);
            this.txtUserFace.Name = "txtUserFace";
            this.txtUserFace.PasswordChar = '*';
            this.txtUserFace.Size = new System.Drawing.Size(262, 20);
            this.txtUserFace.TabIndex = 4;
            // 
            // btnStart
            // 
            this.btnStart.ForeColor = System.Drawing.Color.Black;
            this.btnStart.Location = new System.Drawing.Point(412, 73);
            this.btnStart.Name = "btnStart";
            this.btnStart.Size = new System.Drawing.Size(80, 22);
            this.btnStart.TabIndex = 5;
            this.btnStart.Text = "&Start";
            this.btnStart.Click += new System.EventHandler(this.btnStart_Click);
            // 
            // label5
            // 
            this.label5.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label5.ForeColor = System.Drawing.Color.Black;
            this.label5.Location = new System.Drawing.Point(30, 72);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(106, 20);
            this.label5.TabIndex = 10;
            this.label5.Text = "Password:";
            this.label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // ddlMergeSource
            // 
            this.ddlMergeSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlMergeSource.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlMergeSource.Location = new System.Drawing.Point(144, 16);
            this.ddlMergeSource.Name = "ddlMergeSource";
            this.ddlMergeSource.Size = new System.Drawing.Size(348, 24);
            this.ddlMergeSource.TabIndex = 3;
            this.ddlMergeSource.SelectedIndexChanged += new System.EventHandler(this.ddlMergeSource_SelectedIndexChanged);
            // 
            // lblSourceDll
            // 
            this.lblSourceDll.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblSourceDll.Location = new System.Drawing.Point(16, 16);
            this.lblSourceDll.Name = "lblSourceDll";
            this.lblSourceDll.Size = new System.Drawing.Size(120, 24);
            this.lblSourceDll.TabIndex = 2;
            this.lblSourceDll.Text = "Select a Source:";
            this.lblSourceDll.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label2
            // 
            this.label2.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(16, 42);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(120, 24);
            this.label2.TabIndex = 2;
            this.label2.Text = "Source Location:";
            this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // panel1
            // 
            this.panel1.BackColor = System.Drawing.Color.Transparent;
            this.panel1.Controls.Add(this.gbxStatusInfo);
            this.panel1.Controls.Add(this.gbxNewData);
            this.panel1.Controls.Add(this.gbxConfigure);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panel1.ForeColor = System.Drawing.Color.Transparent;
            this.panel1.Location = new System.Drawing.Point(10, 10);
            this.panel1.Name = "panel1";
            this.panel1.Padding = new System.Windows.Forms.Padding(5);
            this.panel1.Size = new System.Drawing.Size(535, 365);
            this.panel1.TabIndex = 0;
            // 
            // gbxStatusInfo
            // 
            this.gbxStatusInfo.Controls.Add(this.txtStatusInfo);
            this.gbxStatusInfo.Controls.Add(this.panel2);
            this.gbxStatusInfo.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gbxStatusInfo.ForeColor = System.Drawing.Color.Black;
            this.gbxStatusInfo.Location = new System.Drawing.Point(5, 253);
            this.gbxStatusInfo.Name = "gbxStatusInfo";
            this.gbxStatusInfo.Padding = new System.Windows.Forms.Padding(10, 5, 10, 10);
            this.gbxStatusInfo.Size = new System.Drawing.Size(525, 107);
            this.gbxStatusInfo.TabIndex = 1;
            this.gbxStatusInfo.TabStop = false;
            this.gbxStatusInfo.Text = "Status";
            // 
            // txtStatusInfo
            // 
            this.txtStatusInfo.BackColor = System.Drawing.Color.White;
            this.txtStatusInfo.Dock = System.Windows.Forms.DockStyle.Fill;
            this.txtStatusInfo.Location = new System.Drawing.Point(10, 18);
            this.txtStatusInfo.Multiline = true;
            this.txtStatusInfo.Name = "txtStatusInfo";
            this.txtStatusInfo.ReadOnly = true;
            this.txtStatusInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.txtStatusInfo.Size = new System.Drawing.Size(505, 50);
            this.txtStatusInfo.TabIndex = 0;
            // 
            // panel2
            // 
            this.panel2.Controls.Add(this.btnClose);
            this.panel2.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.panel2.Location = new System.Drawing.Point(10, 68);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(505, 29);
            this.panel2.TabIndex = 5;
            // 
            // btnClose
            // 
            this.btnClose.ForeColor = System.Drawing.Color.Black;
            this.btnClose.Location = new System.Drawing.Point(420, 7);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(80, 24);
            this.btnClose.TabIndex = 4;
            this.btnClose.Text = "&Close";
            // 
            // gbxConfigure
            // 
            this.gbxConfigure.Controls.Add(this.txtFacilityName);
            this.gbxConfigure.Controls.Add(this.label4);
            this.gbxConfigure.Controls.Add(this.txtUsername);
            this.gbxConfigure.Controls.Add(this.label3);
            this.gbxConfigure.Controls.Add(this.btnTestWebService);
            this.gbxConfigure.Controls.Add(this.lblURLInstructions);
            this.gbxConfigure.Controls.Add(this.txtHTWebUrl);
            this.gbxConfigure.Controls.Add(this.label1);
            this.gbxConfigure.Controls.Add(this.linkLabel1);
            this.gbxConfigure.Dock = System.Windows.Forms.DockStyle.Top;
            this.gbxConfigure.Location = new System.Drawing.Point(5, 5);
            this.gbxConfigure.Name = "gbxConfigure";
            this.gbxConfigure.Size = new System.Drawing.Size(525, 142);
            this.gbxConfigure.TabIndex = 2;
            this.gbxConfigure.TabStop = false;
            this.gbxConfigure.Enter += new System.EventHandler(this.gbxConfigure_Enter);
            // 
            // txtFacilityName
            // 
            this.txtFacilityName.Location = new System.Drawing.Point(81, 49);
            this.txtFacilityName.Name = "txtFacilityName";
            this.txtFacilityName.Size = new System.Drawing.Size(377, 20);
            this.txtFacilityName.TabIndex = 1;
            // 
            // label4
            // 
            this.label4.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(5, 48);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(70, 20);
            this.label4.TabIndex = 10;
            this.label4.Text = "Facility:";
            this.label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtUsername
            // 
            this.txtUsername.Location = new System.Drawing.Point(81, 23);
            this.txtUsername.Name = "txtUsername";
            this.txtUsername.Size = new System.Drawing.Size(155, 20);
            this.txtUsername.TabIndex = 0;
            // 
            // label3
            // 
            this.label3.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label3.ForeColor = System.Drawing.Color.Black;
            this.label3.Location = new System.Drawing.Point(5, 23);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(70, 20);
            this.label3.TabIndex = 8;
            this.label3.Text = "User:";
            this.label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // btnTestWebService
            // 
            this.btnTestWebService.ForeColor = System.Drawing.Color.Black;
            this.btnTestWebService.Location = new System.Drawing.Point(378, 107);
            this.btnTestWebService.Name = "btnTestWebService";
            this.btnTestWebService.Size = new System.Drawing.Size(80, 24);
            this.btnTestWebService.TabIndex = 3;
            this.btnTestWebService.Text = "Sa&ve";
            this.btnTestWebService.Click += new System.EventHandler(this.btnTestWebService_Click);
            // 
            // lblURLInstructions
            // 
            this.lblURLInstructions.Font = new System.Drawing.Font("Arial", 8.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblURLInstructions.ForeColor = System.Drawing.Color.Black;
            this.lblURLInstructions.Location = new System.Drawing.Point(81, 98);
            this.lblURLInstructions.Name = "lblURLInstructions";
            this.lblURLInstructions.Size = new System.Drawing.Size(291, 41);
            this.lblURLInstructions.TabIndex = 6;
            this.lblURLInstructions.Text = "*Please provide the URL to the HITRACK 4 Merge Companion Web Service at your site" +
    ".";
            this.lblURLInstructions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // txtHTWebUrl
            // 
            this.txtHTWebUrl.Location = new System.Drawing.Point(81, 75);
            this.txtHTWebUrl.Name = "txtHTWebUrl";
            this.txtHTWebUrl.Size = new System.Drawing.Size(377, 20);
            this.txtHTWebUrl.TabIndex = 2;
            this.txtHTWebUrl.Text = "https://*.asmx";
            // 
            // label1
            // 
            this.label1.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(6, 75);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(70, 20);
            this.label1.TabIndex = 3;
            this.label1.Text = "URL*:";
            this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // linkLabel1
            // 
            this.linkLabel1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.linkLabel1.AutoSize = true;
            this.linkLabel1.Location = new System.Drawing.Point(7, 0);
            this.linkLabel1.Name = "linkLabel1";
            this.linkLabel1.Size = new System.Drawing.Size(111, 14);
            this.linkLabel1.TabIndex = 8;
            this.linkLabel1.TabStop = true;
            this.linkLabel1.Text = "Configuration Options";
            this.linkLabel1.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(this.linkLabel1_LinkClicked);
            // 
            // TimerOneMinute
            // 
            this.TimerOneMinute.Interval = 60000;
            // 
            // TimerToStartWSCheck
            // 
            this.TimerToStartWSCheck.Interval = 1400;
            // 
            // MainForm
            // 
            this.AcceptButton = this.btnStart;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 14F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(555, 385);
            this.ControlBox = false;
            this.Controls.Add(this.panel1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "MainForm";
            this.Padding = new System.Windows.Forms.Padding(10);
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "HITRACK 4 Merge Companion";
            this.Load += new System.EventHandler(this.MainForm_Load);
            this.gbxNewData.ResumeLayout(false);
            this.gbxNewData.PerformLayout();
            this.panel1.ResumeLayout(false);
            this.gbxStatusInfo.ResumeLayout(false);
            this.gbxStatusInfo.PerformLayout();
            this.panel2.ResumeLayout(false);
            this.gbxConfigure.ResumeLayout(false);
            this.gbxConfigure.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.GroupBox gbxNewData;
        private System.Windows.Forms.Label lblSourcePath;
        private System.Windows.Forms.Button btnStart;
        private System.Windows.Forms.ComboBox ddlMergeSource;
        private System.Windows.Forms.Label lblSourceDll;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.GroupBox gbxConfigure;
        private System.Windows.Forms.GroupBox gbxStatusInfo;
        private System.Windows.Forms.LinkLabel linkLabel1;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox txtHTWebUrl;
        private System.Windows.Forms.Label lblURLInstructions;
        private System.Windows.Forms.Button btnTestWebService;
        private System.Windows.Forms.TextBox txtStatusInfo;
        private System.Windows.Forms.TextBox txtFacilityName;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox txtUsername;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Timer TimerOneMinute;
        private System.Windows.Forms.TextBox txtUserFace;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Timer TimerToStartWSCheck;
        private System.Windows.Forms.Button btnClose;
        private System.Windows.Forms.Panel panel2;
    }
}

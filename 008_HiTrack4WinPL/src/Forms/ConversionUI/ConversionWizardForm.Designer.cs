namespace HiTrack_4_Win_PL.Forms.ConversionUI
{
    partial class ConversionWizardForm
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.GroupBox gbxSettings;
        private System.Windows.Forms.Label lblDatabase;
        private System.Windows.Forms.TextBox txtDatabase;
        private System.Windows.Forms.Button btnBrowseDatabase;
        private System.Windows.Forms.Label lblHT35Folder;
        private System.Windows.Forms.TextBox txtHT35Folder;
        private System.Windows.Forms.Button btnBrowseFolder;
        private System.Windows.Forms.Button btnConvertSettings;
        private System.Windows.Forms.GroupBox gbxData;
        private System.Windows.Forms.Label lblDataFile;
        private System.Windows.Forms.TextBox txtDataFile;
        private System.Windows.Forms.Button btnBrowseDataFile;
        private System.Windows.Forms.Button btnConvertData;
        private System.Windows.Forms.TextBox txtLog;
        private System.Windows.Forms.Button btnClose;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.gbxSettings = new System.Windows.Forms.GroupBox();
            this.lblDatabase = new System.Windows.Forms.Label();
            this.txtDatabase = new System.Windows.Forms.TextBox();
            this.btnBrowseDatabase = new System.Windows.Forms.Button();
            this.lblHT35Folder = new System.Windows.Forms.Label();
            this.txtHT35Folder = new System.Windows.Forms.TextBox();
            this.btnBrowseFolder = new System.Windows.Forms.Button();
            this.btnConvertSettings = new System.Windows.Forms.Button();
            this.gbxData = new System.Windows.Forms.GroupBox();
            this.lblDataFile = new System.Windows.Forms.Label();
            this.txtDataFile = new System.Windows.Forms.TextBox();
            this.btnBrowseDataFile = new System.Windows.Forms.Button();
            this.btnConvertData = new System.Windows.Forms.Button();
            this.txtLog = new System.Windows.Forms.TextBox();
            this.btnClose = new System.Windows.Forms.Button();
            this.gbxSettings.SuspendLayout();
            this.gbxData.SuspendLayout();
            this.SuspendLayout();
            // 
            // gbxSettings
            // 
            this.gbxSettings.Controls.Add(this.lblDatabase);
            this.gbxSettings.Controls.Add(this.txtDatabase);
            this.gbxSettings.Controls.Add(this.btnBrowseDatabase);
            this.gbxSettings.Controls.Add(this.lblHT35Folder);
            this.gbxSettings.Controls.Add(this.txtHT35Folder);
            this.gbxSettings.Controls.Add(this.btnBrowseFolder);
            this.gbxSettings.Controls.Add(this.btnConvertSettings);
            this.gbxSettings.Location = new System.Drawing.Point(8, 8);
            this.gbxSettings.Name = "gbxSettings";
            this.gbxSettings.Size = new System.Drawing.Size(560, 120);
            this.gbxSettings.TabIndex = 0;
            this.gbxSettings.TabStop = false;
            this.gbxSettings.Text = "Step 1: HI*TRACK 3.5 Settings";
            // 
            // lblDatabase
            // 
            this.lblDatabase.Location = new System.Drawing.Point(8, 24);
            this.lblDatabase.Name = "lblDatabase";
            this.lblDatabase.Size = new System.Drawing.Size(120, 20);
            this.lblDatabase.TabIndex = 0;
            this.lblDatabase.Text = "3.5 Database:";
            // 
            // txtDatabase
            // 
            this.txtDatabase.Location = new System.Drawing.Point(128, 20);
            this.txtDatabase.Name = "txtDatabase";
            this.txtDatabase.Size = new System.Drawing.Size(336, 20);
            this.txtDatabase.TabIndex = 1;
            // 
            // btnBrowseDatabase
            // 
            this.btnBrowseDatabase.Location = new System.Drawing.Point(472, 18);
            this.btnBrowseDatabase.Name = "btnBrowseDatabase";
            this.btnBrowseDatabase.Size = new System.Drawing.Size(80, 24);
            this.btnBrowseDatabase.TabIndex = 2;
            this.btnBrowseDatabase.Text = "Browse...";
            this.btnBrowseDatabase.Click += new System.EventHandler(this.btnBrowseDatabase_Click);
            // 
            // lblHT35Folder
            // 
            this.lblHT35Folder.Location = new System.Drawing.Point(8, 52);
            this.lblHT35Folder.Name = "lblHT35Folder";
            this.lblHT35Folder.Size = new System.Drawing.Size(120, 20);
            this.lblHT35Folder.TabIndex = 3;
            this.lblHT35Folder.Text = "3.5 Program Folder:";
            // 
            // txtHT35Folder
            // 
            this.txtHT35Folder.Location = new System.Drawing.Point(128, 48);
            this.txtHT35Folder.Name = "txtHT35Folder";
            this.txtHT35Folder.Size = new System.Drawing.Size(336, 20);
            this.txtHT35Folder.TabIndex = 4;
            // 
            // btnBrowseFolder
            // 
            this.btnBrowseFolder.Location = new System.Drawing.Point(472, 46);
            this.btnBrowseFolder.Name = "btnBrowseFolder";
            this.btnBrowseFolder.Size = new System.Drawing.Size(80, 24);
            this.btnBrowseFolder.TabIndex = 5;
            this.btnBrowseFolder.Text = "Browse...";
            this.btnBrowseFolder.Click += new System.EventHandler(this.btnBrowseFolder_Click);
            // 
            // btnConvertSettings
            // 
            this.btnConvertSettings.Location = new System.Drawing.Point(432, 84);
            this.btnConvertSettings.Name = "btnConvertSettings";
            this.btnConvertSettings.Size = new System.Drawing.Size(120, 24);
            this.btnConvertSettings.TabIndex = 6;
            this.btnConvertSettings.Text = "Convert Settings";
            this.btnConvertSettings.Click += new System.EventHandler(this.btnConvertSettings_Click);
            // 
            // gbxData
            // 
            this.gbxData.Controls.Add(this.lblDataFile);
            this.gbxData.Controls.Add(this.txtDataFile);
            this.gbxData.Controls.Add(this.btnBrowseDataFile);
            this.gbxData.Controls.Add(this.btnConvertData);
            this.gbxData.Location = new System.Drawing.Point(8, 136);
            this.gbxData.Name = "gbxData";
            this.gbxData.Size = new System.Drawing.Size(560, 88);
            this.gbxData.TabIndex = 1;
            this.gbxData.TabStop = false;
            this.gbxData.Text = "Step 2: HI*TRACK 3.5 Data";
            // 
            // lblDataFile
            // 
            this.lblDataFile.Location = new System.Drawing.Point(8, 24);
            this.lblDataFile.Name = "lblDataFile";
            this.lblDataFile.Size = new System.Drawing.Size(120, 20);
            this.lblDataFile.TabIndex = 0;
            this.lblDataFile.Text = "3.5 Data File:";
            // 
            // txtDataFile
            // 
            this.txtDataFile.Location = new System.Drawing.Point(128, 20);
            this.txtDataFile.Name = "txtDataFile";
            this.txtDataFile.Size = new System.Drawing.Size(336, 20);
            this.txtDataFile.TabIndex = 1;
            // 
            // btnBrowseDataFile
            // 
            this.btnBrowseDataFile.Location = new System.Drawing.Point(472, 18);
            this.btnBrowseDataFile.Name = "btnBrowseDataFile";
            this.btnBrowseDataFile.Size = new System.Drawing.Size(80, 24);
            this.btnBrowseDataFile.TabIndex = 2;
            this.btnBrowseDataFile.Text = "Browse...";
            this.btnBrowseDataFile.Click += new System.EventHandler(this.btnBrowseDataFile_Click);
            // 
            // btnConvertData
            // 
            this.btnConvertData.Location = new System.Drawing.Point(432, 52);
            this.btnConvertData.Name = "btnConvertData";
            this.btnConvertData.Size = new System.Drawing.Size(120, 24);
            this.btnConvertData.TabIndex = 3;
            this.btnConvertData.Text = "Convert Data";
            this.btnConvertData.Click += new System.EventHandler(this.btnConvertData_Click);
            // 
            // txtLog
            // 
            this.txtLog.Location = new System.Drawing.Point(8, 232);
            this.txtLog.Multiline = true;
            this.txtLog.Name = "txtLog";
            this.txtLog.ReadOnly = true;
            this.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.txtLog.Size = new System.Drawing.Size(560, 160);
            this.txtLog.TabIndex = 2;
            // 
            // btnClose
            // 
            this.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.btnClose.Location = new System.Drawing.Point(488, 400);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(80, 24);
            this.btnClose.TabIndex = 3;
            this.btnClose.Text = "Close";
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // ConversionWizardForm
            // 
            this.CancelButton = this.btnClose;
            this.ClientSize = new System.Drawing.Size(576, 432);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.txtLog);
            this.Controls.Add(this.gbxData);
            this.Controls.Add(this.gbxSettings);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "ConversionWizardForm";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Convert HI*TRACK 3.5";
            this.gbxSettings.ResumeLayout(false);
            this.gbxSettings.PerformLayout();
            this.gbxData.ResumeLayout(false);
            this.gbxData.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}

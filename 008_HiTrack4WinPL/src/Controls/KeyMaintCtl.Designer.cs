namespace HiTrack_4_Win_PL.Controls
{
    partial class KeyMaintCtl
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
                components.Dispose();
            base.Dispose(disposing);
        }

        #region Component Designer generated code
        private void InitializeComponent()
        {
            this.grpEncrypt = new System.Windows.Forms.GroupBox();
            this.lblEncryptStatus = new System.Windows.Forms.Label();
            this.btnInstall = new System.Windows.Forms.Button();
            this.grpDecrypt = new System.Windows.Forms.GroupBox();
            this.lblDecryptStatus = new System.Windows.Forms.Label();
            this.dlgKeyFile = new System.Windows.Forms.OpenFileDialog();
            this.grpEncrypt.SuspendLayout();
            this.grpDecrypt.SuspendLayout();
            this.SuspendLayout();
            // 
            // grpEncrypt
            // 
            this.grpEncrypt.Controls.Add(this.lblEncryptStatus);
            this.grpEncrypt.Controls.Add(this.btnInstall);
            this.grpEncrypt.Location = new System.Drawing.Point(4, 4);
            this.grpEncrypt.Name = "grpEncrypt";
            this.grpEncrypt.Size = new System.Drawing.Size(680, 100);
            this.grpEncrypt.TabIndex = 0;
            this.grpEncrypt.TabStop = false;
            this.grpEncrypt.Text = "Transfer file encryption key";
            // 
            // lblEncryptStatus
            // 
            this.lblEncryptStatus.Location = new System.Drawing.Point(10, 22);
            this.lblEncryptStatus.Name = "lblEncryptStatus";
            this.lblEncryptStatus.Size = new System.Drawing.Size(660, 36);
            // 
            // btnInstall
            // 
            this.btnInstall.Location = new System.Drawing.Point(10, 64);
            this.btnInstall.Name = "btnInstall";
            this.btnInstall.Size = new System.Drawing.Size(160, 26);
            this.btnInstall.TabIndex = 0;
            this.btnInstall.Text = "Install Key File...";
            this.btnInstall.Click += new System.EventHandler(this.btnInstall_Click);
            // 
            // grpDecrypt
            // 
            this.grpDecrypt.Controls.Add(this.lblDecryptStatus);
            this.grpDecrypt.Location = new System.Drawing.Point(4, 112);
            this.grpDecrypt.Name = "grpDecrypt";
            this.grpDecrypt.Size = new System.Drawing.Size(680, 70);
            this.grpDecrypt.TabIndex = 1;
            this.grpDecrypt.TabStop = false;
            this.grpDecrypt.Text = "Merge decryption keys";
            // 
            // lblDecryptStatus
            // 
            this.lblDecryptStatus.Location = new System.Drawing.Point(10, 22);
            this.lblDecryptStatus.Name = "lblDecryptStatus";
            this.lblDecryptStatus.Size = new System.Drawing.Size(660, 40);
            // 
            // dlgKeyFile
            // 
            this.dlgKeyFile.Filter = "Public key files (*.pbk)|*.pbk|All files (*.*)|*.*";
            this.dlgKeyFile.Title = "Install Encryption Key";
            // 
            // KeyMaintCtl
            // 
            this.Controls.Add(this.grpEncrypt);
            this.Controls.Add(this.grpDecrypt);
            this.Name = "KeyMaintCtl";
            this.Size = new System.Drawing.Size(696, 392);
            this.grpEncrypt.ResumeLayout(false);
            this.grpDecrypt.ResumeLayout(false);
            this.ResumeLayout(false);
        }
        #endregion

        private System.Windows.Forms.GroupBox grpEncrypt;
        private System.Windows.Forms.Label lblEncryptStatus;
        private System.Windows.Forms.Button btnInstall;
        private System.Windows.Forms.GroupBox grpDecrypt;
        private System.Windows.Forms.Label lblDecryptStatus;
        private System.Windows.Forms.OpenFileDialog dlgKeyFile;
    }
}

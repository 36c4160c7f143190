using System;

namespace HiTrack_4_Win_PL.Controls
{
    partial class BackupCtl : System.Windows.Forms.UserControl
    {
        #region Component Designer generated code
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.Container components = null;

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
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.grpBxBackup = new System.Windows.Forms.GroupBox();
            this.btnLaunchManager = new System.Windows.Forms.Button();
            this.lblDesc = new System.Windows.Forms.Label();
            this.grpBxBackup.SuspendLayout();
            this.SuspendLayout();
            // 
            // grpBxBackup
            // 
            this.grpBxBackup.Controls.Add(this.btnLaunchManager);
            this.grpBxBackup.Controls.Add(this.lblDesc);
            this.grpBxBackup.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.grpBxBackup.Location = new System.Drawing.Point(8, 0);
            this.grpBxBackup.Name = "grpBxBackup";
            this.grpBxBackup.Size = new System.Drawing.Size(608, 76);
            this.grpBxBackup.TabIndex = 3;
            this.grpBxBackup.TabStop = false;
            this.grpBxBackup.Text = " Back-up / Restore";
            // 
            // btnLaunchManager
            // 
            this.btnLaunchManager.Location = new System.Drawing.Point(392, 32);
            this.btnLaunchManager.Name = "btnLaunchManager";
            this.btnLaunchManager.Size = new System.Drawing.Size(200, 23);
            this.btnLaunchManager.TabIndex = 8;
            this.btnLaunchManager.Text = "Launch Database Manager";            
            this.btnLaunchManager.Click += new System.EventHandler(this.btnLaunchManager_Click);
            // 
            // lblDesc
            // 
            this.lblDesc.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblDesc.ForeColor = System.Drawing.Color.Black;
            this.lblDesc.Location = new System.Drawing.Point(8, 24);
            this.lblDesc.Name = "lblDesc";
            this.lblDesc.Size = new System.Drawing.Size(384, 44);
            this.lblDesc.TabIndex = 7;
            // 
            // BackupCtl
            // 
            this.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(241)), ((System.Byte)(225)));
            this.Controls.Add(this.grpBxBackup);
            this.Name = "BackupCtl";
            this.Size = new System.Drawing.Size(624, 80);
            this.grpBxBackup.ResumeLayout(false);
            this.ResumeLayout(false);

        }
        #endregion

        private System.Windows.Forms.GroupBox grpBxBackup;
        private System.Windows.Forms.Label lblDesc;
        private System.Windows.Forms.Button btnLaunchManager;
    }
}

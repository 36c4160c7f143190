namespace HiTrack_4_Win_PL.Controls.Settings
{
    partial class AdvancedSettingsDisplay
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
            this.settingsList1 = new HiTrack_4_Win_PL.Controls.Settings.SettingsList();
            this.pnlButtons = new System.Windows.Forms.Panel();
            this.btnSave = new System.Windows.Forms.Button();
            this.pnlButtons.SuspendLayout();
            this.SuspendLayout();
            // 
            // settingsList1
            // 
            this.settingsList1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.settingsList1.Name = "settingsList1";
            this.settingsList1.TabIndex = 0;
            // 
            // pnlButtons
            // 
            this.pnlButtons.Controls.Add(this.btnSave);
            this.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlButtons.Name = "pnlButtons";
            this.pnlButtons.Size = new System.Drawing.Size(600, 36);
            this.pnlButtons.TabIndex = 1;
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(8, 6);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(75, 25);
            this.btnSave.TabIndex = 0;
            this.btnSave.Text = "Save";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // AdvancedSettingsDisplay
            // 
            this.Controls.Add(this.settingsList1);
            this.Controls.Add(this.pnlButtons);
            this.Name = "AdvancedSettingsDisplay";
            this.Size = new System.Drawing.Size(600, 480);
            this.pnlButtons.ResumeLayout(false);
            this.ResumeLayout(false);
        }
        #endregion

        private HiTrack_4_Win_PL.Controls.Settings.SettingsList settingsList1;
        private System.Windows.Forms.Panel pnlButtons;
        private System.Windows.Forms.Button btnSave;
    }
}

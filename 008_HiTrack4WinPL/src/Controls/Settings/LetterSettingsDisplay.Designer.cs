namespace HiTrack_4_Win_PL.Controls.Settings
{
    partial class LetterSettingsDisplay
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

        #region Component Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.pnlButtons = new System.Windows.Forms.Panel();
            this.btnLetterTemplates = new System.Windows.Forms.Button();
            this.btnSave = new System.Windows.Forms.Button();
            this.pnlLetterUsage = new System.Windows.Forms.Panel();
            this.letterUsage1 = new HiTrack_4_Win_PL.Controls.Settings.LetterUsage();
            this.pnlLetterSettings = new System.Windows.Forms.Panel();
            this.settingsList1 = new HiTrack_4_Win_PL.Controls.Settings.SettingsList();
            this.pnlButtons.SuspendLayout();
            this.pnlLetterUsage.SuspendLayout();
            this.pnlLetterSettings.SuspendLayout();
            this.SuspendLayout();
            // 
            // pnlButtons
            // 
            this.pnlButtons.Controls.Add(this.btnLetterTemplates);
            this.pnlButtons.Controls.Add(this.btnSave);
            this.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlButtons.Location = new System.Drawing.Point(0, 477);
            this.pnlButtons.Name = "pnlButtons";
            this.pnlButtons.Size = new System.Drawing.Size(623, 36);
            this.pnlButtons.TabIndex = 1;
            // 
            // btnLetterTemplates
            // 
            this.btnLetterTemplates.Location = new System.Drawing.Point(21, 9);
            this.btnLetterTemplates.Name = "btnLetterTemplates";
            this.btnLetterTemplates.Size = new System.Drawing.Size(96, 23);
            this.btnLetterTemplates.TabIndex = 2;
            this.btnLetterTemplates.Text = "Letter Templates";
            this.btnLetterTemplates.UseVisualStyleBackColor = true;
            this.btnLetterTemplates.Click += new System.EventHandler(this.btnLetterTemplates_Click);
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(443, 9);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(72, 23);
            this.btnSave.TabIndex = 0;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // pnlLetterUsage
            // 
            this.pnlLetterUsage.BackColor = System.Drawing.SystemColors.Control;
            this.pnlLetterUsage.Controls.Add(this.letterUsage1);
            this.pnlLetterUsage.Location = new System.Drawing.Point(3, 0);
            this.pnlLetterUsage.Name = "pnlLetterUsage";
            this.pnlLetterUsage.Size = new System.Drawing.Size(531, 327);
            this.pnlLetterUsage.TabIndex = 3;
            // 
            // letterUsage1
            // 
            this.letterUsage1.BackColor = System.Drawing.SystemColors.Control;
            this.letterUsage1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.letterUsage1.Location = new System.Drawing.Point(0, 0);
            this.letterUsage1.Name = "letterUsage1";
            this.letterUsage1.Size = new System.Drawing.Size(531, 327);
            this.letterUsage1.TabIndex = 0;
            // 
            // pnlLetterSettings
            // 
            this.pnlLetterSettings.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right)));
            this.pnlLetterSettings.Controls.Add(this.settingsList1);
            this.pnlLetterSettings.Location = new System.Drawing.Point(3, 333);
            this.pnlLetterSettings.Name = "pnlLetterSettings";
            this.pnlLetterSettings.Size = new System.Drawing.Size(620, 138);
            this.pnlLetterSettings.TabIndex = 4;
            // 
            // settingsList1
            // 
            this.settingsList1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.settingsList1.Location = new System.Drawing.Point(0, 0);
            this.settingsList1.Name = "settingsList1";
            this.settingsList1.Size = new System.Drawing.Size(620, 138);
            this.settingsList1.TabIndex = 2;
            // 
            // LetterSettingsDisplay
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.pnlLetterSettings);
            this.Controls.Add(this.pnlLetterUsage);
            this.Controls.Add(this.pnlButtons);
            this.Name = "LetterSettingsDisplay";
            this.Size = new System.Drawing.Size(623, 513);
            this.Enter += new System.EventHandler(this.LetterSettingsDisplay_Enter);
            this.Leave += new System.EventHandler(this.LetterSettingsDisplay_Leave);
            this.Resize += new System.EventHandler(this.LetterSettingsDisplay_Resize);
            this.pnlButtons.ResumeLayout(false);
            this.pnlLetterUsage.ResumeLayout(false);
            this.pnlLetterSettings.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion
    }
}

using System;
namespace HiTrack_4_Win_PL.Controls.Settings
{
    partial class GenericSettingsListDisplay : System.Windows.Forms.UserControl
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
            this.panel1 = new System.Windows.Forms.Panel();
            this.btnSave = new System.Windows.Forms.Button();
            this.settingsList1 = new HiTrack_4_Win_PL.Controls.Settings.SettingsList();
            this.panel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.btnSave);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.panel1.Location = new System.Drawing.Point(0, 227);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(381, 36);
            this.panel1.TabIndex = 0;
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(306, 10);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(72, 23);
            this.btnSave.TabIndex = 0;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // settingsList1
            // 
            this.settingsList1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.settingsList1.Location = new System.Drawing.Point(0, 0);
            this.settingsList1.Name = "settingsList1";
            this.settingsList1.Size = new System.Drawing.Size(381, 227);
            this.settingsList1.TabIndex = 1;            
            // 
            // GenericSettingsListDisplay
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.settingsList1);
            this.Controls.Add(this.panel1);
            this.Name = "GenericSettingsListDisplay";
            this.Size = new System.Drawing.Size(381, 263);
            this.Enter += new System.EventHandler(this.GenericSettingsListDisplay_Enter);
            this.Leave += new System.EventHandler(this.GenericSettingsListDisplay_Leave);
            this.panel1.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.Button btnSave;
        private SettingsList settingsList1;
       
    }
}

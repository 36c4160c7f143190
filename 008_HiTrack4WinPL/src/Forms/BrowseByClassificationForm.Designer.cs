namespace HiTrack_4_Win_PL.Forms
{
    partial class BrowseByClassificationForm
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.GroupBox gbxClassification;
        private System.Windows.Forms.Label lblStage;
        private System.Windows.Forms.ComboBox ddlStage;
        private System.Windows.Forms.Label lblClassificationName;
        private System.Windows.Forms.ComboBox ddlClassification;
        private System.Windows.Forms.Button btnBrowse;
        private System.Windows.Forms.DataGridView grdBabies;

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
            this.gbxClassification = new System.Windows.Forms.GroupBox();
            this.lblStage = new System.Windows.Forms.Label();
            this.ddlStage = new System.Windows.Forms.ComboBox();
            this.lblClassificationName = new System.Windows.Forms.Label();
            this.ddlClassification = new System.Windows.Forms.ComboBox();
            this.btnBrowse = new System.Windows.Forms.Button();
            this.grdBabies = new System.Windows.Forms.DataGridView();
            this.MainPanel.SuspendLayout();
            this.gbxClassification.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdBabies)).BeginInit();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.grdBabies);
            this.MainPanel.Controls.Add(this.gbxClassification);
            this.MainPanel.Size = new System.Drawing.Size(760, 544);
            // 
            // gbxClassification
            // 
            this.gbxClassification.Controls.Add(this.btnBrowse);
            this.gbxClassification.Controls.Add(this.ddlClassification);
            this.gbxClassification.Controls.Add(this.lblClassificationName);
            this.gbxClassification.Controls.Add(this.ddlStage);
            this.gbxClassification.Controls.Add(this.lblStage);
            this.gbxClassification.Location = new System.Drawing.Point(8, 8);
            this.gbxClassification.Size = new System.Drawing.Size(744, 80);
            this.gbxClassification.Text = "Classification";
            this.gbxClassification.Name = "gbxClassification";
            this.gbxClassification.TabIndex = 0;
            // 
            // lblStage
            // 
            this.lblStage.Location = new System.Drawing.Point(8, 24);
            this.lblStage.Size = new System.Drawing.Size(100, 20);
            this.lblStage.Text = "Stage:";
            this.lblStage.Name = "lblStage";
            this.lblStage.TabIndex = 1;
            // 
            // ddlStage
            // 
            this.ddlStage.Location = new System.Drawing.Point(112, 20);
            this.ddlStage.Size = new System.Drawing.Size(240, 21);
            this.ddlStage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlStage.SelectedIndexChanged += new System.EventHandler(this.ddlStage_SelectedIndexChanged);
            this.ddlStage.Name = "ddlStage";
            this.ddlStage.TabIndex = 2;
            // 
            // lblClassificationName
            // 
            this.lblClassificationName.Location = new System.Drawing.Point(8, 52);
            this.lblClassificationName.Size = new System.Drawing.Size(100, 20);
            this.lblClassificationName.Text = "Classification:";
            this.lblClassificationName.Name = "lblClassificationName";
            this.lblClassificationName.TabIndex = 3;
            // 
            // ddlClassification
            // 
            this.ddlClassification.Location = new System.Drawing.Point(112, 48);
            this.ddlClassification.Size = new System.Drawing.Size(400, 21);
            this.ddlClassification.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlClassification.Name = "ddlClassification";
            this.ddlClassification.TabIndex = 4;
            // 
            // btnBrowse
            // 
            this.btnBrowse.Location = new System.Drawing.Point(528, 46);
            this.btnBrowse.Size = new System.Drawing.Size(88, 24);
            this.btnBrowse.Text = "Browse";
            this.btnBrowse.Click += new System.EventHandler(this.btnBrowse_Click);
            this.btnBrowse.Name = "btnBrowse";
            this.btnBrowse.TabIndex = 5;
            // 
            // grdBabies
            // 
            this.grdBabies.Location = new System.Drawing.Point(8, 96);
            this.grdBabies.Size = new System.Drawing.Size(744, 440);
            this.grdBabies.AllowUserToAddRows = false;
            this.grdBabies.AllowUserToDeleteRows = false;
            this.grdBabies.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdBabies.MultiSelect = false;
            this.grdBabies.ReadOnly = true;
            this.grdBabies.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdBabies.DataBindingComplete += new System.Windows.Forms.DataGridViewBindingCompleteEventHandler(this.grdBabies_DataBindingComplete);
            this.grdBabies.Name = "grdBabies";
            this.grdBabies.TabIndex = 6;
            // 
            // BrowseByClassificationForm
            // 
            this.ClientSize = new System.Drawing.Size(760, 544);
            this.Name = "BrowseByClassificationForm";
            this.MainPanel.ResumeLayout(false);
            this.MainPanel.PerformLayout();
            this.gbxClassification.ResumeLayout(false);
            this.gbxClassification.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdBabies)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}

namespace HiTrack_4_Win_PL.Forms
{
    partial class AmplificationForm
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.DataGridView grdAmplification;
        private System.Windows.Forms.Label lblEntry;
        private System.Windows.Forms.Label lblEar;
        private System.Windows.Forms.ComboBox ddlEar;
        private HiTrack_4_Win_PL.Controls.AddAmplificationControl ampEntry;
        private System.Windows.Forms.Button btnNew;
        private System.Windows.Forms.Button btnSave;
        private System.Windows.Forms.Button btnDelete;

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
            this.grdAmplification = new System.Windows.Forms.DataGridView();
            this.lblEntry = new System.Windows.Forms.Label();
            this.lblEar = new System.Windows.Forms.Label();
            this.ddlEar = new System.Windows.Forms.ComboBox();
            this.ampEntry = new HiTrack_4_Win_PL.Controls.AddAmplificationControl();
            this.btnNew = new System.Windows.Forms.Button();
            this.btnSave = new System.Windows.Forms.Button();
            this.btnDelete = new System.Windows.Forms.Button();
            this.MainPanel.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdAmplification)).BeginInit();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.btnDelete);
            this.MainPanel.Controls.Add(this.btnSave);
            this.MainPanel.Controls.Add(this.btnNew);
            this.MainPanel.Controls.Add(this.ampEntry);
            this.MainPanel.Controls.Add(this.ddlEar);
            this.MainPanel.Controls.Add(this.lblEar);
            this.MainPanel.Controls.Add(this.lblEntry);
            this.MainPanel.Controls.Add(this.grdAmplification);
            this.MainPanel.Size = new System.Drawing.Size(760, 760);
            // 
            // grdAmplification
            // 
            this.grdAmplification.AllowUserToAddRows = false;
            this.grdAmplification.AllowUserToDeleteRows = false;
            this.grdAmplification.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdAmplification.Location = new System.Drawing.Point(8, 8);
            this.grdAmplification.MultiSelect = false;
            this.grdAmplification.Name = "grdAmplification";
            this.grdAmplification.ReadOnly = true;
            this.grdAmplification.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdAmplification.DataBindingComplete += new System.Windows.Forms.DataGridViewBindingCompleteEventHandler(this.grdAmplification_DataBindingComplete);
            this.grdAmplification.Size = new System.Drawing.Size(744, 200);
            this.grdAmplification.TabIndex = 0;
            this.grdAmplification.CellDoubleClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.grdAmplification_CellDoubleClick);
            // 
            // lblEntry
            // 
            this.lblEntry.AutoSize = true;
            this.lblEntry.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblEntry.Location = new System.Drawing.Point(8, 220);
            this.lblEntry.Name = "lblEntry";
            this.lblEntry.Size = new System.Drawing.Size(160, 16);
            this.lblEntry.TabIndex = 1;
            // 
            // lblEar
            // 
            this.lblEar.Location = new System.Drawing.Point(8, 248);
            this.lblEar.Name = "lblEar";
            this.lblEar.Size = new System.Drawing.Size(140, 20);
            this.lblEar.TabIndex = 2;
            this.lblEar.Text = "Ear:";
            // 
            // ddlEar
            // 
            this.ddlEar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlEar.Location = new System.Drawing.Point(160, 244);
            this.ddlEar.Name = "ddlEar";
            this.ddlEar.Size = new System.Drawing.Size(136, 21);
            this.ddlEar.TabIndex = 3;
            // 
            // ampEntry
            // 
            this.ampEntry.Location = new System.Drawing.Point(8, 276);
            this.ampEntry.Name = "ampEntry";
            this.ampEntry.Size = new System.Drawing.Size(296, 456);
            this.ampEntry.TabIndex = 4;
            // 
            // btnNew
            // 
            this.btnNew.Location = new System.Drawing.Point(320, 708);
            this.btnNew.Name = "btnNew";
            this.btnNew.Size = new System.Drawing.Size(80, 24);
            this.btnNew.TabIndex = 5;
            this.btnNew.Text = "New";
            this.btnNew.Click += new System.EventHandler(this.btnNew_Click);
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(408, 708);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(80, 24);
            this.btnSave.TabIndex = 6;
            this.btnSave.Text = "Save";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Location = new System.Drawing.Point(496, 708);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(80, 24);
            this.btnDelete.TabIndex = 7;
            this.btnDelete.Text = "Delete";
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // AmplificationForm
            // 
            this.ClientSize = new System.Drawing.Size(760, 760);
            this.Name = "AmplificationForm";
            this.MainPanel.ResumeLayout(false);
            this.MainPanel.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdAmplification)).EndInit();
            this.ResumeLayout(false);
        }

        #endregion
    }
}

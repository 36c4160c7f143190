namespace HiTrack_4_Win_PL.Forms
{
    partial class ScreeningForm
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.DataGridView grdHistory;
        private System.Windows.Forms.Button btnDelete;
        private System.Windows.Forms.Button btnSave;
        private System.Windows.Forms.GroupBox gbxEntry;
        private System.Windows.Forms.Label lblStage;
        private System.Windows.Forms.ComboBox ddlStage;
        private System.Windows.Forms.Label lblType;
        private System.Windows.Forms.ComboBox ddlType;
        private System.Windows.Forms.Label lblFacility;
        private System.Windows.Forms.ComboBox ddlFacility;
        private System.Windows.Forms.Label lblTestDate;
        private System.Windows.Forms.DateTimePicker dtpTestDate;
        private System.Windows.Forms.Label lblRightResult;
        private System.Windows.Forms.ComboBox ddlRightResult;
        private System.Windows.Forms.Label lblRightScreener;
        private System.Windows.Forms.ComboBox ddlRightScreener;
        private System.Windows.Forms.Label lblLeftResult;
        private System.Windows.Forms.ComboBox ddlLeftResult;
        private System.Windows.Forms.Label lblLeftScreener;
        private System.Windows.Forms.ComboBox ddlLeftScreener;
        private System.Windows.Forms.Button btnAdd;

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
            this.grdHistory = new System.Windows.Forms.DataGridView();
            this.btnDelete = new System.Windows.Forms.Button();
            this.btnSave = new System.Windows.Forms.Button();
            this.gbxEntry = new System.Windows.Forms.GroupBox();
            this.lblStage = new System.Windows.Forms.Label();
            this.ddlStage = new System.Windows.Forms.ComboBox();
            this.lblType = new System.Windows.Forms.Label();
            this.ddlType = new System.Windows.Forms.ComboBox();
            this.lblFacility = new System.Windows.Forms.Label();
            this.ddlFacility = new System.Windows.Forms.ComboBox();
            this.lblTestDate = new System.Windows.Forms.Label();
            this.dtpTestDate = new System.Windows.Forms.DateTimePicker();
            this.lblRightResult = new System.Windows.Forms.Label();
            this.ddlRightResult = new System.Windows.Forms.ComboBox();
            this.lblRightScreener = new System.Windows.Forms.Label();
            this.ddlRightScreener = new System.Windows.Forms.ComboBox();
            this.lblLeftResult = new System.Windows.Forms.Label();
            this.ddlLeftResult = new System.Windows.Forms.ComboBox();
            this.lblLeftScreener = new System.Windows.Forms.Label();
            this.ddlLeftScreener = new System.Windows.Forms.ComboBox();
            this.btnAdd = new System.Windows.Forms.Button();
            this.MainPanel.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdHistory)).BeginInit();
            this.gbxEntry.SuspendLayout();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.gbxEntry);
            this.MainPanel.Controls.Add(this.btnSave);
            this.MainPanel.Controls.Add(this.btnDelete);
            this.MainPanel.Controls.Add(this.grdHistory);
            this.MainPanel.Size = new System.Drawing.Size(760, 504);
            // 
            // grdHistory
            // 
            this.grdHistory.Location = new System.Drawing.Point(8, 8);
            this.grdHistory.Size = new System.Drawing.Size(744, 240);
            this.grdHistory.AllowUserToAddRows = false;
            this.grdHistory.AllowUserToDeleteRows = false;
            this.grdHistory.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdHistory.MultiSelect = false;
            this.grdHistory.ReadOnly = true;
            this.grdHistory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdHistory.DataBindingComplete += new System.Windows.Forms.DataGridViewBindingCompleteEventHandler(this.grdHistory_DataBindingComplete);
            this.grdHistory.Name = "grdHistory";
            this.grdHistory.TabIndex = 0;
            // 
            // btnDelete
            // 
            this.btnDelete.Location = new System.Drawing.Point(8, 256);
            this.btnDelete.Size = new System.Drawing.Size(80, 24);
            this.btnDelete.Text = "Delete";
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.TabIndex = 1;
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(96, 256);
            this.btnSave.Size = new System.Drawing.Size(80, 24);
            this.btnSave.Text = "Save";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            this.btnSave.Name = "btnSave";
            this.btnSave.TabIndex = 2;
            // 
            // gbxEntry
            // 
            this.gbxEntry.Controls.Add(this.btnAdd);
            this.gbxEntry.Controls.Add(this.ddlLeftScreener);
            this.gbxEntry.Controls.Add(this.lblLeftScreener);
            this.gbxEntry.Controls.Add(this.ddlLeftResult);
            this.gbxEntry.Controls.Add(this.lblLeftResult);
            this.gbxEntry.Controls.Add(this.ddlRightScreener);
            this.gbxEntry.Controls.Add(this.lblRightScreener);
            this.gbxEntry.Controls.Add(this.ddlRightResult);
            this.gbxEntry.Controls.Add(this.lblRightResult);
            this.gbxEntry.Controls.Add(this.dtpTestDate);
            this.gbxEntry.Controls.Add(this.lblTestDate);
            this.gbxEntry.Controls.Add(this.ddlFacility);
            this.gbxEntry.Controls.Add(this.lblFacility);
            this.gbxEntry.Controls.Add(this.ddlType);
            this.gbxEntry.Controls.Add(this.lblType);
            this.gbxEntry.Controls.Add(this.ddlStage);
            this.gbxEntry.Controls.Add(this.lblStage);
            this.gbxEntry.Location = new System.Drawing.Point(8, 288);
            this.gbxEntry.Size = new System.Drawing.Size(744, 208);
            this.gbxEntry.Text = "Add Test";
            this.gbxEntry.Name = "gbxEntry";
            this.gbxEntry.TabIndex = 3;
            // 
            // lblStage
            // 
            this.lblStage.Location = new System.Drawing.Point(8, 24);
            this.lblStage.Size = new System.Drawing.Size(100, 20);
            this.lblStage.Text = "Stage:";
            this.lblStage.Name = "lblStage";
            this.lblStage.TabIndex = 4;
            // 
            // ddlStage
            // 
            this.ddlStage.Location = new System.Drawing.Point(112, 20);
            this.ddlStage.Size = new System.Drawing.Size(240, 21);
            this.ddlStage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlStage.SelectedIndexChanged += new System.EventHandler(this.ddlStage_SelectedIndexChanged);
            this.ddlStage.Name = "ddlStage";
            this.ddlStage.TabIndex = 5;
            // 
            // lblType
            // 
            this.lblType.Location = new System.Drawing.Point(8, 52);
            this.lblType.Size = new System.Drawing.Size(100, 20);
            this.lblType.Text = "Test Type:";
            this.lblType.Name = "lblType";
            this.lblType.TabIndex = 6;
            // 
            // ddlType
            // 
            this.ddlType.Location = new System.Drawing.Point(112, 48);
            this.ddlType.Size = new System.Drawing.Size(240, 21);
            this.ddlType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlType.SelectedIndexChanged += new System.EventHandler(this.ddlType_SelectedIndexChanged);
            this.ddlType.Name = "ddlType";
            this.ddlType.TabIndex = 7;
            // 
            // lblFacility
            // 
            this.lblFacility.Location = new System.Drawing.Point(8, 80);
            this.lblFacility.Size = new System.Drawing.Size(100, 20);
            this.lblFacility.Text = "Facility:";
            this.lblFacility.Name = "lblFacility";
            this.lblFacility.TabIndex = 8;
            // 
            // ddlFacility
            // 
            this.ddlFacility.Location = new System.Drawing.Point(112, 76);
            this.ddlFacility.Size = new System.Drawing.Size(240, 21);
            this.ddlFacility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlFacility.Name = "ddlFacility";
            this.ddlFacility.TabIndex = 9;
            // 
            // lblTestDate
            // 
            this.lblTestDate.Location = new System.Drawing.Point(8, 108);
            this.lblTestDate.Size = new System.Drawing.Size(100, 20);
            this.lblTestDate.Text = "Test Date:";
            this.lblTestDate.Name = "lblTestDate";
            this.lblTestDate.TabIndex = 10;
            // 
            // dtpTestDate
            // 
            this.dtpTestDate.Location = new System.Drawing.Point(112, 104);
            this.dtpTestDate.Size = new System.Drawing.Size(160, 21);
            this.dtpTestDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom;
            this.dtpTestDate.CustomFormat = "MM/dd/yyyy hh:mm tt";
            this.dtpTestDate.Name = "dtpTestDate";
            this.dtpTestDate.TabIndex = 11;
            // 
            // lblRightResult
            // 
            this.lblRightResult.Location = new System.Drawing.Point(368, 24);
            this.lblRightResult.Size = new System.Drawing.Size(110, 20);
            this.lblRightResult.Text = "Right Result:";
            this.lblRightResult.Name = "lblRightResult";
            this.lblRightResult.TabIndex = 12;
            // 
            // ddlRightResult
            // 
            this.ddlRightResult.Location = new System.Drawing.Point(480, 20);
            this.ddlRightResult.Size = new System.Drawing.Size(240, 21);
            this.ddlRightResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlRightResult.Name = "ddlRightResult";
            this.ddlRightResult.TabIndex = 13;
            // 
            // lblRightScreener
            // 
            this.lblRightScreener.Location = new System.Drawing.Point(368, 52);
            this.lblRightScreener.Size = new System.Drawing.Size(110, 20);
            this.lblRightScreener.Text = "Right Screener:";
            this.lblRightScreener.Name = "lblRightScreener";
            this.lblRightScreener.TabIndex = 14;
            // 
            // ddlRightScreener
            // 
            this.ddlRightScreener.Location = new System.Drawing.Point(480, 48);
            this.ddlRightScreener.Size = new System.Drawing.Size(240, 21);
            this.ddlRightScreener.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlRightScreener.Name = "ddlRightScreener";
            this.ddlRightScreener.TabIndex = 15;
            // 
            // lblLeftResult
            // 
            this.lblLeftResult.Location = new System.Drawing.Point(368, 80);
            this.lblLeftResult.Size = new System.Drawing.Size(110, 20);
            this.lblLeftResult.Text = "Left Result:";
            this.lblLeftResult.Name = "lblLeftResult";
            this.lblLeftResult.TabIndex = 16;
            // 
            // ddlLeftResult
            // 
            this.ddlLeftResult.Location = new System.Drawing.Point(480, 76);
            this.ddlLeftResult.Size = new System.Drawing.Size(240, 21);
            this.ddlLeftResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlLeftResult.Name = "ddlLeftResult";
            this.ddlLeftResult.TabIndex = 17;
            // 
            // lblLeftScreener
            // 
            this.lblLeftScreener.Location = new System.Drawing.Point(368, 108);
            this.lblLeftScreener.Size = new System.Drawing.Size(110, 20);
            this.lblLeftScreener.Text = "Left Screener:";
            this.lblLeftScreener.Name = "lblLeftScreener";
            this.lblLeftScreener.TabIndex = 18;
            // 
            // ddlLeftScreener
            // 
            this.ddlLeftScreener.Location = new System.Drawing.Point(480, 104);
            this.ddlLeftScreener.Size = new System.Drawing.Size(240, 21);
            this.ddlLeftScreener.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlLeftScreener.Name = "ddlLeftScreener";
            this.ddlLeftScreener.TabIndex = 19;
            // 
            // btnAdd
            // 
            this.btnAdd.Location = new System.Drawing.Point(112, 140);
            this.btnAdd.Size = new System.Drawing.Size(80, 24);
            this.btnAdd.Text = "Add";
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.TabIndex = 20;
            // 
            // ScreeningForm
            // 
            this.ClientSize = new System.Drawing.Size(760, 504);
            this.Name = "ScreeningForm";
            this.MainPanel.ResumeLayout(false);
            this.MainPanel.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdHistory)).EndInit();
            this.gbxEntry.ResumeLayout(false);
            this.gbxEntry.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}

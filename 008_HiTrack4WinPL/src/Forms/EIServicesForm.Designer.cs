namespace HiTrack_4_Win_PL.Forms
{
    partial class EIServicesForm
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.DataGridView grdEnrollment;
        private System.Windows.Forms.GroupBox gbxEntry;
        private System.Windows.Forms.Label lblEnrolledWith;
        private System.Windows.Forms.ComboBox ddlEnrolledWith;
        private System.Windows.Forms.Label lblDateEnrolled;
        private System.Windows.Forms.DateTimePicker dtpDateEnrolled;
        private System.Windows.Forms.Label lblService;
        private System.Windows.Forms.ComboBox ddlService;
        private System.Windows.Forms.Label lblStatus;
        private System.Windows.Forms.ComboBox ddlStatus;
        private System.Windows.Forms.Label lblActivities;
        private System.Windows.Forms.TextBox txtActivities;
        private System.Windows.Forms.CheckBox cbxPrivateEnrollment;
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
            this.grdEnrollment = new System.Windows.Forms.DataGridView();
            this.gbxEntry = new System.Windows.Forms.GroupBox();
            this.lblEnrolledWith = new System.Windows.Forms.Label();
            this.ddlEnrolledWith = new System.Windows.Forms.ComboBox();
            this.lblDateEnrolled = new System.Windows.Forms.Label();
            this.dtpDateEnrolled = new System.Windows.Forms.DateTimePicker();
            this.lblService = new System.Windows.Forms.Label();
            this.ddlService = new System.Windows.Forms.ComboBox();
            this.lblStatus = new System.Windows.Forms.Label();
            this.ddlStatus = new System.Windows.Forms.ComboBox();
            this.lblActivities = new System.Windows.Forms.Label();
            this.txtActivities = new System.Windows.Forms.TextBox();
            this.cbxPrivateEnrollment = new System.Windows.Forms.CheckBox();
            this.btnNew = new System.Windows.Forms.Button();
            this.btnSave = new System.Windows.Forms.Button();
            this.btnDelete = new System.Windows.Forms.Button();
            this.MainPanel.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdEnrollment)).BeginInit();
            this.gbxEntry.SuspendLayout();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.gbxEntry);
            this.MainPanel.Controls.Add(this.grdEnrollment);
            this.MainPanel.Size = new System.Drawing.Size(760, 560);
            // 
            // grdEnrollment
            // 
            this.grdEnrollment.AllowUserToAddRows = false;
            this.grdEnrollment.AllowUserToDeleteRows = false;
            this.grdEnrollment.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdEnrollment.Location = new System.Drawing.Point(8, 8);
            this.grdEnrollment.MultiSelect = false;
            this.grdEnrollment.Name = "grdEnrollment";
            this.grdEnrollment.ReadOnly = true;
            this.grdEnrollment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdEnrollment.DataBindingComplete += new System.Windows.Forms.DataGridViewBindingCompleteEventHandler(this.grdEnrollment_DataBindingComplete);
            this.grdEnrollment.Size = new System.Drawing.Size(744, 240);
            this.grdEnrollment.TabIndex = 0;
            this.grdEnrollment.CellDoubleClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.grdEnrollment_CellDoubleClick);
            // 
            // gbxEntry
            // 
            this.gbxEntry.Controls.Add(this.lblEnrolledWith);
            this.gbxEntry.Controls.Add(this.ddlEnrolledWith);
            this.gbxEntry.Controls.Add(this.lblDateEnrolled);
            this.gbxEntry.Controls.Add(this.dtpDateEnrolled);
            this.gbxEntry.Controls.Add(this.lblService);
            this.gbxEntry.Controls.Add(this.ddlService);
            this.gbxEntry.Controls.Add(this.lblStatus);
            this.gbxEntry.Controls.Add(this.ddlStatus);
            this.gbxEntry.Controls.Add(this.lblActivities);
            this.gbxEntry.Controls.Add(this.txtActivities);
            this.gbxEntry.Controls.Add(this.cbxPrivateEnrollment);
            this.gbxEntry.Controls.Add(this.btnNew);
            this.gbxEntry.Controls.Add(this.btnSave);
            this.gbxEntry.Controls.Add(this.btnDelete);
            this.gbxEntry.Location = new System.Drawing.Point(8, 256);
            this.gbxEntry.Name = "gbxEntry";
            this.gbxEntry.Size = new System.Drawing.Size(744, 264);
            this.gbxEntry.TabIndex = 1;
            this.gbxEntry.TabStop = false;
            this.gbxEntry.Text = "Add EI Services Entry";
            // 
            // lblEnrolledWith
            // 
            this.lblEnrolledWith.Location = new System.Drawing.Point(8, 24);
            this.lblEnrolledWith.Name = "lblEnrolledWith";
            this.lblEnrolledWith.Size = new System.Drawing.Size(112, 20);
            this.lblEnrolledWith.TabIndex = 0;
            this.lblEnrolledWith.Text = "Enrolled With:";
            // 
            // ddlEnrolledWith
            // 
            this.ddlEnrolledWith.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlEnrolledWith.Location = new System.Drawing.Point(128, 20);
            this.ddlEnrolledWith.Name = "ddlEnrolledWith";
            this.ddlEnrolledWith.Size = new System.Drawing.Size(320, 21);
            this.ddlEnrolledWith.TabIndex = 1;
            // 
            // lblDateEnrolled
            // 
            this.lblDateEnrolled.Location = new System.Drawing.Point(8, 52);
            this.lblDateEnrolled.Name = "lblDateEnrolled";
            this.lblDateEnrolled.Size = new System.Drawing.Size(112, 20);
            this.lblDateEnrolled.TabIndex = 2;
            this.lblDateEnrolled.Text = "Date Enrolled:";
            // 
            // dtpDateEnrolled
            // 
            this.dtpDateEnrolled.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpDateEnrolled.Location = new System.Drawing.Point(128, 48);
            this.dtpDateEnrolled.Name = "dtpDateEnrolled";
            this.dtpDateEnrolled.Size = new System.Drawing.Size(120, 20);
            this.dtpDateEnrolled.TabIndex = 3;
            // 
            // lblService
            // 
            this.lblService.Location = new System.Drawing.Point(8, 80);
            this.lblService.Name = "lblService";
            this.lblService.Size = new System.Drawing.Size(112, 20);
            this.lblService.TabIndex = 4;
            this.lblService.Text = "Service:";
            // 
            // ddlService
            // 
            this.ddlService.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlService.Location = new System.Drawing.Point(128, 76);
            this.ddlService.Name = "ddlService";
            this.ddlService.Size = new System.Drawing.Size(320, 21);
            this.ddlService.TabIndex = 5;
            // 
            // lblStatus
            // 
            this.lblStatus.Location = new System.Drawing.Point(8, 108);
            this.lblStatus.Name = "lblStatus";
            this.lblStatus.Size = new System.Drawing.Size(112, 20);
            this.lblStatus.TabIndex = 6;
            this.lblStatus.Text = "Status:";
            // 
            // ddlStatus
            // 
            this.ddlStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlStatus.Location = new System.Drawing.Point(128, 104);
            this.ddlStatus.Name = "ddlStatus";
            this.ddlStatus.Size = new System.Drawing.Size(320, 21);
            this.ddlStatus.TabIndex = 7;
            // 
            // lblActivities
            // 
            this.lblActivities.Location = new System.Drawing.Point(8, 136);
            this.lblActivities.Name = "lblActivities";
            this.lblActivities.Size = new System.Drawing.Size(112, 20);
            this.lblActivities.TabIndex = 8;
            this.lblActivities.Text = "Activities:";
            // 
            // txtActivities
            // 
            this.txtActivities.Location = new System.Drawing.Point(128, 132);
            this.txtActivities.MaxLength = 500;
            this.txtActivities.Multiline = true;
            this.txtActivities.Name = "txtActivities";
            this.txtActivities.Size = new System.Drawing.Size(440, 64);
            this.txtActivities.TabIndex = 9;
            // 
            // cbxPrivateEnrollment
            // 
            this.cbxPrivateEnrollment.Location = new System.Drawing.Point(128, 204);
            this.cbxPrivateEnrollment.Name = "cbxPrivateEnrollment";
            this.cbxPrivateEnrollment.Size = new System.Drawing.Size(200, 20);
            this.cbxPrivateEnrollment.TabIndex = 10;
            this.cbxPrivateEnrollment.Text = "Privately Funded";
            // 
            // btnNew
            // 
            this.btnNew.Location = new System.Drawing.Point(128, 232);
            this.btnNew.Name = "btnNew";
            this.btnNew.Size = new System.Drawing.Size(80, 24);
            this.btnNew.TabIndex = 11;
            this.btnNew.Text = "New";
            this.btnNew.Click += new System.EventHandler(this.btnNew_Click);
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(216, 232);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(80, 24);
            this.btnSave.TabIndex = 12;
            this.btnSave.Text = "Save";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Location = new System.Drawing.Point(304, 232);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(80, 24);
            this.btnDelete.TabIndex = 13;
            this.btnDelete.Text = "Delete";
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // EIServicesForm
            // 
            this.ClientSize = new System.Drawing.Size(760, 560);
            this.Name = "EIServicesForm";
            this.MainPanel.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.grdEnrollment)).EndInit();
            this.gbxEntry.ResumeLayout(false);
            this.gbxEntry.PerformLayout();
            this.ResumeLayout(false);
        }

        #endregion
    }
}

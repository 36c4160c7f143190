namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    partial class DispositionCtl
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
            this.lblTypeOfLoss = new System.Windows.Forms.Label();
            this.ddlTypeOfLoss = new HiTrack_4_Win_PL.Controls.LockableDDL();
            this.lblDegreeOfLoss = new System.Windows.Forms.Label();
            this.ddlDegreeOfLoss = new System.Windows.Forms.ComboBox();
            this.lblConfigurationOfLoss = new System.Windows.Forms.Label();
            this.ddlConfigurationOfLoss = new HiTrack_4_Win_PL.Controls.LockableDDL();
            this.lblDateConfirmed = new System.Windows.Forms.Label();
            this.calhtDateConfirmed = new HiTrack_4_Win_PL.Controls.HTCalendar();
            this.SuspendLayout();
            // 
            // lblTypeOfLoss
            // 
            this.lblTypeOfLoss.AutoSize = true;
            this.lblTypeOfLoss.Location = new System.Drawing.Point(4, 6);
            this.lblTypeOfLoss.Name = "lblTypeOfLoss";
            this.lblTypeOfLoss.Text = "Type of Loss:";
            // 
            // ddlTypeOfLoss
            // 
            this.ddlTypeOfLoss.Location = new System.Drawing.Point(140, 4);
            this.ddlTypeOfLoss.Name = "ddlTypeOfLoss";
            this.ddlTypeOfLoss.Size = new System.Drawing.Size(200, 24);
            this.ddlTypeOfLoss.TabIndex = 0;
            // 
            // lblDegreeOfLoss
            // 
            this.lblDegreeOfLoss.AutoSize = true;
            this.lblDegreeOfLoss.Location = new System.Drawing.Point(4, 34);
            this.lblDegreeOfLoss.Name = "lblDegreeOfLoss";
            this.lblDegreeOfLoss.Text = "Degree of Loss:";
            // 
            // ddlDegreeOfLoss
            // 
            this.ddlDegreeOfLoss.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlDegreeOfLoss.Location = new System.Drawing.Point(140, 32);
            this.ddlDegreeOfLoss.Name = "ddlDegreeOfLoss";
            this.ddlDegreeOfLoss.Size = new System.Drawing.Size(200, 24);
            this.ddlDegreeOfLoss.TabIndex = 1;
            // 
            // lblConfigurationOfLoss
            // 
            this.lblConfigurationOfLoss.AutoSize = true;
            this.lblConfigurationOfLoss.Location = new System.Drawing.Point(4, 62);
            this.lblConfigurationOfLoss.Name = "lblConfigurationOfLoss";
            this.lblConfigurationOfLoss.Text = "Configuration of Loss:";
            // 
            // ddlConfigurationOfLoss
            // 
            this.ddlConfigurationOfLoss.Location = new System.Drawing.Point(140, 60);
            this.ddlConfigurationOfLoss.Name = "ddlConfigurationOfLoss";
            this.ddlConfigurationOfLoss.Size = new System.Drawing.Size(200, 24);
            this.ddlConfigurationOfLoss.TabIndex = 2;
            // 
            // lblDateConfirmed
            // 
            this.lblDateConfirmed.AutoSize = true;
            this.lblDateConfirmed.Location = new System.Drawing.Point(4, 90);
            this.lblDateConfirmed.Name = "lblDateConfirmed";
            this.lblDateConfirmed.Text = "Date Confirmed:";
            // 
            // calhtDateConfirmed
            // 
            this.calhtDateConfirmed.Location = new System.Drawing.Point(140, 88);
            this.calhtDateConfirmed.Name = "calhtDateConfirmed";
            this.calhtDateConfirmed.Size = new System.Drawing.Size(200, 24);
            this.calhtDateConfirmed.TabIndex = 3;
            // 
            // DispositionCtl
            // 
            this.Controls.Add(this.lblTypeOfLoss);
            this.Controls.Add(this.ddlTypeOfLoss);
            this.Controls.Add(this.lblDegreeOfLoss);
            this.Controls.Add(this.ddlDegreeOfLoss);
            this.Controls.Add(this.lblConfigurationOfLoss);
            this.Controls.Add(this.ddlConfigurationOfLoss);
            this.Controls.Add(this.lblDateConfirmed);
            this.Controls.Add(this.calhtDateConfirmed);
            this.Name = "DispositionCtl";
            this.Size = new System.Drawing.Size(350, 120);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        #endregion

        private System.Windows.Forms.Label lblTypeOfLoss;
        public HiTrack_4_Win_PL.Controls.LockableDDL ddlTypeOfLoss;
        private System.Windows.Forms.Label lblDegreeOfLoss;
        public System.Windows.Forms.ComboBox ddlDegreeOfLoss;
        private System.Windows.Forms.Label lblConfigurationOfLoss;
        public HiTrack_4_Win_PL.Controls.LockableDDL ddlConfigurationOfLoss;
        private System.Windows.Forms.Label lblDateConfirmed;
        public HiTrack_4_Win_PL.Controls.HTCalendar calhtDateConfirmed;
    }
}

namespace HiTrack_4_Win_PL.Forms
{
    partial class ReportLauncherEarlyIntervention
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Panel panelCriteria;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition reportGeneralCondition1;
        private System.Windows.Forms.GroupBox gbxSpecific;
        private System.Windows.Forms.Label lblServiceType;
        private System.Windows.Forms.CheckedListBox lstServiceType;
        private System.Windows.Forms.Label lblStatus;
        private System.Windows.Forms.CheckedListBox lstStatus;
        private System.Windows.Forms.Panel panel2;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.ComboBox ddlSortBy;
        private System.Windows.Forms.Button btnReport;
        private System.Windows.Forms.Button btnCancel;
        private System.Windows.Forms.Panel panel3;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid reportExtraConditionGrid1;
        private System.Windows.Forms.Panel panelAdvCriteria;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition reportExtraCondition1;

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
            this.panelCriteria = new System.Windows.Forms.Panel();
            this.reportGeneralCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition();
            this.gbxSpecific = new System.Windows.Forms.GroupBox();
            this.lblServiceType = new System.Windows.Forms.Label();
            this.lstServiceType = new System.Windows.Forms.CheckedListBox();
            this.lblStatus = new System.Windows.Forms.Label();
            this.lstStatus = new System.Windows.Forms.CheckedListBox();
            this.panel2 = new System.Windows.Forms.Panel();
            this.label2 = new System.Windows.Forms.Label();
            this.ddlSortBy = new System.Windows.Forms.ComboBox();
            this.btnReport = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.panel3 = new System.Windows.Forms.Panel();
            this.reportExtraConditionGrid1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid();
            this.panelAdvCriteria = new System.Windows.Forms.Panel();
            this.reportExtraCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition();
            this.MainPanel.SuspendLayout();
            this.panelCriteria.SuspendLayout();
            this.gbxSpecific.SuspendLayout();
            this.panel2.SuspendLayout();
            this.panel3.SuspendLayout();
            this.panelAdvCriteria.SuspendLayout();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.panelAdvCriteria);
            this.MainPanel.Controls.Add(this.panel3);
            this.MainPanel.Controls.Add(this.panelCriteria);
            this.MainPanel.Size = new System.Drawing.Size(1016, 780);
            // 
            // panelCriteria
            // 
            this.panelCriteria.Controls.Add(this.btnCancel);
            this.panelCriteria.Controls.Add(this.btnReport);
            this.panelCriteria.Controls.Add(this.panel2);
            this.panelCriteria.Controls.Add(this.gbxSpecific);
            this.panelCriteria.Controls.Add(this.reportGeneralCondition1);
            this.panelCriteria.Location = new System.Drawing.Point(8, 3);
            this.panelCriteria.Size = new System.Drawing.Size(696, 413);
            this.panelCriteria.Name = "panelCriteria";
            this.panelCriteria.TabIndex = 0;
            // 
            // reportGeneralCondition1
            // 
            this.reportGeneralCondition1.Location = new System.Drawing.Point(8, 8);
            this.reportGeneralCondition1.Size = new System.Drawing.Size(368, 411);
            this.reportGeneralCondition1.Font = new System.Drawing.Font("Arial", 9.75F);
            this.reportGeneralCondition1.Name = "reportGeneralCondition1";
            this.reportGeneralCondition1.TabIndex = 1;
            // 
            // gbxSpecific
            // 
            this.gbxSpecific.Controls.Add(this.lstStatus);
            this.gbxSpecific.Controls.Add(this.lblStatus);
            this.gbxSpecific.Controls.Add(this.lstServiceType);
            this.gbxSpecific.Controls.Add(this.lblServiceType);
            this.gbxSpecific.Location = new System.Drawing.Point(384, 8);
            this.gbxSpecific.Size = new System.Drawing.Size(304, 328);
            this.gbxSpecific.Name = "gbxSpecific";
            this.gbxSpecific.TabIndex = 2;
            // 
            // lblServiceType
            // 
            this.lblServiceType.Location = new System.Drawing.Point(8, 12);
            this.lblServiceType.Size = new System.Drawing.Size(280, 20);
            this.lblServiceType.Text = "Service Types (none = all):";
            this.lblServiceType.Name = "lblServiceType";
            this.lblServiceType.TabIndex = 3;
            // 
            // lstServiceType
            // 
            this.lstServiceType.Location = new System.Drawing.Point(8, 34);
            this.lstServiceType.Size = new System.Drawing.Size(288, 128);
            this.lstServiceType.CheckOnClick = true;
            this.lstServiceType.Name = "lstServiceType";
            this.lstServiceType.TabIndex = 4;
            // 
            // lblStatus
            // 
            this.lblStatus.Location = new System.Drawing.Point(8, 168);
            this.lblStatus.Size = new System.Drawing.Size(280, 20);
            this.lblStatus.Text = "Statuses (none = all):";
            this.lblStatus.Name = "lblStatus";
            this.lblStatus.TabIndex = 5;
            // 
            // lstStatus
            // 
            this.lstStatus.Location = new System.Drawing.Point(8, 190);
            this.lstStatus.Size = new System.Drawing.Size(288, 128);
            this.lstStatus.CheckOnClick = true;
            this.lstStatus.Name = "lstStatus";
            this.lstStatus.TabIndex = 6;
            // 
            // panel2
            // 
            this.panel2.Controls.Add(this.ddlSortBy);
            this.panel2.Controls.Add(this.label2);
            this.panel2.Location = new System.Drawing.Point(384, 344);
            this.panel2.Size = new System.Drawing.Size(304, 32);
            this.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel2.Name = "panel2";
            this.panel2.TabIndex = 7;
            // 
            // label2
            // 
            this.label2.Location = new System.Drawing.Point(8, 6);
            this.label2.Size = new System.Drawing.Size(62, 16);
            this.label2.Text = "Sort By:";
            this.label2.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label2.Name = "label2";
            this.label2.TabIndex = 8;
            // 
            // ddlSortBy
            // 
            this.ddlSortBy.Location = new System.Drawing.Point(72, 2);
            this.ddlSortBy.Size = new System.Drawing.Size(224, 24);
            this.ddlSortBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlSortBy.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlSortBy.Name = "ddlSortBy";
            this.ddlSortBy.TabIndex = 9;
            // 
            // btnReport
            // 
            this.btnReport.Location = new System.Drawing.Point(382, 382);
            this.btnReport.Size = new System.Drawing.Size(88, 24);
            this.btnReport.Text = "Generate";
            this.btnReport.Click += new System.EventHandler(this.btnReport_Click);
            this.btnReport.Name = "btnReport";
            this.btnReport.TabIndex = 10;
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(634, 382);
            this.btnCancel.Size = new System.Drawing.Size(48, 24);
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.TabIndex = 11;
            // 
            // panel3
            // 
            this.panel3.Controls.Add(this.reportExtraConditionGrid1);
            this.panel3.Location = new System.Drawing.Point(16, 419);
            this.panel3.Size = new System.Drawing.Size(680, 188);
            this.panel3.Name = "panel3";
            this.panel3.TabIndex = 12;
            // 
            // reportExtraConditionGrid1
            // 
            this.reportExtraConditionGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.reportExtraConditionGrid1.Name = "reportExtraConditionGrid1";
            this.reportExtraConditionGrid1.TabIndex = 13;
            // 
            // panelAdvCriteria
            // 
            this.panelAdvCriteria.Controls.Add(this.reportExtraCondition1);
            this.panelAdvCriteria.Location = new System.Drawing.Point(752, 24);
            this.panelAdvCriteria.Size = new System.Drawing.Size(672, 576);
            this.panelAdvCriteria.Name = "panelAdvCriteria";
            this.panelAdvCriteria.TabIndex = 14;
            // 
            // reportExtraCondition1
            // 
            this.reportExtraCondition1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.reportExtraCondition1.Name = "reportExtraCondition1";
            this.reportExtraCondition1.TabIndex = 15;
            // 
            // ReportLauncherEarlyIntervention
            // 
            this.ClientSize = new System.Drawing.Size(1016, 780);
            this.Name = "ReportLauncherEarlyIntervention";
            this.AcceptButton = this.btnReport;
            this.CancelButton = this.btnCancel;
            this.MainPanel.ResumeLayout(false);
            this.MainPanel.PerformLayout();
            this.panelCriteria.ResumeLayout(false);
            this.panelCriteria.PerformLayout();
            this.gbxSpecific.ResumeLayout(false);
            this.gbxSpecific.PerformLayout();
            this.panel2.ResumeLayout(false);
            this.panel2.PerformLayout();
            this.panel3.ResumeLayout(false);
            this.panel3.PerformLayout();
            this.panelAdvCriteria.ResumeLayout(false);
            this.panelAdvCriteria.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}

namespace HiTrack_4_Win_PL.Forms
{
    partial class ReportLauncherSummaryReport
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Panel panelCriteria;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition reportGeneralCondition1;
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
            this.btnReport = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.panel3 = new System.Windows.Forms.Panel();
            this.reportExtraConditionGrid1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid();
            this.panelAdvCriteria = new System.Windows.Forms.Panel();
            this.reportExtraCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition();
            this.MainPanel.SuspendLayout();
            this.panelCriteria.SuspendLayout();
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
            // btnReport
            // 
            this.btnReport.Location = new System.Drawing.Point(382, 382);
            this.btnReport.Size = new System.Drawing.Size(88, 24);
            this.btnReport.Text = "Generate";
            this.btnReport.Click += new System.EventHandler(this.btnReport_Click);
            this.btnReport.Name = "btnReport";
            this.btnReport.TabIndex = 2;
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(634, 382);
            this.btnCancel.Size = new System.Drawing.Size(48, 24);
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.TabIndex = 3;
            // 
            // panel3
            // 
            this.panel3.Controls.Add(this.reportExtraConditionGrid1);
            this.panel3.Location = new System.Drawing.Point(16, 419);
            this.panel3.Size = new System.Drawing.Size(680, 188);
            this.panel3.Name = "panel3";
            this.panel3.TabIndex = 4;
            // 
            // reportExtraConditionGrid1
            // 
            this.reportExtraConditionGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.reportExtraConditionGrid1.Name = "reportExtraConditionGrid1";
            this.reportExtraConditionGrid1.TabIndex = 5;
            // 
            // panelAdvCriteria
            // 
            this.panelAdvCriteria.Controls.Add(this.reportExtraCondition1);
            this.panelAdvCriteria.Location = new System.Drawing.Point(752, 24);
            this.panelAdvCriteria.Size = new System.Drawing.Size(672, 576);
            this.panelAdvCriteria.Name = "panelAdvCriteria";
            this.panelAdvCriteria.TabIndex = 6;
            // 
            // reportExtraCondition1
            // 
            this.reportExtraCondition1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.reportExtraCondition1.Name = "reportExtraCondition1";
            this.reportExtraCondition1.TabIndex = 7;
            // 
            // ReportLauncherSummaryReport
            // 
            this.ClientSize = new System.Drawing.Size(1016, 780);
            this.Name = "ReportLauncherSummaryReport";
            this.AcceptButton = this.btnReport;
            this.CancelButton = this.btnCancel;
            this.MainPanel.ResumeLayout(false);
            this.MainPanel.PerformLayout();
            this.panelCriteria.ResumeLayout(false);
            this.panelCriteria.PerformLayout();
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

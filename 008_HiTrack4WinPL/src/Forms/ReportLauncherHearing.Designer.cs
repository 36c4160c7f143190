namespace HiTrack_4_Win_PL.Forms
{
    partial class ReportLauncherHearing
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Panel panelCriteria;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition reportGeneralCondition1;
        private System.Windows.Forms.GroupBox gbxSpecific;
        private System.Windows.Forms.Label lblIncluded;
        private System.Windows.Forms.CheckBox chkIncludeConfirmed;
        private System.Windows.Forms.CheckBox chkIncludeSuspected;
        private System.Windows.Forms.CheckBox chkIncludeNormal;
        private System.Windows.Forms.RadioButton rdoAllLossTypes;
        private System.Windows.Forms.RadioButton rdoSelectedLossTypes;
        private System.Windows.Forms.CheckedListBox lstLossType;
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
            this.lblIncluded = new System.Windows.Forms.Label();
            this.chkIncludeConfirmed = new System.Windows.Forms.CheckBox();
            this.chkIncludeSuspected = new System.Windows.Forms.CheckBox();
            this.chkIncludeNormal = new System.Windows.Forms.CheckBox();
            this.rdoAllLossTypes = new System.Windows.Forms.RadioButton();
            this.rdoSelectedLossTypes = new System.Windows.Forms.RadioButton();
            this.lstLossType = new System.Windows.Forms.CheckedListBox();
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
            this.gbxSpecific.Controls.Add(this.lstLossType);
            this.gbxSpecific.Controls.Add(this.rdoSelectedLossTypes);
            this.gbxSpecific.Controls.Add(this.rdoAllLossTypes);
            this.gbxSpecific.Controls.Add(this.chkIncludeNormal);
            this.gbxSpecific.Controls.Add(this.chkIncludeSuspected);
            this.gbxSpecific.Controls.Add(this.chkIncludeConfirmed);
            this.gbxSpecific.Controls.Add(this.lblIncluded);
            this.gbxSpecific.Location = new System.Drawing.Point(384, 8);
            this.gbxSpecific.Size = new System.Drawing.Size(304, 328);
            this.gbxSpecific.Name = "gbxSpecific";
            this.gbxSpecific.TabIndex = 2;
            // 
            // lblIncluded
            // 
            this.lblIncluded.Location = new System.Drawing.Point(8, 16);
            this.lblIncluded.Size = new System.Drawing.Size(280, 20);
            this.lblIncluded.Text = "Include:";
            this.lblIncluded.Name = "lblIncluded";
            this.lblIncluded.TabIndex = 3;
            // 
            // chkIncludeConfirmed
            // 
            this.chkIncludeConfirmed.Location = new System.Drawing.Point(16, 36);
            this.chkIncludeConfirmed.Size = new System.Drawing.Size(260, 20);
            this.chkIncludeConfirmed.Text = "Confirmed Losses";
            this.chkIncludeConfirmed.Checked = true;
            this.chkIncludeConfirmed.Name = "chkIncludeConfirmed";
            this.chkIncludeConfirmed.TabIndex = 4;
            // 
            // chkIncludeSuspected
            // 
            this.chkIncludeSuspected.Location = new System.Drawing.Point(16, 58);
            this.chkIncludeSuspected.Size = new System.Drawing.Size(260, 20);
            this.chkIncludeSuspected.Text = "Suspected Losses";
            this.chkIncludeSuspected.Name = "chkIncludeSuspected";
            this.chkIncludeSuspected.TabIndex = 5;
            // 
            // chkIncludeNormal
            // 
            this.chkIncludeNormal.Location = new System.Drawing.Point(16, 80);
            this.chkIncludeNormal.Size = new System.Drawing.Size(260, 20);
            this.chkIncludeNormal.Text = "Confirmed Normal Hearing";
            this.chkIncludeNormal.Name = "chkIncludeNormal";
            this.chkIncludeNormal.TabIndex = 6;
            // 
            // rdoAllLossTypes
            // 
            this.rdoAllLossTypes.Location = new System.Drawing.Point(8, 108);
            this.rdoAllLossTypes.Size = new System.Drawing.Size(280, 20);
            this.rdoAllLossTypes.Text = "All Loss Types";
            this.rdoAllLossTypes.Checked = true;
            this.rdoAllLossTypes.Name = "rdoAllLossTypes";
            this.rdoAllLossTypes.TabIndex = 7;
            // 
            // rdoSelectedLossTypes
            // 
            this.rdoSelectedLossTypes.Location = new System.Drawing.Point(8, 130);
            this.rdoSelectedLossTypes.Size = new System.Drawing.Size(280, 20);
            this.rdoSelectedLossTypes.Text = "Selected Loss Types:";
            this.rdoSelectedLossTypes.CheckedChanged += new System.EventHandler(this.rdoSelectedLossTypes_CheckedChanged);
            this.rdoSelectedLossTypes.Name = "rdoSelectedLossTypes";
            this.rdoSelectedLossTypes.TabIndex = 8;
            // 
            // lstLossType
            // 
            this.lstLossType.Location = new System.Drawing.Point(16, 152);
            this.lstLossType.Size = new System.Drawing.Size(272, 164);
            this.lstLossType.CheckOnClick = true;
            this.lstLossType.Name = "lstLossType";
            this.lstLossType.TabIndex = 9;
            // 
            // panel2
            // 
            this.panel2.Controls.Add(this.ddlSortBy);
            this.panel2.Controls.Add(this.label2);
            this.panel2.Location = new System.Drawing.Point(384, 344);
            this.panel2.Size = new System.Drawing.Size(304, 32);
            this.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel2.Name = "panel2";
            this.panel2.TabIndex = 10;
            // 
            // label2
            // 
            this.label2.Location = new System.Drawing.Point(8, 6);
            this.label2.Size = new System.Drawing.Size(62, 16);
            this.label2.Text = "Sort By:";
            this.label2.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label2.Name = "label2";
            this.label2.TabIndex = 11;
            // 
            // ddlSortBy
            // 
            this.ddlSortBy.Location = new System.Drawing.Point(72, 2);
            this.ddlSortBy.Size = new System.Drawing.Size(224, 24);
            this.ddlSortBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlSortBy.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlSortBy.Name = "ddlSortBy";
            this.ddlSortBy.TabIndex = 12;
            // 
            // btnReport
            // 
            this.btnReport.Location = new System.Drawing.Point(382, 382);
            this.btnReport.Size = new System.Drawing.Size(88, 24);
            this.btnReport.Text = "Generate";
            this.btnReport.Click += new System.EventHandler(this.btnReport_Click);
            this.btnReport.Name = "btnReport";
            this.btnReport.TabIndex = 13;
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(634, 382);
            this.btnCancel.Size = new System.Drawing.Size(48, 24);
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.TabIndex = 14;
            // 
            // panel3
            // 
            this.panel3.Controls.Add(this.reportExtraConditionGrid1);
            this.panel3.Location = new System.Drawing.Point(16, 419);
            this.panel3.Size = new System.Drawing.Size(680, 188);
            this.panel3.Name = "panel3";
            this.panel3.TabIndex = 15;
            // 
            // reportExtraConditionGrid1
            // 
            this.reportExtraConditionGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.reportExtraConditionGrid1.Name = "reportExtraConditionGrid1";
            this.reportExtraConditionGrid1.TabIndex = 16;
            // 
            // panelAdvCriteria
            // 
            this.panelAdvCriteria.Controls.Add(this.reportExtraCondition1);
            this.panelAdvCriteria.Location = new System.Drawing.Point(752, 24);
            this.panelAdvCriteria.Size = new System.Drawing.Size(672, 576);
            this.panelAdvCriteria.Name = "panelAdvCriteria";
            this.panelAdvCriteria.TabIndex = 17;
            // 
            // reportExtraCondition1
            // 
            this.reportExtraCondition1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.reportExtraCondition1.Name = "reportExtraCondition1";
            this.reportExtraCondition1.TabIndex = 18;
            // 
            // ReportLauncherHearing
            // 
            this.ClientSize = new System.Drawing.Size(1016, 780);
            this.Name = "ReportLauncherHearing";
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

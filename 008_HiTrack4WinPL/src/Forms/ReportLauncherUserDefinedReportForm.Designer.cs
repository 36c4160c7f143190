namespace HiTrack_4_Win_PL.Forms
{
    partial class ReportLauncherUserDefinedReportForm
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Panel panelCriteria;
        private System.Windows.Forms.Label lblReportName;
        private System.Windows.Forms.TextBox txtReportName;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition reportGeneralCondition1;
        private System.Windows.Forms.GroupBox gbxColumns;
        private System.Windows.Forms.ListBox lstAvailable;
        private System.Windows.Forms.ComboBox ddlSelectionRule;
        private System.Windows.Forms.Button btnAddElement;
        private System.Windows.Forms.Button btnRemoveElement;
        private System.Windows.Forms.ListBox lstSelected;
        private System.Windows.Forms.Label lblRuleHint;
        private System.Windows.Forms.GroupBox gbxSort;
        private System.Windows.Forms.ComboBox ddlSort1;
        private System.Windows.Forms.CheckBox cbxAscending1;
        private System.Windows.Forms.ComboBox ddlSort2;
        private System.Windows.Forms.CheckBox cbxAscending2;
        private System.Windows.Forms.ComboBox ddlSort3;
        private System.Windows.Forms.CheckBox cbxAscending3;
        private System.Windows.Forms.Button btnReport;
        private System.Windows.Forms.Button btnSave;
        private System.Windows.Forms.Button btnCancel;
        private System.Windows.Forms.Panel panel3;
        private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid reportExtraConditionGrid1;
        private System.Windows.Forms.DataGridView grdResults;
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
            this.lblReportName = new System.Windows.Forms.Label();
            this.txtReportName = new System.Windows.Forms.TextBox();
            this.reportGeneralCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition();
            this.gbxColumns = new System.Windows.Forms.GroupBox();
            this.lstAvailable = new System.Windows.Forms.ListBox();
            this.ddlSelectionRule = new System.Windows.Forms.ComboBox();
            this.btnAddElement = new System.Windows.Forms.Button();
            this.btnRemoveElement = new System.Windows.Forms.Button();
            this.lstSelected = new System.Windows.Forms.ListBox();
            this.lblRuleHint = new System.Windows.Forms.Label();
            this.gbxSort = new System.Windows.Forms.GroupBox();
            this.ddlSort1 = new System.Windows.Forms.ComboBox();
            this.cbxAscending1 = new System.Windows.Forms.CheckBox();
            this.ddlSort2 = new System.Windows.Forms.ComboBox();
            this.cbxAscending2 = new System.Windows.Forms.CheckBox();
            this.ddlSort3 = new System.Windows.Forms.ComboBox();
            this.cbxAscending3 = new System.Windows.Forms.CheckBox();
            this.btnReport = new System.Windows.Forms.Button();
            this.btnSave = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.panel3 = new System.Windows.Forms.Panel();
            this.reportExtraConditionGrid1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid();
            this.grdResults = new System.Windows.Forms.DataGridView();
            this.panelAdvCriteria = new System.Windows.Forms.Panel();
            this.reportExtraCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition();
            this.MainPanel.SuspendLayout();
            this.panelCriteria.SuspendLayout();
            this.gbxColumns.SuspendLayout();
            this.gbxSort.SuspendLayout();
            this.panel3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdResults)).BeginInit();
            this.panelAdvCriteria.SuspendLayout();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.panelAdvCriteria);
            this.MainPanel.Controls.Add(this.grdResults);
            this.MainPanel.Controls.Add(this.panel3);
            this.MainPanel.Controls.Add(this.panelCriteria);
            this.MainPanel.Size = new System.Drawing.Size(1016, 832);
            // 
            // panelCriteria
            // 
            this.panelCriteria.Controls.Add(this.btnCancel);
            this.panelCriteria.Controls.Add(this.btnSave);
            this.panelCriteria.Controls.Add(this.btnReport);
            this.panelCriteria.Controls.Add(this.gbxSort);
            this.panelCriteria.Controls.Add(this.gbxColumns);
            this.panelCriteria.Controls.Add(this.reportGeneralCondition1);
            this.panelCriteria.Controls.Add(this.txtReportName);
            this.panelCriteria.Controls.Add(this.lblReportName);
            this.panelCriteria.Location = new System.Drawing.Point(8, 3);
            this.panelCriteria.Size = new System.Drawing.Size(1000, 440);
            this.panelCriteria.Name = "panelCriteria";
            this.panelCriteria.TabIndex = 0;
            // 
            // lblReportName
            // 
            this.lblReportName.Location = new System.Drawing.Point(8, 8);
            this.lblReportName.Size = new System.Drawing.Size(100, 20);
            this.lblReportName.Text = "Report Name:";
            this.lblReportName.Name = "lblReportName";
            this.lblReportName.TabIndex = 1;
            // 
            // txtReportName
            // 
            this.txtReportName.Location = new System.Drawing.Point(112, 4);
            this.txtReportName.Size = new System.Drawing.Size(264, 20);
            this.txtReportName.MaxLength = 100;
            this.txtReportName.Name = "txtReportName";
            this.txtReportName.TabIndex = 2;
            // 
            // reportGeneralCondition1
            // 
            this.reportGeneralCondition1.Location = new System.Drawing.Point(8, 32);
            this.reportGeneralCondition1.Size = new System.Drawing.Size(368, 411);
            this.reportGeneralCondition1.Font = new System.Drawing.Font("Arial", 9.75F);
            this.reportGeneralCondition1.Name = "reportGeneralCondition1";
            this.reportGeneralCondition1.TabIndex = 3;
            // 
            // gbxColumns
            // 
            this.gbxColumns.Controls.Add(this.lblRuleHint);
            this.gbxColumns.Controls.Add(this.lstSelected);
            this.gbxColumns.Controls.Add(this.btnRemoveElement);
            this.gbxColumns.Controls.Add(this.btnAddElement);
            this.gbxColumns.Controls.Add(this.ddlSelectionRule);
            this.gbxColumns.Controls.Add(this.lstAvailable);
            this.gbxColumns.Location = new System.Drawing.Point(384, 4);
            this.gbxColumns.Size = new System.Drawing.Size(608, 300);
            this.gbxColumns.Text = "Columns (up to 8)";
            this.gbxColumns.Name = "gbxColumns";
            this.gbxColumns.TabIndex = 4;
            // 
            // lstAvailable
            // 
            this.lstAvailable.Location = new System.Drawing.Point(8, 20);
            this.lstAvailable.Size = new System.Drawing.Size(256, 238);
            this.lstAvailable.Name = "lstAvailable";
            this.lstAvailable.TabIndex = 5;
            // 
            // ddlSelectionRule
            // 
            this.ddlSelectionRule.Location = new System.Drawing.Point(272, 100);
            this.ddlSelectionRule.Size = new System.Drawing.Size(64, 21);
            this.ddlSelectionRule.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlSelectionRule.Name = "ddlSelectionRule";
            this.ddlSelectionRule.TabIndex = 6;
            // 
            // btnAddElement
            // 
            this.btnAddElement.Location = new System.Drawing.Point(272, 128);
            this.btnAddElement.Size = new System.Drawing.Size(64, 24);
            this.btnAddElement.Text = ">>";
            this.btnAddElement.Click += new System.EventHandler(this.btnAddElement_Click);
            this.btnAddElement.Name = "btnAddElement";
            this.btnAddElement.TabIndex = 7;
            // 
            // btnRemoveElement
            // 
            this.btnRemoveElement.Location = new System.Drawing.Point(272, 160);
            this.btnRemoveElement.Size = new System.Drawing.Size(64, 24);
            this.btnRemoveElement.Text = "<<";
            this.btnRemoveElement.Click += new System.EventHandler(this.btnRemoveElement_Click);
            this.btnRemoveElement.Name = "btnRemoveElement";
            this.btnRemoveElement.TabIndex = 8;
            // 
            // lstSelected
            // 
            this.lstSelected.Location = new System.Drawing.Point(344, 20);
            this.lstSelected.Size = new System.Drawing.Size(256, 238);
            this.lstSelected.Name = "lstSelected";
            this.lstSelected.TabIndex = 9;
            // 
            // lblRuleHint
            // 
            this.lblRuleHint.Location = new System.Drawing.Point(8, 264);
            this.lblRuleHint.Size = new System.Drawing.Size(592, 28);
            this.lblRuleHint.Text = "* column with several values per baby: Recent or First is taken as chosen before adding it.";
            this.lblRuleHint.Name = "lblRuleHint";
            this.lblRuleHint.TabIndex = 10;
            // 
            // gbxSort
            // 
            this.gbxSort.Controls.Add(this.cbxAscending3);
            this.gbxSort.Controls.Add(this.ddlSort3);
            this.gbxSort.Controls.Add(this.cbxAscending2);
            this.gbxSort.Controls.Add(this.ddlSort2);
            this.gbxSort.Controls.Add(this.cbxAscending1);
            this.gbxSort.Controls.Add(this.ddlSort1);
            this.gbxSort.Location = new System.Drawing.Point(384, 308);
            this.gbxSort.Size = new System.Drawing.Size(608, 96);
            this.gbxSort.Text = "Sort By";
            this.gbxSort.Name = "gbxSort";
            this.gbxSort.TabIndex = 11;
            // 
            // ddlSort1
            // 
            this.ddlSort1.Location = new System.Drawing.Point(8, 20);
            this.ddlSort1.Size = new System.Drawing.Size(320, 21);
            this.ddlSort1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlSort1.Name = "ddlSort1";
            this.ddlSort1.TabIndex = 12;
            // 
            // cbxAscending1
            // 
            this.cbxAscending1.Location = new System.Drawing.Point(336, 20);
            this.cbxAscending1.Size = new System.Drawing.Size(100, 20);
            this.cbxAscending1.Text = "Ascending";
            this.cbxAscending1.Checked = true;
            this.cbxAscending1.Name = "cbxAscending1";
            this.cbxAscending1.TabIndex = 13;
            // 
            // ddlSort2
            // 
            this.ddlSort2.Location = new System.Drawing.Point(8, 44);
            this.ddlSort2.Size = new System.Drawing.Size(320, 21);
            this.ddlSort2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlSort2.Name = "ddlSort2";
            this.ddlSort2.TabIndex = 14;
            // 
            // cbxAscending2
            // 
            this.cbxAscending2.Location = new System.Drawing.Point(336, 44);
            this.cbxAscending2.Size = new System.Drawing.Size(100, 20);
            this.cbxAscending2.Text = "Ascending";
            this.cbxAscending2.Checked = true;
            this.cbxAscending2.Name = "cbxAscending2";
            this.cbxAscending2.TabIndex = 15;
            // 
            // ddlSort3
            // 
            this.ddlSort3.Location = new System.Drawing.Point(8, 68);
            this.ddlSort3.Size = new System.Drawing.Size(320, 21);
            this.ddlSort3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlSort3.Name = "ddlSort3";
            this.ddlSort3.TabIndex = 16;
            // 
            // cbxAscending3
            // 
            this.cbxAscending3.Location = new System.Drawing.Point(336, 68);
            this.cbxAscending3.Size = new System.Drawing.Size(100, 20);
            this.cbxAscending3.Text = "Ascending";
            this.cbxAscending3.Checked = true;
            this.cbxAscending3.Name = "cbxAscending3";
            this.cbxAscending3.TabIndex = 17;
            // 
            // btnReport
            // 
            this.btnReport.Location = new System.Drawing.Point(384, 412);
            this.btnReport.Size = new System.Drawing.Size(88, 24);
            this.btnReport.Text = "Generate";
            this.btnReport.Click += new System.EventHandler(this.btnReport_Click);
            this.btnReport.Name = "btnReport";
            this.btnReport.TabIndex = 18;
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(480, 412);
            this.btnSave.Size = new System.Drawing.Size(88, 24);
            this.btnSave.Text = "Save";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            this.btnSave.Name = "btnSave";
            this.btnSave.TabIndex = 19;
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(576, 412);
            this.btnCancel.Size = new System.Drawing.Size(88, 24);
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.TabIndex = 20;
            // 
            // panel3
            // 
            this.panel3.Controls.Add(this.reportExtraConditionGrid1);
            this.panel3.Location = new System.Drawing.Point(8, 448);
            this.panel3.Size = new System.Drawing.Size(1000, 150);
            this.panel3.Name = "panel3";
            this.panel3.TabIndex = 21;
            // 
            // reportExtraConditionGrid1
            // 
            this.reportExtraConditionGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.reportExtraConditionGrid1.Name = "reportExtraConditionGrid1";
            this.reportExtraConditionGrid1.TabIndex = 22;
            // 
            // grdResults
            // 
            this.grdResults.Location = new System.Drawing.Point(8, 604);
            this.grdResults.Size = new System.Drawing.Size(1000, 220);
            this.grdResults.AllowUserToAddRows = false;
            this.grdResults.AllowUserToDeleteRows = false;
            this.grdResults.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdResults.MultiSelect = false;
            this.grdResults.ReadOnly = true;
            this.grdResults.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdResults.Name = "grdResults";
            this.grdResults.TabIndex = 23;
            // 
            // panelAdvCriteria
            // 
            this.panelAdvCriteria.Controls.Add(this.reportExtraCondition1);
            this.panelAdvCriteria.Location = new System.Drawing.Point(1040, 24);
            this.panelAdvCriteria.Size = new System.Drawing.Size(672, 576);
            this.panelAdvCriteria.Name = "panelAdvCriteria";
            this.panelAdvCriteria.TabIndex = 24;
            // 
            // reportExtraCondition1
            // 
            this.reportExtraCondition1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.reportExtraCondition1.Name = "reportExtraCondition1";
            this.reportExtraCondition1.TabIndex = 25;
            // 
            // ReportLauncherUserDefinedReportForm
            // 
            this.ClientSize = new System.Drawing.Size(1016, 832);
            this.Name = "ReportLauncherUserDefinedReportForm";
            this.AcceptButton = this.btnReport;
            this.CancelButton = this.btnCancel;
            this.MainPanel.ResumeLayout(false);
            this.MainPanel.PerformLayout();
            this.panelCriteria.ResumeLayout(false);
            this.panelCriteria.PerformLayout();
            this.gbxColumns.ResumeLayout(false);
            this.gbxColumns.PerformLayout();
            this.gbxSort.ResumeLayout(false);
            this.gbxSort.PerformLayout();
            this.panel3.ResumeLayout(false);
            this.panel3.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdResults)).EndInit();
            this.panelAdvCriteria.ResumeLayout(false);
            this.panelAdvCriteria.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}

namespace HiTrack_4_Win_PL.Forms
{
    partial class ReportLauncherCDCReportData
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.GroupBox gbxCriteria;
        private System.Windows.Forms.Label lblStartDate;
        private System.Windows.Forms.DateTimePicker dtpStartDate;
        private System.Windows.Forms.Label lblEndDate;
        private System.Windows.Forms.DateTimePicker dtpEndDate;
        private System.Windows.Forms.CheckBox chkIncludeFluctuating;
        private System.Windows.Forms.Button btnReport;
        private System.Windows.Forms.Button btnPrint;
        private System.Windows.Forms.Button btnExport;
        private System.Windows.Forms.Button btnCancel;
        private System.Windows.Forms.DataGridView grdCounts;
        private System.Windows.Forms.Label lblBabies;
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
            this.gbxCriteria = new System.Windows.Forms.GroupBox();
            this.lblStartDate = new System.Windows.Forms.Label();
            this.dtpStartDate = new System.Windows.Forms.DateTimePicker();
            this.lblEndDate = new System.Windows.Forms.Label();
            this.dtpEndDate = new System.Windows.Forms.DateTimePicker();
            this.chkIncludeFluctuating = new System.Windows.Forms.CheckBox();
            this.btnReport = new System.Windows.Forms.Button();
            this.btnPrint = new System.Windows.Forms.Button();
            this.btnExport = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.grdCounts = new System.Windows.Forms.DataGridView();
            this.lblBabies = new System.Windows.Forms.Label();
            this.grdBabies = new System.Windows.Forms.DataGridView();
            this.MainPanel.SuspendLayout();
            this.gbxCriteria.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdCounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdBabies)).BeginInit();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.grdBabies);
            this.MainPanel.Controls.Add(this.lblBabies);
            this.MainPanel.Controls.Add(this.grdCounts);
            this.MainPanel.Controls.Add(this.gbxCriteria);
            this.MainPanel.Size = new System.Drawing.Size(760, 624);
            // 
            // gbxCriteria
            // 
            this.gbxCriteria.Controls.Add(this.btnCancel);
            this.gbxCriteria.Controls.Add(this.btnExport);
            this.gbxCriteria.Controls.Add(this.btnPrint);
            this.gbxCriteria.Controls.Add(this.btnReport);
            this.gbxCriteria.Controls.Add(this.chkIncludeFluctuating);
            this.gbxCriteria.Controls.Add(this.dtpEndDate);
            this.gbxCriteria.Controls.Add(this.lblEndDate);
            this.gbxCriteria.Controls.Add(this.dtpStartDate);
            this.gbxCriteria.Controls.Add(this.lblStartDate);
            this.gbxCriteria.Location = new System.Drawing.Point(8, 8);
            this.gbxCriteria.Size = new System.Drawing.Size(744, 88);
            this.gbxCriteria.Text = "CDC Report Data";
            this.gbxCriteria.Name = "gbxCriteria";
            this.gbxCriteria.TabIndex = 0;
            // 
            // lblStartDate
            // 
            this.lblStartDate.Location = new System.Drawing.Point(8, 24);
            this.lblStartDate.Size = new System.Drawing.Size(60, 20);
            this.lblStartDate.Text = "From:";
            this.lblStartDate.Name = "lblStartDate";
            this.lblStartDate.TabIndex = 1;
            // 
            // dtpStartDate
            // 
            this.dtpStartDate.Location = new System.Drawing.Point(72, 20);
            this.dtpStartDate.Size = new System.Drawing.Size(120, 20);
            this.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpStartDate.Name = "dtpStartDate";
            this.dtpStartDate.TabIndex = 2;
            // 
            // lblEndDate
            // 
            this.lblEndDate.Location = new System.Drawing.Point(208, 24);
            this.lblEndDate.Size = new System.Drawing.Size(40, 20);
            this.lblEndDate.Text = "To:";
            this.lblEndDate.Name = "lblEndDate";
            this.lblEndDate.TabIndex = 3;
            // 
            // dtpEndDate
            // 
            this.dtpEndDate.Location = new System.Drawing.Point(252, 20);
            this.dtpEndDate.Size = new System.Drawing.Size(120, 20);
            this.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpEndDate.Name = "dtpEndDate";
            this.dtpEndDate.TabIndex = 4;
            // 
            // chkIncludeFluctuating
            // 
            this.chkIncludeFluctuating.Location = new System.Drawing.Point(392, 20);
            this.chkIncludeFluctuating.Size = new System.Drawing.Size(220, 24);
            this.chkIncludeFluctuating.Text = "Include fluctuating losses";
            this.chkIncludeFluctuating.Name = "chkIncludeFluctuating";
            this.chkIncludeFluctuating.TabIndex = 5;
            // 
            // btnReport
            // 
            this.btnReport.Location = new System.Drawing.Point(72, 52);
            this.btnReport.Size = new System.Drawing.Size(88, 24);
            this.btnReport.Text = "Generate";
            this.btnReport.Click += new System.EventHandler(this.btnReport_Click);
            this.btnReport.Name = "btnReport";
            this.btnReport.TabIndex = 6;
            // 
            // btnPrint
            // 
            this.btnPrint.Location = new System.Drawing.Point(168, 52);
            this.btnPrint.Size = new System.Drawing.Size(88, 24);
            this.btnPrint.Text = "Print";
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.TabIndex = 7;
            // 
            // btnExport
            // 
            this.btnExport.Location = new System.Drawing.Point(264, 52);
            this.btnExport.Size = new System.Drawing.Size(88, 24);
            this.btnExport.Text = "Export CSV";
            this.btnExport.Click += new System.EventHandler(this.btnExport_Click);
            this.btnExport.Name = "btnExport";
            this.btnExport.TabIndex = 8;
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(360, 52);
            this.btnCancel.Size = new System.Drawing.Size(88, 24);
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.TabIndex = 9;
            // 
            // grdCounts
            // 
            this.grdCounts.Location = new System.Drawing.Point(8, 104);
            this.grdCounts.Size = new System.Drawing.Size(744, 280);
            this.grdCounts.SelectionChanged += new System.EventHandler(this.grdCounts_SelectionChanged);
            this.grdCounts.AllowUserToAddRows = false;
            this.grdCounts.AllowUserToDeleteRows = false;
            this.grdCounts.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdCounts.MultiSelect = false;
            this.grdCounts.ReadOnly = true;
            this.grdCounts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdCounts.Name = "grdCounts";
            this.grdCounts.TabIndex = 10;
            // 
            // lblBabies
            // 
            this.lblBabies.Location = new System.Drawing.Point(8, 392);
            this.lblBabies.Size = new System.Drawing.Size(400, 20);
            this.lblBabies.Text = "Babies counted (select a count marked >>>):";
            this.lblBabies.Name = "lblBabies";
            this.lblBabies.TabIndex = 11;
            // 
            // grdBabies
            // 
            this.grdBabies.Location = new System.Drawing.Point(8, 414);
            this.grdBabies.Size = new System.Drawing.Size(744, 200);
            this.grdBabies.AllowUserToAddRows = false;
            this.grdBabies.AllowUserToDeleteRows = false;
            this.grdBabies.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdBabies.MultiSelect = true;
            this.grdBabies.ReadOnly = true;
            this.grdBabies.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdBabies.Name = "grdBabies";
            this.grdBabies.TabIndex = 12;
            // 
            // ReportLauncherCDCReportData
            // 
            this.ClientSize = new System.Drawing.Size(760, 624);
            this.Name = "ReportLauncherCDCReportData";
            this.CancelButton = this.btnCancel;
            this.MainPanel.ResumeLayout(false);
            this.MainPanel.PerformLayout();
            this.gbxCriteria.ResumeLayout(false);
            this.gbxCriteria.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdCounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdBabies)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}

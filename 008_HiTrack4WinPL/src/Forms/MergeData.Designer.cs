namespace HiTrack_4_Win_PL.Forms
{
    partial class MergeData
    {
        private System.ComponentModel.IContainer components = null;
        private HiTrack_4_Win_PL.Controls.PendingDataBrowse pendingDataBrowse1;
        private System.Windows.Forms.Panel pnlMerge;
        private System.Windows.Forms.GroupBox gbxImport;
        private System.Windows.Forms.Label lblMergeSource;
        private System.Windows.Forms.ComboBox ddlMergeSource;
        private System.Windows.Forms.Label lblMergeFile;
        private System.Windows.Forms.TextBox txtMergeFile;
        private System.Windows.Forms.Button btnBrowseFile;
        private System.Windows.Forms.Button btnImportMerge;
        private System.Windows.Forms.Label lblResult;
        private System.Windows.Forms.DataGridView grdStatusCounts;
        private System.Windows.Forms.GroupBox gbxBatches;
        private System.Windows.Forms.DataGridView grdBatches;
        private System.Windows.Forms.Button btnMergeBatch;
        private System.Windows.Forms.Button btnResolveBatch;
        private System.Windows.Forms.Button btnDeleteBatch;
        private System.Windows.Forms.GroupBox gbxHistory;
        private System.Windows.Forms.DataGridView grdHistory;
        private System.Windows.Forms.Button btnClearHistory;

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
            this.pendingDataBrowse1 = new HiTrack_4_Win_PL.Controls.PendingDataBrowse();
            this.pnlMerge = new System.Windows.Forms.Panel();
            this.gbxImport = new System.Windows.Forms.GroupBox();
            this.lblMergeSource = new System.Windows.Forms.Label();
            this.ddlMergeSource = new System.Windows.Forms.ComboBox();
            this.lblMergeFile = new System.Windows.Forms.Label();
            this.txtMergeFile = new System.Windows.Forms.TextBox();
            this.btnBrowseFile = new System.Windows.Forms.Button();
            this.btnImportMerge = new System.Windows.Forms.Button();
            this.lblResult = new System.Windows.Forms.Label();
            this.grdStatusCounts = new System.Windows.Forms.DataGridView();
            this.gbxBatches = new System.Windows.Forms.GroupBox();
            this.grdBatches = new System.Windows.Forms.DataGridView();
            this.btnMergeBatch = new System.Windows.Forms.Button();
            this.btnResolveBatch = new System.Windows.Forms.Button();
            this.btnDeleteBatch = new System.Windows.Forms.Button();
            this.gbxHistory = new System.Windows.Forms.GroupBox();
            this.grdHistory = new System.Windows.Forms.DataGridView();
            this.btnClearHistory = new System.Windows.Forms.Button();
            this.MainPanel.SuspendLayout();
            this.pnlMerge.SuspendLayout();
            this.gbxImport.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdStatusCounts)).BeginInit();
            this.gbxBatches.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdBatches)).BeginInit();
            this.gbxHistory.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdHistory)).BeginInit();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.pnlMerge);
            this.MainPanel.Controls.Add(this.pendingDataBrowse1);
            this.MainPanel.Size = new System.Drawing.Size(760, 624);
            // 
            // pendingDataBrowse1
            // 
            this.pendingDataBrowse1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pendingDataBrowse1.Name = "pendingDataBrowse1";
            this.pendingDataBrowse1.TabIndex = 0;
            // 
            // pnlMerge
            // 
            this.pnlMerge.Controls.Add(this.gbxHistory);
            this.pnlMerge.Controls.Add(this.gbxBatches);
            this.pnlMerge.Controls.Add(this.grdStatusCounts);
            this.pnlMerge.Controls.Add(this.gbxImport);
            this.pnlMerge.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pnlMerge.Name = "pnlMerge";
            this.pnlMerge.TabIndex = 1;
            // 
            // gbxImport
            // 
            this.gbxImport.Controls.Add(this.lblResult);
            this.gbxImport.Controls.Add(this.btnImportMerge);
            this.gbxImport.Controls.Add(this.btnBrowseFile);
            this.gbxImport.Controls.Add(this.txtMergeFile);
            this.gbxImport.Controls.Add(this.lblMergeFile);
            this.gbxImport.Controls.Add(this.ddlMergeSource);
            this.gbxImport.Controls.Add(this.lblMergeSource);
            this.gbxImport.Location = new System.Drawing.Point(8, 8);
            this.gbxImport.Size = new System.Drawing.Size(744, 112);
            this.gbxImport.Text = "Merge a File";
            this.gbxImport.Name = "gbxImport";
            this.gbxImport.TabIndex = 2;
            // 
            // lblMergeSource
            // 
            this.lblMergeSource.Location = new System.Drawing.Point(8, 24);
            this.lblMergeSource.Size = new System.Drawing.Size(100, 20);
            this.lblMergeSource.Text = "Merge Source:";
            this.lblMergeSource.Name = "lblMergeSource";
            this.lblMergeSource.TabIndex = 3;
            // 
            // ddlMergeSource
            // 
            this.ddlMergeSource.Location = new System.Drawing.Point(112, 20);
            this.ddlMergeSource.Size = new System.Drawing.Size(320, 21);
            this.ddlMergeSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlMergeSource.SelectedIndexChanged += new System.EventHandler(this.ddlMergeSource_SelectedIndexChanged);
            this.ddlMergeSource.Name = "ddlMergeSource";
            this.ddlMergeSource.TabIndex = 4;
            // 
            // lblMergeFile
            // 
            this.lblMergeFile.Location = new System.Drawing.Point(8, 52);
            this.lblMergeFile.Size = new System.Drawing.Size(100, 20);
            this.lblMergeFile.Text = "File:";
            this.lblMergeFile.Name = "lblMergeFile";
            this.lblMergeFile.TabIndex = 5;
            // 
            // txtMergeFile
            // 
            this.txtMergeFile.Location = new System.Drawing.Point(112, 48);
            this.txtMergeFile.Size = new System.Drawing.Size(528, 20);
            this.txtMergeFile.Name = "txtMergeFile";
            this.txtMergeFile.TabIndex = 6;
            // 
            // btnBrowseFile
            // 
            this.btnBrowseFile.Location = new System.Drawing.Point(648, 46);
            this.btnBrowseFile.Size = new System.Drawing.Size(88, 24);
            this.btnBrowseFile.Text = "Browse...";
            this.btnBrowseFile.Click += new System.EventHandler(this.btnBrowseFile_Click);
            this.btnBrowseFile.Name = "btnBrowseFile";
            this.btnBrowseFile.TabIndex = 7;
            // 
            // btnImportMerge
            // 
            this.btnImportMerge.Location = new System.Drawing.Point(112, 78);
            this.btnImportMerge.Size = new System.Drawing.Size(128, 24);
            this.btnImportMerge.Text = "Import and Merge";
            this.btnImportMerge.Click += new System.EventHandler(this.btnImportMerge_Click);
            this.btnImportMerge.Name = "btnImportMerge";
            this.btnImportMerge.TabIndex = 8;
            // 
            // lblResult
            // 
            this.lblResult.Location = new System.Drawing.Point(248, 82);
            this.lblResult.Size = new System.Drawing.Size(488, 20);
            this.lblResult.Name = "lblResult";
            this.lblResult.TabIndex = 9;
            // 
            // grdStatusCounts
            // 
            this.grdStatusCounts.Location = new System.Drawing.Point(8, 128);
            this.grdStatusCounts.Size = new System.Drawing.Size(744, 120);
            this.grdStatusCounts.AllowUserToAddRows = false;
            this.grdStatusCounts.AllowUserToDeleteRows = false;
            this.grdStatusCounts.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdStatusCounts.MultiSelect = false;
            this.grdStatusCounts.ReadOnly = true;
            this.grdStatusCounts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdStatusCounts.Name = "grdStatusCounts";
            this.grdStatusCounts.TabIndex = 10;
            // 
            // gbxBatches
            // 
            this.gbxBatches.Controls.Add(this.btnDeleteBatch);
            this.gbxBatches.Controls.Add(this.btnResolveBatch);
            this.gbxBatches.Controls.Add(this.btnMergeBatch);
            this.gbxBatches.Controls.Add(this.grdBatches);
            this.gbxBatches.Location = new System.Drawing.Point(8, 256);
            this.gbxBatches.Size = new System.Drawing.Size(744, 176);
            this.gbxBatches.Text = "Batches Waiting to be Resolved";
            this.gbxBatches.Name = "gbxBatches";
            this.gbxBatches.TabIndex = 11;
            // 
            // grdBatches
            // 
            this.grdBatches.Location = new System.Drawing.Point(8, 20);
            this.grdBatches.Size = new System.Drawing.Size(728, 116);
            this.grdBatches.AllowUserToAddRows = false;
            this.grdBatches.AllowUserToDeleteRows = false;
            this.grdBatches.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdBatches.MultiSelect = false;
            this.grdBatches.ReadOnly = true;
            this.grdBatches.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdBatches.DataBindingComplete += new System.Windows.Forms.DataGridViewBindingCompleteEventHandler(this.grdBatches_DataBindingComplete);
            this.grdBatches.Name = "grdBatches";
            this.grdBatches.TabIndex = 12;
            // 
            // btnMergeBatch
            // 
            this.btnMergeBatch.Location = new System.Drawing.Point(8, 144);
            this.btnMergeBatch.Size = new System.Drawing.Size(96, 24);
            this.btnMergeBatch.Text = "Merge Again";
            this.btnMergeBatch.Click += new System.EventHandler(this.btnMergeBatch_Click);
            this.btnMergeBatch.Name = "btnMergeBatch";
            this.btnMergeBatch.TabIndex = 13;
            // 
            // btnResolveBatch
            // 
            this.btnResolveBatch.Location = new System.Drawing.Point(112, 144);
            this.btnResolveBatch.Size = new System.Drawing.Size(96, 24);
            this.btnResolveBatch.Text = "Resolve...";
            this.btnResolveBatch.Click += new System.EventHandler(this.btnResolveBatch_Click);
            this.btnResolveBatch.Name = "btnResolveBatch";
            this.btnResolveBatch.TabIndex = 14;
            // 
            // btnDeleteBatch
            // 
            this.btnDeleteBatch.Location = new System.Drawing.Point(216, 144);
            this.btnDeleteBatch.Size = new System.Drawing.Size(96, 24);
            this.btnDeleteBatch.Text = "Delete Batch";
            this.btnDeleteBatch.Click += new System.EventHandler(this.btnDeleteBatch_Click);
            this.btnDeleteBatch.Name = "btnDeleteBatch";
            this.btnDeleteBatch.TabIndex = 15;
            // 
            // gbxHistory
            // 
            this.gbxHistory.Controls.Add(this.btnClearHistory);
            this.gbxHistory.Controls.Add(this.grdHistory);
            this.gbxHistory.Location = new System.Drawing.Point(8, 440);
            this.gbxHistory.Size = new System.Drawing.Size(744, 176);
            this.gbxHistory.Text = "Merge History (last 30 days)";
            this.gbxHistory.Name = "gbxHistory";
            this.gbxHistory.TabIndex = 16;
            // 
            // grdHistory
            // 
            this.grdHistory.Location = new System.Drawing.Point(8, 20);
            this.grdHistory.Size = new System.Drawing.Size(728, 116);
            this.grdHistory.AllowUserToAddRows = false;
            this.grdHistory.AllowUserToDeleteRows = false;
            this.grdHistory.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdHistory.MultiSelect = false;
            this.grdHistory.ReadOnly = true;
            this.grdHistory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdHistory.Name = "grdHistory";
            this.grdHistory.TabIndex = 17;
            // 
            // btnClearHistory
            // 
            this.btnClearHistory.Location = new System.Drawing.Point(8, 144);
            this.btnClearHistory.Size = new System.Drawing.Size(96, 24);
            this.btnClearHistory.Text = "Clear History";
            this.btnClearHistory.Click += new System.EventHandler(this.btnClearHistory_Click);
            this.btnClearHistory.Name = "btnClearHistory";
            this.btnClearHistory.TabIndex = 18;
            // 
            // MergeData
            // 
            this.ClientSize = new System.Drawing.Size(760, 624);
            this.Name = "MergeData";
            this.MainPanel.ResumeLayout(false);
            this.MainPanel.PerformLayout();
            this.pnlMerge.ResumeLayout(false);
            this.pnlMerge.PerformLayout();
            this.gbxImport.ResumeLayout(false);
            this.gbxImport.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdStatusCounts)).EndInit();
            this.gbxBatches.ResumeLayout(false);
            this.gbxBatches.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdBatches)).EndInit();
            this.gbxHistory.ResumeLayout(false);
            this.gbxHistory.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdHistory)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}

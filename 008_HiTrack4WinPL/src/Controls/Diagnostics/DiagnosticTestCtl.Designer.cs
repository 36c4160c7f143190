namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    partial class DiagnosticTestCtl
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
            this.pnlDataView = new System.Windows.Forms.Panel();
            this.dgMainGrid = new System.Windows.Forms.DataGrid();
            this.pnlButtonPanel = new System.Windows.Forms.Panel();
            this.btnAdd = new System.Windows.Forms.Button();
            this.btnEdit = new System.Windows.Forms.Button();
            this.btnDelete = new System.Windows.Forms.Button();
            this.btnDiagnosticReport = new System.Windows.Forms.Button();
            this.pnlDataEntry = new System.Windows.Forms.Panel();
            this.lblFacility = new System.Windows.Forms.Label();
            this.lckFacility = new HiTrack_4_Win_PL.Controls.LockableDDL();
            this.btnSave = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.dgMainGrid)).BeginInit();
            this.pnlDataView.SuspendLayout();
            this.pnlButtonPanel.SuspendLayout();
            this.pnlDataEntry.SuspendLayout();
            this.SuspendLayout();
            // 
            // pnlDataView
            // 
            this.pnlDataView.Controls.Add(this.dgMainGrid);
            this.pnlDataView.Controls.Add(this.pnlButtonPanel);
            this.pnlDataView.Location = new System.Drawing.Point(0, 0);
            this.pnlDataView.Name = "pnlDataView";
            this.pnlDataView.Size = new System.Drawing.Size(842, 584);
            this.pnlDataView.TabIndex = 0;
            // 
            // dgMainGrid
            // 
            this.dgMainGrid.DataMember = "";
            this.dgMainGrid.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dgMainGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.dgMainGrid.Name = "dgMainGrid";
            this.dgMainGrid.TabIndex = 1;
            this.dgMainGrid.Click += new System.EventHandler(this.dgMainGrid_Click);
            this.dgMainGrid.CurrentCellChanged += new System.EventHandler(this.dgMainGrid_Click);
            this.dgMainGrid.DoubleClick += new System.EventHandler(this.btnEdit_Click);
            // 
            // pnlButtonPanel
            // 
            this.pnlButtonPanel.Controls.Add(this.btnAdd);
            this.pnlButtonPanel.Controls.Add(this.btnEdit);
            this.pnlButtonPanel.Controls.Add(this.btnDelete);
            this.pnlButtonPanel.Controls.Add(this.btnDiagnosticReport);
            this.pnlButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlButtonPanel.Name = "pnlButtonPanel";
            this.pnlButtonPanel.Size = new System.Drawing.Size(842, 32);
            this.pnlButtonPanel.TabIndex = 0;
            // 
            // btnAdd
            // 
            this.btnAdd.Location = new System.Drawing.Point(8, 6);
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.Size = new System.Drawing.Size(75, 23);
            this.btnAdd.TabIndex = 1;
            this.btnAdd.Text = "Add";
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // btnEdit
            // 
            this.btnEdit.Location = new System.Drawing.Point(104, 6);
            this.btnEdit.Name = "btnEdit";
            this.btnEdit.Size = new System.Drawing.Size(75, 23);
            this.btnEdit.TabIndex = 2;
            this.btnEdit.Text = "Edit";
            this.btnEdit.Click += new System.EventHandler(this.btnEdit_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Location = new System.Drawing.Point(200, 6);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(75, 23);
            this.btnDelete.TabIndex = 3;
            this.btnDelete.Text = "Delete";
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // btnDiagnosticReport
            // 
            this.btnDiagnosticReport.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnDiagnosticReport.Location = new System.Drawing.Point(700, 5);
            this.btnDiagnosticReport.Name = "btnDiagnosticReport";
            this.btnDiagnosticReport.Size = new System.Drawing.Size(128, 23);
            this.btnDiagnosticReport.TabIndex = 0;
            this.btnDiagnosticReport.Text = "Diagnostic Report";
            // 
            // pnlDataEntry
            // 
            this.pnlDataEntry.Controls.Add(this.lblFacility);
            this.pnlDataEntry.Controls.Add(this.lckFacility);
            this.pnlDataEntry.Controls.Add(this.btnSave);
            this.pnlDataEntry.Controls.Add(this.btnCancel);
            this.pnlDataEntry.Location = new System.Drawing.Point(0, 0);
            this.pnlDataEntry.Name = "pnlDataEntry";
            this.pnlDataEntry.Size = new System.Drawing.Size(842, 584);
            this.pnlDataEntry.TabIndex = 1;
            this.pnlDataEntry.Visible = false;
            // 
            // lblFacility
            // 
            this.lblFacility.AutoSize = true;
            this.lblFacility.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblFacility.Name = "lblFacility";
            this.lblFacility.TabIndex = 2;
            this.lblFacility.Text = "Dx Facility:";
            // 
            // lckFacility
            // 
            this.lckFacility.Name = "lckFacility";
            this.lckFacility.Size = new System.Drawing.Size(208, 24);
            this.lckFacility.TabIndex = 3;
            // 
            // btnSave
            // 
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(75, 23);
            this.btnSave.TabIndex = 4;
            this.btnSave.Text = "Save";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 23);
            this.btnCancel.TabIndex = 5;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // DiagnosticTestCtl
            // 
            this.Controls.Add(this.pnlDataEntry);
            this.Controls.Add(this.pnlDataView);
            this.Name = "DiagnosticTestCtl";
            this.Size = new System.Drawing.Size(848, 584);
            this.Resize += new System.EventHandler(this.DiagnosticTestCtl_Resize);
            ((System.ComponentModel.ISupportInitialize)(this.dgMainGrid)).EndInit();
            this.pnlButtonPanel.ResumeLayout(false);
            this.pnlDataView.ResumeLayout(false);
            this.pnlDataEntry.ResumeLayout(false);
            this.pnlDataEntry.PerformLayout();
            this.ResumeLayout(false);
        }
        #endregion

        private System.Windows.Forms.Panel pnlDataView;
        private System.Windows.Forms.DataGrid dgMainGrid;
        private System.Windows.Forms.Panel pnlButtonPanel;
        private System.Windows.Forms.Button btnAdd;
        private System.Windows.Forms.Button btnEdit;
        private System.Windows.Forms.Button btnDelete;
        public System.Windows.Forms.Button btnDiagnosticReport;
        private System.Windows.Forms.Panel pnlDataEntry;
        private System.Windows.Forms.Label lblFacility;
        private HiTrack_4_Win_PL.Controls.LockableDDL lckFacility;
        private System.Windows.Forms.Button btnSave;
        private System.Windows.Forms.Button btnCancel;
    }
}

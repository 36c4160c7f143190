namespace HiTrack_4_Win_PL.Forms
{
    partial class TransferForm
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.GroupBox gbxNewTransfer;
        private System.Windows.Forms.Label lblFromFacility;
        private System.Windows.Forms.Label lblFromFacilityValue;
        private System.Windows.Forms.Label lblToFacility;
        private System.Windows.Forms.ComboBox ddlToFacility;
        private System.Windows.Forms.Label lblTransferDate;
        private System.Windows.Forms.DateTimePicker dtpTransferDate;
        private System.Windows.Forms.Label lblReason;
        private System.Windows.Forms.TextBox txtReason;
        private System.Windows.Forms.Button btnTransfer;
        private System.Windows.Forms.Label lblHistory;
        private System.Windows.Forms.DataGridView grdTransfers;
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
            this.gbxNewTransfer = new System.Windows.Forms.GroupBox();
            this.lblFromFacility = new System.Windows.Forms.Label();
            this.lblFromFacilityValue = new System.Windows.Forms.Label();
            this.lblToFacility = new System.Windows.Forms.Label();
            this.ddlToFacility = new System.Windows.Forms.ComboBox();
            this.lblTransferDate = new System.Windows.Forms.Label();
            this.dtpTransferDate = new System.Windows.Forms.DateTimePicker();
            this.lblReason = new System.Windows.Forms.Label();
            this.txtReason = new System.Windows.Forms.TextBox();
            this.btnTransfer = new System.Windows.Forms.Button();
            this.lblHistory = new System.Windows.Forms.Label();
            this.grdTransfers = new System.Windows.Forms.DataGridView();
            this.btnDelete = new System.Windows.Forms.Button();
            this.MainPanel.SuspendLayout();
            this.gbxNewTransfer.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdTransfers)).BeginInit();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.btnDelete);
            this.MainPanel.Controls.Add(this.grdTransfers);
            this.MainPanel.Controls.Add(this.lblHistory);
            this.MainPanel.Controls.Add(this.gbxNewTransfer);
            this.MainPanel.Size = new System.Drawing.Size(720, 520);
            // 
            // gbxNewTransfer
            // 
            this.gbxNewTransfer.Controls.Add(this.lblFromFacility);
            this.gbxNewTransfer.Controls.Add(this.lblFromFacilityValue);
            this.gbxNewTransfer.Controls.Add(this.lblToFacility);
            this.gbxNewTransfer.Controls.Add(this.ddlToFacility);
            this.gbxNewTransfer.Controls.Add(this.lblTransferDate);
            this.gbxNewTransfer.Controls.Add(this.dtpTransferDate);
            this.gbxNewTransfer.Controls.Add(this.lblReason);
            this.gbxNewTransfer.Controls.Add(this.txtReason);
            this.gbxNewTransfer.Controls.Add(this.btnTransfer);
            this.gbxNewTransfer.Location = new System.Drawing.Point(8, 8);
            this.gbxNewTransfer.Name = "gbxNewTransfer";
            this.gbxNewTransfer.Size = new System.Drawing.Size(504, 184);
            this.gbxNewTransfer.TabIndex = 0;
            this.gbxNewTransfer.TabStop = false;
            this.gbxNewTransfer.Text = "Transfer Baby";
            // 
            // lblFromFacility
            // 
            this.lblFromFacility.Location = new System.Drawing.Point(8, 24);
            this.lblFromFacility.Name = "lblFromFacility";
            this.lblFromFacility.Size = new System.Drawing.Size(112, 20);
            this.lblFromFacility.TabIndex = 0;
            this.lblFromFacility.Text = "From Facility:";
            // 
            // lblFromFacilityValue
            // 
            this.lblFromFacilityValue.Location = new System.Drawing.Point(128, 24);
            this.lblFromFacilityValue.Name = "lblFromFacilityValue";
            this.lblFromFacilityValue.Size = new System.Drawing.Size(360, 20);
            this.lblFromFacilityValue.TabIndex = 1;
            // 
            // lblToFacility
            // 
            this.lblToFacility.Location = new System.Drawing.Point(8, 52);
            this.lblToFacility.Name = "lblToFacility";
            this.lblToFacility.Size = new System.Drawing.Size(112, 20);
            this.lblToFacility.TabIndex = 2;
            this.lblToFacility.Text = "To Facility:";
            // 
            // ddlToFacility
            // 
            this.ddlToFacility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlToFacility.Location = new System.Drawing.Point(128, 48);
            this.ddlToFacility.Name = "ddlToFacility";
            this.ddlToFacility.Size = new System.Drawing.Size(360, 21);
            this.ddlToFacility.TabIndex = 3;
            // 
            // lblTransferDate
            // 
            this.lblTransferDate.Location = new System.Drawing.Point(8, 80);
            this.lblTransferDate.Name = "lblTransferDate";
            this.lblTransferDate.Size = new System.Drawing.Size(112, 20);
            this.lblTransferDate.TabIndex = 4;
            this.lblTransferDate.Text = "Transfer Date:";
            // 
            // dtpTransferDate
            // 
            this.dtpTransferDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpTransferDate.Location = new System.Drawing.Point(128, 76);
            this.dtpTransferDate.Name = "dtpTransferDate";
            this.dtpTransferDate.Size = new System.Drawing.Size(120, 20);
            this.dtpTransferDate.TabIndex = 5;
            // 
            // lblReason
            // 
            this.lblReason.Location = new System.Drawing.Point(8, 108);
            this.lblReason.Name = "lblReason";
            this.lblReason.Size = new System.Drawing.Size(112, 20);
            this.lblReason.TabIndex = 6;
            this.lblReason.Text = "Reason:";
            // 
            // txtReason
            // 
            this.txtReason.Location = new System.Drawing.Point(128, 104);
            this.txtReason.MaxLength = 255;
            this.txtReason.Name = "txtReason";
            this.txtReason.Size = new System.Drawing.Size(360, 20);
            this.txtReason.TabIndex = 7;
            // 
            // btnTransfer
            // 
            this.btnTransfer.Location = new System.Drawing.Point(400, 144);
            this.btnTransfer.Name = "btnTransfer";
            this.btnTransfer.Size = new System.Drawing.Size(88, 24);
            this.btnTransfer.TabIndex = 8;
            this.btnTransfer.Text = "Transfer";
            this.btnTransfer.Click += new System.EventHandler(this.btnTransfer_Click);
            // 
            // lblHistory
            // 
            this.lblHistory.AutoSize = true;
            this.lblHistory.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblHistory.Location = new System.Drawing.Point(8, 204);
            this.lblHistory.Name = "lblHistory";
            this.lblHistory.Size = new System.Drawing.Size(120, 16);
            this.lblHistory.TabIndex = 1;
            this.lblHistory.Text = "Transfer History";
            // 
            // grdTransfers
            // 
            this.grdTransfers.AllowUserToAddRows = false;
            this.grdTransfers.AllowUserToDeleteRows = false;
            this.grdTransfers.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdTransfers.Location = new System.Drawing.Point(8, 228);
            this.grdTransfers.MultiSelect = false;
            this.grdTransfers.Name = "grdTransfers";
            this.grdTransfers.ReadOnly = true;
            this.grdTransfers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdTransfers.DataBindingComplete += new System.Windows.Forms.DataGridViewBindingCompleteEventHandler(this.grdTransfers_DataBindingComplete);
            this.grdTransfers.Size = new System.Drawing.Size(700, 240);
            this.grdTransfers.TabIndex = 2;
            // 
            // btnDelete
            // 
            this.btnDelete.Location = new System.Drawing.Point(8, 476);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(88, 24);
            this.btnDelete.TabIndex = 3;
            this.btnDelete.Text = "Delete";
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // TransferForm
            // 
            this.ClientSize = new System.Drawing.Size(720, 520);
            this.Name = "TransferForm";
            this.MainPanel.ResumeLayout(false);
            this.MainPanel.PerformLayout();
            this.gbxNewTransfer.ResumeLayout(false);
            this.gbxNewTransfer.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdTransfers)).EndInit();
            this.ResumeLayout(false);
        }

        #endregion
    }
}

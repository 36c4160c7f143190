namespace HiTrack_4_Win_PL.Forms
{
    partial class FacilityLettersForm
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.TabControl tabLetters;
        private System.Windows.Forms.TabPage tabPending;
        private System.Windows.Forms.TabPage tabHistory;
        private System.Windows.Forms.DataGridView grdPending;
        private System.Windows.Forms.Button btnPrintPending;
        private System.Windows.Forms.Label lblHistoryFrom;
        private System.Windows.Forms.DateTimePicker dtpHistoryFrom;
        private System.Windows.Forms.Label lblHistoryTo;
        private System.Windows.Forms.DateTimePicker dtpHistoryTo;
        private System.Windows.Forms.Button btnShowHistory;
        private System.Windows.Forms.DataGridView grdHistory;
        private System.Windows.Forms.Button btnResend;
        private System.Windows.Forms.Label lblFirstSig;
        private System.Windows.Forms.ComboBox ddlFirstSig;
        private System.Windows.Forms.Label lblSecondSig;
        private System.Windows.Forms.ComboBox ddlSecondSig;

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
            this.tabLetters = new System.Windows.Forms.TabControl();
            this.tabPending = new System.Windows.Forms.TabPage();
            this.tabHistory = new System.Windows.Forms.TabPage();
            this.grdPending = new System.Windows.Forms.DataGridView();
            this.btnPrintPending = new System.Windows.Forms.Button();
            this.lblHistoryFrom = new System.Windows.Forms.Label();
            this.dtpHistoryFrom = new System.Windows.Forms.DateTimePicker();
            this.lblHistoryTo = new System.Windows.Forms.Label();
            this.dtpHistoryTo = new System.Windows.Forms.DateTimePicker();
            this.btnShowHistory = new System.Windows.Forms.Button();
            this.grdHistory = new System.Windows.Forms.DataGridView();
            this.btnResend = new System.Windows.Forms.Button();
            this.lblFirstSig = new System.Windows.Forms.Label();
            this.ddlFirstSig = new System.Windows.Forms.ComboBox();
            this.lblSecondSig = new System.Windows.Forms.Label();
            this.ddlSecondSig = new System.Windows.Forms.ComboBox();
            this.MainPanel.SuspendLayout();
            this.tabLetters.SuspendLayout();
            this.tabPending.SuspendLayout();
            this.tabHistory.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdPending)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdHistory)).BeginInit();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.tabLetters);
            this.MainPanel.Size = new System.Drawing.Size(968, 512);
            // 
            // tabLetters
            // 
            this.tabLetters.Controls.Add(this.tabPending);
            this.tabLetters.Controls.Add(this.tabHistory);
            this.tabLetters.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabLetters.SelectedIndex = 0;
            this.tabLetters.Name = "tabLetters";
            this.tabLetters.TabIndex = 0;
            // 
            // tabPending
            // 
            this.tabPending.Controls.Add(this.btnPrintPending);
            this.tabPending.Controls.Add(this.lblFirstSig);
            this.tabPending.Controls.Add(this.ddlFirstSig);
            this.tabPending.Controls.Add(this.lblSecondSig);
            this.tabPending.Controls.Add(this.ddlSecondSig);
            this.tabPending.Controls.Add(this.grdPending);
            this.tabPending.Text = "Pending Letters";
            this.tabPending.UseVisualStyleBackColor = true;
            this.tabPending.Name = "tabPending";
            this.tabPending.TabIndex = 1;
            // 
            // tabHistory
            // 
            this.tabHistory.Controls.Add(this.btnResend);
            this.tabHistory.Controls.Add(this.grdHistory);
            this.tabHistory.Controls.Add(this.btnShowHistory);
            this.tabHistory.Controls.Add(this.dtpHistoryTo);
            this.tabHistory.Controls.Add(this.lblHistoryTo);
            this.tabHistory.Controls.Add(this.dtpHistoryFrom);
            this.tabHistory.Controls.Add(this.lblHistoryFrom);
            this.tabHistory.Text = "Letter History";
            this.tabHistory.UseVisualStyleBackColor = true;
            this.tabHistory.Name = "tabHistory";
            this.tabHistory.TabIndex = 2;
            // 
            // grdPending
            // 
            this.grdPending.Location = new System.Drawing.Point(8, 8);
            this.grdPending.Size = new System.Drawing.Size(944, 440);
            this.grdPending.AllowUserToAddRows = false;
            this.grdPending.AllowUserToDeleteRows = false;
            this.grdPending.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdPending.MultiSelect = false;
            this.grdPending.ReadOnly = false;
            this.grdPending.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdPending.Name = "grdPending";
            this.grdPending.TabIndex = 3;
            // 
            // btnPrintPending
            // 
            this.btnPrintPending.Location = new System.Drawing.Point(8, 456);
            this.btnPrintPending.Size = new System.Drawing.Size(96, 24);
            this.btnPrintPending.Text = "Print";
            this.btnPrintPending.Click += new System.EventHandler(this.btnPrintPending_Click);
            this.btnPrintPending.Name = "btnPrintPending";
            this.btnPrintPending.TabIndex = 4;
            // 
            // lblFirstSig
            // 
            this.lblFirstSig.Location = new System.Drawing.Point(120, 460);
            this.lblFirstSig.Size = new System.Drawing.Size(72, 20);
            this.lblFirstSig.Text = "Signature 1:";
            this.lblFirstSig.Name = "lblFirstSig";
            // 
            // ddlFirstSig
            // 
            this.ddlFirstSig.Location = new System.Drawing.Point(192, 456);
            this.ddlFirstSig.Size = new System.Drawing.Size(220, 22);
            this.ddlFirstSig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlFirstSig.DisplayMember = "FullName";
            this.ddlFirstSig.ValueMember = "PersonID";
            this.ddlFirstSig.Name = "ddlFirstSig";
            // 
            // lblSecondSig
            // 
            this.lblSecondSig.Location = new System.Drawing.Point(424, 460);
            this.lblSecondSig.Size = new System.Drawing.Size(72, 20);
            this.lblSecondSig.Text = "Signature 2:";
            this.lblSecondSig.Name = "lblSecondSig";
            // 
            // ddlSecondSig
            // 
            this.ddlSecondSig.Location = new System.Drawing.Point(496, 456);
            this.ddlSecondSig.Size = new System.Drawing.Size(220, 22);
            this.ddlSecondSig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlSecondSig.DisplayMember = "FullName";
            this.ddlSecondSig.ValueMember = "PersonID";
            this.ddlSecondSig.Name = "ddlSecondSig";
            // 
            // lblHistoryFrom
            // 
            this.lblHistoryFrom.Location = new System.Drawing.Point(8, 12);
            this.lblHistoryFrom.Size = new System.Drawing.Size(48, 20);
            this.lblHistoryFrom.Text = "From:";
            this.lblHistoryFrom.Name = "lblHistoryFrom";
            this.lblHistoryFrom.TabIndex = 5;
            // 
            // dtpHistoryFrom
            // 
            this.dtpHistoryFrom.Location = new System.Drawing.Point(56, 8);
            this.dtpHistoryFrom.Size = new System.Drawing.Size(110, 20);
            this.dtpHistoryFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpHistoryFrom.Name = "dtpHistoryFrom";
            this.dtpHistoryFrom.TabIndex = 6;
            // 
            // lblHistoryTo
            // 
            this.lblHistoryTo.Location = new System.Drawing.Point(176, 12);
            this.lblHistoryTo.Size = new System.Drawing.Size(32, 20);
            this.lblHistoryTo.Text = "To:";
            this.lblHistoryTo.Name = "lblHistoryTo";
            this.lblHistoryTo.TabIndex = 7;
            // 
            // dtpHistoryTo
            // 
            this.dtpHistoryTo.Location = new System.Drawing.Point(208, 8);
            this.dtpHistoryTo.Size = new System.Drawing.Size(110, 20);
            this.dtpHistoryTo.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpHistoryTo.Name = "dtpHistoryTo";
            this.dtpHistoryTo.TabIndex = 8;
            // 
            // btnShowHistory
            // 
            this.btnShowHistory.Location = new System.Drawing.Point(328, 6);
            this.btnShowHistory.Size = new System.Drawing.Size(80, 24);
            this.btnShowHistory.Text = "Show";
            this.btnShowHistory.Click += new System.EventHandler(this.btnShowHistory_Click);
            this.btnShowHistory.Name = "btnShowHistory";
            this.btnShowHistory.TabIndex = 9;
            // 
            // grdHistory
            // 
            this.grdHistory.Location = new System.Drawing.Point(8, 40);
            this.grdHistory.Size = new System.Drawing.Size(944, 408);
            this.grdHistory.AllowUserToAddRows = false;
            this.grdHistory.AllowUserToDeleteRows = false;
            this.grdHistory.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdHistory.MultiSelect = false;
            this.grdHistory.ReadOnly = false;
            this.grdHistory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdHistory.Name = "grdHistory";
            this.grdHistory.TabIndex = 10;
            // 
            // btnResend
            // 
            this.btnResend.Location = new System.Drawing.Point(8, 456);
            this.btnResend.Size = new System.Drawing.Size(96, 24);
            this.btnResend.Text = "Resend";
            this.btnResend.Click += new System.EventHandler(this.btnResend_Click);
            this.btnResend.Name = "btnResend";
            this.btnResend.TabIndex = 11;
            // 
            // FacilityLettersForm
            // 
            this.ClientSize = new System.Drawing.Size(968, 512);
            this.Name = "FacilityLettersForm";
            this.MainPanel.ResumeLayout(false);
            this.MainPanel.PerformLayout();
            this.tabLetters.ResumeLayout(false);
            this.tabLetters.PerformLayout();
            this.tabPending.ResumeLayout(false);
            this.tabPending.PerformLayout();
            this.tabHistory.ResumeLayout(false);
            this.tabHistory.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdPending)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdHistory)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}

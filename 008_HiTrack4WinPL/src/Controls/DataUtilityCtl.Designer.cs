namespace HiTrack_4_Win_PL.Controls {
    partial class DataUtilityCtl {
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing) {
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent( ) {
            this.txtQuery = new System.Windows.Forms.TextBox();
            this.pnlQuery = new System.Windows.Forms.GroupBox();
            this.panel1 = new System.Windows.Forms.Panel();
            this.btnClear = new System.Windows.Forms.Button();
            this.btnPaste = new System.Windows.Forms.Button();
            this.pnlResults = new System.Windows.Forms.GroupBox();
            this.dgResults = new System.Windows.Forms.DataGrid();
            this.pnlBottom = new System.Windows.Forms.Panel();
            this.btnSaveCSV = new System.Windows.Forms.Button();
            this.txtConnectString = new System.Windows.Forms.TextBox();
            this.lblConnectString = new System.Windows.Forms.Label();
            this.btnSaveResults = new System.Windows.Forms.Button();
            this.btnClose = new System.Windows.Forms.Button();
            this.pnlTop = new System.Windows.Forms.Panel();
            this.lblTimeout = new System.Windows.Forms.Label();
            this.txtTimeout = new System.Windows.Forms.TextBox();
            this.btnQueueDown = new System.Windows.Forms.Button();
            this.btnQueueUp = new System.Windows.Forms.Button();
            this.cbReadOnly = new System.Windows.Forms.CheckBox();
            this.btnExecute = new System.Windows.Forms.Button();
            this.saveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
            this.pnlQuery.SuspendLayout();
            this.panel1.SuspendLayout();
            this.pnlResults.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dgResults)).BeginInit();
            this.pnlBottom.SuspendLayout();
            this.pnlTop.SuspendLayout();
            this.SuspendLayout();
            // 
            // txtQuery
            // 
            this.txtQuery.Dock = System.Windows.Forms.DockStyle.Fill;
            this.txtQuery.Font = new System.Drawing.Font("Arial", 9F);
            this.txtQuery.Location = new System.Drawing.Point(3, 16);
            this.txtQuery.Multiline = true;
            this.txtQuery.Name = "txtQuery";
            this.txtQuery.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.txtQuery.Size = new System.Drawing.Size(340, 101);
            this.txtQuery.TabIndex = 0;
            // 
            // pnlQuery
            // 
            this.pnlQuery.Controls.Add(this.txtQuery);
            this.pnlQuery.Controls.Add(this.panel1);
            this.pnlQuery.Location = new System.Drawing.Point(128, 0);
            this.pnlQuery.Name = "pnlQuery";
            this.pnlQuery.Size = new System.Drawing.Size(400, 120);
            this.pnlQuery.TabIndex = 1;
            this.pnlQuery.TabStop = false;
            this.pnlQuery.Text = "Query";
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.btnClear);
            this.panel1.Controls.Add(this.btnPaste);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Right;
            this.panel1.Location = new System.Drawing.Point(343, 16);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(54, 101);
            this.panel1.TabIndex = 1;
            // 
            // btnClear
            // 
            this.btnClear.Location = new System.Drawing.Point(3, 75);
            this.btnClear.Name = "btnClear";
            this.btnClear.Size = new System.Drawing.Size(47, 23);
            this.btnClear.TabIndex = 4;
            this.btnClear.Text = "Clear";
            this.btnClear.Click += new System.EventHandler(this.btnClear_Click);
            // 
            // btnPaste
            // 
            this.btnPaste.Location = new System.Drawing.Point(4, 3);
            this.btnPaste.Name = "btnPaste";
            this.btnPaste.Size = new System.Drawing.Size(47, 23);
            this.btnPaste.TabIndex = 3;
            this.btnPaste.Text = "Paste";
            this.btnPaste.Click += new System.EventHandler(this.btnPaste_Click);
            // 
            // pnlResults
            // 
            this.pnlResults.Controls.Add(this.dgResults);
            this.pnlResults.Location = new System.Drawing.Point(0, 120);
            this.pnlResults.Name = "pnlResults";
            this.pnlResults.Size = new System.Drawing.Size(530, 272);
            this.pnlResults.TabIndex = 2;
            this.pnlResults.TabStop = false;
            this.pnlResults.Text = "Results";
            // 
            // dgResults
            // 
            this.dgResults.DataMember = "";
            this.dgResults.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dgResults.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.dgResults.Location = new System.Drawing.Point(3, 16);
            this.dgResults.Name = "dgResults";
            this.dgResults.ReadOnly = true;
            this.dgResults.Size = new System.Drawing.Size(524, 253);
            this.dgResults.TabIndex = 0;
            // 
            // pnlBottom
            // 
            this.pnlBottom.Controls.Add(this.btnSaveCSV);
            this.pnlBottom.Controls.Add(this.txtConnectString);
            this.pnlBottom.Controls.Add(this.lblConnectString);
            this.pnlBottom.Controls.Add(this.btnSaveResults);
            this.pnlBottom.Controls.Add(this.btnClose);
            this.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlBottom.Location = new System.Drawing.Point(0, 392);
            this.pnlBottom.Name = "pnlBottom";
            this.pnlBottom.Size = new System.Drawing.Size(530, 32);
            this.pnlBottom.TabIndex = 3;
            // 
            // btnSaveCSV
            // 
            this.btnSaveCSV.Location = new System.Drawing.Point(80, 4);
            this.btnSaveCSV.Name = "btnSaveCSV";
            this.btnSaveCSV.Size = new System.Drawing.Size(70, 23);
            this.btnSaveCSV.TabIndex = 4;
            this.btnSaveCSV.Text = "Save CSV";
            this.btnSaveCSV.Click += new System.EventHandler(this.btnSaveCSV_Click);
            // 
            // txtConnectString
            // 
            this.txtConnectString.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right)));
            this.txtConnectString.Location = new System.Drawing.Point(208, 5);
            this.txtConnectString.Name = "txtConnectString";
            this.txtConnectString.Size = new System.Drawing.Size(232, 20);
            this.txtConnectString.TabIndex = 3;
            // 
            // lblConnectString
            // 
            this.lblConnectString.AutoSize = true;
            this.lblConnectString.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblConnectString.Location = new System.Drawing.Point(154, 8);
            this.lblConnectString.Name = "lblConnectString";
            this.lblConnectString.Size = new System.Drawing.Size(50, 14);
            this.lblConnectString.TabIndex = 2;
            this.lblConnectString.Text = "Connect:";
            // 
            // btnSaveResults
            // 
            this.btnSaveResults.Location = new System.Drawing.Point(8, 4);
            this.btnSaveResults.Name = "btnSaveResults";
            this.btnSaveResults.Size = new System.Drawing.Size(70, 23);
            this.btnSaveResults.TabIndex = 1;
            this.btnSaveResults.Text = "Save XML";
            this.btnSaveResults.Click += new System.EventHandler(this.btnSaveResults_Click);
            // 
            // btnClose
            // 
            this.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.btnClose.Location = new System.Drawing.Point(448, 4);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(75, 23);
            this.btnClose.TabIndex = 0;
            this.btnClose.Text = "Close";
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // pnlTop
            // 
            this.pnlTop.Controls.Add(this.lblTimeout);
            this.pnlTop.Controls.Add(this.txtTimeout);
            this.pnlTop.Controls.Add(this.btnQueueDown);
            this.pnlTop.Controls.Add(this.btnQueueUp);
            this.pnlTop.Controls.Add(this.cbReadOnly);
            this.pnlTop.Controls.Add(this.btnExecute);
            this.pnlTop.Controls.Add(this.pnlQuery);
            this.pnlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.pnlTop.Location = new System.Drawing.Point(0, 0);
            this.pnlTop.Name = "pnlTop";
            this.pnlTop.Padding = new System.Windows.Forms.Padding(2);
            this.pnlTop.Size = new System.Drawing.Size(530, 120);
            this.pnlTop.TabIndex = 4;
            // 
            // lblTimeout
            // 
            this.lblTimeout.Location = new System.Drawing.Point(10, 58);
            this.lblTimeout.Name = "lblTimeout";
            this.lblTimeout.Size = new System.Drawing.Size(32, 16);
            this.lblTimeout.TabIndex = 7;
            this.lblTimeout.Text = "T/O:";
            this.lblTimeout.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // txtTimeout
            // 
            this.txtTimeout.Location = new System.Drawing.Point(48, 56);
            this.txtTimeout.Name = "txtTimeout";
            this.txtTimeout.Size = new System.Drawing.Size(32, 20);
            this.txtTimeout.TabIndex = 6;
            this.txtTimeout.Text = "60";
            // 
            // btnQueueDown
            // 
            this.btnQueueDown.Font = new System.Drawing.Font("Wingdings", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(2)));
            this.btnQueueDown.Location = new System.Drawing.Point(96, 88);
            this.btnQueueDown.Name = "btnQueueDown";
            this.btnQueueDown.Size = new System.Drawing.Size(24, 23);
            this.btnQueueDown.TabIndex = 5;
            this.btnQueueDown.Text = "â";
            this.btnQueueDown.Click += new System.EventHandler(this.btnQueueDown_Click);
            // 
            // btnQueueUp
            // 
            this.btnQueueUp.Font = new System.Drawing.Font("Wingdings", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(2)));
            this.btnQueueUp.Location = new System.Drawing.Point(96, 16);
            this.btnQueueUp.Name = "btnQueueUp";
            this.btnQueueUp.Size = new System.Drawing.Size(24, 23);
            this.btnQueueUp.TabIndex = 4;
            this.btnQueueUp.Text = "á";
            this.btnQueueUp.Click += new System.EventHandler(this.btnQueueUp_Click);
            // 
            // cbReadOnly
            // 
            this.cbReadOnly.Checked = true;
            this.cbReadOnly.CheckState = System.Windows.Forms.CheckState.Checked;
            this.cbReadOnly.Font = new System.Drawing.Font("Arial", 8F);
            this.cbReadOnly.Location = new System.Drawing.Point(8, 16);
            this.cbReadOnly.Name = "cbReadOnly";
            this.cbReadOnly.Size = new System.Drawing.Size(80, 24);
            this.cbReadOnly.TabIndex = 3;
            this.cbReadOnly.Text = "Read-Only";
            this.cbReadOnly.CheckedChanged += new System.EventHandler(this.cbReadOnly_CheckedChanged);
            // 
            // btnExecute
            // 
            this.btnExecute.Location = new System.Drawing.Point(8, 88);
            this.btnExecute.Name = "btnExecute";
            this.btnExecute.Size = new System.Drawing.Size(75, 23);
            this.btnExecute.TabIndex = 2;
            this.btnExecute.Text = "&Execute";
            this.btnExecute.Click += new System.EventHandler(this.btnExecute_Click);
            // 
            // saveFileDialog1
            // 
            this.saveFileDialog1.DefaultExt = "xml";
            this.saveFileDialog1.Filter = "XML files|*.xml|All files|*.*";
            this.saveFileDialog1.Title = "Save Results to XML File";
            // 
            // DataUtilityCtl
            // 
            this.Controls.Add(this.pnlBottom);
            this.Controls.Add(this.pnlTop);
            this.Controls.Add(this.pnlResults);
            this.Name = "DataUtilityCtl";
            this.Size = new System.Drawing.Size(530, 424);
            this.Enter += new System.EventHandler(this.DataUtilityCtl_Enter);
            this.Leave += new System.EventHandler(this.DataUtilityCtl_Leave);
            this.pnlQuery.ResumeLayout(false);
            this.pnlQuery.PerformLayout();
            this.panel1.ResumeLayout(false);
            this.pnlResults.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.dgResults)).EndInit();
            this.pnlBottom.ResumeLayout(false);
            this.pnlBottom.PerformLayout();
            this.pnlTop.ResumeLayout(false);
            this.pnlTop.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.TextBox            txtQuery;
        private System.Windows.Forms.GroupBox           pnlQuery;
        private System.Windows.Forms.GroupBox           pnlResults;
        private System.Windows.Forms.Panel              pnlBottom;
        private System.Windows.Forms.Panel              pnlTop;
        private System.Windows.Forms.DataGrid           dgResults;
        private System.Windows.Forms.Button             btnClose;
        private System.Windows.Forms.CheckBox           cbReadOnly;
        private System.Windows.Forms.Button             btnExecute;
        private System.Windows.Forms.Button             btnSaveResults;
        private System.Data.DataSet                     dsResults = new System.Data.DataSet();
        private System.Windows.Forms.SaveFileDialog     saveFileDialog1;
        private System.Collections.ArrayList            QueryQueue = new System.Collections.ArrayList();
        private int                                     SelectedQueueValue = -1;
        private System.Windows.Forms.Button             btnQueueUp;
        private System.Windows.Forms.Button             btnQueueDown;
        private System.Windows.Forms.TextBox            txtTimeout;
        private System.Windows.Forms.Label              lblTimeout;
        private System.Windows.Forms.Label              lblConnectString;
        private System.Windows.Forms.TextBox            txtConnectString;
        private string                                  ConnectionPassword = string.Empty;
        private System.Windows.Forms.Button             btnSaveCSV;
        private System.Windows.Forms.Panel              panel1;
        private System.Windows.Forms.Button             btnPaste;
        private System.Windows.Forms.Button             btnClear;
    }
}

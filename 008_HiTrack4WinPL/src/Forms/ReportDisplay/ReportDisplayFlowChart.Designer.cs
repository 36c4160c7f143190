namespace HiTrack_4_Win_PL.Forms.ReportDisplay
{
    partial class ReportDisplayFlowChart
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.pnlButtons = new System.Windows.Forms.Panel();
            this.btnPDFExport = new System.Windows.Forms.Button();
            this.lblTitle = new System.Windows.Forms.Label();
            this.btnPrint = new System.Windows.Forms.Button();
            this.btnCloseBrowserPanel = new System.Windows.Forms.Button();
            this.pnlGroupOptions = new System.Windows.Forms.Panel();
            this.lblFacility = new System.Windows.Forms.Label();
            this.ddlFacility = new System.Windows.Forms.ComboBox();
            this.brsrFlowChartDisplay = new System.Windows.Forms.WebBrowser();
            this.pnlFlowChartBabies = new System.Windows.Forms.Panel();
            this.dgFlowChartBabies = new System.Windows.Forms.DataGridView();
            this.pnlButtons.SuspendLayout();
            this.pnlGroupOptions.SuspendLayout();
            this.pnlFlowChartBabies.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dgFlowChartBabies)).BeginInit();
            this.SuspendLayout();
            // 
            // pnlButtons
            // 
            this.pnlButtons.Controls.Add(this.btnPDFExport);
            this.pnlButtons.Controls.Add(this.lblTitle);
            this.pnlButtons.Controls.Add(this.btnPrint);
            this.pnlButtons.Controls.Add(this.btnCloseBrowserPanel);
            this.pnlButtons.Controls.Add(this.pnlGroupOptions);
            this.pnlButtons.Dock = System.Windows.Forms.DockStyle.Top;
            this.pnlButtons.Location = new System.Drawing.Point(0, 0);
            this.pnlButtons.Name = "pnlButtons";
            this.pnlButtons.Size = new System.Drawing.Size(880, 30);
            this.pnlButtons.TabIndex = 9;
            // 
            // btnPDFExport
            // 
            this.btnPDFExport.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.btnPDFExport.Location = new System.Drawing.Point(651, 5);
            this.btnPDFExport.Name = "btnPDFExport";
            this.btnPDFExport.Size = new System.Drawing.Size(70, 23);
            this.btnPDFExport.TabIndex = 11;
            this.btnPDFExport.Text = "PDF Export";
            this.btnPDFExport.Click += new System.EventHandler(this.btnPDFExport_Click);
            // 
            // lblTitle
            // 
            this.lblTitle.Location = new System.Drawing.Point(214, 5);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(443, 23);
            this.lblTitle.TabIndex = 9;
            this.lblTitle.Text = "Flow Chart";
            this.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            this.lblTitle.UseMnemonic = false;
            // 
            // btnPrint
            // 
            this.btnPrint.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.btnPrint.Location = new System.Drawing.Point(734, 5);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(65, 23);
            this.btnPrint.TabIndex = 8;
            this.btnPrint.Text = "Print";
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnCloseBrowserPanel
            // 
            this.btnCloseBrowserPanel.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnCloseBrowserPanel.Location = new System.Drawing.Point(813, 5);
            this.btnCloseBrowserPanel.Name = "btnCloseBrowserPanel";
            this.btnCloseBrowserPanel.Size = new System.Drawing.Size(63, 23);
            this.btnCloseBrowserPanel.TabIndex = 7;
            this.btnCloseBrowserPanel.Text = "Close";
            this.btnCloseBrowserPanel.Click += new System.EventHandler(this.btnCloseBrowserPanel_Click);
            // 
            // pnlGroupOptions
            // 
            this.pnlGroupOptions.Controls.Add(this.lblFacility);
            this.pnlGroupOptions.Controls.Add(this.ddlFacility);
            this.pnlGroupOptions.Dock = System.Windows.Forms.DockStyle.Left;
            this.pnlGroupOptions.Location = new System.Drawing.Point(0, 0);
            this.pnlGroupOptions.Name = "pnlGroupOptions";
            this.pnlGroupOptions.Size = new System.Drawing.Size(213, 30);
            this.pnlGroupOptions.TabIndex = 10;
            // 
            // lblFacility
            // 
            this.lblFacility.BackColor = System.Drawing.Color.Transparent;
            this.lblFacility.ForeColor = System.Drawing.Color.Black;
            this.lblFacility.Location = new System.Drawing.Point(-7, 8);
            this.lblFacility.Name = "lblFacility";
            this.lblFacility.Size = new System.Drawing.Size(48, 16);
            this.lblFacility.TabIndex = 18;
            this.lblFacility.Text = "Facility:";
            this.lblFacility.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // ddlFacility
            // 
            this.ddlFacility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlFacility.Location = new System.Drawing.Point(42, 5);
            this.ddlFacility.Name = "ddlFacility";
            this.ddlFacility.Size = new System.Drawing.Size(166, 21);
            this.ddlFacility.TabIndex = 17;
            this.ddlFacility.SelectedIndexChanged += new System.EventHandler(this.ddlFacility_SelectedIndexChanged);
            // 
            // brsrFlowChartDisplay
            // 
            this.brsrFlowChartDisplay.AllowWebBrowserDrop = false;
            this.brsrFlowChartDisplay.Dock = System.Windows.Forms.DockStyle.Fill;
            this.brsrFlowChartDisplay.IsWebBrowserContextMenuEnabled = false;
            this.brsrFlowChartDisplay.Location = new System.Drawing.Point(0, 30);
            this.brsrFlowChartDisplay.MinimumSize = new System.Drawing.Size(20, 20);
            this.brsrFlowChartDisplay.Name = "brsrFlowChartDisplay";
            this.brsrFlowChartDisplay.Size = new System.Drawing.Size(880, 860);
            this.brsrFlowChartDisplay.TabIndex = 10;
            this.brsrFlowChartDisplay.WebBrowserShortcutsEnabled = false;
            this.brsrFlowChartDisplay.DocumentCompleted += new System.Windows.Forms.WebBrowserDocumentCompletedEventHandler(this.brsrFlowChartDisplay_DocumentCompleted);
            this.brsrFlowChartDisplay.Navigating += new System.Windows.Forms.WebBrowserNavigatingEventHandler(this.brsrFlowChartDisplay_Navigating);
            // 
            // pnlFlowChartBabies
            // 
            this.pnlFlowChartBabies.Controls.Add(this.dgFlowChartBabies);
            this.pnlFlowChartBabies.Location = new System.Drawing.Point(501, 205);
            this.pnlFlowChartBabies.Name = "pnlFlowChartBabies";
            this.pnlFlowChartBabies.Size = new System.Drawing.Size(288, 196);
            this.pnlFlowChartBabies.TabIndex = 11;
            this.pnlFlowChartBabies.Visible = false;
            // 
            // dgFlowChartBabies
            // 
            this.dgFlowChartBabies.AllowUserToAddRows = false;
            this.dgFlowChartBabies.AllowUserToDeleteRows = false;
            this.dgFlowChartBabies.AllowUserToResizeRows = false;
            this.dgFlowChartBabies.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells;
            this.dgFlowChartBabies.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.dgFlowChartBabies.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dgFlowChartBabies.Dock = System.Windows.Forms.DockStyle.Left;
            this.dgFlowChartBabies.Location = new System.Drawing.Point(0, 0);
            this.dgFlowChartBabies.Name = "dgFlowChartBabies";
            this.dgFlowChartBabies.ReadOnly = true;
            this.dgFlowChartBabies.RowHeadersVisible = false;
            this.dgFlowChartBabies.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dgFlowChartBabies.ShowCellErrors = false;
            this.dgFlowChartBabies.ShowCellToolTips = false;
            this.dgFlowChartBabies.ShowEditingIcon = false;
            this.dgFlowChartBabies.ShowRowErrors = false;
            this.dgFlowChartBabies.Size = new System.Drawing.Size(288, 196);
            this.dgFlowChartBabies.TabIndex = 0;
            this.dgFlowChartBabies.MouseDown += new System.Windows.Forms.MouseEventHandler(this.dgFlowChartBabies_MouseDown);
            // 
            // ReportDisplayFlowChart
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(880, 890);
            this.ControlBox = false;
            this.Controls.Add(this.pnlFlowChartBabies);
            this.Controls.Add(this.brsrFlowChartDisplay);
            this.Controls.Add(this.pnlButtons);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
            this.MinimizeBox = false;
            this.Name = "ReportDisplayFlowChart";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "HI*TRACK 4 Flow Chart";
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.ReportDisplayFlowChart_FormClosed);
            this.pnlButtons.ResumeLayout(false);
            this.pnlGroupOptions.ResumeLayout(false);
            this.pnlFlowChartBabies.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.dgFlowChartBabies)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion
    }
}

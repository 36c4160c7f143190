namespace HiTrack_4_Win_PL.Forms
{
    partial class DataGridPrinterForm
    {
        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DataGridPrinterForm));
            this.HTPrintPreview = new System.Windows.Forms.PrintPreviewControl();
            this.HTPrintDocument = new System.Drawing.Printing.PrintDocument();
            this.dlgPrint = new System.Windows.Forms.PrintDialog();
            this.dlgPageSetup = new System.Windows.Forms.PageSetupDialog();
            this.pnlButtons = new System.Windows.Forms.Panel();
            this.label2 = new System.Windows.Forms.Label();
            this.ddlHeaderSelect = new System.Windows.Forms.ComboBox();
            this.btnClose = new System.Windows.Forms.Button();
            this.btnZoomOut = new System.Windows.Forms.Button();
            this.btnZoomIn = new System.Windows.Forms.Button();
            this.btnPrint = new System.Windows.Forms.Button();
            this.btnPageSetup = new System.Windows.Forms.Button();
            this.pageSelector1 = new HiTrack_4_Win_PL.Controls.PageSelector();
            this.pnlButtons.SuspendLayout();
            this.SuspendLayout();
            // 
            // HTPrintPreview
            // 
            this.HTPrintPreview.AutoZoom = false;
            this.HTPrintPreview.Dock = System.Windows.Forms.DockStyle.Fill;
            this.HTPrintPreview.Document = this.HTPrintDocument;
            this.HTPrintPreview.Location = new System.Drawing.Point(0, 0);
            this.HTPrintPreview.Name = "HTPrintPreview";
            this.HTPrintPreview.Size = new System.Drawing.Size(1016, 699);
            this.HTPrintPreview.TabIndex = 0;
            this.HTPrintPreview.Zoom = 0.44363636363636366;
            // 
            // HTPrintDocument
            // 
            this.HTPrintDocument.PrintPage += new System.Drawing.Printing.PrintPageEventHandler(this.HTPrintDocument_PrintPage);
            this.HTPrintDocument.EndPrint += new System.Drawing.Printing.PrintEventHandler(this.HTPrintDocument_EndPrint);
            this.HTPrintDocument.BeginPrint += new System.Drawing.Printing.PrintEventHandler(this.HTPrintDocument_BeginPrint);
            // 
            // dlgPrint
            // 
            this.dlgPrint.AllowSomePages = true;
            // 
            // pnlButtons
            // 
            this.pnlButtons.Controls.Add(this.pageSelector1);
            this.pnlButtons.Controls.Add(this.label2);
            this.pnlButtons.Controls.Add(this.ddlHeaderSelect);
            this.pnlButtons.Controls.Add(this.btnClose);
            this.pnlButtons.Controls.Add(this.btnZoomOut);
            this.pnlButtons.Controls.Add(this.btnZoomIn);
            this.pnlButtons.Controls.Add(this.btnPrint);
            this.pnlButtons.Controls.Add(this.btnPageSetup);
            this.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlButtons.Location = new System.Drawing.Point(0, 699);
            this.pnlButtons.Name = "pnlButtons";
            this.pnlButtons.Size = new System.Drawing.Size(1016, 40);
            this.pnlButtons.TabIndex = 1;
            // 
            // label2
            // 
            this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Left));
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label2.Location = new System.Drawing.Point(166, 10);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(121, 16);
            this.label2.TabIndex = 8;
            this.label2.Text = "Title Header On:";
            // 
            // ddlHeaderSelect
            // 
            this.ddlHeaderSelect.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Left));
            this.ddlHeaderSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlHeaderSelect.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlHeaderSelect.Items.AddRange(new object[] {
            "Every Page",
            "First Page Only",
            "No Pages"});
            this.ddlHeaderSelect.Location = new System.Drawing.Point(280, 7);
            this.ddlHeaderSelect.Name = "ddlHeaderSelect";
            this.ddlHeaderSelect.Size = new System.Drawing.Size(112, 24);
            this.ddlHeaderSelect.TabIndex = 7;
            // 
            // btnClose
            // 
            this.btnClose.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Right));
            this.btnClose.Location = new System.Drawing.Point(938, 8);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(75, 23);
            this.btnClose.TabIndex = 6;
            this.btnClose.Text = "Close";
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnZoomOut
            // 
            this.btnZoomOut.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Left));
            this.btnZoomOut.Location = new System.Drawing.Point(85, 8);
            this.btnZoomOut.Name = "btnZoomOut";
            this.btnZoomOut.Size = new System.Drawing.Size(75, 23);
            this.btnZoomOut.TabIndex = 3;
            this.btnZoomOut.Text = "Zoom Out";
            this.btnZoomOut.Click += new System.EventHandler(this.btnZoomOut_Click);
            // 
            // btnZoomIn
            // 
            this.btnZoomIn.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Left));
            this.btnZoomIn.Location = new System.Drawing.Point(3, 8);
            this.btnZoomIn.Name = "btnZoomIn";
            this.btnZoomIn.Size = new System.Drawing.Size(75, 23);
            this.btnZoomIn.TabIndex = 2;
            this.btnZoomIn.Text = "Zoom In";
            this.btnZoomIn.Click += new System.EventHandler(this.btnZoomIn_Click);
            // 
            // btnPrint
            // 
            this.btnPrint.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Right));
            this.btnPrint.Location = new System.Drawing.Point(744, 8);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(75, 23);
            this.btnPrint.TabIndex = 1;
            this.btnPrint.Text = "Print";
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnPageSetup
            // 
            this.btnPageSetup.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Right));
            this.btnPageSetup.Location = new System.Drawing.Point(842, 8);
            this.btnPageSetup.Name = "btnPageSetup";
            this.btnPageSetup.Size = new System.Drawing.Size(75, 23);
            this.btnPageSetup.TabIndex = 0;
            this.btnPageSetup.Text = "Page Setup";
            this.btnPageSetup.Click += new System.EventHandler(this.btnPageSetup_Click);
            // 
            // pageSelector1
            // 
            this.pageSelector1.Location = new System.Drawing.Point(356, 8);
            this.pageSelector1.MaximumPage = 0;
            this.pageSelector1.MinimumPage = 0;
            this.pageSelector1.Name = "pageSelector1";
            this.pageSelector1.Size = new System.Drawing.Size(228, 26);
            this.pageSelector1.TabIndex = 9;
            this.pageSelector1.Value = 0;
            // 
            // DataGridPrinterForm
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(1016, 739);
            this.Controls.Add(this.HTPrintPreview);
            this.Controls.Add(this.pnlButtons);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "DataGridPrinterForm";
            this.Text = "HI*TRACK Print Preview";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.pnlButtons.ResumeLayout(false);
            this.pnlButtons.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion
    }
}

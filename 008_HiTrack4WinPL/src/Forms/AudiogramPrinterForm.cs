/*
 * Shows a one-page audiogram printout in a print preview and sends it to a printer. The
 * constructor stores the image, builds and wires the controls, then runs SetupAudiogramPrinting,
 * whose result IsReady reports. Preview and printing both go through HTPrintDocument: its
 * PrintPage handler draws the image at a fixed point and calls DrawLabels for the title block, the
 * boxed criteria list and the detail values. Page size and margins are held in fields that SetupUI
 * fills and UpdatePageMetrics refreshes after page setup. Page setup and header selection changes
 * both end in RegeneratePreview, which re-checks the job length and redraws the preview.
 */
using System;
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing.Printing;


using System.Data.SqlClient;

using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
	/// <summary>
	/// Print preview form for an audiogram.
	/// </summary>
	public class AudiogramPrinterForm : System.Windows.Forms.Form
	{
        /// <summary>
        /// Padding added to both the width and the height of the criteria box in DrawLabels, and to
        /// the criteria height in CalculateHeaderHeight.
        /// </summary>
        private const int constRowScalar = 10;
        /// <summary>
        /// Gap added below the header block when TitleHeaderHeight is computed.
        /// </summary>
        private const int constSpaceBetweenHeaderAndReport = 8;

        private System.Windows.Forms.PrintDialog dlgPrint;
        private System.Windows.Forms.PageSetupDialog dlgPageSetup;
        private System.Windows.Forms.Panel pnlButtons;
        private System.Windows.Forms.Button btnPageSetup;
        private System.Windows.Forms.Button btnPrint;
        private System.Windows.Forms.Button btnZoomIn;
        private System.Windows.Forms.Button btnZoomOut;
        private System.Windows.Forms.PrintPreviewControl HTPrintPreview;
        private System.Drawing.Printing.PrintDocument HTPrintDocument;
        /// <summary>
        /// Set to 1 during setup and on every printed page, but replaced by the range length when
        /// the user prints some pages; it drives the job-length check, the print dialog's ToPage
        /// and the progress bar total.
        /// </summary>
        private int PageCount = 0;
        /// <summary>
        /// Reset to 1 before each print or preview regeneration and passed to the progress bar as
        /// the current page.
        /// </summary>
        private int PagesPrinted = 0;
        /// <summary>
        /// Prefix for the progress bar text, switched between the preview wording and "Printing
        /// Page: " once the user confirms printing.
        /// </summary>
        private string strStateText = string.Empty;
        private bool bIsReady = false;
        private Image audiogram_image = null;
        /// <summary>
        /// Supplies the title and PTA values that DrawLabels reads on every drawn page, so it must
        /// be set before any page is rendered.
        /// </summary>
        private HiTrack_4.BusinessLayer.Audiogram_Details misc_details = null;

        private System.Windows.Forms.Button btnClose;
        private System.Windows.Forms.ComboBox ddlHeaderSelect;
        private System.Windows.Forms.Label label2;
        private HiTrack_4_Win_PL.Controls.PageSelector pageSelector1;

        /// <summary>
        /// Created once per form and shared by every drawing call.
        /// </summary>
        SolidBrush ForeBrush = new SolidBrush(Color.Black);
        SolidBrush BackBrush = new SolidBrush(Color.White);
        SolidBrush AlternatingBackBrush = new SolidBrush(System.Drawing.Color.LightGray);
        Pen LinePen = new Pen(Color.Black, 1.0f);

        /// <summary>
        /// Taken from PaperSize and Margins, which use hundredths of an inch; width and height are
        /// swapped for landscape.
        /// </summary>
        public int PageWidth;
        public int PageHeight;
        public int TopMargin;
        public int BottomMargin;
        public int LeftMargin;
        public int RightMargin;

        public int ColumnTotalWidth;
        public int ResizedColumnTotalWidth;

        private int TitleHeaderHeight; // Height of Title Header when not equal to 0 (style: EveryPage or FirstPageOnly)

        /// <summary>
        /// Point sizes of these fonts are multiplied by character counts in DrawLabels to estimate
        /// text widths and line heights, so changing a font also moves the layout.
        /// </summary>
        public Font ColumnHeaderFont    = new Font("Arial", 10, FontStyle.Bold);
        public Font TitleHeaderFontLarge = new Font("Times NewRoman", 10, FontStyle.Bold); // +2 pts larger than TitleHeaderFont
        public Font TitleHeaderFont     = new Font("Times NewRoman", 8, FontStyle.Bold); 
        public Font CellFont            = new Font("Arial", 10);
        /// <summary>
        /// Reconfigured inside DrawLabels before the criteria lines are drawn.
        /// </summary>
        private StringFormat CellFormat = new StringFormat();

        /// <summary>
        /// One string per criteria line; SetupAudiogramPrinting replaces it with the caller's list
        /// or an empty list, and DrawLabels casts each item to string.
        /// </summary>
        private ArrayList strCriteriaList = new ArrayList();
        private System.ComponentModel.Container components = null;

		/// <summary>
		/// Initialize has to run before SetupAudiogramPrinting because that method uses the print
		/// dialog, document and page selector built there. When setup fails the form is closed
		/// inside the constructor and IsReady returns false, so a caller should check IsReady
		/// before showing it.
		/// </summary>
		public AudiogramPrinterForm(Image audiogram, HiTrack_4.BusinessLayer.Audiogram_Details details, ArrayList CriteriaList)
		{
            // set image
            audiogram_image = audiogram;
			//
			// Required for Windows Form Designer support
			//
			Initialize();
            misc_details = details;
            bIsReady = SetupAudiogramPrinting(CriteriaList);
        }

        private void Initialize()
        {
            // Must come first; SetupUI configures controls that InitializeComponent creates.
            InitializeComponent();
            SetupUI();

            // Handlers are attached after SetupUI, so setting SelectedIndex to 0 there does not
            // trigger RegeneratePreview.
            this.Resize += new EventHandler(AudiogramPrinterForm_Resize);
            this.ddlHeaderSelect.SelectedIndexChanged += new EventHandler(ddlHeaderSelect_SelectedIndexChanged);

            this.pageSelector1.eValueChanged += new HiTrack_4_Win_PL.Controls.PageSelector.ValueChanged(pageSelector1_eValueChanged);
        }

        private void SetupUI()
        {
            this.StartPosition = FormStartPosition.CenterScreen;
            this.ShowInTaskbar = false;
            // The dialogs and the preview share one document, so page setup and printer changes
            // apply to both the preview and the printout.
            this.dlgPageSetup.Document = this.HTPrintDocument;
            this.dlgPrint.Document = this.HTPrintDocument;
            this.HTPrintPreview.Document = this.HTPrintDocument;

            // Landscape:
                this.HTPrintDocument.DefaultPageSettings.Landscape = true;
                this.HTPrintDocument.DefaultPageSettings.Margins = new Margins(50, 50, 50, 50);
                
            this.HTPrintDocument.PrintController = new StandardPrintController(); // suppress print status dialog
            
            // StartPage is zero-based; 0 shows the first page.
            this.HTPrintPreview.StartPage = 0;

            CommonFunctions.ApplyButtonTemplate(ref btnPageSetup);
            CommonFunctions.ApplyButtonTemplate(ref btnPrint);
            CommonFunctions.ApplyButtonTemplate(ref btnZoomIn);
            CommonFunctions.ApplyButtonTemplate(ref btnZoomOut);
            CommonFunctions.ApplyButtonTemplate(ref btnClose);
            this.ddlHeaderSelect.SelectedIndex = 0;
            this.pnlButtons.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
            // Overrides the zoom set in InitializeComponent.
            this.HTPrintPreview.Zoom = 0.8;

            // Landscape was set to true just above, so the else branch runs here; on an 850 by
            // 1100 paper size PageWidth becomes 1100 and PageHeight 850.
            if (!this.HTPrintDocument.DefaultPageSettings.Landscape)
            {
                this.PageWidth = this.HTPrintDocument.DefaultPageSettings.PaperSize.Width;
                this.PageHeight = this.HTPrintDocument.DefaultPageSettings.PaperSize.Height;
            }
            else
            {
                this.PageWidth = this.HTPrintDocument.DefaultPageSettings.PaperSize.Height;
                this.PageHeight = this.HTPrintDocument.DefaultPageSettings.PaperSize.Width;
            }
            // These copies are taken here and refreshed after page setup, and DrawLabels uses them
            // instead of the live page settings.
            this.TopMargin = this.HTPrintDocument.DefaultPageSettings.Margins.Top;
            this.BottomMargin = this.HTPrintDocument.DefaultPageSettings.Margins.Bottom;
            this.LeftMargin = this.HTPrintDocument.DefaultPageSettings.Margins.Left;
            this.RightMargin = this.HTPrintDocument.DefaultPageSettings.Margins.Right;
        }

        public bool IsReady
        {
            get { return bIsReady; }
        }

        public int NumberOfPages
        {
            get { return 1;}
        }

        /// <summary>
        /// Turns a null list into an empty one, then copies the dialog's printer settings onto the
        /// document and reapplies landscape and 50-unit margins. It returns false after closing the
        /// form when the printer settings are invalid or the job-length check fails.
        /// </summary>
        private bool SetupAudiogramPrinting(ArrayList CriteriaList)
        {
            if (CriteriaList == null)
                CriteriaList = new ArrayList();

            strCriteriaList = CriteriaList;

            PageCount = 1;

            // Assigning PrinterSettings happens before the page settings are reapplied so the
            // landscape and margin values are not overwritten afterward.
            this.HTPrintDocument.PrinterSettings = this.dlgPrint.PrinterSettings;
            this.HTPrintDocument.DefaultPageSettings.Landscape = true;
            this.HTPrintDocument.DefaultPageSettings.Margins = new Margins(50, 50, 50, 50);

            if (!this.HTPrintDocument.PrinterSettings.IsValid)
            {
                MessageBox.Show("You do not have a printer installed!\n\nPlease use the Printers Control Panel to make sure that a printer is installed and that you have permission to access it.", "HI*TRACK");
                this.Close();
                return false;
            }

            strStateText = "Generating Preview Page: ";
            // Restarts page navigation at the first page.
            pageSelector1.MinimumPage = 1;
            pageSelector1.Value = 1;

            if (!this.CheckAndPromptUserOnJobLength())
            {
                this.Close();
                return false;
            }

            return true;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if(components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose (disposing);
        }

        /// <summary>
        /// Cancels a job below 1 page or above 4000 pages, asks the user to confirm a job of 1001
        /// to 4000 pages, and passes anything else. With PageCount at 1 it returns true without any
        /// message; with 1500 it asks and returns false unless the user answers Yes.
        /// </summary>
        private bool CheckAndPromptUserOnJobLength()
        {
            if (this.PageCount < 1)
            {
                MessageBox.Show("The print job will be canceled becuase HiTrack has determined that it will not be able to correctly print a page.\n\nThis scenario may occur if the margins are set high enough that no data can be printed on the page, or if there is no data to print.", "HI*TRACK");
                return false;
            }
            else if (this.PageCount > 4000)
            {
                MessageBox.Show("This print job will be " + PageCount + " pages long.\n\nHiTrack cannot currently handle a print job longer than 4000 pages.  Your print job will be canceled.", "HI*TRACK");
                return false;
            }

            if (this.PageCount > 1000)
            {
                if (MessageBox.Show("This print job will be " + PageCount + " pages long.\n\nA print job this large may take a long time to generate.\n\nDo you want to continue?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                {
                    return false;
                }
            }

            return true;
        }

        /// <summary>
        /// Called after a page setup change and after a header selection change; when the
        /// job-length check fails the whole form closes instead of redrawing.
        /// </summary>
        private void RegeneratePreview()
        {
            // Regenerates print preview page with newly-set parameters (e.g. headers)
            PagesPrinted = 1;
            strStateText = "Generating Preview Page: ";

            pageSelector1.MinimumPage = 1;
            pageSelector1.Value = 1; // regenerate first page when settings changed

            if (!this.CheckAndPromptUserOnJobLength())
            {
                this.Close();
                return;
            }

            // so that changes take effect immediately invalidate the preview
            this.HTPrintPreview.InvalidatePreview();
        }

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
            this.label2.Anchor = System.Windows.Forms.AnchorStyles.Left;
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
            this.ddlHeaderSelect.Anchor = System.Windows.Forms.AnchorStyles.Left;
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
            this.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.btnClose.Location = new System.Drawing.Point(938, 8);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(75, 23);
            this.btnClose.TabIndex = 6;
            this.btnClose.Text = "Close";
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnZoomOut
            // 
            this.btnZoomOut.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.btnZoomOut.Location = new System.Drawing.Point(85, 8);
            this.btnZoomOut.Name = "btnZoomOut";
            this.btnZoomOut.Size = new System.Drawing.Size(75, 23);
            this.btnZoomOut.TabIndex = 3;
            this.btnZoomOut.Text = "Zoom Out";
            this.btnZoomOut.Click += new System.EventHandler(this.btnZoomOut_Click);
            // 
            // btnZoomIn
            // 
            this.btnZoomIn.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.btnZoomIn.Location = new System.Drawing.Point(3, 8);
            this.btnZoomIn.Name = "btnZoomIn";
            this.btnZoomIn.Size = new System.Drawing.Size(75, 23);
            this.btnZoomIn.TabIndex = 2;
            this.btnZoomIn.Text = "Zoom In";
            this.btnZoomIn.Click += new System.EventHandler(this.btnZoomIn_Click);
            // 
            // btnPrint
            // 
            this.btnPrint.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.btnPrint.Location = new System.Drawing.Point(744, 8);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(75, 23);
            this.btnPrint.TabIndex = 1;
            this.btnPrint.Text = "Print";
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnPageSetup
            // 
            this.btnPageSetup.Anchor = System.Windows.Forms.AnchorStyles.Right;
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

        /// <summary>
        /// The dialog opens with the range 1 to PageCount. On OK the chosen copy count is read, the
        /// document is set to one copy, and the document is printed once per copy in a loop; a
        /// failed print shows the error and the loop still goes on with the remaining copies.
        /// </summary>
        private void btnPrint_Click(object sender, System.EventArgs e)
        {
            this.dlgPrint.PrinterSettings = HTPrintDocument.PrinterSettings;
            this.dlgPrint.PrinterSettings.FromPage = 1;
            this.dlgPrint.PrinterSettings.ToPage = PageCount;

            if ( this.dlgPrint.ShowDialog() == DialogResult.OK)
            {
                strStateText = "Printing Page: ";

                HTPrintDocument.PrinterSettings = this.dlgPrint.PrinterSettings;
                int copies = this.dlgPrint.PrinterSettings.Copies;
                // The loop supplies the copies, so the printer itself is asked for one copy per
                // job.
                HTPrintDocument.PrinterSettings.Copies = 1;
                for (int i = 0; i < copies; i++)
                {
                    if (this.dlgPrint.PrinterSettings.PrintRange == System.Drawing.Printing.PrintRange.SomePages)
                    {
                        // With a chosen range of 1 to 1 this gives 1; the value feeds the progress
                        // bar total.
                        this.PageCount = (this.dlgPrint.PrinterSettings.ToPage - this.dlgPrint.PrinterSettings.FromPage) + 1;
                    }

                    this.PagesPrinted = 1; // initialize page counter

                    try
                    {
                        this.HTPrintDocument.Print();
                    }
                    catch
                    {
                        CommonUtilityMethods.DisplayMessageOnError("An error occured when sending the print job to the print queue.\n\nThis problem occurs when Windows cannot communicate with your printer.\n\nPossible Solutions:\n1) Make sure your printer is turned on and plugged into the computer. If you have a networked printer, make sure the printer is available on the network and that you have access rights to it.\n2) Check the settings for your printer in the Windows Printers Control Panel.");
                    }
                }
                // Runs after the loop whether or not each print succeeded.
                this.Close();
            }
        }

        /// <summary>
        /// The dialog edits the document's own settings objects; on OK they are assigned back, the
        /// cached metrics refreshed and the preview regenerated, while Cancel leaves the cached
        /// metrics untouched.
        /// </summary>
        private void btnPageSetup_Click(object sender, System.EventArgs e)
        {
            dlgPageSetup.PrinterSettings = HTPrintDocument.PrinterSettings;
            dlgPageSetup.PageSettings = HTPrintDocument.DefaultPageSettings;
            if (dlgPageSetup.ShowDialog() == DialogResult.OK)
            {
                HTPrintDocument.DefaultPageSettings = dlgPageSetup.PageSettings;
                HTPrintDocument.PrinterSettings = dlgPageSetup.PrinterSettings;
                UpdatePageMetrics();
                RegeneratePreview();
            }
        }

        /// <summary>
        /// Same width and height swap as SetupUI, but it reads Landscape from the current settings,
        /// so choosing portrait in page setup gives PageWidth equal to the paper width.
        /// </summary>
        private void UpdatePageMetrics()
        {
            PageSettings ps = this.HTPrintDocument.DefaultPageSettings;
            this.PageWidth = ps.Landscape ? ps.PaperSize.Height : ps.PaperSize.Width;
            this.PageHeight = ps.Landscape ? ps.PaperSize.Width : ps.PaperSize.Height;
            this.TopMargin = ps.Margins.Top;
            this.BottomMargin = ps.Margins.Bottom;
            this.LeftMargin = ps.Margins.Left;
            this.RightMargin = ps.Margins.Right;
        }

        private void btnZoomIn_Click(object sender, System.EventArgs e)
        {
            // Zooming in has no upper limit and re-enables zoom out.
            HTPrintPreview.Zoom += 0.1;
            
            this.btnZoomOut.Enabled = true;
        }

        private void btnZoomOut_Click(object sender, System.EventArgs e)
        {
            HTPrintPreview.Zoom -= 0.1;

            // Rounding to one decimal keeps floating-point drift from deciding the outcome: a zoom
            // that drifts to 0.0999 rounds to 0.1 and leaves the button enabled.
            if (Decimal.Round((decimal)HTPrintPreview.Zoom, 1) < (decimal)0.1)
                this.btnZoomOut.Enabled = false;
        }

        /// <summary>
        /// Serves both the preview and real printing. The image is drawn with its top-left corner
        /// at (400, 200) in page units, the labels are drawn over the page, and HasMorePages is
        /// false, so each job yields exactly one page.
        /// </summary>
        private void HTPrintDocument_PrintPage(object sender, System.Drawing.Printing.PrintPageEventArgs e)
        { 
            this.PageCount = 1;

            Graphics MainG = e.Graphics;

            MainG.DrawImage(audiogram_image, new Point(400, 200));

            DrawLabels(ref MainG);

            e.HasMorePages = false;
        }

        private void btnClose_Click(object sender, System.EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// PrintPreviewControl also raises BeginPrint and EndPrint while it builds the preview, so
        /// the progress bar and wait UI appear for preview generation as well as printing.
        /// </summary>
        private void HTPrintDocument_BeginPrint(object sender, System.Drawing.Printing.PrintEventArgs e)
        {
            MainForm.htNav.HTProgBar.SetProgressBarInfo(strStateText, (long)PagesPrinted, (long)PageCount);
            MainForm.ShowUserWaitUI(true);
        }

        private void HTPrintDocument_EndPrint(object sender, System.Drawing.Printing.PrintEventArgs e)
        {
            MainForm.ShowUserWaitUI(false);
        }

        /// <summary>
        /// Centres the page selector horizontally; with a client width of 1016 and a selector width
        /// of 228 its X becomes 394.
        /// </summary>
        private void AudiogramPrinterForm_Resize(object sender, System.EventArgs e)
        {
            this.pageSelector1.Location = new Point((this.ClientRectangle.Width - this.pageSelector1.Width) / 2, this.pageSelector1.Location.Y);
        }

        /// <summary>
        /// Values follow the item order in ddlHeaderSelect: Every Page, First Page Only, No Pages.
        /// </summary>
        enum PrintTitleHeaderStatus : int { EveryPage, FirstPageOnly, NoPages }

        private void ddlHeaderSelect_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            this.RegeneratePreview();
        }

        /// <summary>
        /// The selector counts pages from 1 while StartPage counts from 0.
        /// </summary>
        private void pageSelector1_eValueChanged(int NewValue)
        {
            // Starts preview at page if user navigates navigator control manually
            this.HTPrintPreview.StartPage = NewValue - 1;
        }

        /// <summary>
        /// Lays out the page header. The left side stacks two large-font title lines and a date
        /// line; the right side holds a box sized to the longest criterion and aligned to the right
        /// margin. The header height is the taller of the box and a fixed title height, and the
        /// detail values are drawn below the left title lines.
        /// </summary>
        private void DrawLabels(ref Graphics MainG){
            String Header1 = "HI*TRACK Version 4.6.4";
            String Header2 = "Audiogram for " + MainForm.Session.Baby.Name;

            RectangleF rectHeader = new RectangleF(0, 0, 0, 0);

            rectHeader.X = (float)this.LeftMargin;
            rectHeader.Y = (float)this.TopMargin;
            rectHeader.Width = ((float)this.PageWidth - this.LeftMargin - this.RightMargin);
            // With the 10-point and 8-point fonts this is 10*4 + 8*4 = 72.
            int CalculatedHeaderSeperatorHeight = (int)(TitleHeaderFontLarge.SizeInPoints * 4 + TitleHeaderFont.SizeInPoints * 4);
            // Estimates 0.8 of the point size per character of the longer header; at 10 points
            // that is 8 per character, so a 30-character line gives 240.
            int CalculatedHeaderTitleWidth = Header1.Length > Header2.Length ? (int)(Header1.Length * (TitleHeaderFontLarge.SizeInPoints * 0.8f)) // multiply by fudge factor
                : (int)(Header2.Length * (TitleHeaderFontLarge.SizeInPoints * 0.8f));
            
            // Calculate box around the criteria list
            Rectangle rectCriteriaList = new Rectangle(0, 0, 0, 0);

            if (strCriteriaList != null && strCriteriaList.Count > 0)
            {
                // Calculates box dimensions around right-aligned Criteria list header
                // Calculate total width
                foreach (string Criteria in strCriteriaList)
                {
                    // A criterion of 20 characters at 8 points measures 160; after the loop and
                    // padding the box is 170 wide.
                    if (Criteria.Length * this.TitleHeaderFont.SizeInPoints > rectCriteriaList.Width)
                        rectCriteriaList.Width = (int)(Criteria.Length * this.TitleHeaderFont.SizeInPoints);
                }

                rectCriteriaList.Width += constRowScalar;

                // Keeps the box from overlapping the estimated title width: on a 1100-wide page
                // with 50 margins and a 240 title estimate the box is capped at 760.
                if (rectCriteriaList.Width > this.PageWidth - this.LeftMargin - this.RightMargin - CalculatedHeaderTitleWidth)
                    rectCriteriaList.Width = this.PageWidth - this.LeftMargin - this.RightMargin - CalculatedHeaderTitleWidth;

                // Calculate total height
                rectCriteriaList.Height = (int)(strCriteriaList.Count * (TitleHeaderFont.SizeInPoints * 2)) + constRowScalar;

                rectCriteriaList.X = this.PageWidth - this.RightMargin - rectCriteriaList.Width;
                rectCriteriaList.Y = this.TopMargin;
            }

            // With 3 criteria, 58 is less than 72, so the header is 72 high and TitleHeaderHeight
            // becomes 80; an empty list leaves the box height at 0 and also gives 72.
            rectHeader.Height = rectCriteriaList.Height > CalculatedHeaderSeperatorHeight ? rectCriteriaList.Height : CalculatedHeaderSeperatorHeight;
            this.TitleHeaderHeight = (int)rectHeader.Height + constSpaceBetweenHeaderAndReport;

            // Calculate width and height for left side title
            RectangleF rectTitle = new RectangleF(0, 0, 0, 0);
            rectTitle.X = (float)this.LeftMargin;
            rectTitle.Y = (float)this.TopMargin;
            // Line height is twice the point size, so each large-font line steps 20 units down.
            rectTitle.Width = TitleHeaderFontLarge.SizeInPoints * Header1.Length;
            rectTitle.Height = TitleHeaderFontLarge.SizeInPoints * 2;
            MainG.DrawString(Header1, TitleHeaderFontLarge, ForeBrush, rectTitle);
            rectTitle.Y += rectTitle.Height;
            rectTitle.Width = TitleHeaderFontLarge.SizeInPoints * Header2.Length;
            MainG.DrawString(Header2, TitleHeaderFontLarge, ForeBrush, rectTitle);

            // Header1 is reused for the date line drawn in the smaller font.
            Header1 = "Printed on " + DateTime.Now.ToShortDateString();
            rectTitle.Y += rectTitle.Height;

            rectTitle.Width = TitleHeaderFont.SizeInPoints * Header1.Length;
            rectTitle.Height = TitleHeaderFont.SizeInPoints * 2;

            MainG.DrawString(Header1, TitleHeaderFont, ForeBrush, rectTitle);

            // With a top margin of 50 the lines start at 50, 70 and 90, and the 16-high date line
            // puts the details at 90 + 16 + 5 = 111.
            float Legend_Y_Coord = rectTitle.Y + rectTitle.Height + 5;

            // draw filter criteria
            rectTitle.X = rectCriteriaList.X + 5;
            rectTitle.Y = rectCriteriaList.Y + 5;
            rectTitle.Height = TitleHeaderFont.SizeInPoints * 2;

            // Each criterion stays on a single line and is cut with an ellipsis when it exceeds
            // its rectangle.
            CellFormat.Alignment = StringAlignment.Near;
            CellFormat.Trimming = StringTrimming.EllipsisCharacter; // trimming with "..." if beyond rect bounds
            CellFormat.FormatFlags = StringFormatFlags.NoWrap | StringFormatFlags.LineLimit; // No wrapping

            foreach (string Criteria in strCriteriaList)
            {
                Header1 = String.Concat('●', " ", Criteria);
                // Width is estimated from the bulleted text and then clamped to the box width less
                // 5.
                rectTitle.Width = this.TitleHeaderFont.SizeInPoints * Header1.Length;

                if (rectTitle.Width > rectCriteriaList.Width - 5) // -5 padding factor
                    rectTitle.Width = rectCriteriaList.Width - 5;

                MainG.DrawString(Header1, this.TitleHeaderFont, ForeBrush, rectTitle, CellFormat);
                rectTitle.Y += rectTitle.Height;
            }

            MainG.DrawRectangle(LinePen, rectCriteriaList);

            RectangleF rectDetails = new RectangleF(0, 0, 0, 0);
            rectDetails.X = (float)this.LeftMargin;
            rectDetails.Y = Legend_Y_Coord;
            // Detail lines step down by fixed amounts, 20 after the title and 15 after each PTA
            // line, and each value is appended directly after its label.
            MainG.DrawString("Title:" + misc_details.Title, TitleHeaderFont, ForeBrush,rectDetails);
            rectDetails.Y += 20;
            MainG.DrawString("PTA Right:" + misc_details.PTARight, TitleHeaderFont, ForeBrush, rectDetails);
            rectDetails.Y += 15;
            MainG.DrawString("PTA Left:" + misc_details.PTALeft, TitleHeaderFont, ForeBrush, rectDetails);
            rectDetails.Y += 15;
            MainG.DrawString("PTA Sound Field:" + misc_details.PTASF, TitleHeaderFont, ForeBrush, rectDetails);
        }

        /// <summary>
        /// Gives the same TitleHeaderHeight as DrawLabels for the same fonts and list: an empty
        /// list yields a criteria height of 10, which still loses to the 72 title height.
        /// </summary>
        private void CalculateHeaderHeight()
        {
            int CalculatedHeaderCriteriaHeight = (int)(strCriteriaList.Count * (TitleHeaderFont.SizeInPoints * 2)) + constRowScalar;
            int CalculatedHeaderTitleHeight = (int)(TitleHeaderFontLarge.SizeInPoints * 4 + TitleHeaderFont.SizeInPoints * 4);
            int CalculatedHeaderHeight = CalculatedHeaderCriteriaHeight > CalculatedHeaderTitleHeight ? CalculatedHeaderCriteriaHeight : CalculatedHeaderTitleHeight;
            TitleHeaderHeight = CalculatedHeaderHeight + constSpaceBetweenHeaderAndReport;
        }
    }
}

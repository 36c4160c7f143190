/*
 * Hosts four diagnostic data-entry controls on the tabs of one form and sends their data-entered,
 * title-changed and report-button events to shared handlers. Switching tabs runs the per-control
 * validation. Deselecting can cancel the switch if the user declines to save or a save fails.
 * SelectedIndexChanged then copies the new control's title into the navigator header and refreshes
 * its grid. One flag records whether any control reported entered data. Validation with
 * navigating_away true may show a Hearing Disposition reminder once and then clears that flag. A
 * report click on any tab requests the same individual diagnostic report for the session's baby
 * and facility.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Common.Letters;

namespace HiTrack_4_Win_PL.Forms
{
	public class DiagnosticForm : HiTrack_4_Win_PL.Forms.TemplateForm
	{
        #region Properties

        /// <summary>
        /// One control per tab page, in tab order 0 to 3, which is the order every switch on
        /// SelectedIndex or TabPageIndex in this form assumes.
        /// </summary>
        private Controls.Diagnostics.DxABRCtl HTDxABRCtl;
        private Controls.Diagnostics.OAECtl HTOAECtl;
        private Controls.Diagnostics.TympCtl HTTympCtl;
        private Controls.Diagnostics.BehavCtl HTBehavCtl;

        System.Windows.Forms.TabPage tabpgDXPage;
        System.Windows.Forms.TabPage tabpgOAEPage;
        System.Windows.Forms.TabPage tabpgTympPage;
        System.Windows.Forms.TabPage tabpgBehavPage;
        System.Windows.Forms.TabControl TabControl;

        /// <summary>
        /// Business-layer object built from the session's connection, user and timeout; it is
        /// passed by ref into the report request.
        /// </summary>
        private EventTestFreq HTBLEventTestFreq;

        private System.ComponentModel.IContainer components = null;
        #endregion

        #region Constructors
        /// <summary>
        /// Constructor for Diagnostics.
		/// </summary>
        public DiagnosticForm()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();

            // Created after InitializeComponent because the tab pages they are added to must
            // already exist.
            HTDxABRCtl = new Controls.Diagnostics.DxABRCtl();
            HTOAECtl = new Controls.Diagnostics.OAECtl();
            HTTympCtl = new Controls.Diagnostics.TympCtl();
            HTBehavCtl = new Controls.Diagnostics.BehavCtl();

            #region Business Layer Class Instantiation

            // Reads MainForm.Session, so a session with a data connection and a user must be set
            // before this form is constructed.
            HTBLEventTestFreq = new EventTestFreq(MainForm.Session.DataConnection.ConnectString,
                                                      MainForm.Session.User.Name,
                                          MainForm.Session.DatabaseTimeout);
            #endregion

            // All four controls share this one handler despite its name, so data entered on any
            // tab sets the same flag.
            HTOAECtl.Data_Entered += new HiTrack_4_Win_PL.Controls.Diagnostics.OAECtl.Diagnostic_Data_Entered(HTOAECtl_Data_Entered);
            HTTympCtl.Data_Entered += new HiTrack_4_Win_PL.Controls.Diagnostics.TympCtl.Diagnostic_Data_Entered(HTOAECtl_Data_Entered);
            HTDxABRCtl.Data_Entered += new HiTrack_4_Win_PL.Controls.Diagnostics.DxABRCtl.Diagnostic_Data_Entered(HTOAECtl_Data_Entered);
            HTBehavCtl.Data_Entered += new HiTrack_4_Win_PL.Controls.Diagnostics.BehavCtl.Diagnostic_Data_Entered(HTOAECtl_Data_Entered);

            tabpgDXPage.Controls.Add(HTDxABRCtl);
            tabpgOAEPage.Controls.Add(HTOAECtl);
            tabpgTympPage.Controls.Add(HTTympCtl);
            tabpgBehavPage.Controls.Add(HTBehavCtl);

            HTDxABRCtl.Location = new Point(0, 0);
            HTOAECtl.Location = new Point(0, 0);
            HTTympCtl.Location = new Point(0, 0);
            HTBehavCtl.Location = new Point(0, 0);

            // Runs before the Resize and SelectedIndexChanged handlers are attached; it seeds the
            // header from tab 0, which the designer selects at start.
            SetupUI();


            this.Resize += new EventHandler(DiagnosticForm_Resize);
            TabControl.SelectedIndexChanged += new EventHandler(TabControl_SelectedIndexChanged);

            HTDxABRCtl.TitleChanged += new Controls.Diagnostics.TitleChangedHandler(TitleChanged);
            HTOAECtl.TitleChanged += new Controls.Diagnostics.TitleChangedHandler(TitleChanged);
            HTTympCtl.TitleChanged += new Controls.Diagnostics.TitleChangedHandler(TitleChanged);
            HTBehavCtl.TitleChanged += new Controls.Diagnostics.TitleChangedHandler(TitleChanged);

            // Each tab's report button goes to the same handler, so the report does not depend on
            // which tab was clicked.
            HTDxABRCtl.btnDiagnosticReport.Click += new EventHandler(btnDiagnosticReport_Click);
            HTOAECtl.btnDiagnosticReport.Click += new EventHandler(btnDiagnosticReport_Click);
            HTTympCtl.btnDiagnosticReport.Click += new EventHandler(btnDiagnosticReport_Click);
            HTBehavCtl.btnDiagnosticReport.Click += new EventHandler(btnDiagnosticReport_Click);

            Diagnostic_Data_was_Entered = false;

        }// end contructor
        #endregion

        #region Helper Functions

        /// <summary>
        /// Set by any control's Data_Entered event; it is cleared only when ValidateForm shows the
        /// Hearing Disposition reminder.
        /// </summary>
        private bool Diagnostic_Data_was_Entered = false;

        private void HTOAECtl_Data_Entered()
        {
            Diagnostic_Data_was_Entered = true;
        }


        /// <summary>
        /// Seeds the navigator header from the DxABR control, which sits on the initially selected
        /// tab 0.
        /// </summary>
        private void SetupUI()
        {
            MainForm.htNav.TitleHeader = HTDxABRCtl.TitleHeader;
            MainForm.htNav.TitleHeaderCount = HTDxABRCtl.TitleHeaderCount;
            // TabControl is passed by ref, so the helper may restyle or reassign this field.
            CommonFunctions.ApplyTabControlTemplate(ref TabControl);
            
        }
        #endregion


        #region Common Functions
        /// <summary>
        /// Only the designer container is disposed here; the diagnostic controls are children of
        /// the tab pages and go through the base control disposal.
        /// </summary>
        protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            this.TabControl = new System.Windows.Forms.TabControl();
            this.tabpgDXPage = new System.Windows.Forms.TabPage();
            this.tabpgOAEPage = new System.Windows.Forms.TabPage();
            this.tabpgTympPage = new System.Windows.Forms.TabPage();
            this.tabpgBehavPage = new System.Windows.Forms.TabPage();
            this.MainPanel.SuspendLayout();
            this.TabControl.SuspendLayout();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.TabControl);
            // 
            // TabControl
            // 
            this.TabControl.Controls.Add(this.tabpgDXPage);
            this.TabControl.Controls.Add(this.tabpgOAEPage);
            this.TabControl.Controls.Add(this.tabpgTympPage);
            this.TabControl.Controls.Add(this.tabpgBehavPage);
            this.TabControl.Location = new System.Drawing.Point(10, 10);
            this.TabControl.Name = "TabControl";
            this.TabControl.SelectedIndex = 0;
            this.TabControl.Size = new System.Drawing.Size(992, 616);
            this.TabControl.TabIndex = 0;
            this.TabControl.Deselecting += new System.Windows.Forms.TabControlCancelEventHandler(this.TabControl_Deselecting);
            // 
            // tabpgDXPage
            // 
            this.tabpgDXPage.Location = new System.Drawing.Point(4, 23);
            this.tabpgDXPage.Name = "tabpgDXPage";
            this.tabpgDXPage.Size = new System.Drawing.Size(984, 589);
            this.tabpgDXPage.TabIndex = 0;
            this.tabpgDXPage.Text = "DxABR";
            // 
            // tabpgOAEPage
            // 
            this.tabpgOAEPage.Location = new System.Drawing.Point(4, 23);
            this.tabpgOAEPage.Name = "tabpgOAEPage";
            this.tabpgOAEPage.Size = new System.Drawing.Size(984, 589);
            this.tabpgOAEPage.TabIndex = 1;
            this.tabpgOAEPage.Text = "OAE/A-ABR";
            // 
            // tabpgTympPage
            // 
            this.tabpgTympPage.Location = new System.Drawing.Point(4, 23);
            this.tabpgTympPage.Name = "tabpgTympPage";
            this.tabpgTympPage.Size = new System.Drawing.Size(984, 589);
            this.tabpgTympPage.TabIndex = 2;
            this.tabpgTympPage.Text = "Tympanometry";
            // 
            // tabpgBehavPage
            // 
            this.tabpgBehavPage.Location = new System.Drawing.Point(4, 23);
            this.tabpgBehavPage.Name = "tabpgBehavPage";
            this.tabpgBehavPage.Size = new System.Drawing.Size(984, 589);
            this.tabpgBehavPage.TabIndex = 3;
            this.tabpgBehavPage.Text = "Behavioral";
            // 
            // DiagnosticForm
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(1024, 768);
            this.Name = "DiagnosticForm";
            this.MainPanel.ResumeLayout(false);
            this.TabControl.ResumeLayout(false);
            this.ResumeLayout(false);

		}
		#endregion

		/// <summary>
		/// Leaves a 40 by 30 margin and a further 27 pixels of height for the controls. Example: a
		/// 1024x768 client area gives a TabControl of 984x738 and controls of 984x711.
		/// </summary>
		private void DiagnosticForm_Resize(object sender, EventArgs e)
        {

			int width = this.ClientRectangle.Width - 40;
			int height = this.ClientRectangle.Height - 30;

			TabControl.Width = width;
			TabControl.Height = height;

            HTDxABRCtl.Width = width;
            HTDxABRCtl.Height = height - 27;

            HTOAECtl.Width = width;
            HTOAECtl.Height = height - 27;

            HTTympCtl.Width = width;
            HTTympCtl.Height = height - 27;

            HTBehavCtl.Width = width;
            HTBehavCtl.Height = height - 27;

        }// end Resize
        #endregion

        #region Event Handlers
        /// <summary>
        /// Runs only after Deselecting has allowed the switch. It shows the new tab's title and
        /// count, reloads its grid and focuses it.
        /// </summary>
        private void TabControl_SelectedIndexChanged(object sender, EventArgs e)
        {

            switch (TabControl.SelectedIndex)
            {
                case 0: MainForm.htNav.TitleHeader = HTDxABRCtl.TitleHeader;
                        MainForm.htNav.TitleHeaderCount = HTDxABRCtl.TitleHeaderCount;

                        HTDxABRCtl.RefreshDataGrid();
                        HTDxABRCtl.Focus();
                        break;
                case 1: MainForm.htNav.TitleHeader = HTOAECtl.TitleHeader;
                        MainForm.htNav.TitleHeaderCount = HTOAECtl.TitleHeaderCount;

                        HTOAECtl.RefreshDataGrid();
                        HTOAECtl.Focus();
                        break;
                case 2: MainForm.htNav.TitleHeader = HTTympCtl.TitleHeader;
                        MainForm.htNav.TitleHeaderCount = HTTympCtl.TitleHeaderCount;

                        HTTympCtl.RefreshDataGrid();
                        HTTympCtl.Focus();
                        break;
                case 3: MainForm.htNav.TitleHeader = HTBehavCtl.TitleHeader;
                        MainForm.htNav.TitleHeaderCount = HTBehavCtl.TitleHeaderCount;

                        HTBehavCtl.RefreshDataGrid();
                        HTBehavCtl.Focus();
                        break;
            }

            // Validates the control on the newly selected tab with navigating_away false, so no
            // Hearing Disposition reminder can appear here.
            if (ValidateForm(false) == false)
            {
                MessageBox.Show("Please complete your data entry on the prior tab before continuing.");
            }
        }//end TabControl_SelectedIndexChanged

        /// <summary>
        /// Shared by all four controls; it forwards the raised title and count to the navigator
        /// unchanged.
        /// </summary>
        private void TitleChanged(object sender, Controls.Diagnostics.TitleChangedArgs e)
        {
            MainForm.htNav.TitleHeader = e.Title;
            MainForm.htNav.TitleHeaderCount = e.Count;

        }// end TitleChanged

        /// <summary>
        /// The wait UI is switched on before the report request and off after it returns.
        /// </summary>
        private void btnDiagnosticReport_Click(object sender, EventArgs e)
        {
            MainForm.ShowUserWaitUI(true);

            //instantiate the report form we want to open
            ReportDisplayForm rptform = new ReportDisplayForm();

            // Uses the session's baby, facility, connection and user, plus a fixed false flag; the
            // business object and the new report form go by ref.
            LetterUtilities.RequestIndividualDxReport(
            MainForm.Session.Baby.Id,
            MainForm.Session.Facility.Id,
            MainForm.Session.Facility.Name,
            ref HTBLEventTestFreq,
            ref rptform,
            MainForm.Session.DataConnection.ConnectString,
            false,
            MainForm.Session.User.Id);

            MainForm.ShowUserWaitUI(false);

        }// end btnDiagnosticReport_Click
        #endregion

        #region Form Navigation

        /// <summary>
        /// Public entry point; passing true marks the call as navigation away, which enables the
        /// reminder.
        /// </summary>
        public override bool ValidateForm()
        {
            return ValidateForm(true);
        }

        /// <summary>
        /// Validates only the currently selected tab's control. navigating_away decides whether the
        /// reminder may be shown.
        /// </summary>
        private bool ValidateForm(bool navigating_away)
        {
            bool ok_to_proceed = true;

            switch (TabControl.SelectedIndex)
            {
                case 0: ok_to_proceed = ValidateDxABR();
                        break;
                case 1: ok_to_proceed = ValidateOAE();
                        break;
                case 2: ok_to_proceed = ValidateTymp();
                        break;
                case 3: ok_to_proceed = ValidateBehav();
                        break;
                // Covers any index outside 0 to 3, such as -1 when no tab is selected; it returns
                // true at once and skips the reminder.
                default: return true; //should never get here
            }

            // The reminder needs all three: data was entered, the tab validated, and the caller is
            // navigating away.
            if (Diagnostic_Data_was_Entered && ok_to_proceed && navigating_away)
            {
                // No reminder when the last navigation was already Hearing Disposition; in that
                // case the flag stays set.
                if (MainForm.htNav.LastNavigation != Navigator.NavigationAction.HearingDisposition)
                {
                    string msg = "In most cases, the Hearing Disposition screen should now be used to enter any types and " +
                      "degrees of Hearing Loss.  This will allow HITRACK to report the information you have entered.";

                    MessageBox.Show(msg, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);

                    // Clearing here limits the reminder to once per batch of entered data.
                    Diagnostic_Data_was_Entered = false;
                }
            }
            return ok_to_proceed;
        }

        /// <summary>
        /// TabPageIndex is the tab being left. Cancel keeps the user on it when validation fails.
        /// </summary>
        private void TabControl_Deselecting(object sender, TabControlCancelEventArgs e)
        {
            switch (e.TabPageIndex) //0-based
            {
                case 0: e.Cancel = !ValidateDxABR(); break;
                case 1: e.Cancel = !ValidateOAE(); break;
                case 2: e.Cancel = !ValidateTymp(); break;
                case 3: e.Cancel = !ValidateBehav(); break;

            }
        }


        /// <summary>
        /// An unchanged control passes with no prompt. Yes saves, and clears the entry only on
        /// success; a failed save returns false and blocks the switch. No discards the entry and
        /// passes. Any other answer blocks.
        /// </summary>
        private bool ValidateDxABR()
        {
            if (HTDxABRCtl.Changed)
            {
                switch (CommonFunctions.ValidationPrompt("DxABR"))
                {
                    case DialogResult.Yes: bool saved = HTDxABRCtl.SaveChanges(); if (saved) HTDxABRCtl.ClearEntry(); return saved;
                    case DialogResult.No: HTDxABRCtl.ClearEntry(); break;
                    default: return false;
                }
            }
            return true;
        }

        /// <summary>
        /// Same save/discard/block rules as ValidateDxABR, applied to the OAE control with its own
        /// prompt label.
        /// </summary>
        private bool ValidateOAE()
        {
            if (HTOAECtl.Changed)
            {
                switch (CommonFunctions.ValidationPrompt("OAE"))
                {
                    case DialogResult.Yes: bool saved = HTOAECtl.SaveChanges(); if (saved) HTOAECtl.ClearEntry(); return saved;
                    case DialogResult.No: HTOAECtl.ClearEntry(); break;
                    default: return false;
                }
            }
            return true;
        }

        /// <summary>
        /// Same rules, applied to the tympanometry control.
        /// </summary>
        private bool ValidateTymp()
        {
            if (HTTympCtl.Changed)
            {
                switch (CommonFunctions.ValidationPrompt("Tympanometry"))
                {
                    case DialogResult.Yes: bool saved = HTTympCtl.SaveChanges(); if (saved) HTTympCtl.ClearEntry(); return saved;
                    case DialogResult.No: HTTympCtl.ClearEntry(); break;
                    default: return false;
                }
            }
            return true;
        }

        /// <summary>
        /// Same rules, applied to the behavioral control.
        /// </summary>
        private bool ValidateBehav()
        {
            if (HTBehavCtl.Changed)
            {
                switch (CommonFunctions.ValidationPrompt("Behavioral"))
                {
                    case DialogResult.Yes: bool saved = HTBehavCtl.SaveChanges(); if (saved) HTBehavCtl.ClearEntry(); return saved;
                    case DialogResult.No: HTBehavCtl.ClearEntry(); break;
                    default: return false;
                }
            }
            return true;
        }
        #endregion

    }// end class
}// end namespace

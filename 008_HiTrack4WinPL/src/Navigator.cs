/*
 * Swaps the form shown in the main window's content area according to a NavigationAction, and
 * routes clicks on header and side-panel controls to those swaps. ChangeCurrentForm checks access
 * rights, then validates and disposes the outgoing worksheet, then builds the new form, logs the
 * view and shows it. It records the action in PreviousNavAction last, which later requests compare
 * against to detect "already there". The facility selector reloads the session's facility settings
 * through FacilityChange and then reopens a screen. A one-minute UI timer counts idle minutes and
 * triggers a logout, and a modeless progress dialog is shown and closed through a polled flag. The
 * title-header properties keep the header text, the window caption and the idle tracking in step.
 */
using System;
using System.Data;
using System.Windows.Forms;
using System.Drawing;
using System.Threading;
using HiTrack_4;
using HiTrack_4_Win_PL;
using HiTrack_4_Win_PL.Forms;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Controls;

namespace HiTrack_4_Win_PL
{
	/// <summary>
	/// One navigator serves one main form: it owns the inactivity timer and the progress dialog,
	/// and it changes the main form's current, header, action and right-docked forms directly.
	/// </summary>
	public class Navigator
	{
		/// <summary>
		/// Filled from the name of a "RAT-Direct" link just before navigating to
		/// RecomActionsDirectAdd, and read only when that action's form is constructed.
		/// </summary>
		private Guid GuidToPass = Guid.Empty;
		/// <summary>
		/// Recreated each time the progress dialog opens; it holds a delegate back to
		/// ShouldShowProgressBar rather than a copy of the flag.
		/// </summary>
		public HTProgressBar HTProgBar = null;
		/// <summary>
		/// Non-null while a progress dialog is open, so ShowProgressBar(true) never opens a second
		/// one and MainForm_Disposed knows whether to close one.
		/// </summary>
		private Form ProgBarForm = null;
		/// <summary>
		/// Read by the progress bar through the ShouldShowProgressBar delegate, so setting it to
		/// false tells a running bar to stop.
		/// </summary>
		private bool bShowProgressBar = false;
		/// <summary>
		/// When true, the next ChangeCurrentForm skips ValidateForm on the outgoing form and then
		/// clears the flag, so it lasts for a single navigation. The facility selector and the
		/// auto-logout set it.
		/// </summary>
		private bool bFormAlreadyValidated = false;

		public MainForm MainForm;
		private string NavTitleHeader;
		/// <summary>
		/// Appended to the header text as " (n)" when above zero; zero or below shows the bare
		/// header text.
		/// </summary>
		private int NavTitleHeaderCount;
		/// <summary>
		/// Set only through SetTitleHeaderCountWithTotal, which inserts it into the header as " of
		/// total".
		/// </summary>
		private long NavTitleTotalHeaderCount;
		/// <summary>
		/// Holds the action of the form currently on screen, not the one before it:
		/// ChangeCurrentForm stores it after showing the new form. Setting it to NULL makes the
		/// next request differ from it, which forces a rebuild instead of an AlreadyThere result.
		/// </summary>
		private NavigationAction PreviousNavAction;

		/// <summary>
		/// NULL is used as the "no current form" value. UserAuthorizedForNavigation rejects it
		/// through its default branch.
		/// </summary>
		public enum NavigationAction
		{
			NULL,
			Logout,
			BabyList,
			FacilityLetters,
			Reports,
			Merge,
			Setup,
			External,
			Demographics,
			Login,
			InpScrnReport,
			OutpScrnReport,
			RiskIndicatorReport,
			NeedDxReport,
			HearingLossReport,
			SummaryReport,
			RecomActions,
			RecomActionsDirectAdd,
			Amplification,
			BabyPicture,
			RiskIndicators,
			HearingDisposition,
			Transfer,
			TrackingOptions,
			Screening,
			Diagnostics,
			BabyLetters,
			Credits,
			Tools,
			DuplicateMedicalIdRpt,
			CDCReport,
			Notes,
			Audiograms,
			StopTracking,
            UserDefinedReport, 
            PhysicianReport,
            NeedOutpReport,
            ScreenerProfileReport,
            EIServices,
			EarlyIntReport,
			AmplificationReport,
			FlowChartReport,
			TechnologySummaryReport,
			HospitalSummaryReport,
			QuarterlyReport,
			MilestonesReport,
			ProbableDuplicateRpt,
			CustomDuplicateRpt,
			DiagnosticQuickAdd,
			LabTestingReport,
			LabTesting
		}

		/// <summary>
		/// AlreadyThere comes back when the requested action equals the current one. UserCancelNav
		/// is produced only by the appointments icon, and ReturnToPrevious when the outgoing
		/// worksheet fails validation.
		/// </summary>
		public enum NavigationResult
		{
			Ok,
			UserCancelNav,
			ReturnToPrevious,
			Error,
			NotAuthorized,
			AlreadyThere
		}

		/// <summary>
		/// The dialog has no control box, minimize box or maximize box, so the user cannot close
		/// it. It stays on top, centred on screen, with a wait cursor, and it is double-buffered
		/// against flicker while the bar repaints.
		/// </summary>
		private class frmProgBar : Form
		{
			public frmProgBar()
			{
				this.SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.DoubleBuffer, true);

				Text = "Processing ...";
				MaximizeBox = false;
				MinimizeBox = false;
				ControlBox = false;
				StartPosition = FormStartPosition.CenterScreen;
				this.Cursor = Cursors.WaitCursor;
				ShowInTaskbar = false;
				FormBorderStyle = FormBorderStyle.FixedSingle;

				TopMost = true;
				TopLevel = true;
			}
		}

		/// <summary>
		/// Navigation starts with Logout as the current action, so a first request for Login
		/// proceeds, while a first request for Logout would return AlreadyThere. The timer fires
		/// every 60000 ms, one minute, which is the unit idle_minutes counts in. It stays disabled
		/// until Start_Inactivity_Timer(true, ...) is called.
		/// </summary>
		internal Navigator(MainForm HITRACKMainForm)
		{
			NavTitleHeader = "";
			NavTitleHeaderCount = 0;
			PreviousNavAction = NavigationAction.Logout;

			MainForm = HITRACKMainForm;

			MainForm.Disposed += new EventHandler(this.MainForm_Disposed);

			InactivityTimer = new System.Windows.Forms.Timer();
			InactivityTimer.Interval = 60000;
			InactivityTimer.Tick += new System.EventHandler(this.InactivityTimer_Tick);
			InactivityTimer.Enabled = false;

		}

		/// <summary>
		/// The progress dialog is shown on the UI thread, without a loop of its own: Mono's Windows
		/// Forms run on one thread, and a dialog shown from a second one corrupts them (the main
		/// window stays disabled). Hiding it clears the flag HTProgressBar polls and closes it.
		/// </summary>
		public void ShowProgressBar(bool ShowBar)
		{
			if (this != null)
			{
				// The flag is stored before the dialog is opened or closed, so the bar's delegate
				// already sees the new value when it next polls.
				bShowProgressBar = ShowBar;

				if (ShowBar)
				{
					MainForm.Cursor = Cursors.WaitCursor;

					// A repeated request while the dialog is open only sets the wait cursor again.
					if (ProgBarForm == null)
						OpenProgressBarForm();
				}
				else
				{
					// An exception from resetting the cursor or closing the dialog is swallowed;
					// if Close throws, ProgBarForm is not cleared.
					try
					{
						MainForm.Cursor = Cursors.Default;
						if (ProgBarForm != null)
							ProgBarForm.Close();
						ProgBarForm = null;
					}
				catch 
				{
				}
				}
			}
		}


		/// <summary>
		/// Builds the dialog around a new HTProgressBar, makes it 32 pixels taller than the bar,
		/// and shows it without a modal loop. Refresh paints it at once, before the caller's work
		/// begins. Any exception is shown in a message box with its full text, and ProgBarForm
		/// stays null if the failure comes before the assignment.
		/// </summary>
		private void OpenProgressBarForm()
		{
			try
			{
				frmProgBar  ProgressForm = new frmProgBar();
				// The progress bar gets a delegate instead of the flag; ShowProgressBar(false)
				// closes the form before the bar's timer reads it again.
				HTProgBar = new HTProgressBar(new ProgressBarStatusDelegate(ShouldShowProgressBar),true);
				HTProgBar.LauncherForm = MainForm;
				ProgressForm.Icon = MainForm.Icon;
				ProgressForm.Controls.Add(HTProgBar);
				// The form is sized from the bar's height, so a taller bar gives a taller dialog.
				ProgressForm.Height = HTProgBar.Height + 32;
				ProgBarForm = ProgressForm;
				ProgressForm.Show();
				ProgressForm.Refresh();
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.ToString());
			}
		}

		/// <summary>
		/// Delegate target polled by HTProgressBar; it returns the current value of
		/// bShowProgressBar.
		/// </summary>
		private bool ShouldShowProgressBar()
		{
			return bShowProgressBar;
		}

		/// <summary>
		/// Signature of the callback that HTProgressBar polls to learn whether it should keep
		/// showing.
		/// </summary>
		public delegate bool ProgressBarStatusDelegate();


		/// <summary>
		/// Basic Navigation allowing us to change the object sitting in the MiddleForm frame to an already created form,
		/// provided the user is allowed to do so.
		/// </summary>
		/// <param name="existing_initialized_form">The form to show.</param>
		/// <param name="navAction">The action the user wants to take.</param>
		public NavigationResult ChangeCurrentFormToForm(Form existing_initialized_form, NavigationAction navAction)
		{
			// Access is checked only when a form is already current, and this path does not
			// compare against PreviousNavAction, so showing the same action twice rebuilds the
			// form. Only a TemplateForm is validated; any other outgoing form is disposed without
			// a check.
			if (MainForm.frmCurrent != null)
			{
				if (!this.UserAuthorizedForNavigation(navAction))
				{
					return NavigationResult.NotAuthorized;
				}

				if (!this.FormAlreadyValidated)
				{
					bool ValidateResult = true;
				
					if (MainForm.frmCurrent is TemplateForm) //going from a "worksheet"...
					{
						TemplateForm TF = (TemplateForm)MainForm.frmCurrent;
						ValidateResult = TF.ValidateForm();			
					}

					if (!ValidateResult)
					{
					
						// The outgoing worksheet stays on screen and nothing else changes, because
						// disposal comes only after this point.
						return NavigationResult.ReturnToPrevious;
					}
				}
			
				// This consumes a one-shot skip set by the facility selector or the auto-logout.
				this.FormAlreadyValidated = false;

				//Dispose of the old form.
	
				MainForm.frmCurrent.Visible = false;
				// The old form is hidden and disposed before the new one is attached, so the
				// content area never holds two forms.
				MainForm.frmCurrent.Dispose();
				MainForm.frmCurrent = null;
			}

			MainForm.ShowUserWaitUI(true);

			MainForm.frmCurrent = existing_initialized_form;
			// Each form gets the Resize handler that invalidates it, so it repaints fully when the
			// layout changes its size.
			MainForm.frmCurrent.Resize += new EventHandler(this.frmCurrent_Resize);	
			this.MainForm.frmCurrent.StartPosition = FormStartPosition.Manual;
			// The form starts at a zero client size in a manual position, and RedockForms is
			// called only after Show.
			this.MainForm.frmCurrent.ClientSize = new System.Drawing.Size(0,0);
			this.MainForm.frmCurrent.MdiParent = this.MainForm; // before Show: Mono rebuilds a shown form's handle when it changes
			this.MainForm.frmCurrent.Show();

			this.FocusCurrentForm();
			MainForm.RedockForms();
			
			if (MainForm.frmHeader != null)
				MainForm.frmHeader.TitleHeaderCenter();

			// The given action is recorded as current, so a later ChangeCurrentForm with the same
			// action returns AlreadyThere.
			this.PreviousNavAction = navAction;
			
			// The file cabinet is hidden for every form shown through this path, whatever
			// navAction is.
			HideFileCabinet(true);
			MainForm.ShowUserWaitUI(false);

			return NavigationResult.Ok;

		}

		//Change Content Area Form
		/// <summary>
		/// Basic Navigation allowing us to change the object sitting in the MiddleForm frame. Uses the NavigationAction enum to 
		/// determine which form instance to load, and whether the user is allowed to do so.
		/// </summary>
		/// <param name="navAction">The action the user wants to take.</param>
		public NavigationResult ChangeCurrentForm(NavigationAction navAction)
		{
			// For example, clicking Reports while ReportList is shown returns AlreadyThere without
			// rebuilding it. Callers that want a reload first set PreviousNavAction to NULL.
			if (navAction == PreviousNavAction) 
			{
				return NavigationResult.AlreadyThere;
			}

			if (!this.UserAuthorizedForNavigation(navAction))
			{
				return NavigationResult.NotAuthorized;
			}

			if (MainForm.frmCurrent != null)
			{
				// Validation runs before any state changes, so a failed ValidateForm returns with
				// the old form and the previous action intact.
				if (!this.FormAlreadyValidated)
				{
					bool ValidateResult = true;
				
					if (MainForm.frmCurrent is TemplateForm) //going from a "worksheet"...
					{
						TemplateForm TF = (TemplateForm)MainForm.frmCurrent;
						ValidateResult = TF.ValidateForm();			
					}

					if (!ValidateResult)
					{
					
						return NavigationResult.ReturnToPrevious;
					}
				}
			
				this.FormAlreadyValidated = false;

				//Dispose of the old form.
	
				MainForm.frmCurrent.Visible = false;
				MainForm.frmCurrent.Dispose();
				MainForm.frmCurrent = null;
			}

			// Login is left out because the login screen is built while the session is being reset
			// and no waiting UI is shown for it.
			if (navAction != NavigationAction.Login) MainForm.ShowUserWaitUI(true);

			// Default baby-basket permissions: adding is off and letter requests are on. The cases
			// below switch on what their screen allows.
			if (this.MainForm.frmRightDocked != null)
			{
				this.MainForm.frmRightDocked.BabyBasketAllowAddingAll = false;
				this.MainForm.frmRightDocked.BabyBasketAllowAddingSingle = false;
				this.MainForm.frmRightDocked.BabyBasketAllowLetterRequest = true;
			}
			// The screen name written to the user-view log; an empty value means no log entry is
			// made.
			string FormToActOn = "";

			switch(navAction)
			{
				case NavigationAction.Login:
					MainForm.frmCurrent = new LoginForm();
					break;

				// Logout disposes the action, header and right-docked forms, replaces the session,
				// and calls this method for Login. When that inner call returns, the rest of this
				// method runs on the new login form, so Logout ends up recorded as the current
				// action. Because frmHeader is null, the header-dependent steps below are skipped.
				case NavigationAction.Logout:

					MainForm.ShowUserWaitUI(false);

					MainForm.Text = "HI*TRACK Version 4.6.4";

					MainForm.frmAction.Dispose();
					MainForm.frmAction = null;

					MainForm.frmHeader.Dispose();
					MainForm.frmHeader = null;

					MainForm.frmRightDocked.Dispose();
					MainForm.frmRightDocked = null;

					MainForm.Session = new Context.SessionContext();

					ChangeCurrentForm(NavigationAction.Login);
					break;

				case NavigationAction.BabyList:
					MainForm.frmCurrent = new BabyListForm();

					// With no baby selected, the header's file folder icon is hidden on the list.
					if (!MainForm.Session.Baby.isset)
						MainForm.frmHeader.FileFolderIconVisible = false;

					MainForm.frmRightDocked.BabyBasketAllowAddingAll = true;
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					MainForm.frmAction.FileFolderRefresh();
					break;

				case NavigationAction.BabyLetters:
					MainForm.frmCurrent = new BabyLettersForm();
					if (this.MainForm.frmRightDocked != null)
					{
						this.MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
						this.MainForm.frmRightDocked.BabyBasketAllowLetterRequest = false;
					}
					FormToActOn = "Letters Current and Historical";
					break;

				case NavigationAction.FacilityLetters:
					MainForm.frmCurrent = new FacilityLettersForm();
					if (this.MainForm.frmRightDocked != null)
					{
						this.MainForm.frmRightDocked.BabyBasketAllowLetterRequest = false;
					}
					break;

				// If the merger cannot be set up, the user sees the exception text and gets the
				// baby list instead. navAction is rewritten so that BabyList, not Merge, is
				// recorded as current.
				case NavigationAction.Merge:
					try
					{
						MainForm.frmCurrent = new MergeData();
						HideFileCabinet(true);
					}
					catch (global::HiTrack_4.BusinessLayer.Exceptions.HiTrackException ex)
					{
						MainForm.ShowUserWaitUI(false);
						MessageBox.Show("HI*TRACK is unable to initialize the Merger.\n\nThis usually occurs when the connection to the Merge database is configured incorrectly, but may also occur if the Merge database is unavailable.\n\nPlease use the Connection Wizard on the Login screen to configure HI*TRACK's database connections.\n\n\n\nThe specific error was:\n" + ex.ToString(), "HI*TRACK");
						navAction = NavigationAction.BabyList;
						MainForm.frmCurrent = new BabyListForm();
						MainForm.frmHeader.FileFolderIconVisible = false;
						MainForm.ActionFormVisible = true;

					}
					break;

				case NavigationAction.Reports:
					MainForm.frmCurrent = new ReportList();
					HideFileCabinet(true);
					break;

				case NavigationAction.InpScrnReport:
					MainForm.frmCurrent = new ReportLauncherInp();
					break;

				case NavigationAction.OutpScrnReport:
					MainForm.frmCurrent = new ReportLauncherOutp();
					break;

				case NavigationAction.HearingLossReport:
					MainForm.frmCurrent = new ReportLauncherHearing();
					break;

				case NavigationAction.SummaryReport:
					MainForm.frmCurrent = new ReportLauncherSummaryReport();
					break;

				case NavigationAction.RiskIndicatorReport:
					MainForm.frmCurrent = new ReportLauncherRiskIndicator();
					break;

				case NavigationAction.NeedDxReport:
					MainForm.frmCurrent = new ReportLauncherNeedDx();
					break;

				case NavigationAction.EarlyIntReport: 
					MainForm.frmCurrent = new ReportLauncherEarlyIntervention();
					break;

				case NavigationAction.AmplificationReport: 
					MainForm.frmCurrent = new ReportLauncherAmplification();
					break;

				case NavigationAction.NeedOutpReport:
					MainForm.frmCurrent = new ReportLauncherNeedOutp();
					break;

				// DCRpt and SumRpt are declared in one case and reused in later cases, since all
				// cases of a switch share one scope. Each case assigns a new instance before use.
				case NavigationAction.DuplicateMedicalIdRpt:
					ReportLauncherDataCleaningReport DCRpt = new ReportLauncherDataCleaningReport();
					DCRpt.SetViewMode(ReportLauncherDataCleaningReport.DATACLEANING_TYPE.DUP_MEDID);
					MainForm.frmCurrent = DCRpt;
					break;

				case NavigationAction.ProbableDuplicateRpt:
					DCRpt = new ReportLauncherDataCleaningReport();
					DCRpt.SetViewMode(ReportLauncherDataCleaningReport.DATACLEANING_TYPE.PROBABLE_DUP);
					MainForm.frmCurrent = DCRpt;
					break;

				case NavigationAction.CustomDuplicateRpt:
					DCRpt = new ReportLauncherDataCleaningReport();
					DCRpt.SetViewMode(ReportLauncherDataCleaningReport.DATACLEANING_TYPE.CUSTOM_DUP);
					MainForm.frmCurrent = DCRpt;
					break;

				case NavigationAction.CDCReport:
					MainForm.frmCurrent = new ReportLauncherCDCReportData();
					break;
				case NavigationAction.UserDefinedReport:
					MainForm.frmCurrent = new ReportLauncherUserDefinedReportForm();
					break;

				case NavigationAction.PhysicianReport:
					MainForm.frmCurrent = new ReportLauncherPhysician();
					break;

				case NavigationAction.ScreenerProfileReport:
					MainForm.frmCurrent = new ReportLauncherScreenerProfile();
					break;

				case NavigationAction.FlowChartReport:
					ReportLauncherSummaryReport SumRpt = new ReportLauncherSummaryReport();
					SumRpt.SetViewMode(SUMMARY_TYPE.FLOWCHART);
					MainForm.frmCurrent = SumRpt;
					break;

				case NavigationAction.TechnologySummaryReport:
					SumRpt = new ReportLauncherSummaryReport();
					SumRpt.SetViewMode(SUMMARY_TYPE.TECHNOLOGY_REPORT);
					MainForm.frmCurrent = SumRpt;
					break;

				case NavigationAction.HospitalSummaryReport:
					SumRpt = new ReportLauncherSummaryReport();
					SumRpt.SetViewMode(SUMMARY_TYPE.HOSPITAL_SUMMARY);
					MainForm.frmCurrent = SumRpt;
					break;

				case NavigationAction.QuarterlyReport:
					SumRpt = new ReportLauncherSummaryReport();
					SumRpt.SetViewMode(SUMMARY_TYPE.QUARTERLY_REPORT);
					MainForm.frmCurrent = SumRpt;
					break;

				case NavigationAction.MilestonesReport:
					SumRpt = new ReportLauncherSummaryReport();
					SumRpt.SetViewMode(SUMMARY_TYPE.MILESTONES_REPORT);
					MainForm.frmCurrent= SumRpt;
					break;

				case NavigationAction.LabTestingReport:
					MainForm.frmCurrent = new ReportLauncherLabTesting();
					break;
			
				// Lab testing reuses ScreeningForm, switched to lab-test mode before it is shown.
				case NavigationAction.LabTesting:
					MainForm.frmCurrent = new ScreeningForm();
					ScreeningForm SF1 = (ScreeningForm)MainForm.frmCurrent;
					SF1.SetDataMode(ScreeningForm.SCREENING_TEST_MODE.LAB_TEST);
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					FormToActOn = "Lab Testing";
					break;
				case NavigationAction.Setup:
					MainForm.frmCurrent = new SettingsForm();
					// Opening Setup clears the baby selection flag on the session.
					MainForm.Session.Baby.isset = false;
					break;

				case NavigationAction.External:
					MainForm.frmCurrent = new TemplateForm();
					break;

				// If the baby record can no longer be loaded, the session's baby is cleared and
				// the list is marked for reload. PreviousNavAction is reset to NULL so the
				// recursive BabyList request is not answered with AlreadyThere. The early Ok
				// return skips logging and showing, which the inner call has already done.
				case NavigationAction.Demographics:
					try
					{
						MainForm.frmCurrent = new BabyInformationForm();
						MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
						FormToActOn = "Demographics and Contact Info.";
					}
					catch (HiTrack_4.BusinessLayer.Exceptions.DataException)
					{
						CommonUtilityMethods.DisplayMessageOnError("HI*TRACK was unable to load this baby's information.\n\nThis usually occurs because another user deleted the baby after you selected it.\n\nYou will be returned to the baby list when you click OK.");
						MainForm.Session.Baby.Clear();
						MainForm.Session.BabyList.bReloadBabyList = true;
						MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
						ResetPrevNavAction();
						ChangeCurrentForm(NavigationAction.BabyList);
						return NavigationResult.Ok;
					}
					break;


				case NavigationAction.Amplification:
					MainForm.frmCurrent = new AmplificationForm();
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					FormToActOn = "Amplification";
					break;

				// Same recovery as Demographics, but for a row that no longer exists. The old form
				// was already disposed above, so the inner BabyList call builds the only form on
				// screen.
				case NavigationAction.BabyPicture:
					try
					{
						MainForm.frmCurrent = new BabyPictureForm();
					}
					catch (global::HiTrack_4.BusinessLayer.Exceptions.DBNonExistantRowException)
					{
						// The baby list's double click comes here with no handler of its own.
						CommonUtilityMethods.DisplayMessageOnError("HI*TRACK was unable to load this baby's information.\n\nThis usually occurs because another user deleted the baby after you selected it.\n\nYou will be returned to the baby list when you click OK.");
						MainForm.Session.Baby.Clear();
						MainForm.Session.BabyList.bReloadBabyList = true;
						MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
						ResetPrevNavAction();
						ChangeCurrentForm(NavigationAction.BabyList);
						return NavigationResult.Ok;
					}
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					FormToActOn = "Record Overview";
					break;

				// On a missing row the user sees the message and a baby list is shown. navAction
				// keeps its value, so RiskIndicators is still the action recorded as current.
				case NavigationAction.RiskIndicators:
					try
					{
						MainForm.frmCurrent = new RiskIndicatorForm();
						MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
						FormToActOn = "Risk Indicators";
					}
					catch (global::HiTrack_4.BusinessLayer.Exceptions.DBNonExistantRowException ex)
					{
						MainForm.ShowUserWaitUI(false);
						MessageBox.Show(ex.Message.ToString() + "\nPlease contact your system administrator.");
						MainForm.frmCurrent = new BabyListForm();
					}
					break;

				case NavigationAction.RecomActions:
					MainForm.frmCurrent = new RecomActionForm();
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					FormToActOn = "Recommended Actions";
					break;

				// Passes the Guid taken from the clicked "RAT-Direct" link name; no view-log label
				// is set.
				case NavigationAction.RecomActionsDirectAdd:
					MainForm.frmCurrent = new RecomActionForm(GuidToPass);
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					break;

                case NavigationAction.HearingDisposition:
					MainForm.frmCurrent = new HearingDispositionForm();
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					FormToActOn = "Hearing Disposition";
					break;

				case NavigationAction.Transfer:
					MainForm.frmCurrent = new TransferForm();
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					FormToActOn = "Patient Transfer";
					break;

				case NavigationAction.TrackingOptions:
					MainForm.frmCurrent = new TrackingOptionsForm();
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					FormToActOn = "Tracking History and Options";
					break;

				case NavigationAction.Diagnostics:
					MainForm.frmCurrent = new DiagnosticForm();
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					FormToActOn = "Diagnostics";
					break;

				// An empty label means opening the quick-add form is never written to the view
				// log.
				case NavigationAction.DiagnosticQuickAdd:
					MainForm.frmCurrent = new DiagnosticQuickAdd();
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					FormToActOn = "";
					break;

				case NavigationAction.Screening:
					MainForm.frmCurrent = new ScreeningForm();
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					FormToActOn = "Screening";
					break;

				case NavigationAction.EIServices:
					MainForm.frmCurrent = new EIServicesForm();
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					FormToActOn = "Early Intervention Services";
					break;

				case NavigationAction.Credits:
					MainForm.frmCurrent = new CreditsForm();
					break;

				case NavigationAction.Tools:
					MainForm.frmCurrent = new ToolsForm();
					break;
				// Notes, Audiograms and StopTracking reuse the forms of another action, opened on
				// a given tab, and log under their own label.
				case NavigationAction.Notes:
					BabyInformationForm BIF = new BabyInformationForm();
					BIF.SetNotesTab();
					MainForm.frmCurrent = BIF;
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					FormToActOn = "Notes";
					break;

				case NavigationAction.Audiograms:
					HearingDispositionForm HDF = new HearingDispositionForm();
					HDF.SetAudiogramsTab();
					MainForm.frmCurrent = HDF;
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					FormToActOn = "Audiograms";
					break;

				case NavigationAction.StopTracking:
					TrackingOptionsForm TOF = new TrackingOptionsForm();
					TOF.SetStopTrackingTab();
					MainForm.frmCurrent = TOF;
					MainForm.frmRightDocked.BabyBasketAllowAddingSingle = true;
					FormToActOn = "Tracking History and Options";
					break;

				// Reached by any action value without a case above. The old form has already been
				// disposed, and Error is returned without a replacement.
				default:
					MainForm.ShowUserWaitUI(false);
					MessageBox.Show("HI*TRACK is unable to change to form " + navAction.ToString() + ".\n\nThe form has not been defined as a Navigator Action.","Navigator.cs: ChangeCurrentForm()");
					return NavigationResult.Error;
			}

			// A view is logged only when the facility enables view logging and the case set a
			// label. A logging failure is shown to the user and does not stop the navigation.
			if (MainForm.Session.Log_User_Views && FormToActOn != "")
			{
				try
				{
					MainForm.Session.Facility.ProtocolEngine.LogUserView(MainForm.Session.Baby.Id, FormToActOn, MainForm.Session.User.Name);
				}
				catch (Exception exc)
				{
					MessageBox.Show("Could not make a log entry for this user record view: " + exc.Message);
				}
			}

			MainForm.frmCurrent.AutoScaleMode = AutoScaleMode.None;

			MainForm.frmCurrent.Resize += new EventHandler(this.frmCurrent_Resize);	

			this.MainForm.frmCurrent.StartPosition = FormStartPosition.Manual;
			this.MainForm.frmCurrent.ClientSize = new System.Drawing.Size(0,0);
			this.MainForm.frmCurrent.MdiParent = this.MainForm; // before Show: Mono rebuilds a shown form's handle when it changes
			this.MainForm.frmCurrent.Show();

			this.FocusCurrentForm();
			MainForm.RedockForms();
			
			if (MainForm.frmHeader != null)
				MainForm.frmHeader.TitleHeaderCenter();

			// Leaving Setup for any screen but Logout or Login reloads the facility's primary care
			// providers and audiologists from the database, so screens opened next see data read
			// after the settings were edited.
			if (this.PreviousNavAction == NavigationAction.Setup && navAction != NavigationAction.Logout && navAction != NavigationAction.Login)
			{


				global::HiTrack_4.BusinessLayer.Facility bl_facility = new global::HiTrack_4.BusinessLayer.Facility(
					MainForm.Session.DataConnection.ConnectString,MainForm.Session.User.Name, 
					MainForm.Session.DatabaseTimeout);

                MainForm.Session.Facility.FacilityDoctors = bl_facility.get_PrimaryCareProviders(MainForm.Session.Facility.Id);
                DataTable tbl = MainForm.Session.Facility.FacilityAudiologists(true);			
			}

			// Returning to the baby list from either recommended-actions screen reprocesses
			// appointments and refreshes the header's appointment icon. A failure is reported in a
			// message box.
			if (navAction == NavigationAction.BabyList && (this.PreviousNavAction == NavigationAction.RecomActionsDirectAdd || this.PreviousNavAction == NavigationAction.RecomActions))
			{
				string ErrorMessage = "";
				if (!CommonFunctions.ProcessAppointments(ref ErrorMessage))
					MessageBox.Show("Could not process appointments:" + ErrorMessage, "HI*TRACK");

				MainForm.frmHeader.RefreshAppointmentsIcon();
			}

			// Recording happens last so that the two checks above still see the action being left.
			this.PreviousNavAction = navAction;
			MainForm.ShowUserWaitUI(false);
			return NavigationResult.Ok;
			
		}


		/// <summary>
		/// Returns the action of the form currently shown, the same value as CurrentForm.
		/// </summary>
		public NavigationAction LastNavigation
		{
			get
			{
				return this.PreviousNavAction;
			}
		}

		/// <summary>
		/// Maps each action to one named access right checked with ListContains. Setup, Logout,
		/// BabyList, Login and Credits are always allowed. DiagnosticQuickAdd needs both
		/// "Diagnostics" and "Add New Records", and Tools needs either of its two rights. Any
		/// action without a case, NULL included, is refused.
		/// </summary>
		public bool UserAuthorizedForNavigation(NavigationAction act)
		{
			switch (act)
			{
				case NavigationAction.External:
				case NavigationAction.Demographics:
				case NavigationAction.RecomActions:
				case NavigationAction.RecomActionsDirectAdd:
				case NavigationAction.BabyPicture:
				case NavigationAction.RiskIndicators:
				case NavigationAction.Transfer:
				case NavigationAction.TrackingOptions:
				case NavigationAction.Notes:
				case NavigationAction.StopTracking:
					return MainForm.Session.User.AccessRights.ListContains("Baby");

				case NavigationAction.EIServices:
					return MainForm.Session.User.AccessRights.ListContains("Intervention");
				case NavigationAction.Amplification:
				case NavigationAction.HearingDisposition:
				case NavigationAction.Diagnostics:
				case NavigationAction.Audiograms:
					return MainForm.Session.User.AccessRights.ListContains("Diagnostics");

				case NavigationAction.Reports:
				case NavigationAction.InpScrnReport:
				case NavigationAction.OutpScrnReport:
				case NavigationAction.RiskIndicatorReport:
				case NavigationAction.NeedDxReport:
				case NavigationAction.HearingLossReport:
				case NavigationAction.SummaryReport:
				case NavigationAction.DuplicateMedicalIdRpt:
				case NavigationAction.CDCReport:
				case NavigationAction.PhysicianReport:
				case NavigationAction.NeedOutpReport:
				case NavigationAction.ScreenerProfileReport:
				case NavigationAction.EarlyIntReport:
				case NavigationAction.AmplificationReport:
				case NavigationAction.FlowChartReport:
				case NavigationAction.TechnologySummaryReport:
				case NavigationAction.HospitalSummaryReport:
				case NavigationAction.QuarterlyReport:
				case NavigationAction.MilestonesReport:
				case NavigationAction.ProbableDuplicateRpt:
				case NavigationAction.CustomDuplicateRpt:
				case NavigationAction.LabTestingReport:
					return MainForm.Session.User.AccessRights.ListContains("Reports");

				case NavigationAction.UserDefinedReport:
					return MainForm.Session.User.AccessRights.ListContains("Reports");

				case NavigationAction.FacilityLetters:
				case NavigationAction.BabyLetters:
					return MainForm.Session.User.AccessRights.ListContains("Letters");

				case NavigationAction.Merge:
					return MainForm.Session.User.AccessRights.ListContains("Merge Data");

				case NavigationAction.LabTesting:
					return MainForm.Session.User.AccessRights.ListContains("Lab Testing");

				case NavigationAction.Screening:
					return MainForm.Session.User.AccessRights.ListContains("Screening");

				case NavigationAction.DiagnosticQuickAdd:
					return MainForm.Session.User.AccessRights.ListContains("Diagnostics") && MainForm.Session.User.AccessRights.ListContains("Add New Records");

				case NavigationAction.Setup:
					return true;

				case NavigationAction.Tools:
					return (MainForm.Session.User.AccessRights.ListContains("Tools") || 
						MainForm.Session.User.AccessRights.ListContains("State / Regional Transfer"));


				case NavigationAction.Logout:
				case NavigationAction.BabyList:
				case NavigationAction.Login:
				case NavigationAction.Credits:

					return true;

				default:
					return false;


			}
		}

		/// <summary>
		/// Does nothing until both the action and header forms exist, for example after a logout
		/// has disposed them. Hiding turns off the file folder, its header icon and the action form
		/// together.
		/// </summary>
		private void HideFileCabinet(bool hide)
		{
			if (MainForm.frmAction == null || MainForm.frmHeader == null) return;
			MainForm.frmAction.FileFolderVisible = !hide;
			MainForm.frmHeader.FileFolderIconVisible = !hide;
			MainForm.ActionFormVisible = !hide;

		}
		//an event handler for all of our image clicks, label clicks...
		public void NavigatorEventHandler(System.Object sender, System.EventArgs e)
		{
			//Determine source of event.
			System.Type cType = sender.GetType();
			if (cType.FullName == "System.Windows.Forms.PictureBox"
				|| cType.FullName == "System.Windows.Forms.Label")
			{
						
				Control clickedLabel = (Control) sender;

				switch (clickedLabel.Name)
				{
						//Minimize FileCabinet Drawer
					case ("imgMinFCab"):
						// Minimizing shows the header's folder icon only when the folder or the
						// icon was visible and a baby is selected. The action form stays visible
						// either way.
						if ((MainForm.frmAction.FileFolderVisible || MainForm.frmHeader.FileFolderIconVisible) && MainForm.Session.Baby.Id != Guid.Empty)
							MainForm.frmHeader.FileFolderIconVisible = true;
						else
							MainForm.frmHeader.FileFolderIconVisible = false;
						MainForm.frmAction.FileFolderVisible = false;
						MainForm.ActionFormVisible = true;
						break;
						//Maximize FileCabinet Drawer
					case ("imgMinFolder"):

						this.MainForm.frmAction.FileFolderVisible = true;
						this.MainForm.frmAction.FileFolderHiddenByUser = false;
						this.MainForm.frmHeader.FileFolderIconVisible = false;
						this.MainForm.ActionFormVisible = true;
						break;

					case ("imgGoBackIcon"):
						// The back icon is hidden only on Ok; an AlreadyThere or NotAuthorized
						// result leaves it showing.
						if (ChangeCurrentForm(NavigationAction.BabyList) == NavigationResult.Ok)
							MainForm.frmHeader.GoBackIconVisible = false;
						break;

					case ("imgBabyBasket"):						
						MainForm.frmHeader.BabyBasketIconVisible = false;
						MainForm.RightDockedFormVisible = true;
						MainForm.frmHeader.BabyBasketIconVisible = false;
						break;

					case ("imgReports"):
					case ("lblReports"):

						// Reports, letters, merge and setup each show the back icon and hide the
						// file cabinet only when the navigation succeeded.
						if (ChangeCurrentForm(NavigationAction.Reports) == NavigationResult.Ok)
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							HideFileCabinet(true);
						}
						break;

					case ("imgLetter"):
					case ("lblLetters"):

						if (ChangeCurrentForm(NavigationAction.FacilityLetters) == NavigationResult.Ok)
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							HideFileCabinet(true);
						}

						break;

					case ("imgMerge"):
					case ("lblMerge"):

						if (ChangeCurrentForm(NavigationAction.Merge) == NavigationResult.Ok)
						{
							// A merge screen that opened marks the baby list for reload, since
							// merged data can change it.
							MainForm.Session.BabyList.bReloadBabyList = true;
							this.MainForm.frmHeader.GoBackIconVisible = true;
							HideFileCabinet(true);
						}					
						break;

					case ("imgSettings"):
					case ("lblSetup"):

						if (ChangeCurrentForm(NavigationAction.Setup) == NavigationResult.Ok)
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							HideFileCabinet(true);
						}
						break;


					case ("imgLogOut"):
					case ("lblLogOut"):
						ChangeCurrentForm(NavigationAction.Logout);
						break;

					case ("imgLogo"):
						// The back icon is shown before navigating, so it appears even if Credits
						// returns AlreadyThere.
						MainForm.frmHeader.GoBackIconVisible = true;
						ChangeCurrentForm(NavigationAction.Credits);
						break;

					case ("imgTools"):
					case ("lblTools"):
						if (ChangeCurrentForm(NavigationAction.Tools) == NavigationResult.Ok)
						{
							MainForm.frmHeader.GoBackIconVisible = true;
						}
						break;

					// When the baby list is already current, ChangeCurrentForm would only return
					// AlreadyThere, so the list's own ValidateForm decides instead. Either way, Ok
					// or AlreadyThere leads to the appointment folder setup below.
					case ("imgTodayAppt"):
					
						NavigationResult NR = NavigationResult.Error;

						if (this.PreviousNavAction == NavigationAction.BabyList)
						{
							BabyListForm BLF = (BabyListForm)MainForm.frmCurrent;

							if (BLF.ValidateForm())
								NR = NavigationResult.Ok;
							else
								NR = NavigationResult.UserCancelNav;

						}
						else
							NR = ChangeCurrentForm(NavigationAction.BabyList);
						

						if (NR == NavigationResult.Ok || NR == NavigationResult.AlreadyThere)
						{
							// Uses the same state code as the full-view links but titles the
							// folder as appointments, then forces a reload with appointment
							// filters applied.
							MainForm.Session.BabyList.StateCode = "BBBBBBBB-FA1C-4398-9230-045D3CE59640";
							MainForm.Session.BabyList.StateName = "Appointments for " + MainForm.Session.Facility.Name;
							string Description = "This folder shows all babies born within in the specified DOB range for the current Facility/Facility Group.";
							MainForm.Session.BabyList.StateFolderDescription = Description;
							MainForm.frmHeader.GoBackIconVisible = false;
							BabyListForm BLF = (BabyListForm)MainForm.frmCurrent;

							MainForm.Session.BabyList.bReloadBabyList = true;
							BLF.SetupAppointmentFilters(0, 0);
							BLF.GetBabyList();
							BLF.Focus();
						}
						break;

					// Clicking the title shows the list's total-count text on the baby list, and
					// the label's own text on any other screen.
					case ("TitleHeader"):
						if (CurrentForm == NavigationAction.BabyList)
						{
							BabyListForm blf = (BabyListForm)MainForm.frmCurrent;
							MessageBox.Show(blf.TotalBabyCountString());
						}
						else
							MessageBox.Show(clickedLabel.Text);
						break;
					// A control name with no case is reported in a message box and nothing
					// navigates.
					default:
						MessageBox.Show(clickedLabel.Name + " raised an event!");
						break;

				}
	
			}

			// Link names choose the target. Unnamed cases fall to the default, which treats the
			// name as either a "RAT-Direct" link or a folder link.
			if (cType.FullName == "System.Windows.Forms.LinkLabel")
			{
				LinkLabel linkClicked = (LinkLabel) sender;

				switch(linkClicked.Name)
				{
					case("FileCabinetHideButton"):
						MainForm.ActionFormVisible = false;
						break;
						
					case("FileFolderHideButton"):
						MainForm.frmAction.FileFolderVisible = false;
						MainForm.frmHeader.FileFolderIconVisible = true;
						MainForm.frmAction.FileFolderHiddenByUser = true;
						MainForm.ActionFormVisible = false;
						break;

					case("BabyBasketHideButton"):
						MainForm.frmHeader.BabyBasketIconVisible = true;
						MainForm.RightDockedFormVisible = false;
						MainForm.frmHeader.BabyBasketIconVisible = true;
						break;


					// Both names show every baby for the facility and mark the list and the
					// facility count for reload. A fresh navigation builds a new BabyListForm;
					// only when the list is already current is GetBabyList called here directly.
					case ("FullViewButton"):
					case ("lnkAllFolders"):
						MainForm.Session.BabyList.StateCode = "BBBBBBBB-FA1C-4398-9230-045D3CE59640";
						MainForm.Session.BabyList.StateName = "All Data for " + MainForm.Session.Facility.Name;
						string Description = "This folder shows all babies born within in the specified DOB range for the current Facility/Facility Group.";
						MainForm.Session.BabyList.StateFolderDescription = Description;
						MainForm.Session.BabyList.bReloadBabyList = true;
						MainForm.Session.BabyList.ReloadBabyListFacilityCount = true;
						NavigationResult NR = ChangeCurrentForm(NavigationAction.BabyList);

						if (NR == NavigationResult.AlreadyThere)
						{
							BabyListForm blf = (BabyListForm)MainForm.frmCurrent;
							blf.GetBabyList();
							blf.Focus();
						}
						else if (NR == NavigationResult.NotAuthorized)
						{
							MessageBox.Show("You are not authorized to view this data.", "HI*TRACK Version 4.6.4");
						}

						// Folder counts are refreshed only when the facility setting enables them
						// and the session has flagged them for reload.
						if (MainForm.Session.Facility.LoadFolderCounts && MainForm.Session.BabyList.ReloadFolderCounts)
						{
							if (HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm != null && HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmHeader != null)
								HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
						}
						break;

					case ("AmplificationLink"):
						// ConfirmNavigation returns true for every action, so each link's guard
						// always passes.
						if (ConfirmNavigation(NavigationAction.Amplification))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							ChangeCurrentForm(NavigationAction.Amplification);
						}
						break;

					case("RecordOverviewLink"):
						if (ConfirmNavigation(NavigationAction.BabyPicture))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							// ChangeCurrentForm already catches this exception for BabyPicture.
							// This catch repeats the same recovery for one that escapes, and the
							// return skips the final focus step.
							try
							{
								ChangeCurrentForm(NavigationAction.BabyPicture);
							}
							catch (global::HiTrack_4.BusinessLayer.Exceptions.DBNonExistantRowException)
							{
								CommonUtilityMethods.DisplayMessageOnError("HI*TRACK was unable to load this baby's information.\n\nThis usually occurs because another user deleted the baby after you selected it.\n\nYou will be returned to the baby list when you click OK.");
								MainForm.Session.Baby.Clear();
								MainForm.Session.BabyList.bReloadBabyList = true;
								MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
								ResetPrevNavAction();
								ChangeCurrentForm(NavigationAction.BabyList);
								return;
							}
						}
						break;

					case("TrackingOptionsLink"):
						if (ConfirmNavigation(NavigationAction.TrackingOptions))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							ChangeCurrentForm(NavigationAction.TrackingOptions);
						}
						break;

					case("DemographicsLink"):		
						if (ConfirmNavigation(NavigationAction.Demographics))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							try
							{
								ChangeCurrentForm(NavigationAction.Demographics);
							}
							catch (global::HiTrack_4.BusinessLayer.Exceptions.DataException)
							{
								CommonUtilityMethods.DisplayMessageOnError("HI*TRACK was unable to load this baby's information.\n\nThis usually occurs because another user deleted the baby after you selected it.\n\nYou will be returned to the baby list when you click OK.");
								MainForm.Session.Baby.Clear();
								MainForm.Session.BabyList.bReloadBabyList = true;
								MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
								ResetPrevNavAction();
								ChangeCurrentForm(NavigationAction.BabyList);
								return;
							}
						}
						break;

					case("RiskIndicatorsLink"):
						if (ConfirmNavigation(NavigationAction.RiskIndicators))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							ChangeCurrentForm(NavigationAction.RiskIndicators);
						}
						break;

					case("ScreeningLink"):
						if (ConfirmNavigation(NavigationAction.Screening))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							ChangeCurrentForm(NavigationAction.Screening);
						}
						break;

					case("DiagnosticsLink"):
						// DiagnosticsLink opens the quick-add form, while DxManageLink opens the
						// full Diagnostics form.
						if (ConfirmNavigation(NavigationAction.DiagnosticQuickAdd))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							ChangeCurrentForm(NavigationAction.DiagnosticQuickAdd);
						}
						break;

					case("DxManageLink"):
						if (ConfirmNavigation(NavigationAction.Diagnostics))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							ChangeCurrentForm(NavigationAction.Diagnostics);
						}
						break;

					case("HearingDispositionLink"):
						if (ConfirmNavigation(NavigationAction.HearingDisposition))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							ChangeCurrentForm(NavigationAction.HearingDisposition);
						}
						break;

					case("EIServicesLink"):
						if (ConfirmNavigation(NavigationAction.EIServices))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							ChangeCurrentForm(NavigationAction.EIServices);
						}
						break;
                    
					case("TransferLink"):
						if (ConfirmNavigation(NavigationAction.Transfer))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							ChangeCurrentForm(NavigationAction.Transfer);
						}
						break;

						
					case ("LettersLink"):
						if (ConfirmNavigation(NavigationAction.BabyLetters))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							ChangeCurrentForm(NavigationAction.BabyLetters);
						}
						break;
					case ("LabTestingLink"):
						if (ConfirmNavigation(NavigationAction.LabTesting))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							ChangeCurrentForm(NavigationAction.LabTesting);
						}
						break;
					// Both external links take their address from the link's Tag, and the default
					// placeholder in it is replaced by the selected baby's Id.
					case ("ExternalLink1"):
						if (ConfirmNavigation(NavigationAction.BabyPicture))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							OpenExternalLink((string)linkClicked.Tag, "");
						}
						break;

					case ("ExternalLink2"):
						if (ConfirmNavigation(NavigationAction.BabyPicture))
						{
							MainForm.frmHeader.GoBackIconVisible = true;
							OpenExternalLink((string)linkClicked.Tag, "");
						}
						break;

                    case ("RAT"):
                        if (ConfirmNavigation(NavigationAction.RecomActions))
                        {
                            MainForm.frmHeader.GoBackIconVisible = true;
        						ChangeCurrentForm(NavigationAction.RecomActions);
                        }
                        break;


					default:
						// The Guid follows the first 11 characters of the name, which are the
						// 10-character prefix and one more character. NULL is set first so a
						// second direct add is rebuilt instead of returning AlreadyThere. A name
						// whose remainder is not a Guid makes the Guid constructor throw.
						if (linkClicked.Name.StartsWith("RAT-Direct"))
						{
							if (ConfirmNavigation(NavigationAction.RecomActionsDirectAdd))
							{
								MainForm.frmHeader.GoBackIconVisible = true;
								this.PreviousNavAction = NavigationAction.NULL;
                                GuidToPass = new Guid(linkClicked.Name.Remove(0,11));
                                ChangeCurrentForm(NavigationAction.RecomActionsDirectAdd);
							}
						}

						else
						{
							// Other link names have the form "code,Display name". For "X,Passed"
							// the state code becomes "X" and the title "Passed Baby List". A name
							// without a comma gives -1 here and makes the Substring below throw.
							int SeperatorLoc = linkClicked.Name.IndexOf(",");				

							MainForm.frmHeader.GoBackIconVisible = false;
							MainForm.Session.BabyList.bReloadBabyList = true;

							if (MainForm.Session.BabyList.IsTransferredOutList)
								MainForm.Session.BabyList.ReloadBabyListFacilityCount = true;

							string folder_code = linkClicked.Name.Substring(0, SeperatorLoc);

							// This one folder code also forces a facility count reload. With
							// milestone mode on it is refused with a message before the folder
							// state is stored, although the reload flag set above stays set.
							if (folder_code == "AD105D1A-B10F-ACE0-0000-000000000003")
								MainForm.Session.BabyList.ReloadBabyListFacilityCount = true;

							if (folder_code == "AD105D1A-B10F-ACE0-0000-000000000003" && MainForm.Session.BabyList.MilestoneMode)
							{
								MessageBox.Show("Milestones are not available for babies who have been transferred.  Please select a different folder or disable milestones.", "HI*TRACK");
								return;
							}
							MainForm.Session.BabyList.StateCode = folder_code;
							MainForm.Session.BabyList.StateName = linkClicked.Name.Substring(SeperatorLoc + 1,linkClicked.Name.Length-SeperatorLoc-1) + " Baby List";
							
							if (MainForm.Session.Facility.LoadFolderCounts && MainForm.Session.BabyList.ReloadFolderCounts)
							{
								if (HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm != null && HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmHeader != null)
									HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
							}

							// The folder state is stored before navigating so the new list reads
							// it. AlreadyThere reloads the existing list directly.
							NR = ChangeCurrentForm(NavigationAction.BabyList);

							if (NR == NavigationResult.AlreadyThere)
							{
								BabyListForm blf = (BabyListForm)MainForm.frmCurrent;
								blf.GetBabyList();
								blf.Focus();
							}
							else if (NR == NavigationResult.NotAuthorized)
							{
								MessageBox.Show("You are not authorized to view this data.", "HI*TRACK Version 4.6.4");
							}
							// The description is stored only after navigation, so a list built
							// during the call above still sees the previous description.
							MainForm.Session.BabyList.StateFolderDescription = (string)linkClicked.Tag;
						}

						break;
				}

			}

			// The facility selector. Selecting the facility already in use only marks the list for
			// reload and hides the back icon.
			if (cType.FullName == "System.Windows.Forms.ComboBox")
			{
				MainForm.Session.BabyList.bReloadBabyList = true;
				MainForm.frmHeader.GoBackIconVisible = false;
				ComboBox cbClicked = (ComboBox) sender;
				HiTrack_4.BusinessLayer.Context.FacilityContext SelectedFacility = (HiTrack_4.BusinessLayer.Context.FacilityContext) cbClicked.SelectedItem;

				if (MainForm.Session.Facility.Id != SelectedFacility.Id)
				{

					if (MainForm.frmCurrent != null)
					{										
						// The worksheet is validated here, and the flag makes the
						// ChangeCurrentForm calls below skip a second validation. On failure the
						// combo text goes back to the current facility's name and the flag is
						// cleared.
						this.FormAlreadyValidated = true;
						bool ValidateResult = true;
				
		
						if (MainForm.frmCurrent is TemplateForm) //going from a "worksheet"...
						{
							TemplateForm TF = (TemplateForm)MainForm.frmCurrent;
							ValidateResult = TF.ValidateForm();			
						}


						if (!ValidateResult)
						{
							cbClicked.Text = MainForm.Session.Facility.Name;
							this.FormAlreadyValidated = false;
															
							return;
						}
					}

					MainForm.ShowUserWaitUI(true);
					// FacilityChange replaces the session's facility and its settings before the
					// folders and the basket are refreshed against it.
					FacilityChange(SelectedFacility);
					MainForm.frmAction.FileFolderRefresh();
					MainForm.frmRightDocked.RefreshBabyBasketUI();
					// A facility group has no state folder, so the code and name are cleared. The
					// full-data code keeps its title but gets the new facility's name.
					if (MainForm.Session.Facility.InstanceRepresentsAGroup())
					{
						MainForm.Session.BabyList.StateCode = string.Empty;
						MainForm.Session.BabyList.StateName = string.Empty;
					}

					if (MainForm.Session.BabyList.StateCode == "BBBBBBBB-FA1C-4398-9230-045D3CE59640")
						MainForm.Session.BabyList.StateName = "All Data for " + MainForm.Session.Facility.Name;



					Form currentFormToClose = MainForm.frmCurrent;

					//There was a facility change while the user was on
					//the MergeData form. See if a merge occurred. If so, we gotta reload the
					//facility list 
					if (this.PreviousNavAction == NavigationAction.Merge)
					{
						MergeData md = (MergeData)currentFormToClose;
						if (md.MergeActivityOccurred)
						{
							MainForm.Session.LoadFacilityList();
							MainForm.htNav.MainForm.frmHeader.BindFacilityList();
							MainForm.htNav.MainForm.frmHeader.Refresh();
						}
					}

					// Screens that do not depend on the facility are rebuilt in place; resetting
					// the action to NULL stops that rebuild from returning AlreadyThere. Any other
					// screen gives way to the baby list, with the title set to the folder name and
					// the count cleared.
					switch (this.PreviousNavAction)
					{
						case NavigationAction.FacilityLetters:
						case NavigationAction.Reports:
						case NavigationAction.Merge:
						case NavigationAction.Setup:				
						case NavigationAction.Tools:
							NavigationAction tempAct = this.PreviousNavAction;
							PreviousNavAction = NavigationAction.NULL;
							ChangeCurrentForm(tempAct);
							break;

						default:
							MainForm.frmAction.FileFolderVisible = false;
							MainForm.frmHeader.FileFolderIconVisible = false;
							MainForm.ActionFormVisible = true;
							MainForm.htNav.TitleHeader = MainForm.Session.BabyList.StateName;
							MainForm.htNav.TitleHeaderCount = 0;
							PreviousNavAction = NavigationAction.NULL;
							ChangeCurrentForm(NavigationAction.BabyList);
							break;
					}
					MainForm.ShowUserWaitUI(false);
					this.FocusCurrentForm();
				}


			}

			if (cType.FullName == "System.Windows.Forms.Button")
			{
				// Tool buttons open prebuilt forms through ChangeCurrentFormToForm, recorded as
				// Tools, so they bypass the AlreadyThere check.
				Button btnClicked = (Button)sender;

				switch (btnClicked.Name)
				{
					case ("btnConvertHT35"):
						break;

					case ("btnBrowseByClassification"):
						BrowseByClassificationForm brwseForm = new BrowseByClassificationForm();
						ChangeCurrentFormToForm(brwseForm, NavigationAction.Tools);
						break;

					case ("btnUserDefinedImports"):
						UserDefinedImportForm userFrm = new UserDefinedImportForm();
						ChangeCurrentFormToForm(userFrm, NavigationAction.Tools);
						break;

				}

			}


			// A form other than the login form is focused through the main form. The login form is
			// activated directly.
			if (this.MainForm.frmCurrent != null && !(this.MainForm.frmCurrent is LoginForm))
			{
				FocusCurrentForm();
			}
			else
			{
				this.MainForm.frmCurrent.Activate();
			}
		}

		/// <summary>
		/// Any exception from activation is swallowed, so a failed focus never interrupts a
		/// navigation.
		/// </summary>
		public void FocusCurrentForm()
		{
			try
			{
				this.MainForm.ActivateCurrent();
			}
			catch
			{
			}
		}

		/// <summary>
		/// An empty placeholder name means "%BabyID". Each occurrence in the address is replaced by
		/// the baby Id in upper case, so "?id=%BabyID" becomes "?id=" followed by the Guid in
		/// capitals. A failure to open is reported with the final address.
		/// </summary>
		public void OpenExternalLink(string linkurl, string baby_param_name)
		{
			if (baby_param_name=="")
				baby_param_name = "%BabyID";
			
			linkurl = linkurl.Replace(baby_param_name, MainForm.Session.Baby.Id.ToString().ToUpper());

			try
			{
				CommonFunctions.OpenOnDesktop(linkurl);
			}
			catch (Exception ex)
			{
				MessageBox.Show("Could not open link:" + Environment.NewLine + linkurl + Environment.NewLine + ex.Message);
			}
			

		}

		/// <summary>
		/// Switches the session to another facility in an order where later steps use the values
		/// set before them. It loads protocols and settings, derives the database timeout, reloads
		/// providers with that timeout, and chooses the protocol. It then reads the flags for
		/// centralized database, view logging and folder counts, starts the protocol engine,
		/// rebuilds the folders, processes appointments, reads the auto-logout minutes, and starts
		/// or stops the idle timer.
		/// </summary>
		public void FacilityChange(global::HiTrack_4.BusinessLayer.Context.FacilityContext NewFacilityContext)
		{				
			global::HiTrack_4.BusinessLayer.Login BusinessLogin = new global::HiTrack_4.BusinessLayer.Login(MainForm.Session.DataConnection.ConnectString);
			MainForm.Session.BabyList.ReloadBabyListFacilityCount = true;
			MainForm.Session.Facility = NewFacilityContext;

			bool is_set = false;
			Guid keyFacility = NewFacilityContext.Id;
			DataSet dsProtocols = BusinessLogin.GetFacilityProtocols(ref keyFacility);
			MainForm.Session.Facility.setProtocols(ref dsProtocols);

			MainForm.Session.Facility.Settings = new global::HiTrack_4.BusinessLayer.Settings(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name,MainForm.Session.DatabaseTimeout); 
			MainForm.Session.Facility.Settings.LoadData();

			// The timeout stays 60 when the setting is missing or does not convert to a 16-bit
			// integer, since any exception from the conversion is ignored.
			int db_timeout = 60;
			try
			{
				db_timeout = Convert.ToInt16(MainForm.Session.Facility.Settings.RequestSettingValue("DB_Timeout" ,  MainForm.Session.Site.Id,   MainForm.Session.Facility.Id,  System.Guid.Empty, MainForm.Session.User.Id , ref is_set));
			}
			catch{}
			MainForm.Session.DatabaseTimeout = (short)db_timeout;


			global::HiTrack_4.BusinessLayer.Facility bl_facility = new global::HiTrack_4.BusinessLayer.Facility(
									MainForm.Session.DataConnection.ConnectString,MainForm.Session.User.Name, 
									MainForm.Session.DatabaseTimeout);

			DataSet tbl = bl_facility.get_PrimaryCareProviders(MainForm.Session.Facility.Id);
			MainForm.Session.Facility.FacilityDoctors = tbl;

			// A single facility takes its current protocol; a facility group gets an empty
			// protocol context.
			if (!MainForm.Session.Facility.InstanceRepresentsAGroup())			
			{
				MainForm.Session.Protocol = MainForm.Session.Facility.CurrentProtocol;
			}						
			else 
			{
				MainForm.Session.Protocol = new global::HiTrack_4.BusinessLayer.Context.ProtocolContext();
			}

			global::HiTrack_4.BusinessLayer.Settings fac_settings = MainForm.Session.Facility.Settings;
			MainForm.Session.Centralized_Database = global::HiTrack_4.BusinessLayer.Common.GetCentralized_DatabaseParameter(ref fac_settings);
			MainForm.Session.Log_User_Views = global::HiTrack_4.BusinessLayer.Common.GetView_LoggingParameter(ref fac_settings);

			is_set = false;
			try
			{
				MainForm.Session.Facility.LoadFolderCounts = false;
				// Folder counts are turned on only by the exact value "Y"; anything else, or a
				// failed lookup, leaves them off.
				if (MainForm.Session.Facility.Settings.RequestSettingValue("Show_Folder_Counts", MainForm.Session.Site.Id,   MainForm.Session.Facility.Id,   System.Guid.Empty, MainForm.Session.User.Id, ref is_set) == "Y")
					MainForm.Session.Facility.LoadFolderCounts = true;
				else
					MainForm.Session.Facility.LoadFolderCounts = false;
			}
			catch{}

			this.InitializeProtocolEngineAndLetters();

			if (HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmHeader != null)
			{
				MainForm.Session.BabyList.ReloadFolderCounts = true;
				HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmHeader.InitializeFileCabinetFolders();
				HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
			}

			string ErrorMessage = "";
			if (!CommonFunctions.ProcessAppointments(ref ErrorMessage))
				MessageBox.Show("Could not process appointments:" + ErrorMessage, "HI*TRACK");

			if (HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmHeader != null)																				
				HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmHeader.RefreshAppointmentsIcon();

			is_set = false;
			// Reset to 0 first, so a missing or unconvertible "Auto_Logout_Time" leaves
			// auto-logout off and the timer is stopped below.
			MainForm.Session.WinPL_Timeout = 0;
			try
			{
				MainForm.Session.WinPL_Timeout = Convert.ToInt16(MainForm.Session.Facility.Settings.RequestSettingValue("Auto_Logout_Time", MainForm.Session.Site.Id,   MainForm.Session.Facility.Id,   System.Guid.Empty, MainForm.Session.User.Id, ref is_set));
			}
			catch{}




			//Reset Audiologist
			if (MainForm.Session != null && MainForm.Session.Audiologist != null)
				MainForm.Session.Audiologist = null;
		
		

			// The timer runs only for a positive timeout. Starting it clears the remembered title
			// and control, so idle counting begins afresh for the new facility.
			HiTrack_4_Win_PL.Forms.MainForm.htNav.Start_Inactivity_Timer((MainForm.Session.WinPL_Timeout > 0), "");
			
		}

		/// <summary>
		/// Rebuilds the facility's protocol engine with the session's connection string, user name
		/// and current database timeout, which FacilityChange has already updated by the time it
		/// calls this.
		/// </summary>
		public void InitializeProtocolEngineAndLetters()
		{
			MainForm.Session.Facility.InitializeProtocolEngine(
				MainForm.Session.DataConnection.ConnectString, 
				MainForm.Session.User.Name,
				MainForm.Session.DatabaseTimeout);

		}

		/// <summary>
		/// Makes the next ChangeCurrentForm call rebuild its form even when it asks for the action
		/// currently shown.
		/// </summary>
		public void ResetPrevNavAction()
		{
			this.PreviousNavAction = NavigationAction.NULL;
		}

		/// <summary>
		/// The setter shows "name (count)" when the stored count is above zero, for example "Passed
		/// Baby List (12)", and copies the result into the window caption. It also stores the
		/// caption as last_title and zeroes idle_minutes, so a header change counts as activity for
		/// the auto-logout. Without a header form only the stored text changes.
		/// </summary>
		public string TitleHeader
		{
			get
			{
				return NavTitleHeader;
			}
			set
			{
				NavTitleHeader = value;
				if (MainForm == null || MainForm.frmHeader == null) return;
				if (NavTitleHeaderCount > 0)
					MainForm.frmHeader.TitleHeader = NavTitleHeader + " (" + NavTitleHeaderCount + ")";
				else
					MainForm.frmHeader.TitleHeader = NavTitleHeader;


				MainForm.Text = MainForm.frmHeader.TitleHeader;

				last_title = MainForm.Text;
				idle_minutes = 0;
                MainForm.frmHeader.SetLogoText("");
  
			}
		}

		public int TitleHeaderCount
		{
			get
			{
				return NavTitleHeaderCount;
			}
			set
			{
				// Without a header form the count is not stored at all, unlike TitleHeader, which
				// stores its text first.
				if (MainForm.frmHeader == null) return;				
				NavTitleHeaderCount = value;

				if (NavTitleHeaderCount > 0)
					MainForm.frmHeader.TitleHeader = NavTitleHeader + " (" + NavTitleHeaderCount + ")";
				else
					MainForm.frmHeader.TitleHeader = NavTitleHeader;


				MainForm.Text =  MainForm.frmHeader.TitleHeader;
			}
		}

		public long TitleHeaderTotalCount
		{
			get
			{
				return NavTitleTotalHeaderCount;
			}
		}

		/// <summary>
		/// The total is inserted before the first ')' of the header. With count 12 and total 340,
		/// "Passed Baby List (12)" becomes "Passed Baby List (12 of 340)". A count of zero leaves
		/// no parenthesis, so nothing is inserted. The window caption keeps the text set by
		/// TitleHeaderCount, without the total.
		/// </summary>
		public void SetTitleHeaderCountWithTotal(int count, long total)
		{
			NavTitleTotalHeaderCount = total;
			TitleHeaderCount = count;

			string header_text = MainForm.frmHeader.TitleHeader;
			int last_paren = header_text.IndexOf(")");
			if (last_paren > 0 && NavTitleTotalHeaderCount > 0)
				MainForm.frmHeader.TitleHeader = new System.Text.StringBuilder(header_text).Insert(last_paren, " of " + total.ToString()).ToString();
		}

		/// <summary>
		/// Passes straight through to the action form, so it needs that form to exist.
		/// </summary>
		public string FileFolderMessages
		{
			get
			{
				return MainForm.frmAction.FileFolderMessages;
			}
			set
			{
				MainForm.frmAction.FileFolderMessages = value;
			}
		}

		/// <summary>
		/// Callers set this just before a navigation that must not re-run validation;
		/// ChangeCurrentForm clears it after use.
		/// </summary>
		public bool FormAlreadyValidated
		{
			get
			{
				return bFormAlreadyValidated;
			}
			set
			{
				bFormAlreadyValidated = value;
			}
		}

		/// <summary>
		/// Same value as LastNavigation: the action whose form is shown now.
		/// </summary>
		public NavigationAction CurrentForm
		{
			get
			{
				return this.PreviousNavAction;
			}
		}

		private bool ConfirmNavigation(NavigationAction potential_action)
		{
				return true;
		}


		/// <summary>
		/// A progress dialog still shown is closed with the main form.
		/// </summary>
		private void MainForm_Disposed(object sender, System.EventArgs e)
		{
			if (ProgBarForm != null)
			{
				ShowProgressBar(false);			
			}

		}

		private void frmCurrent_Resize(object sender, EventArgs e)
		{
			// Repaints the whole current form whenever it is resized.
			MainForm.frmCurrent.Invalidate();
		}



		/// <summary>
		/// Count of consecutive timer ticks, one per minute, in which neither the window title nor
		/// the active control changed.
		/// </summary>
		int idle_minutes = 0;
		/// <summary>
		/// The caption seen on the previous tick, or set by TitleHeader. An empty value means the
		/// next tick captures the caption afresh.
		/// </summary>
		string last_title = "";
		/// <summary>
		/// Name of the active control on the current form when last checked; empty until captured.
		/// </summary>
		string last_control_name = "";

		/// <summary>
		/// Each minute the caption and active control are compared with those remembered. If both
		/// are unchanged, the idle count rises and the header shows the minutes left; otherwise the
		/// count resets and the timer restarts. With a timeout of 5, the header reads "Auto Logout
		/// in: 4" after the first idle minute, and logout happens at the fifth. A zero timeout, or
		/// a missing header or current form, stops the timer.
		/// </summary>
		private void InactivityTimer_Tick(object sender, System.EventArgs e)
		{
			if (global::HiTrack_4_Win_PL.Forms.MainForm.Session == null) return;	
			if (global::HiTrack_4_Win_PL.Forms.MainForm.Session.WinPL_Timeout > 0							
				&& MainForm.frmHeader != null && MainForm.frmCurrent != null	   
				)
			{
				if (last_title == "") last_title = MainForm.Text;
				if (last_control_name == "" && MainForm.frmCurrent != null && MainForm.frmCurrent.ActiveControl != null)
					last_control_name = MainForm.frmCurrent.ActiveControl.Name;

			

				if (MainForm.Text == last_title)
				{//if form is the same as last time
					string current_control_name = "";
					if (MainForm.frmCurrent.ActiveControl != null)
						current_control_name = MainForm.frmCurrent.ActiveControl.Name;

					if (last_control_name == current_control_name)
					{
						idle_minutes++;
						MainForm.frmHeader.SetLogoText("Auto Logout in: " + (global::HiTrack_4_Win_PL.Forms.MainForm.Session.WinPL_Timeout - idle_minutes));
						if (idle_minutes >= global::HiTrack_4_Win_PL.Forms.MainForm.Session.WinPL_Timeout)
						{
							//auto logout
							idle_minutes = 0;
							// Skips worksheet validation, so an invalid or unsaved form cannot
							// block the automatic logout.
							this.bFormAlreadyValidated = true;
							ChangeCurrentForm(NavigationAction.Logout);
							Start_Inactivity_Timer(false, "");
						}
					}
					else
					{
						idle_minutes = 0;
						// Restarting also clears the remembered title and control, so the next
						// tick captures them again before comparing.
						Start_Inactivity_Timer(true, "");
						if (MainForm.frmCurrent.ActiveControl != null)
							last_control_name = MainForm.frmCurrent.ActiveControl.Name;
					}

				}
				else
				{//if form changed
					if (MainForm.frmCurrent.ActiveControl != null)
						last_control_name = MainForm.frmCurrent.ActiveControl.Name;
					last_title = MainForm.Text;
					idle_minutes = 0;
					Start_Inactivity_Timer(true, "");
				}
			}
			else
			{	//not supposed to logout
				Start_Inactivity_Timer(false, "");
			}
		}
		/// <summary>
		/// A Windows Forms timer raises Tick on the UI thread, so the handler can touch forms
		/// directly.
		/// </summary>
		System.Windows.Forms.Timer InactivityTimer;
		/// <summary>
		/// Stopping before starting restarts the full one-minute interval. A non-empty title given
		/// here replaces the cleared last_title, so the first tick compares against it instead of
		/// capturing a new one. Both branches clear the countdown text in the header.
		/// </summary>
		internal void Start_Inactivity_Timer(bool start, string optional_current_title)
		{
			if (start)
			{
				if (InactivityTimer.Enabled) InactivityTimer.Stop();
				last_title = "";
				last_control_name = "";
				InactivityTimer.Start();
				if (optional_current_title != "")
					last_title = optional_current_title;
			}
			else
			{
				if (InactivityTimer.Enabled) InactivityTimer.Stop();
			}

			if (this.MainForm.frmHeader != null)
				MainForm.frmHeader.SetLogoText("");
		}

        /// <summary>
        /// Reloads the list only when the baby list is the current screen; on any other screen it
        /// does nothing.
        /// </summary>
        public void refreshBabyList() 
        {
            if (global::HiTrack_4_Win_PL.Forms.MainForm.htNav.CurrentForm == NavigationAction.BabyList)
            {
                BabyListForm blf = (BabyListForm)MainForm.frmCurrent;

                blf.GetBabyList();
            }
        }
    

	}
}

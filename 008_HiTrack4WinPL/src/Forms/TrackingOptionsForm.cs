/*
 * Lets a user see and act on one baby's tracking protocol. The Actions tab lists the transitions
 * out of the current state, above the state history; the Stop Tracking tab shows the
 * tracking-status history and lets the status be changed. The constructor builds the controls,
 * lays them out, binds the grids to the BabyTransitionsDataSet held by the session facility's
 * protocol engine, and wires the edit handlers only for users with the "Edit Existing Records"
 * right. Confirming an action, editing a history note or editing a status date each swap an
 * overlay panel into view. Saving goes through the engine, refreshes the protocol and either
 * rebinds the grids or returns to the baby list. setAcceptCancelBtns runs after every panel swap
 * so Enter and Escape match the visible panel.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;
using System.Data;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Context;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4.BusinessLayer.DataAccess;

namespace HiTrack_4_Win_PL.Forms
{
	/// <summary>
	/// Displays Possible Actions on Tracking Protocol for a particular baby. Also, allows user to take a Action
	/// </summary>
	public class TrackingOptionsForm : TemplateForm
	{
		#region constants
		// This is the initial location of panel with expalantion and button declerations 
		const string MOVE_THIS_BABY = "";
		/// <summary>
		/// Where reasonPnl sits while an action is being confirmed. It is also where actionPnl sits
		/// when no confirmation is open, and its Y value is subtracted in the resize math to get
		/// actionPnl's height.
		/// </summary>
		private static readonly Point REASON_PANEL_LOCATION = new Point(8, 56);
		/// <summary>
		/// actionPnl is pushed down to here while reasonPnl occupies the top spot.
		/// </summary>
		private static readonly Point ACTION_PANEL_LOCATION = new Point(8, 216);
		/// <summary>
		/// Origin given to PossibleActionPanel in InitializePossibleActionUI.
		/// </summary>
		private static readonly Point PANEL_START_LOCATION = new Point(5, 5);
		/// <summary>
		/// Current-row tracker for dgdStateHistory. The note editor reads the selected history
		/// row's "id" through it, and it is replaced on every rebind.
		/// </summary>
		private System.Windows.Forms.CurrencyManager HTCurrencyManager;
		/// <summary>
		/// Current-row tracker for dgdStatusHistory. The status-date editor reads the selected row
		/// through it, and it is replaced on every rebind.
		/// </summary>
		private System.Windows.Forms.CurrencyManager HTStopTCurrencyManager;

		/// <summary>
		/// Column and header arrays are paired by index: BindDataGridToDataSource uses
		/// header_names[i] as the caption for column_names[i], so each pair must have the same
		/// length.
		/// </summary>
		private static readonly string[] POSSIBLE_ACTION_DISPLAY_COLUMNS = new string[]{"Explanation"};
		private static readonly string[] POSSIBLE_ACTION_DISPLAY_HEADERS = new string[]{"Action"};
		
		/// <summary>
		/// Mapping names must match the State_History table's column names exactly as spelled
		/// there, or the column shows nothing.
		/// </summary>
		private static readonly string[] STATE_HISTORY_DISPLAY_COLUMNS = new string[]{"FromStateDesc", 
																						 "ToStateDesc",
																						 "TransistionExplination",
																						 "entered_datetime",
																						 "change_user_id"
																						 };
		
		private static readonly string[] STATE_HISTORY_DISPLAY_HEADERS = new string[]{"From", 
																						 "To",
																						 "Explanation",
																						 "Entered",
																						 "User"};

		/// <summary>
		/// Fixed pixel widths, one per state-history column, in the same order (160+160+295+68+60 =
		/// 743). The other grids get computed widths instead.
		/// </summary>
		private static readonly int[] WIDTH_HISTORY = new int[]{160, 160, 295, 68, 60};	   
		
		/// <summary>
		/// Columns of the Tracking_Status_History table shown on the Stop Tracking tab.
		/// </summary>
		private static readonly string[] TRACKING_STATUS_HISTORY_DISPLAY_COLUMNS = new string[]{
			"FromStatusDesc", 
			"ToStatusDesc",
			"DuringStateDesc",
			"entered_datetime",
			"change_user_id"
		};
		
		private static readonly string[] TRACKING_STATUS_HISTORY_DISPLAY_HEADERS = new string[]{
			"From", 
			"To",
			"During",
			"Date",
			"User"
		};
		
		private static readonly string[] PROTOCOL_OVERRIDE_DISPLAY_COLUMNS = new string[]{"Explanation","Description"};
		
		private static readonly string[] PROTOCOL_OVERRIDE_DISPLAY_HEADERS = new string[]{"Explanation","Action"};
		
		/// <summary>
		/// Placeholder text put into the reason box. SaveTrackingEntry blanks the box when it still
		/// holds exactly this text, so the placeholder is never sent as the reason.
		/// </summary>
		private string REASON_ENTRY_INSTRUCTIONS = "<Enter Notes>";

		#endregion constants

		#region field declarations

		/// <summary>
		/// The protocol engine's CurrentDataSet. FetchDataBaseResources and
		/// RefreshTrackingStatusHistory re-read it, so that each rebind shows the dataset as it
		/// stands after the latest protocol update.
		/// </summary>
		private BabyTransitionsDataSet data_source;
		/// <summary>
		/// Holds the session facility's ProtocolEngine. Every transition, history edit, status
		/// change and reset goes through it. ModifyBabyTrackingStatus takes it by ref, so that call
		/// may replace it.
		/// </summary>
		private BabyTransitions baby;

		/// <summary>
		/// Current-row tracker for whatever dgdPossibleAction is bound to. It is fetched again each
		/// time the filter checkbox rebinds the grid to a different source.
		/// </summary>
		private System.Windows.Forms.CurrencyManager PossibleActionManager;
		/// <summary>
		/// Set false when an action is opened for confirmation and set true again only by
		/// btnNo_Click. While it is false, clicks on the action grid do nothing.
		/// </summary>
		private bool respondToClick; //This flag insures that every click on the DataGrid does not lead to redisplay of Plans
		private System.Windows.Forms.TabPage ActionTabPage;
		private System.Windows.Forms.TabPage TrackingStatusTabPage;
		private System.Windows.Forms.Panel actionPnl;
		private System.Windows.Forms.DataGrid dgdPossibleAction;
		private System.Windows.Forms.DataGrid dgdStateHistory;
		private System.Windows.Forms.Panel reasonPnl;
		private System.Windows.Forms.CheckBox chkBoxSkipProtocol;
		private System.Windows.Forms.Button btnNo;
		private HiTrack_4_Win_PL.Controls.PulsingButtonCtl btnYes;
		private System.Windows.Forms.TextBox txtBoxReason;
		private System.Windows.Forms.Label lblCurrentStatusValue;
		private System.Windows.Forms.Label lblCurrentStatus;
		private System.Windows.Forms.Button btnSave;
		private System.Windows.Forms.ComboBox ddlTrackingStatus;
		private System.Windows.Forms.Label lblChangeStatus;
		private System.Windows.Forms.DataGrid dgdStatusHistory;
		private System.Windows.Forms.Label lblStatusHistory;
		private System.Windows.Forms.Label lblCurrentState;
		private System.Windows.Forms.Label lblStateHistory;
		private System.Windows.Forms.Label lblMoveThisBaby;
		private System.Windows.Forms.Label lblPossibleActions;
		private System.Windows.Forms.TabControl tabCntlTrackingOption;
		private System.Windows.Forms.Panel PossibleActionPanel;
		private System.Windows.Forms.Label lblAction;
		private System.Windows.Forms.Label lblCurrentStateValue;
		private System.Windows.Forms.DateTimePicker calDateOccurred;
		private System.Windows.Forms.Label lblDateOccr;
		private System.Windows.Forms.DateTimePicker calTStatusDate;
		private System.Windows.Forms.Label lblDateOcTStatus;
		private System.Windows.Forms.Button btnEditNote;
		private System.Windows.Forms.Panel edit_panel;
		private System.Windows.Forms.Button btnCancelEditNote;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.TextBox txtEditNote;
		private System.Windows.Forms.Button btnSaveNote;
		private System.Windows.Forms.PictureBox pbxLetterIcon;
		private System.Windows.Forms.CheckBox chkFilterActions;
		private System.Windows.Forms.DateTimePicker calEditDateOccurred;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.Panel pnlStopTEdit;
		private System.Windows.Forms.DateTimePicker calDateStopTEdit;
		private System.Windows.Forms.Label lblDateStopTEdit;
		private System.Windows.Forms.Button btnCancelStopTEdit;
		private System.Windows.Forms.Button btnSaveStopTEdit;
		private System.Windows.Forms.Button btnEditStopT;
		private System.Windows.Forms.Button resetTrckngOptions;
		#endregion field declarations

		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		#region constructors


		/// <summary>
		/// The order matters: the controls must exist before SetupUI styles them, and the grids
		/// must be sized before binding, because default column widths come from each grid's client
		/// width.
		/// </summary>
		public TrackingOptionsForm() 
		{
			InitializeComponent();
			SetupUI();
			BindControlsToDatabase();
			// Armed so the first click on an action opens the confirmation panel.
			respondToClick = true;

			// The filter handler is attached only after the first binding, so the Checked value
			// the designer set does not trigger an extra rebind.
			this.Resize += new System.EventHandler(this.TrackingOptionsForm_Resize);		
			chkFilterActions.CheckedChanged += new EventHandler(chkFilterActions_CheckedChanged);
			// Without this right, none of these handlers exist. History rows then cannot enable
			// Edit, the action grid never opens the confirmation panel, and tab changes leave the
			// Accept/Cancel buttons as they are.
			if(MainForm.Session.User.AccessRights.Contains("Edit Existing Records"))
			{
				dgdStateHistory.Click += new EventHandler(dgdStateHistory_Click);
				// CurrentCellChanged shares the click handler, so moving with the keyboard also
				// highlights the row and enables Edit.
				dgdStateHistory.CurrentCellChanged += new EventHandler(dgdStateHistory_Click);
				dgdStateHistory.DoubleClick += new EventHandler(this.dgdStateHistory_DoubleClick);
				dgdStateHistory.KeyDown += new KeyEventHandler(dgdStateHistory_KeyDown);
				dgdPossibleAction.Click += new EventHandler(this.dgdPossibleAction_Click);
				dgdPossibleAction.KeyDown += new KeyEventHandler(dgdPossibleAction_KeyDown);

				dgdStatusHistory.Click += new EventHandler(this.dgdStatusHistory_Click);
				dgdStatusHistory.CurrentCellChanged += new EventHandler(dgdStatusHistory_Click);
				dgdStatusHistory.DoubleClick += new EventHandler(this.dgdStatusHistory_DoubleClick);
				tabCntlTrackingOption.SelectedIndexChanged += new EventHandler(tabCntlTrackingOption_SelectedIndexChanged);
			}
		}
		#endregion constructors

		/// <summary>
		/// Pressing Enter on a state-history row opens the note editor, the same as a double-click.
		/// </summary>
		void dgdStateHistory_KeyDown(object sender, KeyEventArgs e)
		{
			if(e.KeyData == Keys.Return)
			{
				dgdStateHistory_DoubleClick(sender, e);
			}
		}

		/// <summary>
		/// Pressing Enter on an action row opens its confirmation panel, the same as a click.
		/// </summary>
		void dgdPossibleAction_KeyDown(object sender, KeyEventArgs e)
		{
			if(e.KeyData == Keys.Return)
			{
				dgdPossibleAction_Click(sender, e);
			}
		}

		/// <summary>
		/// Each tab page has its own Accept/Cancel mapping, so switching tabs recomputes it.
		/// </summary>
		void tabCntlTrackingOption_SelectedIndexChanged(object sender, EventArgs e)
		{
			setAcceptCancelBtns();
		}

		#region event handlers

		/// <summary>
		/// Switching between suggested and all actions rebinds the action grid. The state-history
		/// grid and the current-state label are rebound at the same time.
		/// </summary>
		private void chkFilterActions_CheckedChanged(object sender, EventArgs e)
		{
			BindControlsForPossibleActions();
		}

		/// <summary>
		/// CurrentRowIndex is -1 when the grid has no current row; Edit is then disabled. Otherwise
		/// the row is unselected and selected again so the whole row shows highlighted.
		/// </summary>
		private void dgdStateHistory_Click(object sender, EventArgs e)
		{
			if (dgdStateHistory.CurrentRowIndex > -1 )
			{
				dgdStateHistory.UnSelect(dgdStateHistory.CurrentRowIndex);
				dgdStateHistory.Select(dgdStateHistory.CurrentRowIndex);
				btnEditNote.Enabled = true;
			}
			else
			{
				btnEditNote.Enabled = false;
			}
		}
		#endregion event handlers

		#region utilities
		/// <summary>
		/// Set up the UI and resources for this form
		/// </summary>
		private void SetupUI()
		{
			// The tab control stays hidden while its panels are arranged and the template is
			// applied, and is shown again once they are ready.
			tabCntlTrackingOption.Visible = false;
			
			InitializePossibleActionUI();
			InitializeTrackingStatusUI();
			CommonFunctions.ApplyTabControlTemplate(ref tabCntlTrackingOption);
			ActionTabPage.BackColor = TrackingStatusTabPage.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
			tabCntlTrackingOption.Visible = true;
			// The navigator title shows the session baby's name, with its count cleared.
			MainForm.htNav.TitleHeader = "Tracking options for " + MainForm.Session.Baby.Name;
			MainForm.htNav.TitleHeaderCount = 0;
			CommonFunctions.ApplyCalendarTemplate(ref calDateOccurred);
			CommonFunctions.ApplyCalendarTemplate(ref calTStatusDate);
			CommonFunctions.ApplyCalendarTemplate(ref calEditDateOccurred);
			CommonFunctions.ApplyCalendarTemplate(ref this.calDateStopTEdit);
			// The upper limit is today at 23:59, so any time earlier today is accepted. The lower
			// limit, set next, is the baby's date of birth, so no event can be dated before birth.
			calDateStopTEdit.MaxDate = calEditDateOccurred.MaxDate = DateTime.Today.AddHours(23).AddMinutes(59);
			calDateStopTEdit.MinDate = calEditDateOccurred.MinDate = MainForm.Session.Baby.DOB;
			calDateOccurred.MaxDate = calEditDateOccurred.MaxDate = DateTime.Today.AddHours(23).AddMinutes(59);
			calDateOccurred.MinDate = calEditDateOccurred.MinDate = MainForm.Session.Baby.DOB;
			// The status-change date defaults to now and gets only a lower limit, the date of
			// birth.
			calTStatusDate.Value = System.DateTime.Now;
			calTStatusDate.MinDate = MainForm.Session.Baby.DOB;
			txtBoxReason.BackColor = SystemColors.Window;
			txtBoxReason.Text = REASON_ENTRY_INSTRUCTIONS;
			// Runs last, so status-change controls are shown or hidden according to the current
			// user's rights and whether the baby is deceased.
			CheckAccessRights();
		}

		/// <summary>
		/// Index 0 is the Actions tab and index 1 is Stop Tracking. On Actions, the confirmation
		/// panel takes priority over the note editor; with neither showing, Enter and Escape are
		/// left unmapped.
		/// </summary>
		private void setAcceptCancelBtns()
		{
			if (tabCntlTrackingOption.SelectedIndex == 0)
			{
				if (reasonPnl.Visible)
				{					
					this.AcceptButton = btnYes;
					this.CancelButton = btnNo;
				}
				else if (this.edit_panel.Visible)
				{
					this.AcceptButton = btnSaveNote;
					this.CancelButton = btnCancelEditNote;
				}
				else
				{
					this.AcceptButton = null;
					this.CancelButton = null;
				}
			}
			else if (tabCntlTrackingOption.SelectedIndex == 1)
			{
				if (this.pnlStopTEdit.Visible)
				{
					this.AcceptButton = btnSaveStopTEdit;
					this.CancelButton = this.btnCancelStopTEdit;
				}
				else
				{
					this.AcceptButton = btnSave; //Set the save button as this is needed to change in tracking status
					this.CancelButton = null;
				}
			}
			else
			{
				this.AcceptButton = null;
				this.CancelButton = null;
			}
		}

		/// <summary>
		/// Initialize the UI and resources for the action tab.
		/// </summary>
		private void InitializePossibleActionUI()
		{
			// Hidden while it is moved and its inner panels are set up, then shown again.
			PossibleActionPanel.Visible = false;
			PossibleActionPanel.Location = PANEL_START_LOCATION;
			
			InitializeActionPanelUI();
			
			PossibleActionPanel.Visible = true;
		}

		/// <summary>
		/// Initialize the UI and resources for the action edit and possible action panel
		/// </summary>
		private void InitializeActionPanelUI()
		{
			// Both inner panels are hidden while buttons are styled. actionPnl is placed in the
			// top spot because no action confirmation is open yet.
			reasonPnl.Visible = actionPnl.Visible = false;
			actionPnl.Location = REASON_PANEL_LOCATION;
			
			CommonFunctions.ApplyButtonTemplate(ref btnNo);
			CommonFunctions.ApplyButtonTemplate(ref btnEditNote);
			CommonFunctions.ApplyButtonTemplate(ref resetTrckngOptions);
			CommonFunctions.ApplyButtonTemplate(ref btnCancelEditNote);
			CommonFunctions.ApplyButtonTemplate(ref btnSaveNote);
			actionPnl.Visible = true;
			// Called with null arguments, which the resize handler never reads, so panels and
			// grids are sized to the current client area before first display.
			TrackingOptionsForm_Resize(null, null);
			setAcceptCancelBtns();
		}

		private void InitializeTrackingStatusUI()
		{
			CommonFunctions.ApplyButtonTemplate(ref btnSave);
			CommonFunctions.ApplyButtonTemplate(ref btnEditStopT);
			CommonFunctions.ApplyButtonTemplate(ref btnCancelStopTEdit);
			CommonFunctions.ApplyButtonTemplate(ref btnSaveStopTEdit);
		}

		/// <summary>
		/// Display the stop tracking tab.
		/// </summary>
		public void SetStopTrackingTab()
		{
			// Public so callers can open the form directly on the Stop Tracking tab. For users
			// with edit rights, the tab change also remaps Accept/Cancel.
			tabCntlTrackingOption.SelectedTab = this.TrackingStatusTabPage;
		}

		/// <summary>
		/// Connects the controls used in this Form to the database
		/// </summary>
		private void BindControlsToDatabase()
		{
			// Fetching must come first, because both binding steps read data_source and baby.
			FetchDataBaseResources();
			
			BindControlsOnActionPage();

			BindControlsOnTrackingStatusPage();
		}

		private void FetchDataBaseResources()
		{
			string cs = MainForm.Session.DataConnection.ConnectString;
			// baby is assigned before the protocol update, and the dataset is read after it, so
			// the grids see the state the update produced.
			baby = MainForm.Session.Facility.ProtocolEngine;
			GetLatestBabyState(false);
			data_source = (BabyTransitionsDataSet)MainForm.Session.Facility.ProtocolEngine.CurrentDataSet;
		}

		private void GetLatestBabyState(bool takeAutoTransition)
		{
			// Iscached starts false and is passed by ref; the value UpdateProtocol leaves in it is
			// not read.
			bool Iscached = false;
			CommonFunctions.UpdateProtocol(ref Iscached, takeAutoTransition);
		}

		/// <summary>
		/// Connect the Controls on the Possible Actions Tab to the DataSource
		/// </summary>
		private void BindControlsOnActionPage()
		{
			BindControlsForPossibleActions();
		}

		private void BindControlsForPossibleActions()
		{
			// The table style is applied before DataSource is set so the grid's columns are ready
			// when the rows arrive.
			BindDataGridToDataSource(ref dgdPossibleAction, POSSIBLE_ACTION_DISPLAY_COLUMNS, POSSIBLE_ACTION_DISPLAY_HEADERS, "Possible_Transitions");
			// Checked, which is the designer default, shows only the engine's possible transitions
			// from the current state. Unchecked shows every transition out of the baby's current
			// state in the protocol it uses.
			if (chkFilterActions.Checked)
				dgdPossibleAction.DataSource = data_source.Possible_Transitions;
			else
				dgdPossibleAction.DataSource = MainForm.Session.Facility.ProtocolEngine.AllTransitionsFromState(MainForm.Session.Baby.ProtocolState.StateId, MainForm.Session.Baby.ProtocolUsed.Id);
			
			// Must be read after DataSource is assigned, since BindingContext is keyed by that
			// same source object.
			PossibleActionManager = (System.Windows.Forms.CurrencyManager)dgdPossibleAction.BindingContext[dgdPossibleAction.DataSource];

			BindDataGridToDataSource(ref dgdStateHistory, STATE_HISTORY_DISPLAY_COLUMNS, STATE_HISTORY_DISPLAY_HEADERS,"State_History", WIDTH_HISTORY);
			dgdStateHistory.DataSource = data_source.State_History;
			HTCurrencyManager = (CurrencyManager)dgdStateHistory.BindingContext[dgdStateHistory.DataSource];
			// Refreshes the current-state label from the session baby.
			DisplayCurrentStateForBaby();
		}

		/// <summary>
		/// Connect the Controls on the Tracking Status Tab to the DataSource
		/// </summary>
		private void BindControlsOnTrackingStatusPage()
		{
			// No width array is passed, so the columns split the grid's width evenly, as computed
			// by the shorter overload.
			BindDataGridToDataSource(ref dgdStatusHistory, TRACKING_STATUS_HISTORY_DISPLAY_COLUMNS, TRACKING_STATUS_HISTORY_DISPLAY_HEADERS, "Tracking_Status_History");
			RefreshTrackingStatusHistory();
			BindDDLToTrackingStatusChangeOptions();
		}

		private void RefreshTrackingStatusHistory()
		{
			// data_source is re-read from the engine so a status change just made appears in the
			// grid.
			data_source = (BabyTransitionsDataSet)baby.CurrentDataSet;
			dgdStatusHistory.DataSource = data_source.Tracking_Status_History;
			HTStopTCurrencyManager = (CurrencyManager)dgdStatusHistory.BindingContext[dgdStatusHistory.DataSource];
			DisplayTrackingStatusForBaby();
		}

		private void BindDDLToTrackingStatusChangeOptions()
		{
			// Item values are the "code" column; btnSave_Click casts SelectedValue to Guid, so
			// these codes must be Guids.
			ddlTrackingStatus.DataSource = baby.GetTStatusDDL().Tables["Tracking_Status"];
			ddlTrackingStatus.DisplayMember = "description";
			ddlTrackingStatus.ValueMember = "code";
		}

		private void DisplayTrackingStatusForBaby()
		{
			lblCurrentStatusValue.Text = MainForm.Session.Baby.TrackingStatus.StatusDescription;
		}

		private void DisplayCurrentStateForBaby()
		{
			lblCurrentStateValue.Text = MainForm.Session.Baby.ProtocolState.StateName;
		}

		/// <summary>
		/// Sets the Data Table and Grid Style for a Passed Grid
		/// </summary>
		private void BindDataGridToDataSource(ref DataGrid grid, string[] column_names, string[] header_names, string mapping_name)
		{
			// Widths come from the column count and the grid's client width less 4 pixels.
			int[] default_column_widths = CommonFunctions.ComputeDefaultColumnSizeForGrid(column_names.Length, grid.ClientRectangle.Width-4);
			this.BindDataGridToDataSource(ref grid, column_names, header_names, mapping_name, default_column_widths);
		}

		/// <summary>
		/// Builds one DataGridNoActiveCellColumn per name, taking the header and width at the same
		/// index. default_widths must be at least as long as column_names, or the loop throws
		/// IndexOutOfRangeException.
		/// </summary>
		private void BindDataGridToDataSource(ref DataGrid grid, string[] column_names, string[] header_names, string mapping_name, int[] default_widths)
		{
			DataGridNoActiveCellColumn[] columns = new DataGridNoActiveCellColumn[column_names.Length];
			for (int i=0; i < column_names.Length; i++)
			{
				columns[i] = new DataGridNoActiveCellColumn();
				columns[i].HeaderText = header_names[i];
				columns[i].MappingName = column_names[i];
				columns[i].Width = default_widths[i];
			}
			
			CommonFunctions.ApplyDataGridTemplate(ref grid, columns, mapping_name);
		}
		#endregion utilities

		#region button and grid click events

		private void btnSave_Click(object sender, EventArgs e)
		{
			// Stops when the selected status has the same description as the current one.
			if(isValidTrackingStatus())
			{
				string sysMsg = string.Empty;

				// The description comes from the selected row view and the code from
				// SelectedValue, because the ComboBox's ValueMember is "code".
				string toStatusDescription =  ((DataRowView)ddlTrackingStatus.SelectedItem)["description"].ToString();
				Guid toStatusCode = (Guid)ddlTrackingStatus.SelectedValue;

				TrackingStatusContext context = new TrackingStatusContext(toStatusDescription,toStatusCode);
				// Passes the current status code, the target in a context object, the engine and a
				// message string by ref, and the date picked on this tab.
				MainForm.Session.Baby.ModifyBabyTrackingStatus(MainForm.Session.Baby.TrackingStatus.TrackingStatusCode, context , ref baby, ref sysMsg, calTStatusDate.Value);
				// Any message the change left in sysMsg is shown before the baby basket is
				// refreshed and the form returns to the baby list.
				CommonUtilityMethods.DisplayMessageOnError(sysMsg);
				MainForm.htNav.MainForm.frmRightDocked.RefreshBabyBasketUI();
				NavigateToBabyList();
			}
		}

		/// <summary>
		/// Compares descriptions, not codes. Choosing the status the baby already has shows a
		/// message and returns false.
		/// </summary>
		private bool isValidTrackingStatus()
		{
			string toStatusDescription =  ((DataRowView)ddlTrackingStatus.SelectedItem)["description"].ToString();
			string currentStatusDescription = MainForm.Session.Baby.TrackingStatus.StatusDescription;
			if(toStatusDescription == currentStatusDescription)
			{
				MessageBox.Show("Baby status is already marked as " + toStatusDescription);
				return false;
			}

			return true;
		}

		private void dgdPossibleAction_Click(object sender, EventArgs e)
		{
			// Position is -1 when the grid has no rows, so there is nothing to confirm.
			if (PossibleActionManager.Position == -1)
				return;

			DataRowView rowView = (DataRowView)PossibleActionManager.Current;
			// Confirming an action requires edit rights and a baby that is not deceased;
			// respondToClick then blocks a second confirmation while one is already open.
			if(MainForm.Session.User.AccessRights.Contains("Edit Existing Records") && !MainForm.Session.Baby.Baby_is_Deceased)
			{
				if(this.respondToClick)
				{
					respondToClick = false;
					// Both panels are hidden while they are moved. reasonPnl is then shown in the
					// top spot, with actionPnl pushed down beneath it.
					actionPnl.Visible = reasonPnl.Visible = false;

					btnEditNote.Visible = false;
					lblPossibleActions.Text = "Action:";

					btnYes.PulseEnabled = true;
					reasonPnl.Location = REASON_PANEL_LOCATION;
					actionPnl.Location = ACTION_PANEL_LOCATION;
					calDateOccurred.Value = DateTime.Now;
					// The prompt is the selected row's explanation followed by a question mark.
					lblMoveThisBaby.Text = rowView["explanation"] +"?";
					// Stop Tracking is disabled while an action is pending; RestoreActionPageView
					// enables it again.
					TrackingStatusTabPage.Enabled = false;
					reasonPnl.Visible = true;
					txtBoxReason.Focus();
					// Resize reads reasonPnl.Visible to size actionPnl, so it must run after
					// reasonPnl is shown.
					TrackingOptionsForm_Resize(null, null);
					setAcceptCancelBtns();
				}
			}
		}

		/// <summary>
		/// Closes the confirmation and re-arms the action grid so another action can be chosen.
		/// </summary>
		private void btnNo_Click(object sender, EventArgs e)
		{
			this.RestoreActionPageView();
			this.respondToClick = true;
		}

		private void btnYes_Click(object sender, EventArgs e)
		{
			SaveTrackingEntry();
		}

		private bool isValidReason(TextBox reason)
		{
			string reasonText = CommonFunctions.Strip(reason.Text);
			bool bIsValidReason= true;

			if (reasonText == string.Empty)
				bIsValidReason=  false;
			else if (reasonText == REASON_ENTRY_INSTRUCTIONS)
				bIsValidReason=  false;
			else
				bIsValidReason=  true;

			return bIsValidReason;
		}


		/// <summary>
		/// Undoes the layout set up by dgdPossibleAction_Click. It does not reset respondToClick,
		/// which only btnNo_Click does, and leaves the reason text as it is.
		/// </summary>
		private void RestoreActionPageView()
		{
			actionPnl.Visible = reasonPnl.Visible = false;
			actionPnl.Location = REASON_PANEL_LOCATION;
			TrackingStatusTabPage.Enabled = true;
			actionPnl.Visible = true;
			btnEditNote.Visible = true;
			lblPossibleActions.Text = "Possible Actions";
			TrackingOptionsForm_Resize(null, null);
			CheckAccessRights();
			setAcceptCancelBtns();
		}

		private void CheckAccessRights()
		{
			// With edit rights and a living baby, the status-change controls are shown and the
			// reset button is enabled; otherwise the status-change controls and the status Edit
			// button are hidden.
			if(MainForm.Session.User.AccessRights.Contains("Edit Existing Records") && !MainForm.Session.Baby.Baby_is_Deceased)
			{
				lblChangeStatus.Visible = true;
				ddlTrackingStatus.Visible = true;
				btnSave.Visible = true;
				calTStatusDate.Visible = true;
				lblDateOcTStatus.Visible = true;
				resetTrckngOptions.Enabled = true;
				btnEditStopT.Visible = true;
			}
			else
			{
				lblChangeStatus.Visible = false;
				ddlTrackingStatus.Visible = false;
				btnSave.Visible = false;
				calTStatusDate.Visible = false;
				lblDateOcTStatus.Visible = false;
				btnEditStopT.Enabled = false;
				btnEditStopT.Visible = false;
			}
		}

		private void btnCancel_Click(object sender, EventArgs e)
		{
			NavigateUserToPossibleActions();
		}

		/// <summary>
		/// Bring the user back to the Action Tab, possibly for taking another action.
		/// </summary>
		private void NavigateUserToPossibleActions()
		{
			// Shows the action panel again and remaps Accept/Cancel to match.
			PossibleActionPanel.Visible = true;
			setAcceptCancelBtns();
		}

		/// <summary>
		/// Navigate to Tracking. Done primarily after making changes to this babies tracking data
		/// </summary>
		private void NavigateToBabyList()
		{
			// Flags the baby list for reload, hides the action-side file folder, shows and
			// refreshes the header's file cabinet, then switches forms.
			MainForm.Session.BabyList.bReloadBabyList = true;
			MainForm.htNav.MainForm.frmAction.FileFolderVisible = false;
			MainForm.htNav.MainForm.frmHeader.FileFolderIconVisible = true;
			MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
			MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.BabyList);
		}

		private bool SaveNote()
		{
			DataRowView row = (DataRowView)HTCurrencyManager.Current;
			// The single & evaluates both calls, so the date is saved even when saving the note
			// fails; success is true only if both succeed.
			bool success = baby.ModifyHistoryReasonNote((Guid)row["id"], this.txtEditNote.Text) & baby.ModifyHistoryEnteredDateTime((Guid)row["id"], this.calEditDateOccurred.Value);

			// Do this to ensure the protocol has reloaded the new mods for any resulting state transitions
			bool Iscached = true;
			// Runs whether or not the save succeeded, so the protocol always reflects whatever was
			// written.
			CommonFunctions.UpdateProtocol(ref Iscached);

			if (success)
			{
				SetNoteEditMode(false,"");
				// Leaves edit mode and rebinds every grid, since editing a history row can change
				// the resulting state and the possible actions.
				BindControlsToDatabase();
			}

			return success;
		}

		/// <summary>
		/// Called when the Action Y button is clicked to save changes done or when the user is trying to navigate away
		/// </summary>
		/// <returns></returns>
		private bool SaveTrackingEntry()
		{
			// Returns false, doing nothing, when the action grid has never been bound or has no
			// current row.
			if(PossibleActionManager == null)
				return false;

			if (PossibleActionManager.Position < 0)
				return false;

			if (txtBoxReason.Text == this.REASON_ENTRY_INSTRUCTIONS)
				txtBoxReason.Text =	"";

			DataRowView current = ((DataRowView)PossibleActionManager.Current);	
			Guid transitionCode	= (Guid)current["code"];
			// A DBNull in change_tstatus_to becomes "" through ToString, so no status change is
			// requested.
			string toStatus = current["change_tstatus_to"].ToString();

			// Sends the selected transition row, the stripped reason, the skip flag, two empty
			// strings, the target status and the chosen date.
			baby.TakeManualTransition(current.Row, CommonFunctions.Strip(txtBoxReason.Text),chkBoxSkipProtocol.Checked,"", "",toStatus, calDateOccurred.Value);

			// On engine errors the messages are shown and the confirmation stays open, so the user
			// can correct it or cancel.
			if (baby.ErrorsExist)
			{
				MessageBox.Show(baby.Messages);
				return false;
			}
			// The skip checkbox is hidden by the designer and unchecked by default, so this
			// refresh normally does not take automatic transitions.
			GetLatestBabyState(chkBoxSkipProtocol.Checked);
			RestoreActionPageView();
			MainForm.htNav.MainForm.frmRightDocked.RefreshBabyBasketUI();
			NavigateToBabyList();
			return true;
		}
		#endregion button and grid clicks

		/// <summary>
		/// Clean up any resources being used.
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

		#region Component Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(TrackingOptionsForm));
			this.tabCntlTrackingOption = new System.Windows.Forms.TabControl();
			this.ActionTabPage = new System.Windows.Forms.TabPage();
			this.PossibleActionPanel = new System.Windows.Forms.Panel();
			this.edit_panel = new System.Windows.Forms.Panel();
			this.calEditDateOccurred = new System.Windows.Forms.DateTimePicker();
			this.label2 = new System.Windows.Forms.Label();
			this.btnCancelEditNote = new System.Windows.Forms.Button();
			this.label1 = new System.Windows.Forms.Label();
			this.txtEditNote = new System.Windows.Forms.TextBox();
			this.btnSaveNote = new System.Windows.Forms.Button();
			this.lblCurrentStateValue = new System.Windows.Forms.Label();
			this.lblCurrentState = new System.Windows.Forms.Label();
			this.lblPossibleActions = new System.Windows.Forms.Label();
			this.reasonPnl = new System.Windows.Forms.Panel();
			this.pbxLetterIcon = new System.Windows.Forms.PictureBox();
			this.calDateOccurred = new System.Windows.Forms.DateTimePicker();
			this.chkBoxSkipProtocol = new System.Windows.Forms.CheckBox();
			this.btnNo = new System.Windows.Forms.Button();
			this.btnYes = new HiTrack_4_Win_PL.Controls.PulsingButtonCtl();
			this.lblMoveThisBaby = new System.Windows.Forms.Label();
			this.txtBoxReason = new System.Windows.Forms.TextBox();
			this.lblDateOccr = new System.Windows.Forms.Label();
			this.actionPnl = new System.Windows.Forms.Panel();
			this.resetTrckngOptions = new System.Windows.Forms.Button();
			this.chkFilterActions = new System.Windows.Forms.CheckBox();
			this.btnEditNote = new System.Windows.Forms.Button();
			this.lblStateHistory = new System.Windows.Forms.Label();
			this.dgdStateHistory = new System.Windows.Forms.DataGrid();
			this.lblAction = new System.Windows.Forms.Label();
			this.dgdPossibleAction = new System.Windows.Forms.DataGrid();
			this.TrackingStatusTabPage = new System.Windows.Forms.TabPage();
			this.btnEditStopT = new System.Windows.Forms.Button();
			this.lblChangeStatus = new System.Windows.Forms.Label();
			this.calTStatusDate = new System.Windows.Forms.DateTimePicker();
			this.lblDateOcTStatus = new System.Windows.Forms.Label();
			this.ddlTrackingStatus = new System.Windows.Forms.ComboBox();
			this.lblCurrentStatus = new System.Windows.Forms.Label();
			this.btnSave = new System.Windows.Forms.Button();
			this.lblStatusHistory = new System.Windows.Forms.Label();
			this.dgdStatusHistory = new System.Windows.Forms.DataGrid();
			this.pnlStopTEdit = new System.Windows.Forms.Panel();
			this.calDateStopTEdit = new System.Windows.Forms.DateTimePicker();
			this.lblDateStopTEdit = new System.Windows.Forms.Label();
			this.btnCancelStopTEdit = new System.Windows.Forms.Button();
			this.btnSaveStopTEdit = new System.Windows.Forms.Button();
			this.lblCurrentStatusValue = new System.Windows.Forms.Label();
			this.MainPanel.SuspendLayout();
			this.tabCntlTrackingOption.SuspendLayout();
			this.ActionTabPage.SuspendLayout();
			this.PossibleActionPanel.SuspendLayout();
			this.edit_panel.SuspendLayout();
			this.reasonPnl.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.pbxLetterIcon)).BeginInit();
			this.actionPnl.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.dgdStateHistory)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.dgdPossibleAction)).BeginInit();
			this.TrackingStatusTabPage.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.dgdStatusHistory)).BeginInit();
			this.pnlStopTEdit.SuspendLayout();
			this.SuspendLayout();
			// 
			// MainPanel
			// 
			this.MainPanel.Controls.Add(this.tabCntlTrackingOption);
			// 
			// tabCntlTrackingOption
			// 
			this.tabCntlTrackingOption.Controls.Add(this.ActionTabPage);
			this.tabCntlTrackingOption.Controls.Add(this.TrackingStatusTabPage);
			this.tabCntlTrackingOption.Location = new System.Drawing.Point(5, 5);
			this.tabCntlTrackingOption.Name = "tabCntlTrackingOption";
			this.tabCntlTrackingOption.SelectedIndex = 0;
			this.tabCntlTrackingOption.Size = new System.Drawing.Size(740, 610);
			this.tabCntlTrackingOption.TabIndex = 0;
			// 
			// ActionTabPage
			// 
			this.ActionTabPage.Controls.Add(this.PossibleActionPanel);
			this.ActionTabPage.Location = new System.Drawing.Point(4, 23);
			this.ActionTabPage.Name = "ActionTabPage";
			this.ActionTabPage.Size = new System.Drawing.Size(732, 583);
			this.ActionTabPage.TabIndex = 0;
			this.ActionTabPage.Text = "Actions";
			// 
			// PossibleActionPanel
			// 
			this.PossibleActionPanel.Controls.Add(this.edit_panel);
			this.PossibleActionPanel.Controls.Add(this.lblCurrentStateValue);
			this.PossibleActionPanel.Controls.Add(this.lblCurrentState);
			this.PossibleActionPanel.Controls.Add(this.lblPossibleActions);
			this.PossibleActionPanel.Controls.Add(this.reasonPnl);
			this.PossibleActionPanel.Controls.Add(this.actionPnl);
			this.PossibleActionPanel.Dock = System.Windows.Forms.DockStyle.Fill;
			this.PossibleActionPanel.Location = new System.Drawing.Point(0, 0);
			this.PossibleActionPanel.Name = "PossibleActionPanel";
			this.PossibleActionPanel.Size = new System.Drawing.Size(732, 583);
			this.PossibleActionPanel.TabIndex = 12;
			// 
			// edit_panel
			// 
			this.edit_panel.Controls.Add(this.calEditDateOccurred);
			this.edit_panel.Controls.Add(this.label2);
			this.edit_panel.Controls.Add(this.btnCancelEditNote);
			this.edit_panel.Controls.Add(this.label1);
			this.edit_panel.Controls.Add(this.txtEditNote);
			this.edit_panel.Controls.Add(this.btnSaveNote);
			this.edit_panel.Location = new System.Drawing.Point(425, 8);
			this.edit_panel.Name = "edit_panel";
			this.edit_panel.Size = new System.Drawing.Size(300, 224);
			this.edit_panel.TabIndex = 13;
			this.edit_panel.Visible = false;
			// 
			// calEditDateOccurred
			// 
			this.calEditDateOccurred.Location = new System.Drawing.Point(143, 157);
			this.calEditDateOccurred.Name = "calEditDateOccurred";
			this.calEditDateOccurred.Size = new System.Drawing.Size(150, 20);
			this.calEditDateOccurred.TabIndex = 11;
			// 
			// label2
			// 
			this.label2.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.label2.ForeColor = System.Drawing.Color.Black;
			this.label2.Location = new System.Drawing.Point(15, 160);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(123, 16);
			this.label2.TabIndex = 10;
			this.label2.Text = "Edit Entered Date:";
			// 
			// btnCancelEditNote
			// 
			this.btnCancelEditNote.Location = new System.Drawing.Point(221, 183);
			this.btnCancelEditNote.Name = "btnCancelEditNote";
			this.btnCancelEditNote.Size = new System.Drawing.Size(72, 23);
			this.btnCancelEditNote.TabIndex = 9;
			this.btnCancelEditNote.Text = "Cancel";
			this.btnCancelEditNote.Click += new System.EventHandler(this.btnCancelEditNote_Click);
			// 
			// label1
			// 
			this.label1.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.label1.ForeColor = System.Drawing.Color.Black;
			this.label1.Location = new System.Drawing.Point(9, 3);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(200, 16);
			this.label1.TabIndex = 8;
			this.label1.Text = "Edit Reason:";
			// 
			// txtEditNote
			// 
			this.txtEditNote.Location = new System.Drawing.Point(12, 24);
			this.txtEditNote.MaxLength = 250;
			this.txtEditNote.Multiline = true;
			this.txtEditNote.Name = "txtEditNote";
			this.txtEditNote.ScrollBars = System.Windows.Forms.ScrollBars.Both;
			this.txtEditNote.Size = new System.Drawing.Size(285, 122);
			this.txtEditNote.TabIndex = 7;
			// 
			// btnSaveNote
			// 
			this.btnSaveNote.Location = new System.Drawing.Point(143, 183);
			this.btnSaveNote.Name = "btnSaveNote";
			this.btnSaveNote.Size = new System.Drawing.Size(72, 23);
			this.btnSaveNote.TabIndex = 6;
			this.btnSaveNote.Text = "Save";
			this.btnSaveNote.Click += new System.EventHandler(this.btnSaveNote_Click);
			// 
			// lblCurrentStateValue
			// 
			this.lblCurrentStateValue.AutoSize = true;
			this.lblCurrentStateValue.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblCurrentStateValue.ForeColor = System.Drawing.Color.Blue;
			this.lblCurrentStateValue.Location = new System.Drawing.Point(120, 8);
			this.lblCurrentStateValue.Name = "lblCurrentStateValue";
			this.lblCurrentStateValue.Size = new System.Drawing.Size(47, 16);
			this.lblCurrentStateValue.TabIndex = 12;
			this.lblCurrentStateValue.Text = "label1";
			// 
			// lblCurrentState
			// 
			this.lblCurrentState.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblCurrentState.ForeColor = System.Drawing.Color.Black;
			this.lblCurrentState.Location = new System.Drawing.Point(8, 8);
			this.lblCurrentState.Name = "lblCurrentState";
			this.lblCurrentState.Size = new System.Drawing.Size(104, 16);
			this.lblCurrentState.TabIndex = 0;
			this.lblCurrentState.Text = "Current Action:";
			// 
			// lblPossibleActions
			// 
			this.lblPossibleActions.AutoSize = true;
			this.lblPossibleActions.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblPossibleActions.ForeColor = System.Drawing.Color.Black;
			this.lblPossibleActions.Location = new System.Drawing.Point(8, 32);
			this.lblPossibleActions.Name = "lblPossibleActions";
			this.lblPossibleActions.Size = new System.Drawing.Size(111, 16);
			this.lblPossibleActions.TabIndex = 2;
			this.lblPossibleActions.Text = "Possible Actions";
			// 
			// reasonPnl
			// 
			this.reasonPnl.Controls.Add(this.pbxLetterIcon);
			this.reasonPnl.Controls.Add(this.calDateOccurred);
			this.reasonPnl.Controls.Add(this.chkBoxSkipProtocol);
			this.reasonPnl.Controls.Add(this.btnNo);
			this.reasonPnl.Controls.Add(this.btnYes);
			this.reasonPnl.Controls.Add(this.lblMoveThisBaby);
			this.reasonPnl.Controls.Add(this.txtBoxReason);
			this.reasonPnl.Controls.Add(this.lblDateOccr);
			this.reasonPnl.Location = new System.Drawing.Point(8, 48);
			this.reasonPnl.Name = "reasonPnl";
			this.reasonPnl.Size = new System.Drawing.Size(696, 125);
			this.reasonPnl.TabIndex = 10;
			this.reasonPnl.Visible = false;
			// 
			// pbxLetterIcon
			// 
			this.pbxLetterIcon.Image = ((System.Drawing.Image)(resources.GetObject("pbxLetterIcon.Image")));
			this.pbxLetterIcon.Location = new System.Drawing.Point(88, 100);
			this.pbxLetterIcon.Name = "pbxLetterIcon";
			this.pbxLetterIcon.Size = new System.Drawing.Size(14, 14);
			this.pbxLetterIcon.TabIndex = 31;
			this.pbxLetterIcon.TabStop = false;
			this.pbxLetterIcon.Visible = false;
			// 
			// calDateOccurred
			// 
			this.calDateOccurred.Location = new System.Drawing.Point(368, 32);
			this.calDateOccurred.Name = "calDateOccurred";
			this.calDateOccurred.Size = new System.Drawing.Size(88, 20);
			this.calDateOccurred.TabIndex = 9;
			// 
			// chkBoxSkipProtocol
			// 
			this.chkBoxSkipProtocol.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.chkBoxSkipProtocol.ForeColor = System.Drawing.Color.Black;
			this.chkBoxSkipProtocol.Location = new System.Drawing.Point(7, 120);
			this.chkBoxSkipProtocol.Name = "chkBoxSkipProtocol";
			this.chkBoxSkipProtocol.Size = new System.Drawing.Size(360, 24);
			this.chkBoxSkipProtocol.TabIndex = 7;
			this.chkBoxSkipProtocol.Text = "Apply Protocol logic after taking Action";
			this.chkBoxSkipProtocol.Visible = false;
			// 
			// btnNo
			// 
			this.btnNo.Location = new System.Drawing.Point(248, 97);
			this.btnNo.Name = "btnNo";
			this.btnNo.Size = new System.Drawing.Size(72, 23);
			this.btnNo.TabIndex = 6;
			this.btnNo.Text = "Cancel";
			this.btnNo.Click += new System.EventHandler(this.btnNo_Click);
			// 
			// btnYes
			// 
			this.btnYes.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(242)), ((System.Byte)(230)), ((System.Byte)(211)));
			this.btnYes.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel);
			this.btnYes.Location = new System.Drawing.Point(10, 97);
			this.btnYes.Name = "btnYes";
			this.btnYes.PulseEnabled = false;
			this.btnYes.PulseRate = 2;
			this.btnYes.Size = new System.Drawing.Size(72, 23);
			this.btnYes.TabIndex = 5;
			this.btnYes.Text = "Proceed";
			this.btnYes.UseVisualStyleBackColor = false;
			this.btnYes.Click += new System.EventHandler(this.btnYes_Click);
			// 
			// lblMoveThisBaby
			// 
			this.lblMoveThisBaby.AutoSize = true;
			this.lblMoveThisBaby.Font = new System.Drawing.Font("Arial", 9.75F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic))), System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblMoveThisBaby.ForeColor = System.Drawing.Color.Black;
			this.lblMoveThisBaby.Location = new System.Drawing.Point(8, 8);
			this.lblMoveThisBaby.Name = "lblMoveThisBaby";
			this.lblMoveThisBaby.Size = new System.Drawing.Size(102, 16);
			this.lblMoveThisBaby.TabIndex = 4;
			this.lblMoveThisBaby.Text = "Move this baby";
			// 
			// txtBoxReason
			// 
			this.txtBoxReason.Location = new System.Drawing.Point(8, 32);
			this.txtBoxReason.MaxLength = 250;
			this.txtBoxReason.Multiline = true;
			this.txtBoxReason.Name = "txtBoxReason";
			this.txtBoxReason.ScrollBars = System.Windows.Forms.ScrollBars.Both;
			this.txtBoxReason.Size = new System.Drawing.Size(312, 56);
			this.txtBoxReason.TabIndex = 0;
			// 
			// lblDateOccr
			// 
			this.lblDateOccr.AutoSize = true;
			this.lblDateOccr.Font = new System.Drawing.Font("Arial", 9.75F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic))), System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblDateOccr.ForeColor = System.Drawing.Color.Black;
			this.lblDateOccr.Location = new System.Drawing.Point(372, 8);
			this.lblDateOccr.Name = "lblDateOccr";
			this.lblDateOccr.Size = new System.Drawing.Size(39, 16);
			this.lblDateOccr.TabIndex = 4;
			this.lblDateOccr.Text = "Date:";
			// 
			// actionPnl
			// 
			this.actionPnl.Controls.Add(this.resetTrckngOptions);
			this.actionPnl.Controls.Add(this.chkFilterActions);
			this.actionPnl.Controls.Add(this.btnEditNote);
			this.actionPnl.Controls.Add(this.lblStateHistory);
			this.actionPnl.Controls.Add(this.dgdStateHistory);
			this.actionPnl.Controls.Add(this.lblAction);
			this.actionPnl.Controls.Add(this.dgdPossibleAction);
			this.actionPnl.Location = new System.Drawing.Point(0, 208);
			this.actionPnl.Name = "actionPnl";
			this.actionPnl.Size = new System.Drawing.Size(704, 372);
			this.actionPnl.TabIndex = 11;
			// 
			// resetTrckngOptions
			// 
			this.resetTrckngOptions.Enabled = false;
			this.resetTrckngOptions.Location = new System.Drawing.Point(8, 346);
			this.resetTrckngOptions.Name = "resetTrckngOptions";
			this.resetTrckngOptions.Size = new System.Drawing.Size(170, 23);
			this.resetTrckngOptions.TabIndex = 15;
			this.resetTrckngOptions.Text = "Reset && Clear Tracking Options";
			this.resetTrckngOptions.Click += new System.EventHandler(this.resetTrckngOptions_Click);
			// 
			// chkFilterActions
			// 
			this.chkFilterActions.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.chkFilterActions.Checked = true;
			this.chkFilterActions.CheckState = System.Windows.Forms.CheckState.Checked;
			this.chkFilterActions.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.chkFilterActions.ForeColor = System.Drawing.Color.Black;
			this.chkFilterActions.Location = new System.Drawing.Point(490, 5);
			this.chkFilterActions.Name = "chkFilterActions";
			this.chkFilterActions.Size = new System.Drawing.Size(150, 24);
			this.chkFilterActions.TabIndex = 14;
			this.chkFilterActions.Text = "Su&ggested Actions";
			// 
			// btnEditNote
			// 
			this.btnEditNote.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
			this.btnEditNote.Enabled = false;
			this.btnEditNote.Location = new System.Drawing.Point(624, 337);
			this.btnEditNote.Name = "btnEditNote";
			this.btnEditNote.Size = new System.Drawing.Size(72, 23);
			this.btnEditNote.TabIndex = 13;
			this.btnEditNote.Text = "Edit";
			this.btnEditNote.Click += new System.EventHandler(this.btnEditNote_Click);
			// 
			// lblStateHistory
			// 
			this.lblStateHistory.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblStateHistory.ForeColor = System.Drawing.Color.Black;
			this.lblStateHistory.Location = new System.Drawing.Point(8, 200);
			this.lblStateHistory.Name = "lblStateHistory";
			this.lblStateHistory.Size = new System.Drawing.Size(112, 16);
			this.lblStateHistory.TabIndex = 5;
			this.lblStateHistory.Text = "History";
			// 
			// dgdStateHistory
			// 
			this.dgdStateHistory.DataMember = "";
			this.dgdStateHistory.HeaderForeColor = System.Drawing.SystemColors.ControlText;
			this.dgdStateHistory.Location = new System.Drawing.Point(8, 219);
			this.dgdStateHistory.Name = "dgdStateHistory";
			this.dgdStateHistory.Size = new System.Drawing.Size(688, 112);
			this.dgdStateHistory.TabIndex = 6;
			// 
			// lblAction
			// 
			this.lblAction.Font = new System.Drawing.Font("Arial", 9.75F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic))), System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblAction.ForeColor = System.Drawing.Color.Black;
			this.lblAction.Location = new System.Drawing.Point(8, 8);
			this.lblAction.Name = "lblAction";
			this.lblAction.Size = new System.Drawing.Size(296, 16);
			this.lblAction.TabIndex = 12;
			this.lblAction.Text = "To advance this baby select an action below.";
			// 
			// dgdPossibleAction
			// 
			this.dgdPossibleAction.DataMember = "";
			this.dgdPossibleAction.HeaderForeColor = System.Drawing.SystemColors.ControlText;
			this.dgdPossibleAction.Location = new System.Drawing.Point(8, 32);
			this.dgdPossibleAction.Name = "dgdPossibleAction";
			this.dgdPossibleAction.Size = new System.Drawing.Size(688, 168);
			this.dgdPossibleAction.TabIndex = 4;
			// 
			// TrackingStatusTabPage
			// 
			this.TrackingStatusTabPage.Controls.Add(this.btnEditStopT);
			this.TrackingStatusTabPage.Controls.Add(this.lblChangeStatus);
			this.TrackingStatusTabPage.Controls.Add(this.calTStatusDate);
			this.TrackingStatusTabPage.Controls.Add(this.lblDateOcTStatus);
			this.TrackingStatusTabPage.Controls.Add(this.ddlTrackingStatus);
			this.TrackingStatusTabPage.Controls.Add(this.lblCurrentStatus);
			this.TrackingStatusTabPage.Controls.Add(this.btnSave);
			this.TrackingStatusTabPage.Controls.Add(this.lblStatusHistory);
			this.TrackingStatusTabPage.Controls.Add(this.dgdStatusHistory);
			this.TrackingStatusTabPage.Controls.Add(this.pnlStopTEdit);
			this.TrackingStatusTabPage.Controls.Add(this.lblCurrentStatusValue);
			this.TrackingStatusTabPage.Location = new System.Drawing.Point(4, 23);
			this.TrackingStatusTabPage.Name = "TrackingStatusTabPage";
			this.TrackingStatusTabPage.Size = new System.Drawing.Size(732, 583);
			this.TrackingStatusTabPage.TabIndex = 1;
			this.TrackingStatusTabPage.Text = "Stop Tracking";
			// 
			// btnEditStopT
			// 
			this.btnEditStopT.Enabled = false;
			this.btnEditStopT.Location = new System.Drawing.Point(542, 294);
			this.btnEditStopT.Name = "btnEditStopT";
			this.btnEditStopT.Size = new System.Drawing.Size(72, 23);
			this.btnEditStopT.TabIndex = 14;
			this.btnEditStopT.Text = "Edit";
			this.btnEditStopT.Click += new System.EventHandler(this.btnEditStopT_Click);
			// 
			// lblChangeStatus
			// 
			this.lblChangeStatus.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblChangeStatus.ForeColor = System.Drawing.Color.Black;
			this.lblChangeStatus.Location = new System.Drawing.Point(6, 297);
			this.lblChangeStatus.Name = "lblChangeStatus";
			this.lblChangeStatus.Size = new System.Drawing.Size(128, 23);
			this.lblChangeStatus.TabIndex = 4;
			this.lblChangeStatus.Text = "Change Status  to:";
			// 
			// calTStatusDate
			// 
			this.calTStatusDate.Location = new System.Drawing.Point(358, 297);
			this.calTStatusDate.Name = "calTStatusDate";
			this.calTStatusDate.Size = new System.Drawing.Size(88, 20);
			this.calTStatusDate.TabIndex = 11;
			// 
			// lblDateOcTStatus
			// 
			this.lblDateOcTStatus.AutoSize = true;
			this.lblDateOcTStatus.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblDateOcTStatus.ForeColor = System.Drawing.Color.Black;
			this.lblDateOcTStatus.Location = new System.Drawing.Point(311, 297);
			this.lblDateOcTStatus.Name = "lblDateOcTStatus";
			this.lblDateOcTStatus.Size = new System.Drawing.Size(41, 16);
			this.lblDateOcTStatus.TabIndex = 10;
			this.lblDateOcTStatus.Text = "Date:";
			// 
			// ddlTrackingStatus
			// 
			this.ddlTrackingStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ddlTrackingStatus.Font = new System.Drawing.Font("Arial", 10F);
			this.ddlTrackingStatus.Location = new System.Drawing.Point(140, 294);
			this.ddlTrackingStatus.Name = "ddlTrackingStatus";
			this.ddlTrackingStatus.Size = new System.Drawing.Size(152, 24);
			this.ddlTrackingStatus.TabIndex = 5;
			// 
			// lblCurrentStatus
			// 
			this.lblCurrentStatus.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblCurrentStatus.ForeColor = System.Drawing.Color.Black;
			this.lblCurrentStatus.Location = new System.Drawing.Point(6, 8);
			this.lblCurrentStatus.Name = "lblCurrentStatus";
			this.lblCurrentStatus.Size = new System.Drawing.Size(102, 16);
			this.lblCurrentStatus.TabIndex = 1;
			this.lblCurrentStatus.Text = "Current Status:";
			// 
			// btnSave
			// 
			this.btnSave.Location = new System.Drawing.Point(461, 295);
			this.btnSave.Name = "btnSave";
			this.btnSave.Size = new System.Drawing.Size(75, 23);
			this.btnSave.TabIndex = 6;
			this.btnSave.Text = "Save";
			this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
			// 
			// lblStatusHistory
			// 
			this.lblStatusHistory.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblStatusHistory.ForeColor = System.Drawing.Color.Black;
			this.lblStatusHistory.Location = new System.Drawing.Point(6, 35);
			this.lblStatusHistory.Name = "lblStatusHistory";
			this.lblStatusHistory.Size = new System.Drawing.Size(213, 16);
			this.lblStatusHistory.TabIndex = 2;
			this.lblStatusHistory.Text = "Status History";
			// 
			// dgdStatusHistory
			// 
			this.dgdStatusHistory.DataMember = "";
			this.dgdStatusHistory.HeaderForeColor = System.Drawing.SystemColors.ControlText;
			this.dgdStatusHistory.Location = new System.Drawing.Point(6, 54);
			this.dgdStatusHistory.Name = "dgdStatusHistory";
			this.dgdStatusHistory.Size = new System.Drawing.Size(688, 240);
			this.dgdStatusHistory.TabIndex = 3;
			this.dgdStatusHistory.Enter += new System.EventHandler(this.dgdStatusHistory_Enter);
			this.dgdStatusHistory.Leave += new System.EventHandler(this.dgdStatusHistory_Leave);
			// 
			// pnlStopTEdit
			// 
			this.pnlStopTEdit.Controls.Add(this.calDateStopTEdit);
			this.pnlStopTEdit.Controls.Add(this.lblDateStopTEdit);
			this.pnlStopTEdit.Controls.Add(this.btnCancelStopTEdit);
			this.pnlStopTEdit.Controls.Add(this.btnSaveStopTEdit);
			this.pnlStopTEdit.Location = new System.Drawing.Point(9, 417);
			this.pnlStopTEdit.Name = "pnlStopTEdit";
			this.pnlStopTEdit.Size = new System.Drawing.Size(300, 68);
			this.pnlStopTEdit.TabIndex = 14;
			this.pnlStopTEdit.Visible = false;
			// 
			// calDateStopTEdit
			// 
			this.calDateStopTEdit.Location = new System.Drawing.Point(138, 4);
			this.calDateStopTEdit.Name = "calDateStopTEdit";
			this.calDateStopTEdit.Size = new System.Drawing.Size(150, 20);
			this.calDateStopTEdit.TabIndex = 11;
			// 
			// lblDateStopTEdit
			// 
			this.lblDateStopTEdit.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblDateStopTEdit.ForeColor = System.Drawing.Color.Black;
			this.lblDateStopTEdit.Location = new System.Drawing.Point(9, 4);
			this.lblDateStopTEdit.Name = "lblDateStopTEdit";
			this.lblDateStopTEdit.Size = new System.Drawing.Size(123, 16);
			this.lblDateStopTEdit.TabIndex = 10;
			this.lblDateStopTEdit.Text = "Edit Entered Date:";
			// 
			// btnCancelStopTEdit
			// 
			this.btnCancelStopTEdit.Location = new System.Drawing.Point(216, 30);
			this.btnCancelStopTEdit.Name = "btnCancelStopTEdit";
			this.btnCancelStopTEdit.Size = new System.Drawing.Size(72, 23);
			this.btnCancelStopTEdit.TabIndex = 9;
			this.btnCancelStopTEdit.Text = "Cancel";
			this.btnCancelStopTEdit.Click += new System.EventHandler(this.btnCancelStopTEdit_Click);
			// 
			// btnSaveStopTEdit
			// 
			this.btnSaveStopTEdit.Location = new System.Drawing.Point(138, 30);
			this.btnSaveStopTEdit.Name = "btnSaveStopTEdit";
			this.btnSaveStopTEdit.Size = new System.Drawing.Size(72, 23);
			this.btnSaveStopTEdit.TabIndex = 6;
			this.btnSaveStopTEdit.Text = "Save";
			this.btnSaveStopTEdit.Click += new System.EventHandler(this.btnSaveStopTEdit_Click);
			// 
			// lblCurrentStatusValue
			// 
			this.lblCurrentStatusValue.AutoSize = true;
			this.lblCurrentStatusValue.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblCurrentStatusValue.ForeColor = System.Drawing.Color.Blue;
			this.lblCurrentStatusValue.Location = new System.Drawing.Point(112, 8);
			this.lblCurrentStatusValue.Name = "lblCurrentStatusValue";
			this.lblCurrentStatusValue.Size = new System.Drawing.Size(0, 16);
			this.lblCurrentStatusValue.TabIndex = 7;
			// 
			// TrackingOptionsForm
			// 
			this.ClientSize = new System.Drawing.Size(1024, 768);
			this.Name = "TrackingOptionsForm";
			this.MainPanel.ResumeLayout(false);
			this.tabCntlTrackingOption.ResumeLayout(false);
			this.ActionTabPage.ResumeLayout(false);
			this.PossibleActionPanel.ResumeLayout(false);
			this.PossibleActionPanel.PerformLayout();
			this.edit_panel.ResumeLayout(false);
			this.edit_panel.PerformLayout();
			this.reasonPnl.ResumeLayout(false);
			this.reasonPnl.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.pbxLetterIcon)).EndInit();
			this.actionPnl.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.dgdStateHistory)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.dgdPossibleAction)).EndInit();
			this.TrackingStatusTabPage.ResumeLayout(false);
			this.TrackingStatusTabPage.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.dgdStatusHistory)).EndInit();
			this.pnlStopTEdit.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion
		/// <summary>
		/// Resizes certian parts of the form on this form being resized
		/// </summary>
		private void TrackingOptionsForm_Resize(object sender, System.EventArgs e)
		{
			// The tab control fills the client area less a 20-pixel height margin and a 30-pixel
			// width margin.
			tabCntlTrackingOption.Height = ClientRectangle.Height - 20;
			tabCntlTrackingOption.Width = ClientRectangle.Width - 30;
			
			reasonPnl.Width = tabCntlTrackingOption.Width - reasonPnl.Location.X;
			actionPnl.Width = tabCntlTrackingOption.Width - actionPnl.Location.X;
			
			// With the confirmation panel showing, its height is also taken off. For example, a
			// tab height of 590 gives 590−56−125−8 = 401, or 590−56−8 = 526 when it is hidden.
			if (reasonPnl.Visible)
				actionPnl.Height = tabCntlTrackingOption.Height - REASON_PANEL_LOCATION.Y - reasonPnl.Height - 8;
			else
				actionPnl.Height = tabCntlTrackingOption.Height - REASON_PANEL_LOCATION.Y - 8;

			// The two grids split the remaining height equally, with integer division. With
			// actionPnl 526, labels 16 and button 23: (526−16−23−16)/2−30 = 235−30 = 205.
			int workingSpace = (actionPnl.Height - lblStateHistory.Height - btnEditNote.Height - lblAction.Height)/2 - 30;
			dgdPossibleAction.Height = workingSpace;
			// The history label sits 4 pixels below the action grid, and the history grid 4 pixels
			// below that label.
			lblStateHistory.Location = new Point(lblStateHistory.Location.X,dgdPossibleAction.Location.Y +dgdPossibleAction.Height +4);
			dgdStateHistory.Location = new Point(dgdStateHistory.Location.X, lblStateHistory.Location.Y + lblStateHistory.Height + 4);
			dgdStateHistory.Height = workingSpace; 
			// Edit is right-aligned and Reset left-aligned, both 5 pixels below the history grid.
			btnEditNote.Location = new System.Drawing.Point(dgdStateHistory.Width - btnEditNote.Width, dgdStateHistory.Location.Y + dgdStateHistory.Height + 5);
			resetTrckngOptions.Location = new System.Drawing.Point(10, dgdStateHistory.Location.Y + dgdStateHistory.Height + 5);
			// The filter checkbox is kept flush with the action grid's right edge.
			chkFilterActions.Location = new Point(dgdPossibleAction.Width + dgdPossibleAction.Location.X - chkFilterActions.Width, chkFilterActions.Location.Y);

			// The status grid grows to fill the page, leaving room for the combo box plus 40
			// pixels below it.
			dgdStatusHistory.Height = tabCntlTrackingOption.Height - dgdStatusHistory.Location.Y - ddlTrackingStatus.Height - 40;
			lblChangeStatus.Location = new Point(lblChangeStatus.Location.X, dgdStatusHistory.Location.Y + dgdStatusHistory.Height + 6);
			// The combo box sits 2 pixels above its label; Save, Edit, the date picker and its
			// label line up on the same row.
			ddlTrackingStatus.Location = new Point(ddlTrackingStatus.Location.X, lblChangeStatus.Location.Y - 2);
			this.btnSave.Location = new Point(btnSave.Location.X, ddlTrackingStatus.Location.Y);
			this.btnEditStopT.Location = new Point(btnEditStopT.Location.X, ddlTrackingStatus.Location.Y);
			this.calTStatusDate.Location = new Point(calTStatusDate.Location.X, lblChangeStatus.Location.Y);
			this.lblDateOcTStatus.Location = new Point(lblDateOcTStatus.Location.X, lblChangeStatus.Location.Y);
		}

		private void btnEditNote_Click(object sender, System.EventArgs e)
		{
			DataRowView row;
			try
			{
				// Reading Current can throw when the grid's current row no longer exists in the
				// source; the edit is then silently skipped.
				row = (DataRowView)HTCurrencyManager.Current;
			}
			catch (IndexOutOfRangeException) // dgdStateHistory.Current can be a row that's no longer available
			{
				return;
			}

			if (row == null)
				return;

			// The editor overlays the spot where actionPnl sits, and actionPnl itself is hidden by
			// SetNoteEditMode.
			this.edit_panel.Location = this.actionPnl.Location;
			SetNoteEditMode(true,(string)row.Row["ToStateDesc"]);
			// A null reason becomes empty text. A null entered date leaves the picker holding its
			// previous value.
			if (!row.Row.IsNull("reason"))
				this.txtEditNote.Text = (string)row.Row["reason"];
			else
				this.txtEditNote.Text = "";

			if (!row.Row.IsNull("entered_datetime"))
				this.calEditDateOccurred.Value = (DateTime)row.Row["entered_datetime"];
		}

		private void btnSaveNote_Click(object sender, System.EventArgs e)
		{
			this.SaveNote();
		}

		private void SetNoteEditMode(bool note_edit_mode, string description)
		{
			// Shows the editor in place of the action panel and disables the history grid, so the
			// row SaveNote reads through HTCurrencyManager cannot change mid-edit.
			actionPnl.Visible = !note_edit_mode;
			edit_panel.Visible = note_edit_mode;
			dgdStateHistory.Enabled = !note_edit_mode;
			this.lblCurrentState.Visible = this.actionPnl.Visible;
			this.lblCurrentStateValue.Visible = this.actionPnl.Visible;
			if (!note_edit_mode)
				lblPossibleActions.Text = "Possible Actions";
			else
				lblPossibleActions.Text = "Note for Move to: " + description;
			setAcceptCancelBtns();
		}

		private void btnCancelEditNote_Click(object sender, System.EventArgs e)
		{
			// Leaves edit mode without saving; the typed text stays in the editor but is
			// overwritten on the next edit.
			SetNoteEditMode(false,"");
		}

		/// <summary>
		/// Returns whether the form may be left. If an editor is open, the user is prompted: Yes
		/// saves and returns the save result, No discards and returns true, and any other answer
		/// returns false.
		/// </summary>
		public override bool ValidateForm()
		{
			if (edit_panel.Visible)
			{
				DialogResult result = CommonFunctions.ValidationPrompt("a tracking history entry");
				if (result == DialogResult.Yes)
					return this.SaveNote();
				else
					return result == DialogResult.No;
			}
			else if (reasonPnl.Visible)
			{
				DialogResult result = CommonFunctions.ValidationPrompt("a tracking action");
				if (result == DialogResult.Yes)
					return SaveTrackingEntry();
				else
					return result == DialogResult.No;
			}
			else
			{
				return true;
			}
		}

		private void dgdStateHistory_DoubleClick(object sender, EventArgs e)
		{
			// The null arguments are never read by the edit handler.
			btnEditNote_Click(null, null);
		}

		private void resetTrckngOptions_Click(object sender, EventArgs e)
		{
			// Asks for confirmation, because this clears the history and cannot be undone.
			DialogResult dr = MessageBox.Show("This option will clear the baby's Tracking History and reset the record back to the beginning folder of your protocol. " +
				"A copy of the cleared data will be logged in Notes. This action is not reversible. Do you want to proceed?", "HI*TRACK", MessageBoxButtons.YesNo);
		
			if (dr == DialogResult.Yes)
			{
				try
				{
					// The status history is copied into a note before the history is deleted. If
					// any step throws, its message is shown and the later steps do not run.
					baby.ConvertTrackingStatusToNote(MainForm.Session.Baby.Id);
					baby.DeleteTrackingHistory(MainForm.Session.Baby.Id);
					bool Iscached = false;
					// Reloads the protocol without cache and without automatic transitions, then
					// returns to the baby list with the header's file-folder icon hidden.
					CommonFunctions.UpdateProtocol(ref Iscached,false);
					MainForm.Session.BabyList.bReloadBabyList = true;
					MainForm.htNav.MainForm.frmAction.FileFolderVisible = false;
					MainForm.htNav.MainForm.frmHeader.FileFolderIconVisible = false;
					MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.BabyList);
				}
				catch (Exception ex)
				{
					MessageBox.Show(ex.Message);
				}
			}
		}

		private void btnSaveStopTEdit_Click(object sender, System.EventArgs e)
		{
			DataRowView row = (DataRowView)HTStopTCurrencyManager.Current;
			// Only the entered date of the selected status-history row is changed.
			bool success = baby.ModifyStatusHistoryDateTime((Guid)row["id"], this.calDateStopTEdit.Value);

			// Do this to ensure the protocol has reloaded the new mods for any resulting state transitions
			bool Iscached = true;
			// Runs even when the save fails; on failure the editor stays open.
			CommonFunctions.UpdateProtocol(ref Iscached);

			if (success)
			{
				SetStopTEditMode(false,"");
				BindControlsToDatabase();
			}
		}

		private void btnCancelStopTEdit_Click(object sender, System.EventArgs e)
		{
			SetStopTEditMode(false,"");
		}

		private void btnEditStopT_Click(object sender, System.EventArgs e)
		{
			DataRowView row;
			try
			{
				row = (DataRowView)HTStopTCurrencyManager.Current;
			}
			catch (IndexOutOfRangeException) // dgdStatusHistory.Current can be a row that's no longer available
			{
				return;
			}

			if (row == null)
				return;

			// Reuses actionPnl's coordinates from the Actions tab as this panel's position on the
			// Stop Tracking tab.
			this.pnlStopTEdit.Location = this.actionPnl.Location;
			SetStopTEditMode(true,(string)row.Row["ToStatusDesc"]);
			if (!row.Row.IsNull("entered_datetime"))
			{
				try
				{
					// DateTimePicker throws when the value is outside its MinDate (date of birth)
					// or MaxDate. An out-of-range stored date falls back to now.
					this.calDateStopTEdit.Value = (DateTime)row.Row["entered_datetime"];
				}
				catch
				{
					this.calDateStopTEdit.Value = System.DateTime.Now;
				}
			}
		}

		private void SetStopTEditMode(bool edit_mode, string description)
		{
			// Hides everything else on the page, including the grid, while the date editor is
			// open, and changes the history label to name the status being edited.
			pnlStopTEdit.Visible = edit_mode;
			this.lblCurrentStatusValue.Visible = !edit_mode;
			this.lblChangeStatus.Visible = !edit_mode;
			this.ddlTrackingStatus.Visible = !edit_mode;
			this.lblDateOcTStatus.Visible = !edit_mode;
			this.calTStatusDate.Visible = !edit_mode;
			this.btnSave.Visible = !edit_mode;
			this.btnEditStopT.Visible = !edit_mode;
			dgdStatusHistory.Enabled = !edit_mode;
			dgdStatusHistory.Visible = !edit_mode;
			this.lblCurrentStatus.Visible = !edit_mode;
			if (!edit_mode)
				this.lblStatusHistory.Text = "Status History";
			else
				lblStatusHistory.Text = "Date for Move to: " + description;
			setAcceptCancelBtns();
		}

		private void dgdStatusHistory_DoubleClick(object sender, System.EventArgs e)
		{
			btnEditStopT_Click(null,null);
		}

		private void dgdStatusHistory_Click(object sender, System.EventArgs e)
		{
			// Mirrors dgdStateHistory_Click: a current row highlights fully and enables the status
			// Edit button, and no current row disables it.
			if (dgdStatusHistory.CurrentRowIndex > -1 )
			{
				dgdStatusHistory.UnSelect(dgdStatusHistory.CurrentRowIndex);
				dgdStatusHistory.Select(dgdStatusHistory.CurrentRowIndex);
				btnEditStopT.Enabled = true;
			}
			else
			{
				btnEditStopT.Enabled = false;
			}
		}

		private void dgdStatusHistory_Enter(object sender, EventArgs e)
		{
			// While the status grid has focus, Enter opens the date editor for the selected row.
			this.AcceptButton = this.btnEditStopT;
			this.CancelButton = null;
		}

		private void dgdStatusHistory_Leave(object sender, EventArgs e)
		{
			// Leaving the grid restores the tab's usual Accept/Cancel mapping.
			this.setAcceptCancelBtns();
		}
	}
}

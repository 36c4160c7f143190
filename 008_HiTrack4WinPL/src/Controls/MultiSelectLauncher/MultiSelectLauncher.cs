/*
 * A compact control that shows a read-only, comma-separated summary of selected items beside a
 * "..." button that opens a modal popup for editing the selection. BindData must be called first:
 * it builds a GroupBuilder from the in-group and not-in-group data sets, keeps a copy of any "not
 * visible" selected items, and assembles the fixed-size popup. The popup's Close button hides the
 * dialog and rebuilds the summary text from the GroupBuilder's in-group rows plus the not-visible
 * rows. When the dialog returns, the launcher raises SelectionChanged.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Data;
using System.Windows.Forms;

using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Controls.MultiSelectLauncher
{
	public class MultiSelectLauncher : UserControl
	{
		public delegate void SelectionChangedEventHandler();
		/// <summary>
		/// Raised after every close of the popup, whether or not the selection was actually edited.
		/// </summary>
		public event SelectionChangedEventHandler SelectionChanged;
		/// <summary>
		/// The popup's fixed size in pixels, also used to size the GroupBuilder and the alert
		/// label.
		/// </summary>
		private const int POPUP_WIDTH = 480;
		private const int POPUP_HEIGHT = 470;
		private const int GROUPBUILDER_LOCATION_X = 0;
		private const int GROUPBUILDER_LOCATION_Y = 0;
		
		private TextBox txtSelection;
		private Button btnLaunchPopup;
		private GroupBuilder gbGroupBuilder;
		private string strDisplayMember;
		
		private Form Popup = new Form();
		/// <summary>
		/// Selected items that the popup does not list. They still appear in the summary text and
		/// count toward the blank check.
		/// </summary>
		private DataSet dsNotVisible = new DataSet();
		private System.ComponentModel.Container components = null;
		
		#region colors
		public Color BackColorForControl
		{
			get { return txtSelection.BackColor; }
			set { txtSelection.BackColor = value; }
		}
		#endregion colors
		
		
		/// <summary>
		/// Default Constructor
		/// </summary>
		public MultiSelectLauncher()
		{
			//
			// The InitializeComponent() call is required for Windows Forms designer support.
			//
			InitializeComponent();
			txtSelection.BackColor = Color.White;
			txtSelection.ForeColor = Color.Black;
		}
		
		/// <summary>
		/// Set data within the control
		/// </summary>
		/// <param name="InGroup"></param>
		/// <param name="NotInGroup"></param>
		/// <param name="DisplayMember"></param>
		/// <param name="ValueMember"></param>
		/// <param name="InGroupCaption"></param>
		/// <param name="NotInGroupCaption"></param>
		/// <param name="PopupTitle"></param>
		/// <param name="AlphabeticalSortInGroup"></param>
		/// <param name="AlphabeticalSortNotInGroup"></param>
		public void BindData(DataSet InGroup, DataSet NotInGroup, string DisplayMember, string ValueMember,
		                     string InGroupCaption, string NotInGroupCaption, string PopupTitle, bool AlphabeticalSortInGroup, bool AlphabeticalSortNotInGroup)
		{
			// Passes an empty DataSet with no tables, so the NotVisible checks below skip the copy
			// and the alert text.
			BindData(InGroup, NotInGroup, new DataSet(), DisplayMember, ValueMember, InGroupCaption, NotInGroupCaption, PopupTitle,
			         AlphabeticalSortInGroup, AlphabeticalSortNotInGroup);
		}
		
		/// <summary>
		/// Set data within the control
		/// </summary>
		/// <param name="InGroup"></param>
		/// <param name="NotInGroup"></param>
		/// <param name="NotVisible"></param>
		/// <param name="DisplayMember"></param>
		/// <param name="ValueMember"></param>
		/// <param name="InGroupCaption"></param>
		/// <param name="NotInGroupCaption"></param>
		/// <param name="PopupTitle"></param>
		/// <param name="AlphabeticalSortInGroup"></param>
		/// <param name="AlphabeticalSortNotInGroup"></param>
		public void BindData(DataSet InGroup, DataSet NotInGroup, DataSet NotVisible, string DisplayMember, string ValueMember, 
		                     string InGroupCaption, string NotInGroupCaption, string PopupTitle, bool AlphabeticalSortInGroup, bool AlphabeticalSortNotInGroup)
		{
			this.strDisplayMember = DisplayMember;
			// A copy is taken only when the argument has tables. Otherwise dsNotVisible keeps
			// whatever it held before this call.
			if (NotVisible.Tables.Count > 0) this.dsNotVisible = NotVisible.Copy();
			gbGroupBuilder = new GroupBuilder(InGroup, DisplayMember, ValueMember, NotInGroup, InGroupCaption, NotInGroupCaption);
			gbGroupBuilder.AlphabeticalSortInGroup = AlphabeticalSortInGroup;
			gbGroupBuilder.AlphabeticalSortNotInGroup = AlphabeticalSortNotInGroup;
			gbGroupBuilder.Location = new Point(GROUPBUILDER_LOCATION_X, GROUPBUILDER_LOCATION_Y);
			gbGroupBuilder.Width = POPUP_WIDTH;
			
			Button pCloseButton = new Button();
			pCloseButton.Text = "Close";
			CommonFunctions.ApplyButtonTemplate(ref pCloseButton);
			// Right-aligns the button 25 pixels from the popup edge. For example, a 75-pixel-wide
			// button lands at x = 480 - 75 - 25 = 380.
			pCloseButton.Location = new System.Drawing.Point(POPUP_WIDTH-pCloseButton.Width-25, 400);
			pCloseButton.Anchor = AnchorStyles.Right;
			pCloseButton.Click += CloseButton_Click;
			
			//Create form
			Popup = new Form();
			// Each call builds a fresh form, so rebinding replaces the previous popup and
			// GroupBuilder.
			Popup.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
			Popup.MinimizeBox = false;
			Popup.MaximizeBox = false;
			// With ControlBox off the title bar shows no buttons. The Close button added here is
			// the visible way to dismiss the dialog.
			Popup.ControlBox = false;
			Popup.Text = PopupTitle;
			// Setting the minimum and maximum to the same size stops the popup from being resized.
			Popup.MaximumSize = Popup.MinimumSize = new System.Drawing.Size(POPUP_WIDTH, POPUP_HEIGHT);
			Popup.WindowState = FormWindowState.Normal;
			Popup.StartPosition = FormStartPosition.CenterParent;
			
			Popup.Controls.Add(gbGroupBuilder);
			Popup.Controls.Add(pCloseButton);
			Label lblAlert = new Label();
			lblAlert.Location = new Point(GROUPBUILDER_LOCATION_X, gbGroupBuilder.Location.Y + gbGroupBuilder.Height + 5);
			lblAlert.Width = POPUP_WIDTH;
			// The label takes the vertical space left between the bottom of the GroupBuilder and
			// the Close button, with 20 pixels of margin.
			lblAlert.Height = POPUP_HEIGHT - gbGroupBuilder.Height - pCloseButton.Height - 20;
			CommonFunctions.ApplyLabelTemplate(ref lblAlert);
			Popup.Controls.Add(lblAlert);
			
			if (NotVisible.Tables.Count > 0 && NotVisible.Tables[0].Rows.Count > 0)
			{
				string strNames = string.Empty;
				foreach(DataRow row in NotVisible.Tables[0].Rows)
					strNames += row[DisplayMember].ToString() + ", ";
				// Drops the trailing ", " left by the loop, so "A, B, " becomes "A, B".
				strNames = strNames.Remove(strNames.Length-2, 2);
				lblAlert.Text = "These items are selected, but marked to not show:\n" + strNames;
			}

			RefreshTextBox();
		}
		
		/// <summary>
		/// Update the text in the text box to list all items in the in-group
		/// </summary>
		private void RefreshTextBox()
		{
			// Reads Tables[0] of the GroupBuilder's in-group set, so BindData must have run. With
			// no rows in either set, the box shows "[blank]".
			if (GetNumberOfInGroupItems + GetNumberOfInvisibleGroupItems == 0)
				txtSelection.Text = "[blank]";
			else
			{
				txtSelection.Text = string.Empty;
				DataRow row;
				// In-group items are listed first, followed by the not-visible items, all joined
				// with ", ".
				foreach(DataRow tempRow in gbGroupBuilder.InGroupDataSet.Tables[0].Rows)
				{
					row = tempRow;
					txtSelection.Text += row[strDisplayMember] + ", ";
				}
				if (dsNotVisible.Tables.Count > 0)
				{
					foreach(DataRow tempRow in dsNotVisible.Tables[0].Rows)
					{
						row = tempRow;
						txtSelection.Text += row[strDisplayMember] + ", ";
					}
				}
				// At least one row was appended (the count check above guarantees it), so there is
				// always a trailing ", " to strip here.
				txtSelection.Text = txtSelection.Text.Remove(txtSelection.Text.Length-2, 2);
			}
		}
		
		#region Properties
		public DataSet GetInGroup
		{
			get { return gbGroupBuilder.InGroupDataSet; }
		}
		
		public DataSet GetNotInGroup
		{
			get { return gbGroupBuilder.NotInGroupDataSet; }
		}
		
		public DataSet GetNotVisible
		{
			get { return dsNotVisible; }
		}
		
		public int GetNumberOfInGroupItems
		{
			// Assumes the in-group data set has at least one table.
			get { return gbGroupBuilder.InGroupDataSet.Tables[0].Rows.Count; }
		}
		
		public int GetNumberOfNotInGroupItems
		{
			get { return gbGroupBuilder.NotInGroupDataSet.Tables[0].Rows.Count; }
		}
		
		public int GetNumberOfInvisibleGroupItems
		{
			// Returns 0 when no not-visible data was bound, because the default DataSet has no
			// tables.
			get { return dsNotVisible.Tables.Count > 0 ? dsNotVisible.Tables[0].Rows.Count : 0; }
		}
		#endregion Properties

		#region Custom code
		/// <summary>
		///  Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing ) {
				if(components != null) {
					
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}
		#endregion
		
		///<summary>
		/// This method is required for Windows Forms designer support.
		/// Do not change the method contents inside the source code editor. The Forms designer might
		/// not be able to load this method if it was changed manually.
		///</summary>
		private void InitializeComponent()
		{
			this.txtSelection = new System.Windows.Forms.TextBox();
			this.btnLaunchPopup = new System.Windows.Forms.Button();
			
			this.SuspendLayout();
			
			// 
			// txtSelection
			// 
			this.txtSelection.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right)));
			this.txtSelection.Font = new System.Drawing.Font("Arial", 9.75F,
				System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.txtSelection.Location = new System.Drawing.Point(0, 0);
			this.txtSelection.Name = "txtSelection";
			this.txtSelection.ReadOnly = true;
			this.txtSelection.Size = new System.Drawing.Size(132, 22);
			this.txtSelection.TabIndex = 0;
			this.txtSelection.Text = "";
			// 
			// btnLaunchPopup
			// 
			this.btnLaunchPopup.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Right)));
			this.btnLaunchPopup.Location = new System.Drawing.Point(136, 0);
			this.btnLaunchPopup.Name = "btnLaunchPopup";
			this.btnLaunchPopup.Size = new System.Drawing.Size(24, 21);
			this.btnLaunchPopup.TabIndex = 1;
			this.btnLaunchPopup.Text = "...";
			this.btnLaunchPopup.Click += new System.EventHandler(this.btnLaunchPopup_Click);
			// 
			// MultiSelectLauncher
			// 
			this.Controls.Add(this.btnLaunchPopup);
			this.Controls.Add(this.txtSelection);
			this.Name = "MultiSelectLauncher";
			this.Size = new System.Drawing.Size(160, 24);
			
			this.ResumeLayout(false);
		}
		void btnLaunchPopup_Click(object sender, EventArgs e)
		{
			// Guards against opening the popup before BindData has built the GroupBuilder.
			if (gbGroupBuilder == null || Popup == null)
			{
				MessageBox.Show("BindData() Function needs to be called on MultiSelectLauncher control.\n\nThis is a programming bug!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
				return;
			}
			// Blocks until the Close button closes the dialog.
			Popup.ShowDialog();
			if (SelectionChanged != null)
				SelectionChanged();
		}
		
		/// <summary>
		/// Close button pressed
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		void CloseButton_Click(object sender, EventArgs e)
		{
			// A form shown with ShowDialog is hidden rather than disposed on Close, so the same
			// popup and its GroupBuilder state can be shown again.
			Popup.Close();
			// Runs before ShowDialog returns in btnLaunchPopup_Click, so SelectionChanged handlers
			// see the updated summary text.
			RefreshTextBox();
		}
	}
}

using System;
using System.Data;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Collections.Specialized;

using HiTrack_4.BusinessLayer.Exceptions;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Controls
{
	/// <summary>
	/// Two bound checklists, the group list and the not-in-group list, each backed by Tables[0] of
	/// its own data set. Every move edits those tables, settles them with AcceptChanges and rebinds
	/// both lists, so the data sets hold what is on screen.
	/// </summary>
	public class GroupBuilder : System.Windows.Forms.UserControl
	{
		private int maxItemsInSelectedGroup = 0; // 0 implies no restrictions
		private int minItemsInSelectedGroup = 0;
		private bool allowAllInsertsAndDeletes = true;
		private bool firstTimeMaxWarning = true; //Used to display a warning only on first time
		private bool firstTimeMinWarning = true; //Used to display a warning only on first time
		public bool AlphabeticalSortNotInGroup = true;
		public bool AlphabeticalSortInGroup = true;
		private string strNotInGroupCaption = string.Empty;
		private string strInGroupCaption = string.Empty;

	    private bool bShowCountInGroup = false;
		private bool bShowCountNotInGroup = false;

		/// <summary>
		/// Starting list height; HeightofBoxes and StretchControl change it later.
		/// </summary>
		private const int height = 190;
		/// <summary>
		/// Value of the min and max fields that means no limit.
		/// </summary>
		private const int NO_RESTRICTION=0;

		private System.Windows.Forms.Button btnInsertInGroup;
		private System.Windows.Forms.Button btnRemoveFromGroup;

		#region Required designer variable

		private System.ComponentModel.IContainer components = null;

		private DataBoundCheckedListBox chkLstBoxInGrpItems;
		private DataBoundCheckedListBox chkLstBoxNotInGrpItems;
		private System.Windows.Forms.Label lblInGroup;
		private System.Windows.Forms.Label lblNotInGroup;
		private System.Data.DataSet dsInGroup = null;
		private System.Data.DataSet dsNotInGroup = null;
		private string displayMember = null;
		private string valueMember = null;
		private string valueToUseForItemHover = null;
		private System.Windows.Forms.Button btnInsertAll;
		private System.Windows.Forms.Button btnClearGroup;
		private System.Windows.Forms.ToolTip toolTip1;
		private System.Windows.Forms.Label lblOnHover;
		private System.Windows.Forms.Button btnUp;
		private System.Windows.Forms.Button btnDown;
		#endregion

		public GroupBuilder()
		{
			InitializeComponent();
			Initialize();
			// LoadGroupBuilder calls Trim on this value, so it must not be left null.
			this.valueToUseForItemHover = string.Empty;
		}

		public GroupBuilder(System.Data.DataSet dsInGroup,
			string displayMember, 
			string valueMember, 
			string valueToUseForItemHover, 
			System.Data.DataSet dsNotInGroup,
			string inGroupCaption,
			string notInGroupCaption)
		{
			// The designer controls must exist before Initialize positions them, and Initialize
			// creates the list boxes that LoadGroupBuilder binds, so this order matters.
			InitializeComponent();
			this.dsInGroup = dsInGroup;
			this.dsNotInGroup = dsNotInGroup;
			this.displayMember = displayMember;
			this.valueMember = valueMember;
			this.InGroupCaption = inGroupCaption;
			this.NotInGroupCaption = notInGroupCaption;
			this.valueToUseForItemHover = valueToUseForItemHover;

			Initialize();
			// upon loading the data, lets do the data bind and bind the 
			// checked list box to the data-bind object
			this.LoadGroupBuilder();
		}

		public GroupBuilder(
			System.Data.DataSet dsInGroup, 
			string displayMember, 
			string valueMember, 
			System.Data.DataSet dsNotInGroup,
			string inGroupCaption,
			string notInGroupCaption)
		{
			InitializeComponent();
			this.dsInGroup = dsInGroup;
			this.dsNotInGroup = dsNotInGroup;
			this.displayMember = displayMember;
			this.valueMember = valueMember;
			this.InGroupCaption = inGroupCaption;
			this.NotInGroupCaption = notInGroupCaption;
			this.valueToUseForItemHover = string.Empty;

			Initialize();
			// upon loading the data, lets do the data bind and bind the 
			// checked list box to the data-bind object
			this.LoadGroupBuilder();
		}

		/// <summary>
		/// Leaves both data sets null. A LoadGroupBuilder overload taking data sets must run before
		/// any move or restore.
		/// </summary>
		public GroupBuilder(string inGroupCaption, string notInGroupCaption)
		{
			InitializeComponent();
			this.InGroupCaption = inGroupCaption;
			this.NotInGroupCaption = notInGroupCaption;
			this.valueToUseForItemHover = string.Empty;

			Initialize();
		}

		public string InGroupCaption
		{
			set
			{
				strInGroupCaption = value;
				// There is no getter. The text is kept in a field so ShowCountInGroup and the move
				// handlers can re-run this setter to refresh the count.
				if (bShowCountInGroup && InGroupDataSet != null && 
											InGroupDataSet.Tables.Count > 0)
				{
                    string sCount = InGroupDataSet.Tables[0].Rows.Count.ToString();
					lblInGroup.Text = strInGroupCaption + " (" + sCount + ")";
				}
				else
					lblInGroup.Text = strInGroupCaption;
			}
		}

        public string NotInGroupCaption
		{
			set
			{
				strNotInGroupCaption = value;
				if (bShowCountNotInGroup && 
					NotInGroupDataSet != null && 
					NotInGroupDataSet.Tables.Count > 0)
				{
                    string sCount = NotInGroupDataSet.Tables[0].Rows.Count.ToString();
                    // The maximum appears on the not-in-group caption because that is the count
                    // RemoveRowsFromGroup caps.
                    if (maxItemsInSelectedGroup > 0) //Count should display like 20/30 when a maximum is set
                        sCount += " / " + maxItemsInSelectedGroup;
                    lblNotInGroup.Text = strNotInGroupCaption + " (" + sCount + ")";
				}
				else
					lblNotInGroup.Text = strNotInGroupCaption;
			}
		}

		public bool ShowCountInGroup
	    {
		    set
		    {
			    bShowCountInGroup = value;
				InGroupCaption = strInGroupCaption;
		    }
	    }

	    public bool ShowCountNotInGroup
	    {
		    set
		    {
			    bShowCountNotInGroup = value;
				NotInGroupCaption = strNotInGroupCaption;
		    }
	    }

		public DataSet InGroupDataSet
		{
			get { return this.dsInGroup; } 
		}

		public DataSet NotInGroupDataSet
		{
			get { return this.dsNotInGroup; } 
		}

		public int HeightofBoxes
		{
			set
			{
				this.chkLstBoxInGrpItems.Height = value;
				this.chkLstBoxNotInGrpItems.Height = value;
			}
		}

		public bool AllowAllInsertAndDeletes
		{
			set
			{
				allowAllInsertsAndDeletes = value;
				btnInsertAll.Visible = btnClearGroup.Visible = btnInsertAll.Enabled = btnClearGroup.Enabled = value;
			}
		}

		public int MaxItemsInSelected
		{
			get
			{
				return maxItemsInSelectedGroup;
			}
			set
			{
				// Limits can only be set after AllowAllInsertAndDeletes is set to false, since the
				// bulk-move buttons do not check either limit. Zero is kept for NO_RESTRICTION, so
				// a limit must be at least 1.
				if (allowAllInsertsAndDeletes)
				{
					throw new HiTrack_4.BusinessLayer.Exceptions.HiTrackException("You cannot select max elements if you allow All inserts and Deletes");
				}
				else if (value <= 0)
				{
					throw new HiTrack_4.BusinessLayer.Exceptions.HiTrackException("There should be atleast one element to be selected in the group.");
				}
				else if (minItemsInSelectedGroup != 0 && value <= minItemsInSelectedGroup)
				{
					throw new HiTrack_4.BusinessLayer.Exceptions.HiTrackException("Maximum items to be allowed in a group should be more than Minimum items to be allowed in the group");
				}

				maxItemsInSelectedGroup = value;
				InGroupCaption = strInGroupCaption;
			}
		}

		public int MinItemsInSelected
		{
			get
			{
				return minItemsInSelectedGroup;
			}
			set
			{
				if (allowAllInsertsAndDeletes)
				{
					throw new HiTrack_4.BusinessLayer.Exceptions.HiTrackException("You cannot select max elements if you allow All inserts and Deletes");
				}
				else if (value <= 0)
				{
					throw new HiTrack_4.BusinessLayer.Exceptions.HiTrackException("There should be atleast one element to be selected in the group.");
				}
				else if (maxItemsInSelectedGroup != 0 && value >= maxItemsInSelectedGroup)
				{
					throw new HiTrack_4.BusinessLayer.Exceptions.HiTrackException("Maximum items to be allowed in a group should be more than Minimum items to be allowed in the group");
				}

				minItemsInSelectedGroup = value;
			}
		}

		/// <summary>
		/// Creates both list boxes in code and lays out every part over the designer positions.
		/// Lists are 200 wide at 8 and 256, leaving 208 to 256 for the 32-wide middle buttons at
		/// 216.
		/// </summary>
		private void Initialize()
		{
			chkLstBoxInGrpItems = new DataBoundCheckedListBox();
			chkLstBoxInGrpItems.Name = "DataBoundListBox1";
			chkLstBoxInGrpItems.Top = 27;
			chkLstBoxInGrpItems.Left = 8;
			chkLstBoxInGrpItems.Width = 200;
			chkLstBoxInGrpItems.Height = GroupBuilder.height;
			this.Controls.Add(chkLstBoxInGrpItems);

			lblInGroup.Top = 10;
			lblInGroup.Left = 8;
			lblInGroup.Width = 200;
			lblInGroup.Height = 18;
			lblInGroup.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridheader);


			chkLstBoxNotInGrpItems = new DataBoundCheckedListBox();
			chkLstBoxNotInGrpItems.Name = "DataBoundListBox2";
			chkLstBoxNotInGrpItems.Top = 27;
			chkLstBoxNotInGrpItems.Left = 256;
			chkLstBoxNotInGrpItems.Width = 200;
			chkLstBoxNotInGrpItems.Height = GroupBuilder.height;
			this.Controls.Add(chkLstBoxNotInGrpItems);

			lblNotInGroup.Top = 10;
			lblNotInGroup.Left = 256;
			lblNotInGroup.Width = 200;
			lblNotInGroup.Height = 18;
			lblNotInGroup.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridheader);

			// position all the buttons in the center
			btnInsertAll.Top = 40;
			btnInsertAll.Left = 216;
			btnInsertInGroup.Top = 72;
			btnInsertInGroup.Left = 216;
			btnRemoveFromGroup.Top = 104;
			btnRemoveFromGroup.Left = 216;
			btnClearGroup.Left = 216;
			btnClearGroup.Top = 136;

			btnUp.Left = 660;
			btnUp.Top = 72;
			btnDown.Left = 660;
			btnDown.Top = 104;

			CommonFunctions.ApplyCheckedListBoxTemplate(ref chkLstBoxInGrpItems);
			CommonFunctions.ApplyCheckedListBoxTemplate(ref chkLstBoxNotInGrpItems);
			CommonFunctions.ApplyButtonTemplate(ref btnInsertInGroup);
			CommonFunctions.ApplyButtonTemplate(ref btnRemoveFromGroup);
			CommonFunctions.ApplyButtonTemplate(ref btnInsertAll);
			CommonFunctions.ApplyButtonTemplate(ref btnClearGroup);
			CommonFunctions.ApplyButtonTemplate(ref btnUp);
			CommonFunctions.ApplyButtonTemplate(ref btnDown);

			chkLstBoxInGrpItems.DoubleClick += new System.EventHandler(this.chkLstBoxInGrpItems_DoubleClick);
			chkLstBoxNotInGrpItems.DoubleClick += new System.EventHandler(this.chkLstBoxNotInGrpItems_DoubleClick);

			chkLstBoxNotInGrpItems.DataSourceChanged += new DataBoundCheckedListBox.DataSourceChangedDelegate(chkLstBoxNotInGrpItems_DataSourceChanged);
			chkLstBoxInGrpItems.DataSourceChanged += new DataBoundCheckedListBox.DataSourceChangedDelegate(chkLstBoxInGrpItems_DataSourceChanged);

			toolTip1.SetToolTip(this.btnInsertInGroup, "Add selected");
			toolTip1.SetToolTip(this.btnInsertAll, "Add all items");
			toolTip1.SetToolTip(this.btnRemoveFromGroup, "Remove selected");
			toolTip1.SetToolTip(this.btnClearGroup, "Remove all items");

		}

		#region chkLstBoxNotInGrpItems_DataSourceChanged()
		/// <summary>
		/// Mirrors the list box's rows into the data set table so NotInGroupDataSet matches the
		/// screen. The table is emptied first so rows are not doubled, and the copies are settled
		/// so later Delete calls keep indexes stable.
		/// </summary>
		private void chkLstBoxNotInGrpItems_DataSourceChanged()
		{
			this.dsNotInGroup.Tables[0].Rows.Clear();
			foreach(DataRow drItems in chkLstBoxNotInGrpItems.DataSource.Rows)
			{
				this.dsNotInGroup.Tables[0].Rows.Add(drItems.ItemArray);
			}

			if(this.dsNotInGroup.HasChanges())
			{
				this.dsNotInGroup.AcceptChanges();
			}
			
		}
		#endregion

		#region chkLstBoxInGrpItems_DataSourceChanged()
		/// <summary>
		/// Same mirroring for the group side. This handler also refreshes both captions, since a
		/// move changes both counts.
		/// </summary>
		private void chkLstBoxInGrpItems_DataSourceChanged()
		{
			this.dsInGroup.Tables[0].Rows.Clear();

			foreach(DataRow drGrpItems in chkLstBoxInGrpItems.DataSource.Rows)
			{
				this.dsInGroup.Tables[0].Rows.Add(drGrpItems.ItemArray);
			}

			if(this.dsInGroup.HasChanges())
			{
				this.dsInGroup.AcceptChanges();
			}
			
			InGroupCaption = strInGroupCaption;
			NotInGroupCaption = strNotInGroupCaption;
		}
		#endregion

		#region LoadGroupBuilder()
		public void LoadGroupBuilder()
		{
			// Rows are settled here so the later Delete calls in the move methods mark rows rather
			// than remove them at once. Both the index-based and the foreach moves depend on that.
			if(this.dsInGroup.HasChanges()) dsInGroup.AcceptChanges();
			if(this.dsNotInGroup.HasChanges()) dsNotInGroup.AcceptChanges();
			DataTable dtResorted;
			if ( AlphabeticalSortInGroup )
			{
				dtResorted = dsInGroup.Tables[0];
				CommonFunctions.ResortDataTableIntoAlphabeticalOrder(ref dtResorted,displayMember);
			}

			if ( AlphabeticalSortNotInGroup )
			{
				dtResorted = dsNotInGroup.Tables[0];
				CommonFunctions.ResortDataTableIntoAlphabeticalOrder(ref dtResorted,displayMember);
			}
			

			chkLstBoxInGrpItems.DataSource = dsInGroup.Tables[0];
			chkLstBoxInGrpItems.DisplayMember = displayMember;
			chkLstBoxInGrpItems.ValueMember = valueMember;
			chkLstBoxInGrpItems.BindData(DataBoundCheckedListBox.CheckingLogic.External);

			chkLstBoxNotInGrpItems.DataSource = dsNotInGroup.Tables[0];
			chkLstBoxNotInGrpItems.DisplayMember = displayMember;
			chkLstBoxNotInGrpItems.ValueMember = valueMember;
			chkLstBoxNotInGrpItems.BindData(DataBoundCheckedListBox.CheckingLogic.External);

			// Without a hover member the description label is hidden, and no code here shows it
			// again.
			if (this.valueToUseForItemHover.Trim() != string.Empty)
			{
				chkLstBoxInGrpItems.ValueForItemHoverDescription = this.valueToUseForItemHover;
				chkLstBoxNotInGrpItems.ValueForItemHoverDescription = this.valueToUseForItemHover;

				chkLstBoxInGrpItems.ItemHoverDescription += new DataBoundCheckedListBox.ItemHoverDescriptionDelegate(ItemHoverDescriptionHandler);
				chkLstBoxNotInGrpItems.ItemHoverDescription += new DataBoundCheckedListBox.ItemHoverDescriptionDelegate(ItemHoverDescriptionHandler);
			}
			else //If not required set its visible to false;
			{
				lblOnHover.Visible = false;
			}

			InGroupCaption = strInGroupCaption;
			NotInGroupCaption = strNotInGroupCaption;
		
		}

		private void ItemHoverDescriptionHandler(string Description)
		{
			this.lblOnHover.Text = Description;
		}
		#endregion

		#region LoadGroupBuilder(DataSet dsInGroup, DataSet dsNotInGroup)
		public void LoadGroupBuilder(DataSet dsInGroup, DataSet dsNotInGroup)
		{
			this.dsInGroup = dsInGroup;
			this.dsNotInGroup = dsNotInGroup;
			this.LoadGroupBuilder();
		}
		#endregion

		#region LoadGroupBuilder(DataSet dsInGroup, string displayMember, string valueMember, DataSet dsNotInGroup)
		public void LoadGroupBuilder(DataSet dsInGroup, string displayMember, string valueMember, DataSet dsNotInGroup)
		{
			this.dsInGroup = dsInGroup;
			this.dsNotInGroup = dsNotInGroup;
			this.displayMember = displayMember;
			this.valueMember = valueMember;
			this.LoadGroupBuilder();
		}
		#endregion

		#region LoadGroupBuilder(DataSet dsInGroup, string displayMember, string valueMember, string explanationMember, DataSet dsNotInGroup)
		public void LoadGroupBuilder(DataSet dsInGroup, string displayMember, string valueMember, string explanationMember, DataSet dsNotInGroup)
		{
			this.dsInGroup = dsInGroup;
			this.dsNotInGroup = dsNotInGroup;
			this.displayMember = displayMember;
			this.valueMember = valueMember;
			this.valueToUseForItemHover = explanationMember;
			this.LoadGroupBuilder();		
		}
		#endregion

		#region StringRepresentationofInGroup
		/// <summary>
		/// Values are joined with a trailing pipe; rows with values 4 and 7 give "4|7|". Rows from
		/// every table are included. Any exception returns the text built so far.
		/// </summary>
		public string StringRepresentationOfInGroup
		{
			get
			{
				string sStr = string.Empty;
				try
				{
					if (dsInGroup != null)
					{
						// if there are multiple tables in the dataset, use the data in each
						foreach(DataTable dt in dsInGroup.Tables)
						{
							foreach(DataRow dr in dt.Rows)
								sStr += dr[valueMember] + "|";
						}
					}
				}
				catch {}
				return sStr;
			}
		}
		#endregion

		#region StringRepresentationofNotInGroup
		public string StringRepresentationOfNotInGroup
		{
			get
			{
				string sStr = string.Empty;
				try
				{
					if (dsNotInGroup != null)
					{
						// if there are multiple tables in the dataset, use the data in each
						foreach(DataTable dt in dsNotInGroup.Tables)
						{
							foreach(DataRow dr in dt.Rows)
								sStr += dr[valueMember] + "|";
						}
					}
				}
				catch {}
				return sStr;
			}
		}
		#endregion

		#region SetGroupsFromStringRepresentations(string InGroupRepresentation, string NotInGroupRepresentation)
		/// <summary>
		/// Supply either argument as null to ignore it. This is useful to reset the 
		/// contents of each list based upon a pipe ('|') separated value for each of the
		/// values as it would be stored in XML format.
		/// If the underlying dataset has not enough rows, then, this function returns
		/// silently without doing anything
		/// </summary>
		/// <param name="InGroupRepresentation"></param>
		/// <param name="NotInGroupRepresentation"></param>
		public void SetGroupsFromStringRepresentations(string InGroupRepresentation,
			string NotInGroupRepresentation)
		{
			// Both data sets must have been supplied. Returns without change when either has no
			// table.
			if (InGroupDataSet.Tables.Count < 1 || NotInGroupDataSet.Tables.Count < 1)
				return;
			StringCollection ctlInGroup = new StringCollection();
			StringCollection ctlNotInGroup = new StringCollection();
			if (InGroupRepresentation != null)
				ctlInGroup.AddRange (InGroupRepresentation.Split('|'));
			if (NotInGroupRepresentation != null)
				ctlNotInGroup.AddRange (NotInGroupRepresentation.Split('|'));
			// Rows are matched by the ToString of their valueMember column. List positions are
			// taken to equal row positions in Tables[0], which holds because every move rebinds
			// after AcceptChanges. A null argument leaves every row unchecked, so that pass moves
			// nothing.
			for (int iVal=0; iVal < InGroupDataSet.Tables[0].Rows.Count; iVal++)
			{
				if (ctlNotInGroup.Contains(InGroupDataSet.Tables[0].Rows[iVal][valueMember].ToString()))
					//mark them as checked too
					chkLstBoxInGrpItems.SetItemChecked (iVal, true);
				else
					chkLstBoxInGrpItems.SetItemChecked (iVal, false);
			}

			//Move checked ones to Group
			btnRemoveFromGroup_Click(null, null);
			//Now check ctlInGroup are present in NotInGroupDataSet
			for (int iVal=0; iVal < NotInGroupDataSet.Tables[0].Rows.Count; iVal++)
			{
				// Runs after the removal, so rows just moved out of the group can be moved back in
				// when listed in the group text. Both passes go through the click handlers, so the
				// minimum and maximum still apply and a restore can stop short of the stored sets.
				if (ctlInGroup.Contains(NotInGroupDataSet.Tables[0].Rows[iVal][valueMember].ToString()))
					//mark them as checked too
					chkLstBoxNotInGrpItems.SetItemChecked (iVal, true);
				else
					chkLstBoxNotInGrpItems.SetItemChecked (iVal, false);
			}

			//Reset NotInGroup
			btnInsertInGroup_Click (null, null);

		}
		#endregion

		#region AddRowsInGroup(object sender, EventArgs e)
		private void AddRowsInGroup(System.Windows.Forms.CheckedListBox.CheckedIndexCollection indexes)
		{
			DataRow dr;
			bool toInterfeereWithMinItemsInGroupState = false;
			// by default say we want to move all the data over
			int numberOfItemsToMove = indexes.Count;

			//iF THERE IS A MAX IN THE GROUP
			if(this.maxItemsInSelectedGroup!=GroupBuilder.NO_RESTRICTION)
			{
				// Moving rows into the group shrinks the not-in-group side, which the maximum
				// caps, so the remove button that RemoveRowsFromGroup may have hidden is shown
				// again.
				if(indexes.Count >=1)
				{
					this.btnRemoveFromGroup.Enabled = this.btnRemoveFromGroup.Visible =true;
				}
			}

			//IF THERE IS A MIN IN THE GROUP
			if(this.minItemsInSelectedGroup!=GroupBuilder.NO_RESTRICTION)
			{
				int totalItems_In_NotInGroup = this.chkLstBoxNotInGrpItems.Items.Count;

				int grpCountBeingPassedToInGroup = indexes.Count;

				// Example: 10 rows on the not-in-group side, a minimum of 3 and 8 checked leaves
				// 2, so only 10 - 3 = 7 are moved and 3 remain. Reaching the minimum exactly also
				// hides the insert button, though then all checked rows still move.
				int grpCountInNotInGrp = totalItems_In_NotInGroup-grpCountBeingPassedToInGroup;

				// is this grid leftover with less than the min elements required in 
				// this group and should it be prevented from doing this action
				if(grpCountInNotInGrp <= minItemsInSelectedGroup)
				{
					//Prevent the user from moving any more rows
					this.btnInsertInGroup.Enabled = this.btnInsertInGroup.Visible = false;
					toInterfeereWithMinItemsInGroupState = true;
					// For Min in group, we need to limit the number of items moved over
					// so that grpCountInNotInGrp is not less than the Mimimum requirement
					// 
					// i.e So that MIN ITEMS REQUIred in the group is maintained
					numberOfItemsToMove = totalItems_In_NotInGroup-minItemsInSelectedGroup;

				}
			}
			
			// Delete only marks a row that AcceptChanges has already settled, so it stays in Rows.
			// The remaining checked indices still point at the right rows until AcceptChanges
			// below drops the marked ones.
			for(int singleRowVal=0;singleRowVal<numberOfItemsToMove;singleRowVal++)
			{
				int fetchThisRow = indexes[singleRowVal];
				dr = this.dsInGroup.Tables[0].NewRow(); 
				// add a record to the "right hand side" box of the group builder
				foreach(DataColumn dc in this.dsNotInGroup.Tables[0].Columns)
				{
					dr[dc.ColumnName.ToString()] = dsNotInGroup.Tables[0].Rows[fetchThisRow][dc];
				}
				// add the new row to the selected messages
				this.dsInGroup.Tables[0].Rows.Add(dr);
				// since this item is moved into the right hand box, this
				// item is supposed to be removed from the left hand box
				dsNotInGroup.Tables[0].Rows[fetchThisRow].Delete();
			}
			// re-order RHS to be ordered alphabetically
			DataTable dtResorted = dsInGroup.Tables[0];
			// Only the receiving table is re-sorted; the source keeps its order minus the moved
			// rows.
			if ( AlphabeticalSortInGroup )
				CommonFunctions.ResortDataTableIntoAlphabeticalOrder(ref dtResorted,displayMember);
			// accept changes to both the tables
			this.dsInGroup.AcceptChanges();
			this.dsNotInGroup.AcceptChanges();
			// Rebinding after AcceptChanges keeps list positions equal to row positions, which the
			// index-based moves rely on.
			chkLstBoxInGrpItems.DataSource = dsInGroup.Tables[0];
			chkLstBoxInGrpItems.BindData(DataBoundCheckedListBox.CheckingLogic.External);
			chkLstBoxNotInGrpItems.DataSource = dsNotInGroup.Tables[0];
			chkLstBoxNotInGrpItems.BindData(DataBoundCheckedListBox.CheckingLogic.External);


			// This warning shows only once per control, since the flag is never reset.
			if(toInterfeereWithMinItemsInGroupState && this.firstTimeMinWarning)
			{
				this.firstTimeMinWarning=false; // so the user doesnt get multiple warnigns
				CommonUtilityMethods.DisplayMessage("You must have at least one element inside this group.\n\n Include additional elements before trying to remove this element.");			
			}
		}
		#endregion

		#region AddAllItemsToGroup()
		/// <summary>
		/// Moves every row regardless of MaxItemsInSelected or MinItemsInSelected. Delete can be
		/// called on the row being enumerated because a settled row is only marked and stays in the
		/// collection until AcceptChanges.
		/// </summary>
		public void AddAllItemsToGroup()
		{
			if (dsNotInGroup.Tables[0].Rows.Count < 1)
				return;
			DataRow dr;
			foreach (DataRow RemoveRow in dsNotInGroup.Tables[0].Rows)
			{
				dr = this.dsInGroup.Tables[0].NewRow(); 
				// add a record to the "right hand side" box of the group builder
				foreach(DataColumn dc in this.dsNotInGroup.Tables[0].Columns)
				{
					dr[dc.ColumnName.ToString()] = RemoveRow[dc];
				}
				// add the new row to the selected messages
				this.dsInGroup.Tables[0].Rows.Add(dr);
				// since this item is moved into the right hand box, this
				// item is supposed to be removed from the left hand box
				RemoveRow.Delete();
			}
			// re-order RHS to be ordered alphabetically
			DataTable dtResorted = dsInGroup.Tables[0];
			if ( AlphabeticalSortInGroup )
				CommonFunctions.ResortDataTableIntoAlphabeticalOrder(ref dtResorted,displayMember);
			
			// accept changes to both the tables
			this.dsInGroup.AcceptChanges();
			this.dsNotInGroup.AcceptChanges();
			chkLstBoxInGrpItems.DataSource = dsInGroup.Tables[0];
			chkLstBoxInGrpItems.BindData(DataBoundCheckedListBox.CheckingLogic.External);
			chkLstBoxNotInGrpItems.DataSource = dsNotInGroup.Tables[0];
			chkLstBoxNotInGrpItems.BindData(DataBoundCheckedListBox.CheckingLogic.External);
		}
		#endregion

		#region RemoveAllFromGroup()
		/// <summary>
		/// Same bulk move in the other direction, also ignoring the limits and relying on Delete
		/// only marking settled rows.
		/// </summary>
		public void RemoveAllFromGroup()
		{
			if (dsInGroup.Tables[0].Rows.Count < 1)
				return;
			DataRow dr;
			foreach (DataRow RemoveRow in dsInGroup.Tables[0].Rows)
			{
				dr = this.dsNotInGroup.Tables[0].NewRow(); 
				// add a record to the "left hand side" box of the group builder
				foreach(DataColumn dc in this.dsInGroup.Tables[0].Columns)
				{
					dr[dc.ColumnName.ToString()] = RemoveRow[dc];
				}
				// add the new row to the unselected items
				this.dsNotInGroup.Tables[0].Rows.Add(dr);
				// since this item is moved into the left hand box, this
				// item is supposed to be removed from the right hand box
				RemoveRow.Delete();
			}
			// re-order LHS to be ordered alphabetically
			DataTable dtResorted = dsNotInGroup.Tables[0];
			if ( AlphabeticalSortNotInGroup )
				CommonFunctions.ResortDataTableIntoAlphabeticalOrder(ref dtResorted,displayMember);
			
			// accept changes to both the tables
			this.dsInGroup.AcceptChanges();
			this.dsNotInGroup.AcceptChanges();
			chkLstBoxInGrpItems.DataSource = dsInGroup.Tables[0];
			chkLstBoxInGrpItems.BindData(DataBoundCheckedListBox.CheckingLogic.External);
			chkLstBoxNotInGrpItems.DataSource = dsNotInGroup.Tables[0];
			chkLstBoxNotInGrpItems.BindData(DataBoundCheckedListBox.CheckingLogic.External);
		}
		#endregion

		#region RemoveRowFromGroupByValue(object value)
		/// <summary>
		/// value must not be null, as its ToString is called for every row. Matching rows are
		/// checked and all others unchecked, then moved out under the same limits as the remove
		/// button.
		/// </summary>
		public void RemoveRowFromGroupByValue(object value)
		{
			if (InGroupDataSet.Tables.Count < 1 || NotInGroupDataSet.Tables.Count < 1)
				return;

			// search for each and every  value in InGroupDataSet where valueMember == value
			// and then mark the corresponding index in this.chkLstBoxInGrpItems 
			for (int iVal=0; iVal < InGroupDataSet.Tables[0].Rows.Count; iVal++)
			{
				if (InGroupDataSet.Tables[0].Rows[iVal][valueMember].ToString() == value.ToString())
					//mark them as checked too
					chkLstBoxInGrpItems.SetItemChecked (iVal, true);
				else
					chkLstBoxInGrpItems.SetItemChecked (iVal, false);
			}

			//Move checked ones out of the Group
			btnRemoveFromGroup_Click(null, null);

		}
		#endregion

		#region RemoveRowsFromGroup(object sender, EventArgs e)
		private void RemoveRowsFromGroup(System.Windows.Forms.CheckedListBox.CheckedIndexCollection indexes)
		{
			DataRow dr;
			// by default say we want to move all the data over
			int numberOfItemsToMove = indexes.Count;
			bool toInterfeereWithMaxItemsInGroupState = false;

			//IF THERE IS A MIN IN THE GROUP
			if(this.minItemsInSelectedGroup!=GroupBuilder.NO_RESTRICTION)
			{
				// Moving rows out of the group grows the not-in-group side, which the minimum
				// guards, so the insert button that AddRowsInGroup may have hidden is shown again.
				if(indexes.Count >=1)
				{
					this.btnInsertInGroup.Enabled = this.btnInsertInGroup.Visible =true;
				}
			}

			//iF THERE IS A MAX IN THE GROUP
			if(this.maxItemsInSelectedGroup!=GroupBuilder.NO_RESTRICTION)
			{
				int grpCountInNotInGrp = this.dsNotInGroup.Tables[0].Rows.Count;

				int grpCountBeingRequestedToBePassedToNotInGroup = indexes.Count;

				// Example: a maximum of 5, 3 rows already on the not-in-group side and 4 checked
				// gives a total of 7, which reaches the limit, so only 5 - 3 = 2 are moved.
				// Reaching the maximum exactly also hides the remove button.
				int grpCountInTotal = grpCountInNotInGrp+grpCountBeingRequestedToBePassedToNotInGroup;
				// would this grid end up with the max elements allowed in 
				// this group and should it be prevented from doing this action
				if(grpCountInTotal >= maxItemsInSelectedGroup)
				{

					//Prevent the user from adding any more rows
					this.btnRemoveFromGroup.Enabled = this.btnRemoveFromGroup.Visible = false;
					// flag this fact
					toInterfeereWithMaxItemsInGroupState = true;
					// For Max in group, we need to limit the number of items moved over
					// so that maxItemsInSelectedGroup is not more than the Maximum requirement
					// 
					// i.e So that MAX ITEMS ALLOWED in the group is maintained
					numberOfItemsToMove = maxItemsInSelectedGroup-grpCountInNotInGrp;

				}
			}
			
			for(int singleRowVal=0;singleRowVal<numberOfItemsToMove;singleRowVal++)
			{
				// Only the first numberOfItemsToMove entries of the checked collection are moved;
				// any further checked rows are left where they are.
				int fetchThisRow = indexes[singleRowVal];
				dr = this.dsNotInGroup.Tables[0].NewRow(); 
				// add this record back into the already existing records in the groupbuilder
				foreach(DataColumn dc in this.dsInGroup.Tables[0].Columns)
				{
					dr[dc.ColumnName.ToString()] = dsInGroup.Tables[0].Rows[fetchThisRow][dc];
				}

				// add a record to the "left hand side" box of the group builder
				this.dsNotInGroup.Tables[0].Rows.Add(dr);
				// since this item is moved into the left hand box, this
				// item is supposed to be removed from the right hand box
				dsInGroup.Tables[0].Rows[fetchThisRow].Delete();
			}
			// re-order LHS to be ordered alphabetically
			DataTable dtResorted = dsNotInGroup.Tables[0];
			if ( AlphabeticalSortNotInGroup )
				CommonFunctions.ResortDataTableIntoAlphabeticalOrder(ref dtResorted,displayMember);
			// accept changes to both the tables
			this.dsInGroup.AcceptChanges();
			this.dsNotInGroup.AcceptChanges();
			chkLstBoxInGrpItems.DataSource = dsInGroup.Tables[0];
			chkLstBoxInGrpItems.BindData(DataBoundCheckedListBox.CheckingLogic.External);
			chkLstBoxNotInGrpItems.DataSource = dsNotInGroup.Tables[0];
			chkLstBoxNotInGrpItems.BindData(DataBoundCheckedListBox.CheckingLogic.External);


			// This warning shows only once per control, since the flag is never reset.
			if(toInterfeereWithMaxItemsInGroupState && this.firstTimeMaxWarning)
			{
				this.firstTimeMaxWarning=false; // so the user doesnt get multiple warnigns
				CommonUtilityMethods.DisplayMessage("You have selected the maximum elements allowed.\n\n To add different elements, You need to remove existing elements.");
			}
		}
		#endregion

		#region StretchControl()
		/// <summary>
		/// Shifts whichever list lies to the right, with the middle buttons, by x_amount, and
		/// widens both lists and labels by it. Example: x_amount 40 moves the right list 40 and
		/// widens it 40, so its right edge moves 80. The left list's right edge moves 40, keeping
		/// its gap to the buttons. The up and down buttons are not moved.
		/// </summary>
		public void StretchControl(int x_amount, int y_amount)
		{

			if (x_amount != 0)
			{
				if (chkLstBoxNotInGrpItems.Left > chkLstBoxInGrpItems.Left)
				{
					chkLstBoxNotInGrpItems.Left += x_amount; 
					lblNotInGroup.Left += x_amount;
				}
				else
				{
					chkLstBoxInGrpItems.Left += x_amount; 
					lblInGroup.Left += x_amount;
				}

				

				btnClearGroup.Left			+= x_amount;
				btnInsertAll.Left			+= x_amount;  
				btnInsertInGroup.Left		+= x_amount;
				btnRemoveFromGroup.Left		+= x_amount;
				lblInGroup.Width			+= x_amount;
				lblNotInGroup.Width			+= x_amount;
				chkLstBoxInGrpItems.Width	+= x_amount;
				chkLstBoxNotInGrpItems.Width += x_amount;

			}

			if (y_amount != 0)
			{
				// Both lists take the not-in-group list's height plus y_amount, so they end up
				// equal even if they differed.
				HeightofBoxes = chkLstBoxNotInGrpItems.Height + y_amount;
			}
		}
		#endregion

		#region Dispose( bool disposing )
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
		#endregion
		
		#region Component Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			this.btnInsertInGroup = new System.Windows.Forms.Button();
			this.btnRemoveFromGroup = new System.Windows.Forms.Button();
			this.lblInGroup = new System.Windows.Forms.Label();
			this.lblNotInGroup = new System.Windows.Forms.Label();
			this.btnInsertAll = new System.Windows.Forms.Button();
			this.btnClearGroup = new System.Windows.Forms.Button();
			this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
			this.lblOnHover = new System.Windows.Forms.Label();
			this.btnUp = new System.Windows.Forms.Button();
			this.btnDown = new System.Windows.Forms.Button();
			this.SuspendLayout();
			// 
			// btnInsertInGroup
			// 
			this.btnInsertInGroup.ForeColor = System.Drawing.Color.Black;
			this.btnInsertInGroup.Location = new System.Drawing.Point(240, 112);
			this.btnInsertInGroup.Name = "btnInsertInGroup";
			this.btnInsertInGroup.Size = new System.Drawing.Size(32, 23);
			this.btnInsertInGroup.TabIndex = 0;
			this.btnInsertInGroup.Text = "<";
			this.btnInsertInGroup.Click += new System.EventHandler(this.btnInsertInGroup_Click);
			// 
			// btnRemoveFromGroup
			// 
			this.btnRemoveFromGroup.ForeColor = System.Drawing.Color.Black;
			this.btnRemoveFromGroup.Location = new System.Drawing.Point(240, 144);
			this.btnRemoveFromGroup.Name = "btnRemoveFromGroup";
			this.btnRemoveFromGroup.Size = new System.Drawing.Size(32, 23);
			this.btnRemoveFromGroup.TabIndex = 1;
			this.btnRemoveFromGroup.Text = ">";
			this.btnRemoveFromGroup.Click += new System.EventHandler(this.btnRemoveFromGroup_Click);
			// 
			// lblInGroup
			// 
			this.lblInGroup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.lblInGroup.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblInGroup.ForeColor = System.Drawing.Color.Black;
			this.lblInGroup.Location = new System.Drawing.Point(16, 8);
			this.lblInGroup.Name = "lblInGroup";
			this.lblInGroup.Size = new System.Drawing.Size(168, 24);
			this.lblInGroup.TabIndex = 2;
			this.lblInGroup.Text = "label1";
			this.lblInGroup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// lblNotInGroup
			// 
			this.lblNotInGroup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.lblNotInGroup.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblNotInGroup.ForeColor = System.Drawing.Color.Black;
			this.lblNotInGroup.Location = new System.Drawing.Point(224, 8);
			this.lblNotInGroup.Name = "lblNotInGroup";
			this.lblNotInGroup.Size = new System.Drawing.Size(168, 24);
			this.lblNotInGroup.TabIndex = 3;
			this.lblNotInGroup.Text = "label1";
			this.lblNotInGroup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// btnInsertAll
			// 
			this.btnInsertAll.ForeColor = System.Drawing.Color.Black;
			this.btnInsertAll.Location = new System.Drawing.Point(240, 72);
			this.btnInsertAll.Name = "btnInsertAll";
			this.btnInsertAll.Size = new System.Drawing.Size(32, 23);
			this.btnInsertAll.TabIndex = 4;
			this.btnInsertAll.Text = "<<";
			this.btnInsertAll.Click += new System.EventHandler(this.btnInsertAll_Click);
			// 
			// btnClearGroup
			// 
			this.btnClearGroup.ForeColor = System.Drawing.Color.Black;
			this.btnClearGroup.Location = new System.Drawing.Point(240, 176);
			this.btnClearGroup.Name = "btnClearGroup";
			this.btnClearGroup.Size = new System.Drawing.Size(32, 23);
			this.btnClearGroup.TabIndex = 5;
			this.btnClearGroup.Text = ">>";
			this.btnClearGroup.Click += new System.EventHandler(this.btnClearGroup_Click);
			// 
			// lblOnHover
			// 
			this.lblOnHover.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.lblOnHover.Location = new System.Drawing.Point(0, 265);
			this.lblOnHover.Name = "lblOnHover";
			this.lblOnHover.Size = new System.Drawing.Size(461, 31);
			this.lblOnHover.TabIndex = 6;
			// 
			// btnUp
			// 
			this.btnUp.ForeColor = System.Drawing.Color.Black;
			this.btnUp.Location = new System.Drawing.Point(415, 112);
			this.btnUp.Name = "btnUp";
			this.btnUp.Size = new System.Drawing.Size(32, 23);
			this.btnUp.TabIndex = 7;
			this.btnUp.Text = "/\\";
			this.toolTip1.SetToolTip(this.btnUp, "Move Selected Items Up");
			this.btnUp.Click += new System.EventHandler(this.btnUp_Click);
			// 
			// btnDown
			// 
			this.btnDown.ForeColor = System.Drawing.Color.Black;
			this.btnDown.Location = new System.Drawing.Point(415, 144);
			this.btnDown.Name = "btnDown";
			this.btnDown.Size = new System.Drawing.Size(32, 23);
			this.btnDown.TabIndex = 8;
			this.btnDown.Text = "\\/";
			this.toolTip1.SetToolTip(this.btnDown, "Move Selected Items Down");
			this.btnDown.Click += new System.EventHandler(this.btnDown_Click);
			// 
			// GroupBuilder
			// 
			this.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(241)), ((System.Byte)(225)));
			this.Controls.Add(this.btnDown);
			this.Controls.Add(this.btnUp);
			this.Controls.Add(this.lblOnHover);
			this.Controls.Add(this.btnClearGroup);
			this.Controls.Add(this.btnInsertAll);
			this.Controls.Add(this.lblNotInGroup);
			this.Controls.Add(this.lblInGroup);
			this.Controls.Add(this.btnRemoveFromGroup);
			this.Controls.Add(this.btnInsertInGroup);
			this.Name = "GroupBuilder";
			this.Size = new System.Drawing.Size(461, 296);
			this.ResumeLayout(false);

		}
		#endregion
		#region btnInsertInGroup_Click(object sender, System.EventArgs e)
		private void btnInsertInGroup_Click(object sender, System.EventArgs e)
		{
			AddRowsInGroup(this.chkLstBoxNotInGrpItems.CheckedIndices);
		}
		#endregion

		#region btnRemoveFromGroup_Click(object sender, System.EventArgs e)
		private void btnRemoveFromGroup_Click(object sender, System.EventArgs e)
		{
			RemoveRowsFromGroup(this.chkLstBoxInGrpItems.CheckedIndices);
		}
		#endregion
		
		#region chkLstBoxInGrpItems_DoubleClick(object sender, System.EventArgs e)
		private void chkLstBoxInGrpItems_DoubleClick(object sender, System.EventArgs e)
		{
			RemoveRowsFromGroup(this.chkLstBoxInGrpItems.CheckedIndices);
		}
		#endregion
		
		#region chkLstBoxNotInGrpItems_DoubleClick(object sender, System.EventArgs e)
		private void chkLstBoxNotInGrpItems_DoubleClick(object sender, System.EventArgs e)
		{
			AddRowsInGroup(this.chkLstBoxNotInGrpItems.CheckedIndices);
		}
		#endregion

		#region btnInsertAll_Click(object sender, System.EventArgs e)
		private void btnInsertAll_Click(object sender, System.EventArgs e)
		{
			AddAllItemsToGroup();
		}
		#endregion

		#region btnClearGroup_Click(object sender, System.EventArgs e)
		private void btnClearGroup_Click(object sender, System.EventArgs e)
		{
			RemoveAllFromGroup();
		}
		#endregion

		#region btnUp_Click(object sender, System.EventArgs e)
		/// <summary>
		/// Reorders the not-in-group list only.
		/// </summary>
		private void btnUp_Click(object sender, System.EventArgs e)
		{
			MoveSelectedUp(this.chkLstBoxNotInGrpItems.CheckedIndices);
		}

		/// <summary>
		/// Moves each checked row of the not-in-group list one place up by copying it into a new
		/// row and reinserting it; the top row stays put. Example: with rows 2 and 3 checked, row 2
		/// goes to 1, then row 3 goes to 2, so the pair keeps its order.
		/// </summary>
		private void MoveSelectedUp(System.Windows.Forms.CheckedListBox.CheckedIndexCollection indexes)
		{
			DataRow dr,dr1;

			int numberOfItemsToMove = indexes.Count;
			for(int singleRowVal=0;singleRowVal<numberOfItemsToMove;singleRowVal++)
			{
				int fetchThisRow = indexes[singleRowVal];
				if (fetchThisRow!=0)
				{
					dr = this.dsNotInGroup.Tables[0].Rows[fetchThisRow];
					dr1 = this.dsNotInGroup.Tables[0].NewRow();
					dr1.ItemArray=dr.ItemArray;
					this.dsNotInGroup.Tables[0].Rows.Remove(dr);
					this.dsNotInGroup.Tables[0].Rows.InsertAt(dr1,fetchThisRow-1);
				}
			}
			// Settles the reinserted rows so later moves can Delete them by index without shifting
			// the others.
			this.dsNotInGroup.AcceptChanges();
			chkLstBoxNotInGrpItems.DataSource = dsNotInGroup.Tables[0];
			chkLstBoxNotInGrpItems.BindData(DataBoundCheckedListBox.CheckingLogic.External);
		}
		#endregion

		#region btnDown_Click(object sender, System.EventArgs e)
		private void btnDown_Click(object sender, System.EventArgs e)
		{
			MoveSelectedDown(this.chkLstBoxNotInGrpItems.CheckedIndices);
		}
		
		/// <summary>
		/// Moves checked rows of the not-in-group list down by the same copy and reinsert.
		/// </summary>
		private void MoveSelectedDown(System.Windows.Forms.CheckedListBox.CheckedIndexCollection indexes)
		{
			DataRow dr,dr1;

			int numberOfItemsToMove = indexes.Count;
			for(int singleRowVal=numberOfItemsToMove-1;singleRowVal>=0;singleRowVal--)
			{
				int fetchThisRow = indexes[singleRowVal];
				if (fetchThisRow!=this.dsNotInGroup.Tables[0].Rows.Count)
				{	
					dr = this.dsNotInGroup.Tables[0].Rows[fetchThisRow];
					dr1 = this.dsNotInGroup.Tables[0].NewRow();
					dr1.ItemArray=dr.ItemArray;
					this.dsNotInGroup.Tables[0].Rows.Remove(dr);
					this.dsNotInGroup.Tables[0].Rows.InsertAt(dr1,fetchThisRow+1);
				}
			}
			this.dsNotInGroup.AcceptChanges();
			chkLstBoxNotInGrpItems.DataSource = dsNotInGroup.Tables[0];
			chkLstBoxNotInGrpItems.BindData(DataBoundCheckedListBox.CheckingLogic.External);
		}	

		#endregion
	}
}

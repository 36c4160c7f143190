#region NameSpaces

using System;
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data;
using System.Data.SqlClient;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

#endregion

namespace HiTrack_4_Win_PL.Controls
{
	public class FacilityGroupsCtl : System.Windows.Forms.UserControl
	{
		#region Declarations
		
		private System.Windows.Forms.Panel pnlUserGroups;
		private System.Windows.Forms.Button btnAdd;
		private System.Windows.Forms.Button btnDelete;
		private System.Windows.Forms.GroupBox grpBoxGroups;
		private System.Windows.Forms.Panel pnlButtons;
		private PulsingButtonCtl btnSave;
		private System.Windows.Forms.ComboBox cbBoxGroups;
		private System.Windows.Forms.TextBox txtNewGroup;
		private System.Windows.Forms.Label lblNewGroup;
		private System.Windows.Forms.Button btnEdit;

		private Action action;

		private System.Data.DataTable dTGroups;
		private System.Windows.Forms.Button btnCancelEditName;
		private System.Windows.Forms.Button btnEditGrpName;
		
		private bool blnEditGrpName;
		private System.Windows.Forms.GroupBox grpBxAssociateUsers;
		private System.Windows.Forms.Label lblAssociateUsers;
		private System.Windows.Forms.Label lblUserList;
		
		private GroupBuilder grpBuilderFacilities;

		private HiTrack_4.BusinessLayer.Facility HTBLFacility;

		private HiTrack_4.BusinessLayer.Contacts con;
		private HiTrack_4.BusinessLayer.Contacts HTBLContact;
		private System.Windows.Forms.Label lblGroup;
		private System.Windows.Forms.Label lblObsoleteDate;
		private System.Windows.Forms.CheckBox chkObsoleted;
		private System.Windows.Forms.Label label1;
		private DataBoundCheckedListBox dbChkLstBoxUsers;
		private SettingsManager manager;
		private System.Windows.Forms.CheckBox cbAssignFacilityRights;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.Panel pnlContactInfo;
		private System.Windows.Forms.GroupBox ContactInfoGrpBox;
		private PersonDetails personDetails1;
		private System.Windows.Forms.Button btnCancelContact;
		private System.Windows.Forms.Button btnOKContact;
		private System.Windows.Forms.Label lblContactTitle;
		private System.Windows.Forms.Button btnRemove;
		private System.Windows.Forms.Button btnContactInfo;

		private System.ComponentModel.Container components = null;
		private string strPriorFacilityGroup = string.Empty;
		#endregion


		public FacilityGroupsCtl()
		{
			InitializeComponent();
			Initialize();
		}

		#region Methods

		#region Initialize 

		private void Initialize()
		{
			cbBoxGroups.SelectionChangeCommitted +=new EventHandler(cbBoxGroups_SelectionChangeCommitted);
			btnContactInfo.Click +=new EventHandler(btnContactInfo_Click);
			btnOKContact.Click += new EventHandler(btnOKContact_Click);
			btnCancelContact.Click += new EventHandler(btnCancelContact_Click);
			btnRemove.Click +=new EventHandler(btnRemove_Click);

			CommonFunctions.ApplyButtonTemplate(ref btnAdd);
			CommonFunctions.ApplyButtonTemplate(ref btnDelete);
			CommonFunctions.ApplyButtonTemplate(ref btnEdit);
			CommonFunctions.ApplyButtonTemplate(ref btnEditGrpName);
			CommonFunctions.ApplyButtonTemplate(ref btnCancelEditName);
            CommonFunctions.ApplyButtonTemplate(ref btnCancelContact);
            CommonFunctions.ApplyButtonTemplate(ref btnOKContact);
            CommonFunctions.ApplyButtonTemplate(ref btnRemove);
			CommonFunctions.ApplyButtonTemplate(ref btnContactInfo);

			HTBLFacility = new HiTrack_4.BusinessLayer.Facility(MainForm.Session.DataConnection.ConnectString,
															 MainForm.Session.User.Name,
															 MainForm.Session.DatabaseTimeout);

			action = Action.Edit;
			blnEditGrpName = false;

			SetUpUIGroupsCtl();
			SetUpUIUsers();

			btnSave.PulseEnabled = false;
			// This is only a warning and loading carries on.
			if (HTBLFacility.DuplicateFacilityNamesExist())
			{
				MessageBox.Show("Warning:  Duplicate Facility names have been detected and will not allow Facility Groups to function properly.\nPlease resolve the duplicates before working on facility groups.");
			}

			// set up the settings manager
			Control[] exceptions = { cbBoxGroups, pnlContactInfo };
			manager = SettingsManagerFactory.CreateSettingsManager(100, this, exceptions);
			manager.LoadNewSettings();
		}

        

		private void SetUpUIGroupsCtl()
		{
            // Create our new user control
			grpBuilderFacilities = new GroupBuilder("In Group", "Not In Group");

            grpBuilderFacilities.Top = 17;
            grpBuilderFacilities.Left = 17;
            grpBuilderFacilities.Width = 480;
            grpBuilderFacilities.Height = 195;
			grpBuilderFacilities.HeightofBoxes = 175;

			grpBoxGroups.Controls.Add(grpBuilderFacilities);
			
		}

		private void SetUpUIUsers()
		{
			dbChkLstBoxUsers = new DataBoundCheckedListBox();
            dbChkLstBoxUsers.Top = 45;
            dbChkLstBoxUsers.Left = 296;
            dbChkLstBoxUsers.Width = 200;
            dbChkLstBoxUsers.Height = 175;
			dbChkLstBoxUsers.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);

			CommonFunctions.ApplyCheckedListBoxTemplate(ref dbChkLstBoxUsers);

			grpBxAssociateUsers.Controls.Add(dbChkLstBoxUsers);

			lblUserList.Text = "Users";
			lblUserList.Top = 28;
			lblUserList.Left = 296;
			lblUserList.Width = 200;
			lblUserList.Height = 18;
			lblUserList.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridheader);
		}

		#endregion

		#region Loading UI

		/// <summary>
		///		This method is the pseudo Initialize Method, the point where
		///		all the UI related loading takes place upon starting the user
		///		groups page in Site Setup.
		/// </summary>
		public void LoadFacilityGroupsCtl()
		{
			// Load Groups first
			if (LoadGroupsCtl())
			{
				// If there are groups, load the Users and Groups box.
				LoadUsers();
				// With nothing selected the empty Guid is used and no users end up checked.
				Guid selectedGroup = Guid.Empty;
				if (cbBoxGroups.SelectedIndex >= 0) selectedGroup = new Guid(cbBoxGroups.SelectedValue.ToString());
                LoadUsersForGroup(selectedGroup);
			}
			else
			{
				LoadUsers();
				// With no groups there is nothing to edit, so the screen opens in Add mode without
				// the "Back to Edit Groups" button.
				AddClick(false);
			}

			// take a snapshop of the settings
			manager.StoreSettingsInMemory();
		}

		/// <summary>
		///		This method loads up the groups combo box and the grid on the
		///		groups page when the facility groups page is initially loaded
		/// </summary>
		/// <returns></returns>
		private bool LoadGroupsCtl() 
		{
			dTGroups = HTBLFacility.FacilityGroup.Tables["Facility_Group"];
			PopulateGroupsList();

			if(dTGroups.Rows.Count == 0)
				return false;
			else
			{
				// Retrieve the selected user group
                Guid selectedGroup = Guid.Empty;
				if (cbBoxGroups.SelectedIndex >= 0) selectedGroup = new Guid(cbBoxGroups.SelectedValue.ToString());

				// Populate the Groups in Group Box
				grpBuilderFacilities.LoadGroupBuilder(HTBLFacility.get_FacilitiesInGroup(selectedGroup),
													  "party_name","id",
													  HTBLFacility.get_FacilitiesNotInGroup(selectedGroup));

				//Populate Obsolete Date
				object objObsoletedDate = dTGroups.Rows[cbBoxGroups.SelectedIndex]["date_obsoleted"];

				if(objObsoletedDate == System.DBNull.Value)
					chkObsoleted.Checked = false;
				else
					chkObsoleted.Checked = true;

				return true;
			}
		}

		/// <summary>
		///		This method loads the users in the list box on the groups page when
		///		the page is loaded. If there were previously groups created, on page
		///		load it populates the right list with the users belonging to the selected
		///		group.
		/// </summary>
		private void LoadUsers()
		{
			// Retrieve the users for this facility.
			DataTable dtUsers = MainForm.Session.Facility.Settings.GetAllSettingsDataSet().Tables["HTUser"];

			// sort them alphabetically
			CommonFunctions.ResortDataTableIntoAlphabeticalOrder(ref dtUsers, "username");

			dbChkLstBoxUsers.DataSource = dtUsers;
			dbChkLstBoxUsers.DisplayMember = "username";
			dbChkLstBoxUsers.ValueMember = "id";
			dbChkLstBoxUsers.BindData(DataBoundCheckedListBox.CheckingLogic.External);

		}

		private void LoadUsersForGroup(Guid gdGroupID)
		{
            // Select the users associated to this one
            DataTable dTUsers = HTBLFacility.UsersAssociatedToFacilityGroup(gdGroupID).Tables["HT_User_uses_Facility_Group"];

			// The list box is bound to this table, so row r of the table is item r of the list
			// box.
			DataTable dtAll = dbChkLstBoxUsers.DataSource as DataTable;
			
			int r;

			// uncheck all users
			for (r = 0; r < dbChkLstBoxUsers.Items.Count; r++)
				dbChkLstBoxUsers.SetItemChecked(r, false);

			// check the users for that group
			foreach (DataRow curRow in dTUsers.Rows)
			{
				for (r = 0; r < dtAll.Rows.Count; r++)
				{
					if (((System.Guid)curRow["user_id"]) == ((System.Guid)dtAll.Rows[r]["id"]))
					{
						dbChkLstBoxUsers.SetItemChecked(r, true);
						// Ids are unique in the table, so the search stops at the first match.
						break;
					}
				}
			}
		}

		/// <summary>
		///		Populates the Combo Box with the Group Names
		/// </summary>
		
		private void PopulateGroupsList()
		{
			int i = 0;

			if(cbBoxGroups.SelectedIndex != -1)
				i = cbBoxGroups.SelectedIndex;

			cbBoxGroups.DisplayMember = "description";
			cbBoxGroups.ValueMember = "id";
			// Setting DataSource raises SelectedIndexChanged, which reloads the contact.
			cbBoxGroups.DataSource = dTGroups;

			// The list may have shrunk after a delete. With 5 groups and index 4 selected,
			// deleting leaves 4 items, so i steps back to 3. With no groups left, i goes from 0 to
			// -1, which clears the selection.
			if(i >= cbBoxGroups.Items.Count)
				i--;

			cbBoxGroups.SelectedIndex = i;

			// store the prior facility group.  We need this when the user can have multiple facilities
			// open and switches from one facility to another
			strPriorFacilityGroup = cbBoxGroups.Text;
		}

		/// <summary>
		///		This method loads the Group Box control
		/// </summary>
		/// <param name="gdUserGroup">Guid</param>
		
		private void LoadGroupBuilder(Guid gdUserGroup)
		{
			if(dTGroups.Rows.Count > 0)
				grpBuilderFacilities.LoadGroupBuilder(HTBLFacility.get_FacilitiesInGroup(gdUserGroup),"party_name","id",
					HTBLFacility.get_FacilitiesNotInGroup(gdUserGroup));
			else
				grpBuilderFacilities.LoadGroupBuilder(HTBLFacility.get_FacilitiesInGroup(gdUserGroup),"party_name", "id",
					HTBLFacility.get_FacilitiesNotInGroup(gdUserGroup));
		}

		#endregion

		#region Saving data

		/// <summary>
		///		This is the first method in render that sets up new group 
		///		when the Add button is pressed. This method is overloaded
		///		with the same method that saves data to the database.
		///	
		///		Returns true - if group was saved sucessfully
		///				false - if the group was not saved.
		/// </summary>
		/// <param name="groupName"></param>
		/// <returns></returns>

		private bool SaveGroup(string groupName)
		{
			if(CheckForStar(groupName))
			{

				DateTime obsoleteDate;
				if(chkObsoleted.Checked == true)
					obsoleteDate = DateTime.Today.Date;
				else
					obsoleteDate = CommonFunctions.DATE_NULL;

				// Create the group with the given name and obsolete date
				Guid newGroupId = HTBLFacility.CreateFacilityGroup(groupName,
					obsoleteDate);

				// once group is created save the rest of the parameters
				// if return is true then just load the contact view
				if(SaveGroup(newGroupId))
				{
					// In Add mode con was built with Guid.Empty. Reloading it with the new id lets
					// the SaveContact call that Save makes next attach the contact role to this
					// group.
					con.LoadData(newGroupId);
					return true;
				}
				else 
				{
					return false;
				}
			}
			else
				return false;
		}



		/// <summary>
		///		
		///		This is the master method in save states that does all of the
		///		inserting into and deleting from the junction tables.
		///		
		///		When saving the group, it first saves the name and then
		///		it compared the items in the groups with items not in the
		///		groups to determine which objects to delete from the junction
		///		table and which objects to insert into the junction table.
		///	
		///	This method is overloaded with the Save Method.
		///
		///		Returns True - if the group was saved sucessfully
		///				False - if the gorup was not saved.
		///
		/// <param name="gdGroupID">Guid</param>
		/// </summary>
		private bool SaveGroup(Guid gdGroupID)
		{
            string unassignedUsers = "";
		    string strGroupName = "";

			// Retrieve the group name
			if((action == Action.Add) |
				(blnEditGrpName))
				strGroupName = CommonFunctions.Strip(txtNewGroup.Text);
			else if(action == Action.Edit)
				strGroupName = dTGroups.Rows[cbBoxGroups.SelectedIndex]["description"].ToString();
				

			try
			{
				// If user has pressed the edit name button,
				// then we need to change the group description
				// before trying to save data
				if(blnEditGrpName)
				{
					// The rename runs before any other write, so a rejected or failed name returns
					// before the obsolete date, facilities or users are touched.
					if(ChangeGroupName(gdGroupID, CommonFunctions.Strip(txtNewGroup.Text)) ==
						false)
						return false;
				}
			
				// Save the obsoletedate
				DateTime obsoleteDate;
				// A checked box always writes today's date. Saving an already retired group
				// therefore moves its retirement date to today, and unchecking writes DATE_NULL.
				if(chkObsoleted.Checked == true)
					obsoleteDate = DateTime.Today.Date;
				else
					obsoleteDate = CommonFunctions.DATE_NULL;
				HTBLFacility.SaveObsoleteDate(gdGroupID, obsoleteDate);

				// Saving the facilities associated with the given group
				SaveFacilities(gdGroupID);

				// This saves the associated users with the given group
				SaveUsers(gdGroupID); 

				// dTGroups is reloaded after the writes so later lookups by combo index see the
				// renamed or newly created group.
				dTGroups = HTBLFacility.FacilityGroup.Tables["Facility_Group"];


				// Check to see if the facilities assigned to this group have all the users assigned to them.
				HTBLContact = new HiTrack_4.BusinessLayer.Contacts(MainForm.Session.DataConnection.ConnectString);
				// This returns the checked users who lack rights to at least one facility now in
				// the group. It is only reported when automatic assignment is off.
				ArrayList arrUnassigned = HTBLContact.CheckFacilitiesForUsers(dbChkLstBoxUsers.CheckedValues,
                                                                              grpBuilderFacilities.InGroupDataSet.Tables[0]);

				DataTable dTUsers = MainForm.Session.Facility.Settings.GetAllSettingsDataSet().Tables["HTUser"];
				string strFilter = "";
				for (int i = 0; i < arrUnassigned.Count; i++)
				{
					strFilter = "id = '" + arrUnassigned[i].ToString() + "'";
					DataRow[] dR = dTUsers.Select(strFilter);
					// Each name is followed by ", " and the message below trims the last two
					// characters. For example "ann, bob, " becomes "ann, bob". dR[0] expects every
					// returned id to be present in HTUser.
					unassignedUsers = unassignedUsers + dR[0]["username"].ToString() + ", ";
				}

				// Check to see if user wants to automatically assign users.
				if (cbAssignFacilityRights.Checked)
				{
					HiTrack_4.BusinessLayer.UserMaintainence maintain = new HiTrack_4.BusinessLayer.UserMaintainence(MainForm.Session.DataConnection.ConnectString,
						MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

					// These are the ids of the facilities in the group as shown in the builder.
					// Every checked user below is granted rights to all of them.
					Guid[] gdFacilities = new Guid[grpBuilderFacilities.InGroupDataSet.Tables[0].Rows.Count];
					for (int i=0; i < grpBuilderFacilities.InGroupDataSet.Tables[0].Rows.Count; i++)
						gdFacilities[i] = new Guid(grpBuilderFacilities.InGroupDataSet.Tables[0].Rows[i]["id"].ToString());

					// The loop stops at the first user whose grant fails. Users earlier in the
					// loop keep the rights already granted, and the group changes above are
					// already saved.
					foreach(Guid curGuid in dbChkLstBoxUsers.CheckedValues)
					{
						if (!maintain.AddFacilityRightForUser(curGuid, gdFacilities, MainForm.Session.User.Name))
						{
							MessageBox.Show("An error occurred when assigning facilities to users.\n\nPlease log out of HI*TRACK, log back in, and try this operation again.", "HI*TRACK");
							return false;
						}
					}

					MessageBox.Show("Settings for group '" + strGroupName + "' have been saved successfully!" +
						"\n\nSettings were saved successfully.\n\nFacility assignment was automatically done by HI*TRACK.","HI*TRACK",
						MessageBoxButtons.OK,MessageBoxIcon.Information);
				}
				else if (unassignedUsers != string.Empty)
				{
					MessageBox.Show("Settings for group '" + strGroupName + "' have been saved successfully!" +
						"\n\nAlthough the following users have been assigned to  '" + strGroupName + "', the group" +
						" will not be accessible to them because they are not assigned to each of the facilities defined " +
						"in the group: \n\n" + unassignedUsers.Substring(0, unassignedUsers.Length-2), 
						"HI*TRACK",
						MessageBoxButtons.OK, MessageBoxIcon.Warning);
				}
				else
				{
					MessageBox.Show("Settings for group '" + strGroupName + "' have been saved successfully!",
						"HI*TRACK",
						MessageBoxButtons.OK, MessageBoxIcon.Information);
				}
			}
			catch (HiTrack_4.BusinessLayer.Exceptions.DBConcurrencyException DBException)
			{
				// Another user changed this group first. InitializeEditMode(true) reloads the
				// list, the facilities and the users from the database, which drops the edits made
				// here.
				MessageBox.Show("The changes you want to make to this group are cancelled because another user had modified this data. The new data will be retrieved."
					+ "\n\n" + DBException.Message , "Error Message", MessageBoxButtons.OK,MessageBoxIcon.Error);
				DBException = null;
				InitializeEditMode(true);
				return false;
			}
			catch (Exception e)
			{
				MessageBox.Show("Error in saving the Group! " + e.Message, "Error Message",
					MessageBoxButtons.OK,MessageBoxIcon.Error);
				return false;
			}
			
			return true;
		}

		/// <summary>
		/// This method ensures that all non- selected facilites are
		/// removed from the Junction table (if they exist in the
		/// junction table), while selected items are inserted
		/// into the junction table.  Works according to the logic
		/// that if an item is selected, and if it doesn't have a
		/// record in the junction table, then insert into junction table.
		/// if an item is unselected, and if it has a record in the junction
		/// table, then remove from junction table.
		/// </summary>
		/// <param name="gdGroupID"></param>
		private void SaveFacilities(System.Guid gdGroupID)
		{

			DataTable allFacilityDataTable;
			//This has a list of all the Facilities.
			allFacilityDataTable = MainForm.Session.FacilityList;
				
			Guid facilityID = System.Guid.Empty;
			

			//This loop will run the check of methods- 1) Insert 
			//2) Remove. This prevents any inconsistencies from the junction DB table.
			for(int Facilitycnt=0; Facilitycnt < allFacilityDataTable.Rows.Count; Facilitycnt++)
			{
				facilityID = (System.Guid)allFacilityDataTable.Rows[Facilitycnt]["id"];

				//If the item has been selected
				if(FacilityInDataTable(facilityID,grpBuilderFacilities.InGroupDataSet.Tables[0]))
				{
					//Then check if the item is not associated with the selected group (in Junction table)
					//We don't want to disrupt the database. We only need to add to it.
					if(! HTBLFacility.FacilityInFacilityGroup(facilityID,gdGroupID))
					{
						//It has not been assoc., so insert into table!
						HTBLFacility.AddFacilityToFacilityGroup(facilityID, gdGroupID);
						
					}
				}
				//else if the item has not been selected (or if it has been unselected)!
				else
				{
					//Check to see if the item is already associated with the group.
					//If yes, then remove it, otherwise, do nothing.
					if(HTBLFacility.FacilityInFacilityGroup(facilityID,gdGroupID))
					{
						HTBLFacility.RemoveFacilityFromFacilityGroup(facilityID,gdGroupID); 
					}
				}
			}
		}
		
		/// <summary>
		/// This method ensures that all non-selected users are
		/// removed from the Junction table (if they exist in the
		/// junction table), while selected items are inserted
		/// into the junction table.  Works according to the logic
		/// that if an item is selected, and if it doesn't have a
		/// record in the junction table, then insert into junction table.
		/// if an item is unselected, and if it has a record in the junction
		/// table, then remove from junction table.
		/// </summary>
		/// <param name="gdGroupID"></param>
		private void SaveUsers(System.Guid gdGroupID)
		{
			DataTable allUserDataTable, dtAll;
			//This has a list of all the users for this facility.
			dtAll = MainForm.Session.Facility.Settings.GetAllSettingsDataSet().Tables["HTUser"];
			allUserDataTable = dtAll;

			Guid userId = System.Guid.Empty;

			// This walks every user of the current facility. Users of other facilities keep their
			// links to this group unchanged.
			for(int userCount=0; userCount < allUserDataTable.Rows.Count; userCount++)
			{
				userId = (System.Guid)allUserDataTable.Rows[userCount]["id"];

				// see if they are checked
				if (UserInArray(userId, dbChkLstBoxUsers.CheckedValues))
				{
					//Then check if the item is not associated with the selected group (in Junction table)
					//We don't want to disrupt the database. We only need to add to it.
					if(! HTBLFacility.UserAssociatedToFacilityGroup(userId,gdGroupID))
					{
						//It has not been assoc., so insert into table!
						HTBLFacility.AssociateUserToFacilityGroup(userId,gdGroupID);
						
					}
				}
					//else if the item has not been selected (or if it has been unselected)!
				else
				{
					//Check to see if the user has already been given access to the group.
					//If yes, then remove it, otherwise, do nothing.
					if(HTBLFacility.UserAssociatedToFacilityGroup(userId,gdGroupID))
					{
						HTBLFacility.DisAssociateFromFacilityGroup(userId,gdGroupID); 
					}
				}

			}
		}

		#endregion

		#region Deleting Data
		/// <summary>
		/// deletes the given user group from the database - sets a flag in tables
		/// Also keeps the other dependant tables in the database clean for future
		/// reference with Add with same name as deleted group.
		/// </summary>
		/// <param name="gdGroupID"></param>
		private void Delete(System.Guid gdGroupID)
		{
			HTBLFacility.DeleteFacilityGroup(gdGroupID);
			dTGroups = HTBLFacility.FacilityGroup.Tables["Facility_Group"];
		}
		#endregion

		#region Misc Methods
		private bool ChangeGroupName(System.Guid selectedGuid,string selectedText)
		{
			if(CheckIfNameExists() == false)
				return ShowDuplicateNameMessage();
			else if (CheckForStar(selectedText) == false)
				return false;
			else if(CommonFunctions.Strip(selectedText) == "")
			{
				MessageBox.Show("Please enter the group name!", "HI*TRACK",
					MessageBoxButtons.OK,
					MessageBoxIcon.Warning);
				txtNewGroup.Text = "";

				return false;
			}
			else
			{
				try
				{
					HTBLFacility.ChangeFacilityGroupDescription(selectedGuid,selectedText);
				}
				catch(HiTrack_4.BusinessLayer.Exceptions.UserGroupDoesNotExist Exp)
				{
					MessageBox.Show(Exp.Message,"Error Message",
						MessageBoxButtons.OK,
						MessageBoxIcon.Error);
					return false;
				}
				catch(Exception Exp)
				{
					MessageBox.Show(Exp.Message,"Error Message",
						MessageBoxButtons.OK,
						MessageBoxIcon.Error);
					return false;
				}
				return true;
			}
		}

		/// <summary>
		/// This method initializes the UI by hiding all the
		/// controls that are used for editing or adding a 
		/// user group, while showing controls that are used
		/// to start a new user group or add one.
		/// </summary>
		/// <param name="RefreshLists"></param>
		public void InitializeEditMode(bool RefreshLists)
		{
			
			lblNewGroup.Visible = false;
			txtNewGroup.Visible = false;
			btnEdit.Visible = false;
			
			lblGroup.Visible = true;
			cbBoxGroups.Visible = true;
			btnDelete.Visible = true;
			btnAdd.Visible = true;
			btnEditGrpName.Visible = true;

			// Retrieve obsolete date, this and the next line.
			if(RefreshLists)
			{
				PopulateGroupsList();
				

				object obj = dTGroups.Rows[cbBoxGroups.SelectedIndex]["date_obsoleted"];

				if(obj == System.DBNull.Value)
					chkObsoleted.Checked = false;
				else
					chkObsoleted.Checked = true;

				LoadGroupBuilder(new System.Guid(cbBoxGroups.SelectedValue.ToString()));
				LoadUsersForGroup(new System.Guid(cbBoxGroups.SelectedValue.ToString()));
			}

			action = Action.Edit;
			btnCancelEditName.Visible = false;
		}

		public void InitializeUIOnTabClick()
		{
			
			lblNewGroup.Visible = false;
			txtNewGroup.Visible = false;
			btnEdit.Visible = false;
			
			lblGroup.Visible = true;
			cbBoxGroups.Visible = true;
			btnDelete.Visible = true;
			btnAdd.Visible = true;
			btnEditGrpName.Visible = true;

			action = Action.Edit;
			btnCancelEditName.Visible = false;
		}

		/// <summary>
		///		This method unchecks all the users from the
		///		check list box.
		/// </summary>
		
		private void ResetUsers()
		{
			// Retrieve the users for this facility.
			DataTable dtUsers = MainForm.Session.Facility.Settings.GetAllSettingsDataSet().Tables["HTUser"];

			// uncheck all users
			for (int r = 0; r < dtUsers.Rows.Count; r++)
				dbChkLstBoxUsers.SetItemChecked(r, false);
		}

		/// <summary>
		/// Looks through the datatable to see if the Facility id is in it.
		/// </summary>
		/// <param name="g"></param>
		/// <param name="t"></param>
		/// <returns></returns>
		private bool FacilityInDataTable(System.Guid g, DataTable t)
		{
			// Ids are compared as strings, so the table's id column may hold Guids or text.
			for(int i=0;i<t.Rows.Count;i++)
				if(g.ToString() == t.Rows[i]["id"].ToString())
					return true;

			return false;
		}

		/// <summary>
		/// Checks a Guid to see if it is in the passed of array of guids
		/// </summary>
		/// <param name="g"></param>
		/// <param name="gAr"></param>
		/// <returns></returns>
		private bool UserInArray(System.Guid g, System.Guid[] gAr)
		{
			for(int i=0; i < gAr.Length; i++)
				if (gAr[i] == g)
					return true;

			return false;
		}
		
		/// <summary>
		/// This returns false when another group already has the stripped name, which means "name
		/// is not free". The selected row is skipped so a group can keep its own name. The
		/// comparison is exact and case-sensitive.
		/// </summary>
		private bool CheckIfNameExists()
		{
			for(int intCount=0; intCount < dTGroups.Rows.Count; intCount++)
			{
				if(intCount != cbBoxGroups.SelectedIndex)
				{
					if(CommonFunctions.Strip(txtNewGroup.Text) == dTGroups.Rows[intCount]["description"].ToString())
					{
						return false;
					}
				}
			}

			return true;
		}

		/// <summary>
		/// Method to check that the new group name does not contain the '*' character.  If it does,
		/// a message box is displayed and this method returns false to indicate that the group name
		/// is invalid.
		/// </summary>
		/// <param name="strName"></param>
		/// <returns></returns>
		private bool CheckForStar(string strName)
		{
			string strOldName = CommonFunctions.Strip(strName);
			// Removing the "[*]" pattern shortens the name only if it contained '*'. For example
			// "A*B" has 3 characters and becomes "AB" with 2, so the name is rejected.
			string strNewName = CommonFunctions.Strip(strOldName, new string[] {"[*]"});

			if (strOldName.Length == strNewName.Length)
				return true;
			else
			{
				MessageBox.Show("The character '*' is not allowed in a Group name!", "Error in Group Name",
					MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return false;
			}
		}

		private bool ShowDuplicateNameMessage()
		{
			MessageBox.Show("Group description \"" + CommonFunctions.Strip(txtNewGroup.Text) +
				"\" already exists!\n\nPlease try another name.",
				"HI*TRACK", 
				MessageBoxButtons.OK, MessageBoxIcon.Warning);
			txtNewGroup.Focus();
			txtNewGroup.SelectAll();
			return false;
		}

		private void AddClick(bool showEditButton)
		{
			lblGroup.Visible = false;
			cbBoxGroups.Visible = false;
			btnDelete.Visible = false;
			btnAdd.Visible = false;
			btnEditGrpName.Visible = false;
			
			lblNewGroup.Left = lblObsoleteDate.Left;
			lblNewGroup.Width = 92;
			lblNewGroup.Visible = true;

			txtNewGroup.Left = lblNewGroup.Left + 100;
			txtNewGroup.Text = "";
			txtNewGroup.Visible = true;

			if (showEditButton)
				btnEdit.Visible = true;
			
			chkObsoleted.Checked = false;
			
			// The builder is loaded with the empty id because the new group has no id until it is
			// saved.
			LoadGroupBuilder(Guid.Empty);
			ResetUsers();
			// The Action is set after the lists are reset and before the contact loads, because
			// LoadFGContact reads it to choose between a blank contact and the selected group's
			// contact.
			action = Action.Add;
			blnEditGrpName = false;
			
			btnCancelEditName.Visible = false;

			LoadFGContact();
		}
		#endregion


		#endregion

		#region Dispose

		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if( components != null ) {
					components.Dispose();

				}
			}

			base.Dispose( disposing );
		}
		#endregion

		#region Validation/Save

		internal bool ValidateSelf()
		{
			if (manager.PendingChanges)
			{
				DialogResult dlgR = CommonFunctions.ValidationPrompt("facility group");

				// Yes saves, and its result decides whether the caller may go on. No discards the
				// edits and allows it.
				if (dlgR == DialogResult.Yes)
					return Save();
				else if (dlgR == DialogResult.No)
					return true;
			}
			else if (personDetails1.PersonEntered() && personDetails1.Changed)
			{
				DialogResult dlgR = CommonFunctions.ValidationPrompt("contact info");

				if (dlgR == DialogResult.Yes)
					return SaveContact();
				else if (dlgR == DialogResult.No)
					return true;
			}
			return true;
		}

		private bool Save()
		{
			// An entered contact that can't be saved stops the save before the group is written, so
			// a new group is not left saved while the screen stays in Add mode.
			if (personDetails1.PersonEntered() && !personDetails1.Validate())
				return false;

			if (action == Action.Edit)
			{
				// In Edit mode the combo's SelectedValue is the group's Guid from the "id" column.
				if (SaveGroup((System.Guid)cbBoxGroups.SelectedValue) == false) 
					return false;
			}
			else if (action == Action.Add)
			{
				if (CommonFunctions.Strip(txtNewGroup.Text) == "")
				{
					MessageBox.Show("Blank description is not valid.\n\nPlease enter a group name!", "HI*TRACK",
						MessageBoxButtons.OK,
						MessageBoxIcon.Warning);
					txtNewGroup.Text = "";
					return false;
				}

				// Check to see if this name has already been used by another description
				DataRow [] drowsMatches = dTGroups.Select("description = '" + CommonFunctions.Strip(txtNewGroup.Text).Replace("'","''") + "'");

				if (drowsMatches.Length != 0)
				{
					ShowDuplicateNameMessage();
					return false;
				}

				if(SaveGroup(CommonFunctions.Strip(txtNewGroup.Text)) == false)
					return false;
			}

			// Save the contact if one has been entered
			if (personDetails1.PersonEntered())
			{
				if (SaveContact() == false)
					return false;
			}

			blnEditGrpName = false;
			PopulateGroupsList();

			// The new group is selected by its name, as the reloaded table is sorted by
			// description and need not list it last.
			if(action == Action.Add)
				cbBoxGroups.SelectedIndex = cbBoxGroups.FindStringExact(CommonFunctions.Strip(txtNewGroup.Text));
			
			action = Action.Edit;

			object obj = dTGroups.Rows[cbBoxGroups.SelectedIndex]["date_obsoleted"];

			if(obj == System.DBNull.Value)
				chkObsoleted.Checked = false;
			else
				chkObsoleted.Checked = true;

			LoadGroupBuilder(new System.Guid(cbBoxGroups.SelectedValue.ToString()));
			LoadUsersForGroup(new System.Guid(cbBoxGroups.SelectedValue.ToString()));
			LoadFGContact();
			InitializeUIOnTabClick();

			// take a snapshop of the settings
			manager.StoreSettingsInMemory();

			return true;
		}

		#endregion

		#region Component Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.pnlUserGroups = new System.Windows.Forms.Panel();
			this.chkObsoleted = new System.Windows.Forms.CheckBox();
			this.lblObsoleteDate = new System.Windows.Forms.Label();
			this.btnCancelEditName = new System.Windows.Forms.Button();
			this.btnEdit = new System.Windows.Forms.Button();
			this.lblNewGroup = new System.Windows.Forms.Label();
			this.txtNewGroup = new System.Windows.Forms.TextBox();
			this.cbBoxGroups = new System.Windows.Forms.ComboBox();
			this.grpBoxGroups = new System.Windows.Forms.GroupBox();
			this.pnlButtons = new System.Windows.Forms.Panel();
			this.btnContactInfo = new System.Windows.Forms.Button();
			this.btnSave = new PulsingButtonCtl();
			this.btnDelete = new System.Windows.Forms.Button();
			this.btnAdd = new System.Windows.Forms.Button();
			this.grpBxAssociateUsers = new System.Windows.Forms.GroupBox();
			this.cbAssignFacilityRights = new System.Windows.Forms.CheckBox();
			this.label2 = new System.Windows.Forms.Label();
			this.label1 = new System.Windows.Forms.Label();
			this.lblUserList = new System.Windows.Forms.Label();
			this.lblAssociateUsers = new System.Windows.Forms.Label();
			this.lblGroup = new System.Windows.Forms.Label();
			this.btnEditGrpName = new System.Windows.Forms.Button();
			this.pnlContactInfo = new System.Windows.Forms.Panel();
			this.ContactInfoGrpBox = new System.Windows.Forms.GroupBox();
			this.personDetails1 = new HiTrack_4_Win_PL.Controls.PersonDetails();
			this.btnCancelContact = new System.Windows.Forms.Button();
			this.btnOKContact = new System.Windows.Forms.Button();
			this.lblContactTitle = new System.Windows.Forms.Label();
			this.btnRemove = new System.Windows.Forms.Button();
			this.pnlUserGroups.SuspendLayout();
			this.pnlButtons.SuspendLayout();
			this.grpBxAssociateUsers.SuspendLayout();
			this.pnlContactInfo.SuspendLayout();
			this.ContactInfoGrpBox.SuspendLayout();
			this.SuspendLayout();
			// 
			// pnlUserGroups
			// 
			this.pnlUserGroups.Controls.Add(this.chkObsoleted);
			this.pnlUserGroups.Controls.Add(this.lblObsoleteDate);
			this.pnlUserGroups.Controls.Add(this.btnCancelEditName);
			this.pnlUserGroups.Controls.Add(this.btnEdit);
			this.pnlUserGroups.Controls.Add(this.lblNewGroup);
			this.pnlUserGroups.Controls.Add(this.txtNewGroup);
			this.pnlUserGroups.Controls.Add(this.cbBoxGroups);
			this.pnlUserGroups.Controls.Add(this.grpBoxGroups);
			this.pnlUserGroups.Controls.Add(this.pnlButtons);
			this.pnlUserGroups.Controls.Add(this.btnDelete);
			this.pnlUserGroups.Controls.Add(this.btnAdd);
			this.pnlUserGroups.Controls.Add(this.grpBxAssociateUsers);
			this.pnlUserGroups.Controls.Add(this.lblGroup);
			this.pnlUserGroups.Controls.Add(this.btnEditGrpName);
			this.pnlUserGroups.Location = new System.Drawing.Point(4, 4);
			this.pnlUserGroups.Name = "pnlUserGroups";
			this.pnlUserGroups.Size = new System.Drawing.Size(536, 572);
			this.pnlUserGroups.TabIndex = 0;
			this.pnlUserGroups.Enter += new System.EventHandler(this.pnlUserGroups_Enter);
			this.pnlUserGroups.Leave += new System.EventHandler(this.pnlUserGroups_Leave);
			// 
			// chkObsoleted
			// 
			this.chkObsoleted.Location = new System.Drawing.Point(95, 37);
			this.chkObsoleted.Name = "chkObsoleted";
			this.chkObsoleted.Size = new System.Drawing.Size(17, 24);
			this.chkObsoleted.TabIndex = 14;
			// 
			// lblObsoleteDate
			// 
			this.lblObsoleteDate.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblObsoleteDate.ForeColor = System.Drawing.Color.Black;
			this.lblObsoleteDate.Location = new System.Drawing.Point(14, 40);
			this.lblObsoleteDate.Name = "lblObsoleteDate";
			this.lblObsoleteDate.Size = new System.Drawing.Size(82, 16);
			this.lblObsoleteDate.TabIndex = 13;
			this.lblObsoleteDate.Text = "Not in use:";
			// 
			// btnCancelEditName
			// 
			this.btnCancelEditName.Location = new System.Drawing.Point(48, 9);
			this.btnCancelEditName.Name = "btnCancelEditName";
			this.btnCancelEditName.Size = new System.Drawing.Size(105, 23);
			this.btnCancelEditName.TabIndex = 12;
			this.btnCancelEditName.Text = "Cancel Edit Name";
			this.btnCancelEditName.Visible = false;
			this.btnCancelEditName.Click += new System.EventHandler(this.btnCancelEditName_Click);
			// 
			// btnEdit
			// 
			this.btnEdit.Location = new System.Drawing.Point(416, 9);
			this.btnEdit.Name = "btnEdit";
			this.btnEdit.Size = new System.Drawing.Size(115, 23);
			this.btnEdit.TabIndex = 10;
			this.btnEdit.Text = "Back to Edit Groups";
			this.btnEdit.Visible = false;
			this.btnEdit.Click += new System.EventHandler(this.btnEdit_Click);
			// 
			// lblNewGroup
			// 
			this.lblNewGroup.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblNewGroup.ForeColor = System.Drawing.Color.Black;
			this.lblNewGroup.Location = new System.Drawing.Point(272, 11);
			this.lblNewGroup.Name = "lblNewGroup";
			this.lblNewGroup.Size = new System.Drawing.Size(72, 16);
			this.lblNewGroup.TabIndex = 9;
			this.lblNewGroup.Text = "Group Name:";
			this.lblNewGroup.Visible = false;
			// 
			// txtNewGroup
			// 
			this.txtNewGroup.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.txtNewGroup.Location = new System.Drawing.Point(344, 9);
			this.txtNewGroup.MaxLength = 40;
			this.txtNewGroup.Name = "txtNewGroup";
			this.txtNewGroup.Size = new System.Drawing.Size(125, 22);
			this.txtNewGroup.TabIndex = 8;
			this.txtNewGroup.Visible = false;
			// 
			// cbBoxGroups
			// 
			this.cbBoxGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.cbBoxGroups.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.cbBoxGroups.ImeMode = System.Windows.Forms.ImeMode.Off;
			this.cbBoxGroups.Location = new System.Drawing.Point(64, 8);
			this.cbBoxGroups.Name = "cbBoxGroups";
			this.cbBoxGroups.Size = new System.Drawing.Size(160, 24);
			this.cbBoxGroups.TabIndex = 7;
			this.cbBoxGroups.SelectedIndexChanged += new System.EventHandler(this.cbBoxGroups_SelectedIndexChanged);
			this.cbBoxGroups.Enter += new System.EventHandler(this.cbBoxGroups_Enter);
			// 
			// grpBoxGroups
			// 
			this.grpBoxGroups.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.grpBoxGroups.ForeColor = System.Drawing.Color.Black;
			this.grpBoxGroups.Location = new System.Drawing.Point(16, 70);
			this.grpBoxGroups.Name = "grpBoxGroups";
			this.grpBoxGroups.Size = new System.Drawing.Size(512, 225);
			this.grpBoxGroups.TabIndex = 5;
			this.grpBoxGroups.TabStop = false;
			this.grpBoxGroups.Text = " Facilities";
			// 
			// pnlButtons
			// 
			this.pnlButtons.Controls.Add(this.btnContactInfo);
			this.pnlButtons.Controls.Add(this.btnSave);
			this.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.pnlButtons.Location = new System.Drawing.Point(0, 540);
			this.pnlButtons.Name = "pnlButtons";
			this.pnlButtons.Size = new System.Drawing.Size(536, 32);
			this.pnlButtons.TabIndex = 4;
			// 
			// btnContactInfo
			// 
			this.btnContactInfo.Location = new System.Drawing.Point(17, 0);
			this.btnContactInfo.Name = "btnContactInfo";
			this.btnContactInfo.Size = new System.Drawing.Size(88, 24);
			this.btnContactInfo.TabIndex = 5;
			this.btnContactInfo.Text = "Contact Info";
			// 
			// btnSave
			// 
			this.btnSave.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(242)), ((System.Byte)(182)), ((System.Byte)(163)));
			this.btnSave.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel);
			this.btnSave.Location = new System.Drawing.Point(453, 0);
			this.btnSave.Name = "btnSave";
			this.btnSave.PulseEnabled = true;
			this.btnSave.PulseRate = 2;
			this.btnSave.Size = new System.Drawing.Size(75, 23);
			this.btnSave.TabIndex = 0;
			this.btnSave.Text = "Save";
			this.btnSave.UseVisualStyleBackColor = false;
			this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
			// 
			// btnDelete
			// 
			this.btnDelete.Location = new System.Drawing.Point(392, 9);
			this.btnDelete.Name = "btnDelete";
			this.btnDelete.Size = new System.Drawing.Size(65, 23);
			this.btnDelete.TabIndex = 3;
			this.btnDelete.Text = "Delete";
			this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
			// 
			// btnAdd
			// 
			this.btnAdd.Location = new System.Drawing.Point(464, 9);
			this.btnAdd.Name = "btnAdd";
			this.btnAdd.Size = new System.Drawing.Size(60, 23);
			this.btnAdd.TabIndex = 1;
			this.btnAdd.Text = "Add";
			this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
			// 
			// grpBxAssociateUsers
			// 
			this.grpBxAssociateUsers.Controls.Add(this.cbAssignFacilityRights);
			this.grpBxAssociateUsers.Controls.Add(this.label2);
			this.grpBxAssociateUsers.Controls.Add(this.label1);
			this.grpBxAssociateUsers.Controls.Add(this.lblUserList);
			this.grpBxAssociateUsers.Controls.Add(this.lblAssociateUsers);
			this.grpBxAssociateUsers.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.grpBxAssociateUsers.ForeColor = System.Drawing.Color.Black;
			this.grpBxAssociateUsers.Location = new System.Drawing.Point(16, 303);
			this.grpBxAssociateUsers.Name = "grpBxAssociateUsers";
			this.grpBxAssociateUsers.Size = new System.Drawing.Size(512, 225);
			this.grpBxAssociateUsers.TabIndex = 6;
			this.grpBxAssociateUsers.TabStop = false;
			this.grpBxAssociateUsers.Text = " Users";
			// 
			// cbAssignFacilityRights
			// 
			this.cbAssignFacilityRights.Location = new System.Drawing.Point(186, 179);
			this.cbAssignFacilityRights.Name = "cbAssignFacilityRights";
			this.cbAssignFacilityRights.Size = new System.Drawing.Size(17, 24);
			this.cbAssignFacilityRights.TabIndex = 16;
			// 
			// label2
			// 
			this.label2.AutoSize = true;
			this.label2.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.label2.ForeColor = System.Drawing.Color.Black;
			this.label2.Location = new System.Drawing.Point(8, 184);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(177, 14);
			this.label2.TabIndex = 15;
			this.label2.Text = "Automatically Assign Facilities:";
			// 
			// label1
			// 
			this.label1.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.label1.Location = new System.Drawing.Point(8, 104);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(200, 64);
			this.label1.TabIndex = 2;
			this.label1.Text = "Users will not be able to access the group unless they have been assigned to all of the facilities defined in the group.";
			// 
			// lblUserList
			// 
			this.lblUserList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.lblUserList.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblUserList.ForeColor = System.Drawing.Color.Black;
			this.lblUserList.Location = new System.Drawing.Point(320, 32);
			this.lblUserList.Name = "lblUserList";
			this.lblUserList.Size = new System.Drawing.Size(184, 24);
			this.lblUserList.TabIndex = 1;
			this.lblUserList.Text = "label2";
			this.lblUserList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// lblAssociateUsers
			// 
			this.lblAssociateUsers.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblAssociateUsers.ForeColor = System.Drawing.Color.Black;
			this.lblAssociateUsers.Location = new System.Drawing.Point(8, 32);
			this.lblAssociateUsers.Name = "lblAssociateUsers";
			this.lblAssociateUsers.Size = new System.Drawing.Size(200, 56);
			this.lblAssociateUsers.TabIndex = 0;
			this.lblAssociateUsers.Text = "Use this section to assign users for this group.";
			// 
			// lblGroup
			// 
			this.lblGroup.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblGroup.ForeColor = System.Drawing.Color.Black;
			this.lblGroup.Location = new System.Drawing.Point(14, 12);
			this.lblGroup.Name = "lblGroup";
			this.lblGroup.Size = new System.Drawing.Size(56, 16);
			this.lblGroup.TabIndex = 0;
			this.lblGroup.Text = "Group:";
			// 
			// btnEditGrpName
			// 
			this.btnEditGrpName.Location = new System.Drawing.Point(232, 9);
			this.btnEditGrpName.Name = "btnEditGrpName";
			this.btnEditGrpName.Size = new System.Drawing.Size(100, 23);
			this.btnEditGrpName.TabIndex = 11;
			this.btnEditGrpName.Text = "Edit Name";
			this.btnEditGrpName.Click += new System.EventHandler(this.btnEditGrpName_Click);
			// 
			// pnlContactInfo
			// 
			this.pnlContactInfo.Controls.Add(this.ContactInfoGrpBox);
			this.pnlContactInfo.Controls.Add(this.btnCancelContact);
			this.pnlContactInfo.Controls.Add(this.btnOKContact);
			this.pnlContactInfo.Controls.Add(this.lblContactTitle);
			this.pnlContactInfo.Controls.Add(this.btnRemove);
			this.pnlContactInfo.Location = new System.Drawing.Point(546, 4);
			this.pnlContactInfo.Name = "pnlContactInfo";
			this.pnlContactInfo.Size = new System.Drawing.Size(728, 320);
			this.pnlContactInfo.TabIndex = 3;
			this.pnlContactInfo.Visible = false;
			this.pnlContactInfo.Enter += new System.EventHandler(this.pnlContactInfo_Enter);
			this.pnlContactInfo.Leave += new System.EventHandler(this.pnlContactInfo_Leave);
			// 
			// ContactInfoGrpBox
			// 
			this.ContactInfoGrpBox.Controls.Add(this.personDetails1);
			this.ContactInfoGrpBox.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.ContactInfoGrpBox.ForeColor = System.Drawing.Color.Black;
			this.ContactInfoGrpBox.Location = new System.Drawing.Point(8, 32);
			this.ContactInfoGrpBox.Name = "ContactInfoGrpBox";
			this.ContactInfoGrpBox.Size = new System.Drawing.Size(715, 248);
			this.ContactInfoGrpBox.TabIndex = 9;
			this.ContactInfoGrpBox.TabStop = false;
			this.ContactInfoGrpBox.Text = "Contact Info";
			// 
			// personDetails1
			// 
			this.personDetails1.DeceasedEnabled = true;
			this.personDetails1.entry_type = DATA_ENTRY_TYPE.PERSON;
			this.personDetails1.Location = new System.Drawing.Point(5, 16);
			this.personDetails1.Mandatory = true;
			this.personDetails1.Name = "personDetails1";
			this.personDetails1.Size = new System.Drawing.Size(704, 224);
			this.personDetails1.SystemUseType = new System.Guid("00000000-0000-0000-0000-000000000000");
			this.personDetails1.TabIndex = 0;
			// 
			// btnCancelContact
			// 
			this.btnCancelContact.Location = new System.Drawing.Point(624, 287);
			this.btnCancelContact.Name = "btnCancelContact";
			this.btnCancelContact.Size = new System.Drawing.Size(96, 24);
			this.btnCancelContact.TabIndex = 8;
			this.btnCancelContact.Text = "Cancel";
			// 
			// btnOKContact
			// 
			this.btnOKContact.Location = new System.Drawing.Point(512, 287);
			this.btnOKContact.Name = "btnOKContact";
			this.btnOKContact.Size = new System.Drawing.Size(96, 24);
			this.btnOKContact.TabIndex = 7;
			this.btnOKContact.Text = "OK";
			// 
			// lblContactTitle
			// 
			this.lblContactTitle.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.lblContactTitle.ForeColor = System.Drawing.Color.Black;
			this.lblContactTitle.Location = new System.Drawing.Point(160, 8);
			this.lblContactTitle.Name = "lblContactTitle";
			this.lblContactTitle.Size = new System.Drawing.Size(456, 24);
			this.lblContactTitle.TabIndex = 10;
			this.lblContactTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			// 
			// btnRemove
			// 
			this.btnRemove.Location = new System.Drawing.Point(16, 287);
			this.btnRemove.Name = "btnRemove";
			this.btnRemove.Size = new System.Drawing.Size(96, 24);
			this.btnRemove.TabIndex = 7;
			this.btnRemove.Text = "Remove";
			// 
			// FacilityGroupsCtl
			// 
			this.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(241)), ((System.Byte)(225)));
			this.Controls.Add(this.pnlContactInfo);
			this.Controls.Add(this.pnlUserGroups);
			this.Name = "FacilityGroupsCtl";
			this.Size = new System.Drawing.Size(1290, 625);
			this.Load += new System.EventHandler(this.FacilityGroupsCtl_Load);
			this.Resize += new System.EventHandler(this.GroupsCtl_Resize);
			this.pnlUserGroups.ResumeLayout(false);
			this.pnlUserGroups.PerformLayout();
			this.pnlButtons.ResumeLayout(false);
			this.grpBxAssociateUsers.ResumeLayout(false);
			this.grpBxAssociateUsers.PerformLayout();
			this.pnlContactInfo.ResumeLayout(false);
			this.ContactInfoGrpBox.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion

		#region Events

		private void GroupsCtl_Resize(object sender, System.EventArgs e)
		{
			pnlUserGroups.Width = ClientRectangle.Width;
			pnlUserGroups.Height = ClientRectangle.Height;
		}

		private void btnSave_Click(object sender, System.EventArgs e)
		{
			Save();
		}

		/// <summary>
		/// Unlike SelectedIndexChanged, this fires only on a user's choice. It reloads the obsolete
		/// flag, facilities and users, then re-snapshots so loading is not counted as an edit.
		/// </summary>
		private void cbBoxGroups_SelectionChangeCommitted(object sender, EventArgs e)
		{
			object referToObj = dTGroups.Rows[cbBoxGroups.SelectedIndex]["date_obsoleted"];

			if(referToObj == System.DBNull.Value)
				chkObsoleted.Checked = false;
			else
				chkObsoleted.Checked = true;

			LoadGroupBuilder(new System.Guid(cbBoxGroups.SelectedValue.ToString()));
			LoadUsersForGroup(new System.Guid(cbBoxGroups.SelectedValue.ToString()));

			// take a snapshop of the settings
			manager.StoreSettingsInMemory();
		}

		private void btnAdd_Click(object sender, System.EventArgs e)
		{
			AddClick(true);
		}

		private void btnEdit_Click(object sender, System.EventArgs e)
		{
			InitializeEditMode(true);
			// Users are loaded again after InitializeEditMode(true), then the contact for the
			// selected group.
			LoadUsersForGroup(new System.Guid(cbBoxGroups.SelectedValue.ToString()));
			LoadFGContact();
			blnEditGrpName = false;
		}

		private void btnDelete_Click(object sender, System.EventArgs e)
		{
			// The group name is read with GetItemText because SelectedItem is a bound DataRowView,
			// not text.
			if(MessageBox.Show("Delete will permanently remove '" + cbBoxGroups.GetItemText(cbBoxGroups.SelectedItem) + "' group from the database." + 
				"\n\nDo you wish to continue?", "HI*TRACK",
				MessageBoxButtons.YesNo,
				MessageBoxIcon.Warning) == DialogResult.Yes)
			{
				Delete(new System.Guid(cbBoxGroups.SelectedValue.ToString()));
				// After the last group is deleted nothing is left to select, so the screen
				// switches to Add mode.
				if(dTGroups.Rows.Count == 0)
					AddClick(false);
				else
					InitializeEditMode(true);

				blnEditGrpName = false;

				// take a snapshop of the settings
				manager.StoreSettingsInMemory();
			}
		}

		private void btnEditGrpName_Click(object sender, System.EventArgs e)
		{
			lblGroup.Visible = false;
			cbBoxGroups.Visible = false;
			btnEditGrpName.Visible = false;

			lblNewGroup.Left = lblObsoleteDate.Left;
			lblNewGroup.Width = 92;
			lblNewGroup.Visible = true;
			// The current name is prefilled. blnEditGrpName makes the next save rename the group
			// from this box.
			txtNewGroup.Text = dTGroups.Rows[cbBoxGroups.SelectedIndex]["description"].ToString();
			txtNewGroup.Left = lblNewGroup.Left + 100;
			txtNewGroup.Visible = true;

			// Moves the cancel button to the spot freed by the hidden Edit Name button.
			btnCancelEditName.Left = 248;
			btnCancelEditName.Visible = true;

			blnEditGrpName = true;
		}

		private void btnCancelEditName_Click(object sender, System.EventArgs e)
		{
			// Passing false leaves the lists as they are and only restores the browse controls.
			blnEditGrpName = false;
			InitializeEditMode(false);
		}

		private void	cbBoxGroups_Enter(object sender, System.EventArgs e)
		{

			// Runs the save prompt before the user can pick another group, so unsaved edits are
			// not silently replaced by the next group's data.
			ValidateSelf();
		}

		private void cbBoxGroups_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// This also fires when PopulateGroupsList rebinds the combo, so the remembered group
			// and the contact follow every selection change.
			strPriorFacilityGroup = cbBoxGroups.Text;
			LoadFGContact();
		}

		private void ShowFacilityGroupContactInfoUI(bool show)
		{
			ShowBrowseUI(!show);

			if (show)
			{
				// The contact panel is laid over the group panel, which ShowBrowseUI has just
				// hidden.
				pnlContactInfo.Top = pnlUserGroups.Top;
				pnlContactInfo.Left = pnlUserGroups.Left;
				pnlContactInfo.Visible = true;

				personDetails1.Focus();
			}
			else
			{
				pnlContactInfo.Visible = false;
				cbBoxGroups.Focus();
			}

			pnlContactInfo.Refresh();
		}

		private void ShowBrowseUI(bool show )
		{
			pnlUserGroups.Visible = show;
		}

		private void btnContactInfo_Click(object sender, EventArgs e)
		{
			ShowFacilityGroupContactInfoUI(true);
		}

		private void LoadFGContact()
		{
			Guid FGId = Guid.Empty;
			if (action == Action.Edit)
			{
				lblContactTitle.Text = "Contact for " + cbBoxGroups.Text;
				FGId = new Guid(cbBoxGroups.SelectedValue.ToString());	
			}
			else
			{
				lblContactTitle.Text = string.Empty;
			}
			// con is rebuilt on every load for the shown group. In Add mode FGId stays Guid.Empty
			// because the group does not exist yet.
			con = new HiTrack_4.BusinessLayer.Contacts(MainForm.Session.DataConnection.ConnectString,FGId,"F","A");
			con.SetSessionVariables(MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
			
			
			// Get id of primary contact
			Guid contactId;
			bool blPerson=true;
			// Given to personDetails1 as its SystemUseType only when the details control is in add
			// mode, so only a newly entered contact gets this use type.
			string index = "CCCCCCCC-FA1C-4398-9230-045D3CE59652";
			// MainForm.Session.Person.Id is cleared before the lookup and then set to its result.
			// SaveContact and btnRemove_Click act on that shared id, so it must hold this group's
			// contact, or Guid.Empty when there is none, and never a contact left from another
			// screen.
			MainForm.Session.Person.Id = Guid.Empty;
			// blPerson comes back by ref and decides below whether the details control shows a
			// person or an organization.
			contactId = con.getPrimaryContact(FGId, ref blPerson);
			MainForm.Session.Person.Id = contactId;
			
			if ( contactId.Equals(Guid.Empty ) )
			{
				btnRemove.Enabled = false; 
				// disable remove if no primary id.
			}
			else 
			{
				btnRemove.Enabled = true;  
			}

			if( blPerson == true )
				personDetails1.entry_type = DATA_ENTRY_TYPE.PERSON;
			else
				personDetails1.entry_type = DATA_ENTRY_TYPE.ORGANIZATION;

			personDetails1.LoadData(USE_MODE.SYSTEM_USE);
			personDetails1.ColorRequiredFields(HiTrack_4_Win_PL.Common.CommonFunctions.getRequiredFields("Facility_Contact",
				MainForm.Session.Site.Id,
				MainForm.Session.Facility.Id,
				Guid.Empty,
				MainForm.Session.User.Id,
				null,
				ref MainForm.Session));

			// Only a new contact gets the use type. An existing contact keeps its own.
			if ( personDetails1.SaveMode_is_Add() )
				personDetails1.SystemUseType = new Guid(index);
			personDetails1.Refresh();
		}

		private bool SaveContact()
		{
			string errMessage = "";
			// The wait UI is turned off on every path out, including both failures.
			MainForm.ShowUserWaitUI(true);
			if (personDetails1.Save())
			{
				// The details are saved first, then this role links MainForm.Session.Person.Id to
				// the group as its primary contact.
				if( !con.AddContactRole(MainForm.Session.Person.Id,new Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657"),ref errMessage))
				{
					MainForm.ShowUserWaitUI(false);
					MessageBox.Show(errMessage);
					return false;
				}
                // The contact is now stored, so the save button stops pulsing.
                btnSave.PulseEnabled = false;
			}
			else
			{
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show("Could not save contact information.");
				return false;
			}
			MainForm.ShowUserWaitUI(false);
			return true;
		}

		private void btnOKContact_Click(object sender, EventArgs e)
		{
			if(personDetails1.ValidateDateOfBirth() && personDetails1.ValidateLastName()) 
				ShowFacilityGroupContactInfoUI(false);
			// Contact edits are only kept in memory until a save, so the save button pulses to
			// show they are pending.
			if (personDetails1.PersonEntered() && personDetails1.Changed) btnSave.PulseEnabled = true;
		}

		private void btnCancelContact_Click(object sender, EventArgs e)
		{
			// Reloading discards the unsaved contact edits before the panel is hidden.
			LoadFGContact();
			ShowFacilityGroupContactInfoUI(false);
		}

		private void btnRemove_Click(object sender, System.EventArgs e)
		{
			DialogResult result = MessageBox.Show (this, "Remove this person from the primary contact role?", 
				"Confirmation", MessageBoxButtons.OKCancel );
			if( result == DialogResult.OK )
			{
				string errMessage="";
				// con is reloaded before the role is removed. Success is judged only by errMessage
				// staying empty.
				con.LoadData();
				con.RemoveContactRole(MainForm.Session.Person.Id,new Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657"), ref errMessage);
				if( errMessage != "" )
				{
					MessageBox.Show("Could not remove role! " + errMessage);
				}
				else
				{
					// Clearing the shared id keeps a later save from acting on the removed
					// contact.
					MainForm.Session.Person.Id = Guid.Empty;
					personDetails1.ClearFields();
					ShowFacilityGroupContactInfoUI(false);
				}
			}
		}

		private void pnlUserGroups_Enter(object sender, System.EventArgs e)
		{
			// While the group panel has focus, Enter presses Save. Leaving the panel clears this
			// so other screens are not affected.
			if (this.ParentForm != null)
				this.ParentForm.AcceptButton = btnSave;
		}

		private void pnlUserGroups_Leave(object sender, System.EventArgs e)
		{
			if (this.ParentForm != null)
				this.ParentForm.AcceptButton = null;
		}

		private void FacilityGroupsCtl_Load(object sender, System.EventArgs e)
		{
		
		}

		private void pnlContactInfo_Enter(object sender, System.EventArgs e)
		{
			if (this.ParentForm != null)
			{
				// While the contact panel has focus, Enter confirms and Escape cancels the contact
				// edit.
				this.ParentForm.AcceptButton = btnOKContact;
				this.ParentForm.CancelButton = btnCancelContact;
			}
		}

		private void pnlContactInfo_Leave(object sender, System.EventArgs e)
		{
			if (this.ParentForm != null)
			{
				this.ParentForm.AcceptButton = null;
				this.ParentForm.CancelButton = null;
			}
		}

		#endregion

		#region Enums
		/// <summary>
		/// Add means the name box describes a group not yet created. Edit means the combo's
		/// selected group is the one being saved.
		/// </summary>
		private enum Action
		{
			Add,
			Edit
		}
		#endregion

	}
}

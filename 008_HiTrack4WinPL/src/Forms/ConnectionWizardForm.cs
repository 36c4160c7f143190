/*
 * Manages a file of named database connection profiles kept beside the executable. It shows them
 * in a grid and lets the user add, edit, delete, test and select one. Each profile is one
 * encrypted line whose plain form is Name="connection string", with a leading * on the selected
 * profile. ReadFromFile decrypts each line, Parse turns it into a row of dtProfiles, and
 * BindDataSet binds that table to the grid; add appends a line, while edit, delete and select
 * truncate the file and rewrite it from dtProfiles in row order before rereading. Grid row index,
 * selectedIndex and file line order must therefore stay aligned.
 */
using System;
using System.Collections;
using System.IO;

using System.Drawing;
using System.Windows.Forms;
using System.Data;

using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
	/// <summary>
	/// Two panels share the window: pnlList holds the profile grid and its buttons, pnlAdd holds
	/// the add/edit fields, and the handlers show one while hiding the other.
	/// </summary>
	public class ConnectionWizardForm : System.Windows.Forms.Form
	{
		private System.Windows.Forms.Button btnTestConn;
		private System.Windows.Forms.GroupBox grpBxMyConnection;
		private System.Windows.Forms.Label lblServerName;
		private System.Windows.Forms.TextBox txtServer;
		private System.Windows.Forms.RadioButton rdBtnWindowsSec;
		private System.Windows.Forms.RadioButton rdBtnUsrPwd;
		private System.Windows.Forms.Label lblUserName;
		private System.Windows.Forms.TextBox txtUserName;
		private System.Windows.Forms.Label lblPassword;
		private System.Windows.Forms.TextBox txtPassword;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.Button btnCancel;
		private System.Windows.Forms.Button btnSave;
		
		/// <summary>
		/// Appended to Application.StartupPath by every reader and writer, so the profile file
		/// always sits in the executable's folder.
		/// </summary>
		public static string strConnectProfilesPath = System.IO.Path.DirectorySeparatorChar + "cp.ht4";
		private System.Windows.Forms.TextBox txtName;
		private enum MODE {Add, Edit};
		private System.ComponentModel.Container components = null;
		private System.Windows.Forms.Panel pnlAdd;
		private System.Windows.Forms.Panel pnlList;
		private System.Windows.Forms.DataGrid dgProfiles;
		private System.Windows.Forms.Button btnAdd;
		private System.Windows.Forms.Button btnEdit;
		private System.Windows.Forms.Button btnDelete;
		private System.Windows.Forms.Button btnTestConn2;
		private System.Windows.Forms.Label lblConnProfiles;
		
		/// <summary>
		/// In-memory copy of the profile file; its row order matches the file's profile lines, with
		/// 11-character lines left out.
		/// </summary>
		private System.Data.DataTable dtProfiles;
        /// <summary>
        /// Name of the profile whose file line starts with *; btnClose_Click refuses to close while
        /// it is empty or null.
        /// </summary>
        private string selectedProfile;
		/// <summary>
		/// Row index of the *-marked profile; stays 0 when no line carries the mark.
		/// </summary>
		private int selectedIndex;
		
		/// <summary>
		/// Tracks the grid's current row in dtProfiles; reassigned on each BindDataSet because the
		/// binding is rebuilt.
		/// </summary>
		private System.Windows.Forms.CurrencyManager HTCurrencyManager;
		private System.Windows.Forms.Label lblSelected;
		private System.Windows.Forms.Button btnSelectProfile;
		private System.Windows.Forms.Button btnClose;
		
		/// <summary>
		/// Set by btnAdd_Click or btnEdit_Click and read by Save and ValidateFields to choose
		/// append or rewrite and how duplicates are checked.
		/// </summary>
		private MODE mode;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.Button btnLaunchDBManager;
        private TabControl tabControl1;
        private TabPage tabPage1;
        private TabPage tabPage2;
        private TextBox txtCustomConnection;
        private Label lblCustomConn;
        private CheckBox chkEncryptSQL;

		/// <summary>
		/// Holds a raw, undecrypted file line of exactly 11 characters so each writer can put it
		/// back after the profiles.
		/// </summary>
		string m_TempRegCode = string.Empty;

		public ConnectionWizardForm()
		{
			InitializeComponent();
			// Runs after InitializeComponent because it restyles and binds controls that must
			// already exist.
			Initialize();
		}

		/// <summary>
		/// Builds the profile table, loads the file into it, styles the grid, then highlights the
		/// *-marked row.
		/// </summary>
		public void Initialize()
		{
			CommonFunctions.ApplyButtonTemplate(ref btnTestConn);
			CommonFunctions.ApplyButtonTemplate(ref btnSave);
			CommonFunctions.ApplyButtonTemplate(ref btnCancel);
			CommonFunctions.ApplyButtonTemplate(ref btnAdd);
			CommonFunctions.ApplyButtonTemplate(ref btnEdit);
			CommonFunctions.ApplyButtonTemplate(ref btnDelete);
			CommonFunctions.ApplyButtonTemplate(ref btnTestConn2);
			CommonFunctions.ApplyButtonTemplate(ref btnClose);
			CommonFunctions.ApplyButtonTemplate(ref btnSelectProfile);
			CommonFunctions.ApplyButtonTemplate(ref btnLaunchDBManager);
			CommonFunctions.ApplyTabControlTemplate(ref tabControl1);

			this.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);        
		
			//DataColumn
			dtProfiles = new DataTable("Profiles");

			DataColumn selectedProfile = new DataColumn("SelectedProfile");  
			DataColumn Name = new DataColumn("Name");  
			DataColumn Server = new DataColumn("Server");  
			DataColumn Authentication = new DataColumn("Authentication");
			DataColumn Username = new DataColumn("Username");
			DataColumn Password = new DataColumn("Password");
			DataColumn ConnectionString = new DataColumn("ConnectionString");
            DataColumn CustomConnectionPropertyText = new DataColumn("CustomConnectionPropertyText");
            DataColumn Encrypt = new DataColumn("Encrypt");
            DataColumn Provider = new DataColumn("Provider");
			
			dtProfiles.Columns.Add(selectedProfile);
			dtProfiles.Columns.Add(Name);
			dtProfiles.Columns.Add(Server);	
			dtProfiles.Columns.Add(Authentication);
			dtProfiles.Columns.Add(Username);
			dtProfiles.Columns.Add(Password);
			dtProfiles.Columns.Add(ConnectionString);
            dtProfiles.Columns.Add(CustomConnectionPropertyText);
            dtProfiles.Columns.Add(Encrypt);
            dtProfiles.Columns.Add(Provider);

			GetConnectionProfiles();		

			// Applied after binding so the table style maps onto the "Profiles" table now in the
			// grid.
			CommonFunctions.ApplyDataGridTemplate(
				ref dgProfiles, SetupColumnParameters(), "Profiles");

			dgProfiles.TableStyles[0].AllowSorting = false;
			
			
			// Selection calls can throw, for instance when the file held no profiles; a failure
			// just leaves no highlighted row.
			try
			{
				dgProfiles.UnSelect(dgProfiles.CurrentRowIndex);
				dgProfiles.CurrentRowIndex = selectedIndex;
				dgProfiles.Select(dgProfiles.CurrentRowIndex);
			}
			catch{}
			
            // Syncs the user name and password boxes with the radio buttons' starting state.
            SetVisibilityForAuthenticationType(rdBtnUsrPwd.Checked);

            // Hide the "launch DB Manager" button if the connection doesn't point to localhost
            btnLaunchDBManager.Visible = CommonFunctions.DoesConnectionStringPointToLocalDB(
                GetConnectionString());
		}

		private void BindDataSet()
		{
			dgProfiles.DataSource = dtProfiles;
			// The currency manager is fetched again after each rebind so Position refers to the
			// new binding.
			HTCurrencyManager =(CurrencyManager)dgProfiles.BindingContext[dgProfiles.DataSource];
		}
        public void GetConnectionProfiles()
        {
            // Rereads the whole file and rebinds, so the grid shows what is on disk rather than
            // pending edits.
            ReadFromFile();	
            BindDataSet();
        }			

		/// <summary>
		/// Turns one decrypted line into a dtProfiles row. The first '=' splits name from
		/// connection string, which is why ValidateFields bans '=' in names. The string starts two
		/// characters after the '=' and loses its closing quote: for Home="X", separatorIndex is 4,
		/// the start is 6 and the length is 7-4-3=0... for A="X" (length 5) separatorIndex 1 gives
		/// Substring(3, 1) = X.
		/// </summary>
		private void Parse(string str, int counter)
		{
            DataRow r = null;

			try
			{
				
				int separatorIndex = str.IndexOf('=');
				
				ConnectionString conn = new ConnectionString();	
				
				//Find Selected Profile
				if(str.StartsWith("*"))
				{
					selectedProfile = str.Substring(1, separatorIndex - 1);                    
					r = dtProfiles.NewRow();
					r["Name"] = selectedProfile ;
					r["SelectedProfile"] = "*";	
					selectedIndex = counter;
				}
				else
				{
					r = dtProfiles.NewRow();
					r["Name"] = str.Substring(0,separatorIndex);						
					r["SelectedProfile"] = "";
				}
				
				
				r["ConnectionString"] = str.Substring(separatorIndex + 2, str.Length - separatorIndex - 3);	//Connection String			
				
				//Parse Connection
				Hashtable hashConn = conn.ConvertToProperties(r["ConnectionString"].ToString());				
				// A Hashtable returns null for a missing key, so a string without Data Source
				// throws here; the catch shows a warning and the row is never added.
				r["Server"] = hashConn["Data Source"].ToString();
				
				//Authentication
				if(hashConn.ContainsKey("Integrated Security"))
					r["Authentication"] = "Windows NT";					
				else 
					r["Authentication"] = "User name - Password";					
				
				//User name + Password
				if(hashConn.ContainsKey("User ID"))
				{
					r["Username"] = hashConn["User ID"].ToString();
					r["Password"] = hashConn["Password"].ToString();
				}	

				// Encrypt Database
                if (conn.EncryptConnection())
				{
					r["Encrypt"] = "True";
				}

                // Properties the form has no field for are kept here so Edit can show them in the
                // Custom box.
                r["CustomConnectionPropertyText"] = conn.CustomConnectionPropertyText();

				//add row
				dtProfiles.Rows.Add(r);
				
			} 
			catch (Exception e)
			{
				// r is null when the failure came before a row was created, so the message then
				// names no profile.
				MessageBox.Show("A problem occurred while parsing the profile '" + (r == null ? "" : r["Name"].ToString()) + "': " + e.Message + "\nThis data could be lost.", 
					"HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
			}			
		}

        /// <summary>
        /// This function builds a connection string based on the various connection
        /// text boxes, which could be empty if the user has selected windows authentication
        /// or because he is applying an exotic connection string.  The user's
        /// custom connection string must be factored in.
        /// </summary>
        /// <returns>The full and final connection string built from the application
        /// form.</returns>
        public string GetConnectionString()
		{
            ConnectionString msSQLConnProp = new ConnectionString(
                txtServer.Text,
                rdBtnWindowsSec.Checked,
                txtUserName.Text,
                txtPassword.Text,
                txtCustomConnection.Text,
                chkEncryptSQL.Checked);
            return msSQLConnProp.ToString();
        }

        

		/// <summary>
		/// Appends one encrypted profile line without the * mark, so a new profile never becomes
		/// selected by this call alone.
		/// </summary>
		private bool WriteToFile_Add(string strConnect)
		{
			StreamWriter streamWriter = null;
			bool status = true;

			try
			{								
				// The true argument opens the file in append mode, keeping every existing line.
				streamWriter = new StreamWriter(Application.StartupPath + strConnectProfilesPath, true);								
						
				//Encrypt
				streamWriter.WriteLine(HiTrack_4.BusinessLayer.Common.EncryptText(txtName.Text.Trim() + "=\"" + strConnect + "\"", ""));
				
			} 
			catch
			{
				// Returns false so btnSave_Click skips rereading and leaves the add panel open.
				MessageBox.Show("HI*TRACK was unable to save profile information.\n\n" +
					"This error may occur if you do not have write privileges to HI*TRACK's " + 
					"folder, or if the '" + strConnectProfilesPath + "' file is set to read-only.", "HI*TRACK", 
					MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return false;
			}
			
			// Writes the kept 11-character line back after the profile lines.
			if(m_TempRegCode != string.Empty)
				streamWriter.WriteLine(m_TempRegCode);

			streamWriter.Close();
		
			return status;
		}

		/// <summary>
		/// Rewrites the whole file, putting the form's values in place of the grid's current row
		/// and copying every other row from dtProfiles.
		/// </summary>
		private bool WriteToFile_Edit()
		{
			StreamWriter streamWriter = null;
			bool status = true;
						
			try
			{
				//this is to delete
				streamWriter = new StreamWriter(Application.StartupPath + strConnectProfilesPath, false);				
				streamWriter.Write("");				
				streamWriter.Close();

				//start editing
				streamWriter = new StreamWriter(Application.StartupPath + strConnectProfilesPath, true);				
												
				//write all profiles
				for(int i = 0 ; i < dtProfiles.Rows.Count ; i++)
				{
					// The row being edited is the grid's current row, which btnEdit_Click loaded
					// into the fields.
					if(i == dgProfiles.CurrentRowIndex)
					{
						// The * follows selectedIndex, so editing the selected profile keeps it
						// selected even if renamed.
						if(i == selectedIndex)
							streamWriter.WriteLine(HiTrack_4.BusinessLayer.Common.EncryptText("*" + txtName.Text.Trim() + "=\"" + GetConnectionString() + "\"", ""));
						else
							streamWriter.WriteLine(HiTrack_4.BusinessLayer.Common.EncryptText(txtName.Text.Trim() + "=\"" + GetConnectionString() + "\"", ""));
					}
					else
					{
						if(i == selectedIndex)
							streamWriter.WriteLine(HiTrack_4.BusinessLayer.Common.EncryptText("*" + dtProfiles.Rows[i]["Name"].ToString() + "=\"" + dtProfiles.Rows[i]["ConnectionString"].ToString() + "\"", ""));
						else
							streamWriter.WriteLine(HiTrack_4.BusinessLayer.Common.EncryptText(dtProfiles.Rows[i]["Name"].ToString() + "=\"" + dtProfiles.Rows[i]["ConnectionString"].ToString() + "\"", ""));
					}
				}
						
			}
			catch
			{
				MessageBox.Show("HI*TRACK was unable to save profile information.\n\n" +
					"This error may occur if you do not have write privileges to HI*TRACK's " + 
					"folder, or if the '" + strConnectProfilesPath + "' file is set to read-only.", "HI*TRACK", 
					MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return false;
			}
			if(m_TempRegCode != string.Empty)
				streamWriter.WriteLine(m_TempRegCode);

			streamWriter.Close();
						
			return status;
		}

		/// <summary>
		/// Removes the grid's current row from the file, refusing when that row is the selected
		/// profile.
		/// </summary>
		private bool WriteToFile_Delete()
		{
			StreamWriter streamWriter = null;
			bool status = true;
						
			// Deleting the * row would leave the file with no selected profile, so the user must
			// select another one first.
			if(selectedIndex == dgProfiles.CurrentRowIndex)
			{
                // With fewer than two rows there is no other profile to select, so a different
                // message is shown.
                if (dtProfiles.Rows.Count < 2)
                {
                    MessageBox.Show("The only selected profile cannot be deleted!", "HI*TRACK",
                        MessageBoxButtons.OK, MessageBoxIcon.Warning);
                }
                else
                {
                    MessageBox.Show("Selected Profile cannot be deleted! Please select another profile and then delete this profile.", "HI*TRACK",
					MessageBoxButtons.OK, MessageBoxIcon.Warning);
                }
				return false;
			}
			else
			{
				try
				{					
					//this is to delete
					streamWriter = new StreamWriter(Application.StartupPath + strConnectProfilesPath, false);				
					streamWriter.Write("");				
					streamWriter.Close();

					//start deleting
					streamWriter = new StreamWriter(Application.StartupPath + strConnectProfilesPath, true);				
												
					//write all profiles except the one that is deleted
					for(int i = 0 ; i < dtProfiles.Rows.Count ; i++)
					{
						if(i != dgProfiles.CurrentRowIndex)
						{
							if(i == selectedIndex)					
								streamWriter.WriteLine(HiTrack_4.BusinessLayer.Common.EncryptText("*" + dtProfiles.Rows[i]["Name"].ToString() + "=\"" + dtProfiles.Rows[i]["ConnectionString"].ToString() + "\"", ""));
							
							else
								streamWriter.WriteLine(HiTrack_4.BusinessLayer.Common.EncryptText(dtProfiles.Rows[i]["Name"].ToString() + "=\"" + dtProfiles.Rows[i]["ConnectionString"].ToString() + "\"", ""));
						}
					}										
				}
				catch
				{
					MessageBox.Show("HI*TRACK was unable to save profile information.\n\n" +
						"This error may occur if you do not have write privileges to HI*TRACK's " + 
						"folder, or if the '" + strConnectProfilesPath + "' file is set to read-only.", "HI*TRACK", 
						MessageBoxButtons.OK, MessageBoxIcon.Warning);
					return false;
				}
		
				if(m_TempRegCode != string.Empty)
					streamWriter.WriteLine(m_TempRegCode);

				streamWriter.Close();

				return status;
			}
		}

		/// <summary>
		/// Moves the * to the grid's current row, makes that profile's string the session's live
		/// connection, and retitles the main window.
		/// </summary>
		private bool WriteToFile_SelectProfile()
		{
			StreamWriter streamWriter = null;
			bool status = true;
            string profileName = "";
						
			try
			{
				//this is to delete
				streamWriter = new StreamWriter(Application.StartupPath + strConnectProfilesPath, false);				
				streamWriter.Write("");				
				streamWriter.Close();

				//start editing
				streamWriter = new StreamWriter(Application.StartupPath + strConnectProfilesPath, true);				
												
				//write all profiles
				for(int i = 0 ; i < dtProfiles.Rows.Count ; i++)
				{
					// Every row other than the current one is written without *, clearing any
					// earlier mark.
					if(i != dgProfiles.CurrentRowIndex)
						streamWriter.WriteLine(HiTrack_4.BusinessLayer.Common.EncryptText(dtProfiles.Rows[i]["Name"].ToString() + "=\"" + dtProfiles.Rows[i]["ConnectionString"].ToString() + "\"", ""));
					else
					{
						streamWriter.WriteLine(HiTrack_4.BusinessLayer.Common.EncryptText( "*" + dtProfiles.Rows[i]["Name"].ToString() + "=\"" + dtProfiles.Rows[i]["ConnectionString"].ToString() + "\"", ""));
						profileName = dtProfiles.Rows[i]["Name"].ToString();
						// Takes effect at once for the running session, before the file is reread.
						MainForm.Session.DataConnection.ConnectString = dtProfiles.Rows[i]["ConnectionString"].ToString();
						// The merge connection is the same string pointed at another catalog: Data
						// Source=s;Initial Catalog=HiTrack_4 becomes Data Source=s;Initial
						// Catalog=HT4Merge, and a string without that exact text is copied
						// unchanged.
						MainForm.Session.MergeDataConnection.ConnectString = dtProfiles.Rows[i]["ConnectionString"].ToString().Replace("Initial Catalog=HiTrack_4", "Initial Catalog=HT4Merge");
					}
				}
	
				MainForm.htNav.MainForm.Text = "HI*TRACK Profile: " + profileName;				
			}
			catch
			{
				MessageBox.Show("HI*TRACK was unable to save profile information.\n\n" +
					"This error may occur if you do not have write privileges to HI*TRACK's " + 
					"folder, or if the '" + strConnectProfilesPath + "' file is set to read-only.", "HI*TRACK", 
					MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return false;
			}
			if(m_TempRegCode != string.Empty)
				streamWriter.WriteLine(m_TempRegCode);

			streamWriter.Close();

			return status;
		}

		/// <summary>
		/// Fills dtProfiles from the file. Lines of exactly 11 characters are kept raw in
		/// m_TempRegCode; all others are decrypted and passed to Parse with a running counter.
		/// </summary>
		private void ReadFromFile()
		{			
			string str;
			StreamReader streamReader = null;
			int count = 0;
			
			// Make sure the datatable is empty before writing to it
			dtProfiles.Rows.Clear();

			try
			{
				// Open a stream to read profiles.
				streamReader = new StreamReader(Application.StartupPath + strConnectProfilesPath);
						
				str = streamReader.ReadLine(); 
							
				while(str != null)	//while not end of file
				{
					// The counter only grows for lines sent to Parse, so it matches the row index
					// of profiles that parse cleanly.
					if(str.Length != 11) //Not RegCode
						Parse(HiTrack_4.BusinessLayer.Common.DecryptText(str, ""), count++);	//Parse
					else
						m_TempRegCode = str;
					
					str = streamReader.ReadLine();   //to the next line
				}
			}
			catch
			{					
				MessageBox.Show("HI*TRACK was unable to read profile information.\n\n" +
					"This error may occur if you do not have sufficient privileges to HI*TRACK's folder.", "HI*TRACK", 
					MessageBoxButtons.OK, MessageBoxIcon.Warning);
				// On failure the table stays as far as it got, possibly empty, and the caller
				// carries on.
				return;
			}
			
			streamReader.Close(); // close Stream.			
		}			

		/// <summary>
		/// Checks the add/edit fields in order and stops at the first problem, showing one warning.
		/// Every check uses trimmed text.
		/// </summary>
		public bool ValidateFields()
        {
            // Validate connection name entry
            if (txtName.Text.Trim() == "")
            {
                MessageBox.Show("Connection name cannot be blank! \n\nPlease enter a name.", "HI*TRACK",
					MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return false;
			}
			//Argument characters should not be allowed in connection name.
			if (txtName.Text.Trim().IndexOf(";")>-1 ||
				txtName.Text.Trim().IndexOf("*")>-1 ||
				txtName.Text.Trim().IndexOf("=")>-1)
			{
				MessageBox.Show("Connection name cannot contain these characters: * ; = \n\n"+
					"Please enter a name that does not use these characters.",
					"HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return false;
			}

            if (txtName.Text.Trim().Length > 64)
            {
                MessageBox.Show("Connection name length cannot exceed 64 characters. \n\n"+
					"Please enter a shorter name.", "HI*TRACK",	MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return false;
			}

            // Make sure the connection profile name is not in use
			for(int i = 0; i < dtProfiles.Rows.Count; i++)
            {
                // If this is the connection they are editing, then skip it
                if ((txtName.Text.Trim() == dtProfiles.Rows[i]["Name"].ToString().Trim() && mode == MODE.Add) 
                    || (mode == MODE.Edit && i != dgProfiles.CurrentRowIndex && 
                    txtName.Text.Trim() == dtProfiles.Rows[i]["Name"].ToString().Trim())) 
                {
					MessageBox.Show("A connection with this name already exists! \n\nPlease use a different name.", 
						"HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return false;
                }
			}

            // Validate the server name/address
			if(txtServer.Text.Trim() == "")
			{
				MessageBox.Show("Server name cannot be blank! \n\nPlease enter a server name", "HI*TRACK",
					MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return false;
			}
    		//Argument characters should not be allowed in server name.
			if (txtServer.Text.Trim().IndexOf(";")>-1 ||
				txtServer.Text.Trim().IndexOf("*")>-1 ||
				txtServer.Text.Trim().IndexOf("=")>-1)
			{
				MessageBox.Show("Server name cannot contain these characters: * ; = \n\n"+
					"Please enter a name that does not use these characters.",
					"HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return false;
			}

            if (txtServer.Text.Trim().Length > 64)
            {
                MessageBox.Show("Server name length cannot exceed 64 characters. \n\n"+
					"Please enter a shorter name.", "HI*TRACK",	MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return false;
			}

            // Validate the username and password
			if(this.rdBtnUsrPwd.Checked) // If is SQL Server Security
			{
                if (txtUserName.Text.Trim() == "")
                {
                    MessageBox.Show("User name cannot be blank! \n\nPlease enter a valid name", "HI*TRACK",
                        MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return false;
                }
                //Argument characters should not be allowed in user name.
                if (txtUserName.Text.Trim().IndexOf(";") > -1 ||
                    txtUserName.Text.Trim().IndexOf("*") > -1 ||
                    txtUserName.Text.Trim().IndexOf("=") > -1)
                {
                    MessageBox.Show("User name cannot contain these characters: * ; = \n\n" +
                        "Please enter a name that does not use these characters.",
                        "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return false;
                }

                if (txtPassword.Text.Trim() == "")
                {
                    MessageBox.Show("Password cannot be blank! \n\nPlease enter a password", "HI*TRACK",
                        MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return false;
                }
                //Argument characters should not be allowed in password.
                if (txtPassword.Text.Trim().IndexOf(";") > -1 ||
                    txtPassword.Text.Trim().IndexOf("*") > -1 ||
                    txtPassword.Text.Trim().IndexOf("=") > -1)
                {
                    MessageBox.Show("Password cannot contain these characters: * ; = \n\n" +
                        "Please enter a password that does not use these characters.",
                        "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return false;
                }
            }

            return true;
		}

		/// <summary>
		/// Mode picks append for a new profile or full rewrite for an edit; the false branch is
		/// reached only if mode holds neither value.
		/// </summary>
		public bool Save()
		{
			if(mode == MODE.Add)
				return WriteToFile_Add(GetConnectionString());
			else if(mode == MODE.Edit)
				return WriteToFile_Edit();
			else
				return false;
		}

		/// <summary>
		/// Creates an empty file when none exists so the later write and reread have a file to
		/// open; it returns true unless File.Create throws.
		/// </summary>
		public bool VerifyFilePath(string filePath)
		{			
			if(!File.Exists(filePath))
			{				
				FileStream fileStream = File.Create(filePath);
				fileStream.Close();
			}

			return true;
		}
		
		/// <summary>
		/// Flips both panels, so it assumes exactly one of them is visible beforehand.
		/// </summary>
		public void HandleVisibilityOfConnProfiles()
		{
			pnlAdd.Visible = !pnlAdd.Visible;
			pnlList.Visible = !pnlList.Visible;

			AdjustWindowSize();
		}
		
		/// <summary>
		/// Height is the visible panel's height plus 64: 248+64 = 312 for the list and 328+64 = 392
		/// for add/edit; if both are visible, the list wins because it is checked last.
		/// </summary>
		private void AdjustWindowSize()
		{
			if(pnlAdd.Visible)
				this.Height = pnlAdd.Height + 64;
			if(pnlList.Visible)
				this.Height = pnlList.Height + 64;
		}

		private void ClearFields()
		{			
			txtName.Text = "";
			txtServer.Text = "";
			txtUserName.Text = "";			
			txtPassword.Text = "";
            chkEncryptSQL.Checked = false;
            txtCustomConnection.Text = "";
            tabControl1.SelectedIndex = 0;
		}
			
		private void TestConnection(string strConnect, string strConnNameInMsg)
		{
			// Test Connection
			ConnectionWizard connwiz = new ConnectionWizard();
			MainForm.htNav.MainForm.Cursor = Cursors.WaitCursor;
			connwiz.TestConnection(strConnect, strConnNameInMsg);
			MainForm.htNav.MainForm.Cursor = Cursors.Default;
		}

		/// <summary>
		/// Returns to the list panel and empties the add/edit fields so the next Add starts blank.
		/// </summary>
		private void DisplayList()
		{			
			// pnlList sits at x 8 with width 584, so Right is 592 and the form becomes 608 wide.
			this.Width = pnlList.Right + 16;

			lblConnProfiles.Text = "Connection Profiles:";
			lblSelected.Visible = true;

			pnlList.Visible = true;
			pnlAdd.Visible = false;

			AdjustWindowSize();
						
			ClearFields();
		}
        
		/// <summary>
		/// Builds grid columns for four of the table's ten columns; username, password and
		/// connection string stay off screen.
		/// </summary>
		private DataGridNoActiveCellColumn[] SetupColumnParameters()
		{			
			// Create and array of definitions to be passed into the function.
			DataGridNoActiveCellColumn[] columns = new DataGridNoActiveCellColumn[4];

			//columns
			for(int i = 0 ; i < columns.Length ; i++)
			{
				columns[i] = new DataGridNoActiveCellColumn();		
				columns[i].ReadOnly = true;
				columns[i].NullText = "";
				
				switch(i)
				{
					case 0:                                 
						columns[i].HeaderText = "";
						columns[i].MappingName = "SelectedProfile";	
						// Widths 20+200+195+147 add up to 562, inside the 568-pixel grid.
						columns[i].Width = 20;
						columns[i].ReadOnly = true;
						columns[i].Alignment = HorizontalAlignment.Center;
						break;
					case 1:                                 
						columns[i].HeaderText = "Name";
						columns[i].MappingName = "Name";	
						columns[i].Width = 200;	
						columns[i].ReadOnly = true;					
						columns[i].Alignment = HorizontalAlignment.Left;
						break;
					case 2:
						columns[i].HeaderText = "Server";
						columns[i].MappingName = "Server";	
						columns[i].Width = 195;		
						columns[i].ReadOnly = true;
						columns[i].Alignment = HorizontalAlignment.Left;
						break;
					case 3:						
						columns[i].HeaderText = "Authentication";
						columns[i].MappingName = "Authentication";	
						columns[i].Width = 147;			
						columns[i].ReadOnly = true;
						columns[i].Alignment = HorizontalAlignment.Left;
						break;
					default:
						MessageBox.Show("More columns passed to function than was expected!", "ConnectionWizard.cs - SetupColumnParameters()");
						break;
				}				
			}

			return columns;
		}		

		#region Windows Form Designer generated code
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


		/// <summary>
		/// Enables rather than hides the boxes, so values already typed stay in place.
		/// </summary>
		private void SetVisibilityForAuthenticationType(bool type)
		{
			txtUserName.Enabled = type;
			txtPassword.Enabled = type;
		}
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            System.ComponentModel.ComponentResourceManager resources =
                new System.ComponentModel.ComponentResourceManager(typeof(ConnectionWizardForm));
            btnTestConn = new System.Windows.Forms.Button();
            grpBxMyConnection = new System.Windows.Forms.GroupBox();
            label2 = new System.Windows.Forms.Label();
            txtName = new System.Windows.Forms.TextBox();
            label1 = new System.Windows.Forms.Label();
            txtPassword = new System.Windows.Forms.TextBox();
            lblPassword = new System.Windows.Forms.Label();
            txtUserName = new System.Windows.Forms.TextBox();
            lblUserName = new System.Windows.Forms.Label();
            rdBtnUsrPwd = new System.Windows.Forms.RadioButton();
            rdBtnWindowsSec = new System.Windows.Forms.RadioButton();
            txtServer = new System.Windows.Forms.TextBox();
            lblServerName = new System.Windows.Forms.Label();
            btnCancel = new System.Windows.Forms.Button();
            btnSave = new System.Windows.Forms.Button();
            dgProfiles = new System.Windows.Forms.DataGrid();
            pnlAdd = new System.Windows.Forms.Panel();
            pnlList = new System.Windows.Forms.Panel();
            btnLaunchDBManager = new System.Windows.Forms.Button();
            btnClose = new System.Windows.Forms.Button();
            btnSelectProfile = new System.Windows.Forms.Button();
            btnDelete = new System.Windows.Forms.Button();
            btnEdit = new System.Windows.Forms.Button();
            btnAdd = new System.Windows.Forms.Button();
            btnTestConn2 = new System.Windows.Forms.Button();
            lblConnProfiles = new System.Windows.Forms.Label();
            lblSelected = new System.Windows.Forms.Label();
            tabControl1 = new System.Windows.Forms.TabControl();
            tabPage1 = new System.Windows.Forms.TabPage();
            tabPage2 = new System.Windows.Forms.TabPage();
            txtCustomConnection = new System.Windows.Forms.TextBox();
            chkEncryptSQL = new System.Windows.Forms.CheckBox();
            lblCustomConn = new System.Windows.Forms.Label();
            grpBxMyConnection.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(dgProfiles)).BeginInit();
            pnlAdd.SuspendLayout();
            pnlList.SuspendLayout();
            tabControl1.SuspendLayout();
            tabPage1.SuspendLayout();
            tabPage2.SuspendLayout();
            SuspendLayout();
            // 
            // btnTestConn
            // 
            btnTestConn.Location = new System.Drawing.Point(8, 296);
            btnTestConn.Name = "btnTestConn";
            btnTestConn.Size = new System.Drawing.Size(96, 23);
            btnTestConn.TabIndex = 13;
            btnTestConn.Text = "&Test Connection";
            btnTestConn.Click += new System.EventHandler(btnTestConn_Click);
            // 
            // grpBxMyConnection
            // 
            grpBxMyConnection.Controls.Add(tabControl1);
            grpBxMyConnection.Controls.Add(txtName);
            grpBxMyConnection.Controls.Add(label1);
            grpBxMyConnection.Controls.Add(txtServer);
            grpBxMyConnection.Controls.Add(lblServerName);
            grpBxMyConnection.Controls.Add(label2);
            grpBxMyConnection.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            grpBxMyConnection.Location = new System.Drawing.Point(8, 8);
            grpBxMyConnection.Name = "grpBxMyConnection";
            grpBxMyConnection.Size = new System.Drawing.Size(304, 280);
            grpBxMyConnection.TabIndex = 1;
            grpBxMyConnection.TabStop = false;
            grpBxMyConnection.Text = "Connection Profile";
            // 
            // label2
            // 
            label2.Font = new System.Drawing.Font("Arial", 7F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            label2.Location = new System.Drawing.Point(13, 232);
            label2.Name = "label2";
            label2.Size = new System.Drawing.Size(248, 45);
            label2.TabIndex = 13;
            label2.Text = "If you do not know the settings for your connection, contact either your database administrator or HI*TRACK support.";
            // 
            // txtName
            // 
            txtName.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            txtName.Location = new System.Drawing.Point(128, 19);
            txtName.Name = "txtName";
            txtName.Size = new System.Drawing.Size(160, 21);
            txtName.TabIndex = 7;
            // 
            // label1
            // 
            label1.AutoSize = true;
            label1.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            label1.Location = new System.Drawing.Point(37, 22);
            label1.Name = "label1";
            label1.Size = new System.Drawing.Size(83, 15);
            label1.TabIndex = 9;
            label1.Text = "Profile Name:";
            // 
            // txtPassword
            // 
            txtPassword.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            txtPassword.Location = new System.Drawing.Point(110, 88);
            txtPassword.Name = "txtPassword";
            txtPassword.PasswordChar = '*';
            txtPassword.Size = new System.Drawing.Size(150, 21);
            txtPassword.TabIndex = 12;
            // 
            // lblPassword
            // 
            lblPassword.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            lblPassword.Location = new System.Drawing.Point(34, 91);
            lblPassword.Name = "lblPassword";
            lblPassword.Size = new System.Drawing.Size(72, 23);
            lblPassword.TabIndex = 7;
            lblPassword.Text = "Password:";
            // 
            // txtUserName
            // 
            txtUserName.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            txtUserName.Location = new System.Drawing.Point(110, 64);
            txtUserName.Name = "txtUserName";
            txtUserName.Size = new System.Drawing.Size(150, 21);
            txtUserName.TabIndex = 11;
            // 
            // lblUserName
            // 
            lblUserName.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            lblUserName.Location = new System.Drawing.Point(30, 65);
            lblUserName.Name = "lblUserName";
            lblUserName.Size = new System.Drawing.Size(72, 23);
            lblUserName.TabIndex = 5;
            lblUserName.Text = "User name:";
            // 
            // rdBtnUsrPwd
            // 
            rdBtnUsrPwd.AutoSize = true;
            rdBtnUsrPwd.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            rdBtnUsrPwd.Location = new System.Drawing.Point(6, 40);
            rdBtnUsrPwd.Name = "rdBtnUsrPwd";
            rdBtnUsrPwd.Size = new System.Drawing.Size(254, 19);
            rdBtnUsrPwd.TabIndex = 10;
            rdBtnUsrPwd.Text = "Use a specific user name and password: ";
            rdBtnUsrPwd.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            rdBtnUsrPwd.CheckedChanged += new System.EventHandler(rdBtnUsrPwd_CheckedChanged);
            // 
            // rdBtnWindowsSec
            // 
            rdBtnWindowsSec.AutoSize = true;
            rdBtnWindowsSec.Checked = true;
            rdBtnWindowsSec.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            rdBtnWindowsSec.Location = new System.Drawing.Point(6, 16);
            rdBtnWindowsSec.Name = "rdBtnWindowsSec";
            rdBtnWindowsSec.Size = new System.Drawing.Size(224, 19);
            rdBtnWindowsSec.TabIndex = 9;
            rdBtnWindowsSec.TabStop = true;
            rdBtnWindowsSec.Text = "Use Windows NT Integrated security";
            rdBtnWindowsSec.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            rdBtnWindowsSec.CheckedChanged += new System.EventHandler(rdBtnWindowsSec_CheckedChanged);
            // 
            // txtServer
            // 
            txtServer.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            txtServer.Location = new System.Drawing.Point(128, 46);
            txtServer.Name = "txtServer";
            txtServer.Size = new System.Drawing.Size(160, 21);
            txtServer.TabIndex = 8;
            // 
            // lblServerName
            // 
            lblServerName.AutoSize = true;
            lblServerName.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            lblServerName.Location = new System.Drawing.Point(8, 49);
            lblServerName.Name = "lblServerName";
            lblServerName.Size = new System.Drawing.Size(113, 15);
            lblServerName.TabIndex = 0;
            lblServerName.Text = "Server Name or IP:";
            // 
            // btnCancel
            // 
            btnCancel.Location = new System.Drawing.Point(248, 296);
            btnCancel.Name = "btnCancel";
            btnCancel.Size = new System.Drawing.Size(64, 23);
            btnCancel.TabIndex = 15;
            btnCancel.Text = "&Cancel";
            btnCancel.Click += new System.EventHandler(btnCancel_Click);
            // 
            // btnSave
            // 
            btnSave.Location = new System.Drawing.Point(176, 296);
            btnSave.Name = "btnSave";
            btnSave.Size = new System.Drawing.Size(64, 23);
            btnSave.TabIndex = 14;
            btnSave.Text = "&Save";
            btnSave.Click += new System.EventHandler(btnSave_Click);
            // 
            // dgProfiles
            // 
            dgProfiles.AllowSorting = false;
            dgProfiles.DataMember = "";
            dgProfiles.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            dgProfiles.Location = new System.Drawing.Point(8, 8);
            dgProfiles.Name = "dgProfiles";
            dgProfiles.Size = new System.Drawing.Size(568, 200);
            dgProfiles.TabIndex = 0;
            dgProfiles.DoubleClick += new System.EventHandler(dgProfiles_DoubleClick);
            dgProfiles.Click += new System.EventHandler(dgProfiles_Click);
            // 
            // pnlAdd
            // 
            pnlAdd.Controls.Add(btnTestConn);
            pnlAdd.Controls.Add(btnCancel);
            pnlAdd.Controls.Add(btnSave);
            pnlAdd.Controls.Add(grpBxMyConnection);
            pnlAdd.Location = new System.Drawing.Point(8, 280);
            pnlAdd.Name = "pnlAdd";
            pnlAdd.Size = new System.Drawing.Size(320, 328);
            pnlAdd.TabIndex = 6;
            pnlAdd.Visible = false;
            // 
            // pnlList
            // 
            pnlList.Controls.Add(btnLaunchDBManager);
            pnlList.Controls.Add(btnClose);
            pnlList.Controls.Add(btnSelectProfile);
            pnlList.Controls.Add(btnDelete);
            pnlList.Controls.Add(btnEdit);
            pnlList.Controls.Add(btnAdd);
            pnlList.Controls.Add(dgProfiles);
            pnlList.Controls.Add(btnTestConn2);
            pnlList.Location = new System.Drawing.Point(8, 24);
            pnlList.Name = "pnlList";
            pnlList.Size = new System.Drawing.Size(584, 248);
            pnlList.TabIndex = 7;
            // 
            // btnLaunchDBManager
            // 
            btnLaunchDBManager.Location = new System.Drawing.Point(216, 216);
            btnLaunchDBManager.Name = "btnLaunchDBManager";
            btnLaunchDBManager.Size = new System.Drawing.Size(112, 23);
            btnLaunchDBManager.TabIndex = 7;
            btnLaunchDBManager.Text = "Manage Database";
            btnLaunchDBManager.Click += new System.EventHandler(btnLaunchDBManager_Click);
            // 
            // btnClose
            // 
            btnClose.Location = new System.Drawing.Point(528, 216);
            btnClose.Name = "btnClose";
            btnClose.Size = new System.Drawing.Size(48, 23);
            btnClose.TabIndex = 6;
            btnClose.Text = "Close";
            btnClose.Click += new System.EventHandler(btnClose_Click);
            // 
            // btnSelectProfile
            // 
            btnSelectProfile.Location = new System.Drawing.Point(112, 216);
            btnSelectProfile.Name = "btnSelectProfile";
            btnSelectProfile.Size = new System.Drawing.Size(80, 23);
            btnSelectProfile.TabIndex = 2;
            btnSelectProfile.Text = "Select Profile";
            btnSelectProfile.Click += new System.EventHandler(btnSelectProfile_Click);
            // 
            // btnDelete
            // 
            btnDelete.Location = new System.Drawing.Point(464, 216);
            btnDelete.Name = "btnDelete";
            btnDelete.Size = new System.Drawing.Size(48, 23);
            btnDelete.TabIndex = 5;
            btnDelete.Text = "Delete";
            btnDelete.Click += new System.EventHandler(btnDelete_Click);
            // 
            // btnEdit
            // 
            btnEdit.Location = new System.Drawing.Point(408, 216);
            btnEdit.Name = "btnEdit";
            btnEdit.Size = new System.Drawing.Size(48, 23);
            btnEdit.TabIndex = 4;
            btnEdit.Text = "Edit";
            btnEdit.Click += new System.EventHandler(btnEdit_Click);
            // 
            // btnAdd
            // 
            btnAdd.Location = new System.Drawing.Point(352, 216);
            btnAdd.Name = "btnAdd";
            btnAdd.Size = new System.Drawing.Size(48, 23);
            btnAdd.TabIndex = 3;
            btnAdd.Text = "Add";
            btnAdd.Click += new System.EventHandler(btnAdd_Click);
            // 
            // btnTestConn2
            // 
            btnTestConn2.Location = new System.Drawing.Point(8, 216);
            btnTestConn2.Name = "btnTestConn2";
            btnTestConn2.Size = new System.Drawing.Size(96, 23);
            btnTestConn2.TabIndex = 1;
            btnTestConn2.Text = "Test Connection";
            btnTestConn2.Click += new System.EventHandler(btnTestConn2_Click);
            // 
            // lblConnProfiles
            // 
            lblConnProfiles.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            lblConnProfiles.Location = new System.Drawing.Point(16, 8);
            lblConnProfiles.Name = "lblConnProfiles";
            lblConnProfiles.Size = new System.Drawing.Size(256, 24);
            lblConnProfiles.TabIndex = 8;
            lblConnProfiles.Text = "Connection Profiles";
            // 
            // lblSelected
            // 
            lblSelected.Location = new System.Drawing.Point(496, 9);
            lblSelected.Name = "lblSelected";
            lblSelected.Size = new System.Drawing.Size(88, 23);
            lblSelected.TabIndex = 9;
            lblSelected.Text = "* selected profile";
            lblSelected.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // tabControl1
            // 
            tabControl1.Controls.Add(tabPage1);
            tabControl1.Controls.Add(tabPage2);
            tabControl1.Location = new System.Drawing.Point(11, 83);
            tabControl1.Name = "tabControl1";
            tabControl1.SelectedIndex = 0;
            tabControl1.Size = new System.Drawing.Size(277, 146);
            tabControl1.TabIndex = 14;
            // 
            // tabPage1
            // 
            tabPage1.Controls.Add(rdBtnWindowsSec);
            tabPage1.Controls.Add(rdBtnUsrPwd);
            tabPage1.Controls.Add(lblUserName);
            tabPage1.Controls.Add(txtUserName);
            tabPage1.Controls.Add(txtPassword);
            tabPage1.Controls.Add(lblPassword);
            tabPage1.Location = new System.Drawing.Point(4, 23);
            tabPage1.Name = "tabPage1";
            tabPage1.Padding = new System.Windows.Forms.Padding(3);
            tabPage1.Size = new System.Drawing.Size(269, 119);
            tabPage1.TabIndex = 0;
            tabPage1.Text = "Server Login";
            tabPage1.UseVisualStyleBackColor = true;
            // 
            // tabPage2
            // 
            tabPage2.Controls.Add(lblCustomConn);
            tabPage2.Controls.Add(chkEncryptSQL);
            tabPage2.Controls.Add(txtCustomConnection);
            tabPage2.Location = new System.Drawing.Point(4, 23);
            tabPage2.Name = "tabPage2";
            tabPage2.Padding = new System.Windows.Forms.Padding(3);
            tabPage2.Size = new System.Drawing.Size(269, 119);
            tabPage2.TabIndex = 1;
            tabPage2.Text = "Advanced";
            tabPage2.UseVisualStyleBackColor = true;
            // 
            // txtCustomConnection
            // 
            txtCustomConnection.Location = new System.Drawing.Point(84, 41);
            txtCustomConnection.MaxLength = 500;
            txtCustomConnection.Multiline = true;
            txtCustomConnection.Name = "txtCustomConnection";
            txtCustomConnection.Size = new System.Drawing.Size(180, 70);
            txtCustomConnection.TabIndex = 1;
            // 
            // chkEncryptSQL
            // 
            chkEncryptSQL.AutoSize = true;
            chkEncryptSQL.Location = new System.Drawing.Point(24, 10);
            chkEncryptSQL.Name = "chkEncryptSQL";
            chkEncryptSQL.Size = new System.Drawing.Size(153, 18);
            chkEncryptSQL.TabIndex = 2;
            chkEncryptSQL.Text = "Use Encryption (SSL)";
            chkEncryptSQL.UseVisualStyleBackColor = true;
            // 
            // lblCustomConn
            // 
            lblCustomConn.AutoSize = true;
            lblCustomConn.Location = new System.Drawing.Point(27, 41);
            lblCustomConn.Name = "lblCustomConn";
            lblCustomConn.Size = new System.Drawing.Size(54, 14);
            lblCustomConn.TabIndex = 4;
            lblCustomConn.Text = "Custom:";
            lblCustomConn.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // ConnectionWizardForm
            // 
            AcceptButton = btnSelectProfile;
            AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            BackColor = System.Drawing.Color.AntiqueWhite;
            ClientSize = new System.Drawing.Size(594, 611);
            ControlBox = false;
            Controls.Add(lblSelected);
            Controls.Add(lblConnProfiles);
            Controls.Add(pnlList);
            Controls.Add(pnlAdd);
            Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            HelpButton = true;
            Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "ConnectionWizardForm";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "Connection Profiles";
            VisibleChanged += new System.EventHandler(ConnectionWizardForm_VisibleChanged);
            grpBxMyConnection.ResumeLayout(false);
            grpBxMyConnection.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(dgProfiles)).EndInit();
            pnlAdd.ResumeLayout(false);
            pnlList.ResumeLayout(false);
            tabControl1.ResumeLayout(false);
            tabPage1.ResumeLayout(false);
            tabPage1.PerformLayout();
            tabPage2.ResumeLayout(false);
            tabPage2.PerformLayout();
            ResumeLayout(false);

        }
		#endregion

		#region Form Events
		private void btnTestConn_Click(object sender, System.EventArgs e)
		{
            // Tests the unsaved form values, but only after they pass validation.
            if (ValidateFields()) TestConnection(GetConnectionString(), "");
		}

		private void rdBtnWindowsSec_CheckedChanged(object sender, System.EventArgs e)
		{
			// Both radio handlers pass rdBtnUsrPwd.Checked, so either event leaves the boxes in
			// the same state.
			SetVisibilityForAuthenticationType(rdBtnUsrPwd.Checked);
		}

		private void rdBtnUsrPwd_CheckedChanged(object sender, System.EventArgs e)
		{
			SetVisibilityForAuthenticationType(rdBtnUsrPwd.Checked);			
		}

		/// <summary>
		/// Saves, reloads, reselects the saved row and then makes it the selected profile.
		/// </summary>
		private void btnSave_Click(object sender, System.EventArgs e)
		{
			int rowIndex = 0;
			
			if(this.mode == MODE.Edit)
			{
				// Captured before the reread, because rebinding resets the grid's current row.
				rowIndex = dgProfiles.CurrentRowIndex;
			}
			if(VerifyFilePath(Application.StartupPath + strConnectProfilesPath))
				if(ValidateFields())
					if(Save())
					{
						
						// Reread so the grid reflects the file just written.
						ReadFromFile();						
						DisplayList();
						BindDataSet();
						// Mono's grid has no rows yet right after the re-bind, so UnSelect and Select
						// throw there, as in the form's load.
						try { dgProfiles.UnSelect(dgProfiles.CurrentRowIndex); } catch {}

						// An added profile was appended, so it is the last row; an edited one
						// keeps its index because the rewrite preserves order.
						if(this.mode == MODE.Add)
							dgProfiles.CurrentRowIndex = dtProfiles.Rows.Count - 1;
						else
							dgProfiles.CurrentRowIndex = rowIndex;

						try { dgProfiles.Select(dgProfiles.CurrentRowIndex); } catch {}
						// Any successful save also selects the saved profile, moving the * and the
						// session's connection to it.
						btnSelectProfile_Click(null, null);
					}
		}

		private void ConnectionWizardForm_VisibleChanged(object sender, System.EventArgs e)
		{
			AdjustWindowSize();
		}

		private void btnTestConn2_Click(object sender, System.EventArgs e)
		{
			// Position is below zero when the table is empty, so there is nothing to test.
			if(HTCurrencyManager.Position < 0)
				return;
			TestConnection(dtProfiles.Rows[HTCurrencyManager.Position]["ConnectionString"].ToString(), dtProfiles.Rows[HTCurrencyManager.Position]["Name"].ToString());			
		}

		private void btnAdd_Click(object sender, System.EventArgs e)
		{
			// Opens the add panel at the list's place with Windows security preset; fields were
			// cleared when the list was last shown.
			mode = MODE.Add;

			pnlAdd.Top = pnlList.Top;
			// pnlAdd starts at x 8 and is 320 wide, so Right is 328 and the form becomes 344 wide.
			this.Width = pnlAdd.Right + 16;
			grpBxMyConnection.Text = "Add Connection Profile";
			lblSelected.Visible = false;
			
			rdBtnWindowsSec.Checked = true;
			SetVisibilityForAuthenticationType(rdBtnUsrPwd.Checked);
				
			pnlList.Visible = false;
			pnlAdd.Visible = true;

			AdjustWindowSize();
		}

		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			DisplayList();
		}

		private void btnEdit_Click(object sender, System.EventArgs e)
		{
			// Position below zero means no row is current, so Edit does nothing.
			int rowIndex = HTCurrencyManager.Position;
			if(rowIndex < 0)
				return;
			
			mode = MODE.Edit;
			DataRow r = dtProfiles.Rows[rowIndex];
			
			txtName.Text = r["Name"].ToString();
			txtServer.Text = r["Server"].ToString();	
			
			// Checking for sql authentication
			if(r["Username"].ToString() != "")
			{
				// Use sql authentication
				rdBtnUsrPwd.Checked = true;
				txtUserName.Text = r["Username"].ToString();
				txtPassword.Text = r["Password"].ToString();				
			}
            // else use windows authentication
			else		
				rdBtnWindowsSec.Checked = true;
			
			// Checking for encrypted connection
			if(!r.IsNull("Encrypt") &&
				r["Encrypt"].ToString() == "True")
			{
				chkEncryptSQL.Checked = true;
			}
			else
				chkEncryptSQL.Checked = false;

            // Whatever connection properties remain are placed
            // in the Custom Connection block.
            txtCustomConnection.Text = CommonFunctions.NullValueString(ref r, "CustomConnectionPropertyText");


			pnlAdd.Top = pnlList.Top;
			this.Width = pnlAdd.Right + 16;
			grpBxMyConnection.Text = "Edit Connection Profile";

			lblSelected.Visible = false;
			
			pnlList.Visible = false;
			pnlAdd.Visible = true;

			AdjustWindowSize();
		}
	
		private void btnDelete_Click(object sender, System.EventArgs e)
		{
			
			// Captured before the reread so the highlight can return to about the same place.
			int rowIndex = dgProfiles.CurrentRowIndex;
			if(HTCurrencyManager.Position < 0)
				return;

            string str = "This action will delete the profile '" + dtProfiles.Rows[HTCurrencyManager.Position]["Name"].ToString() + "'. " +
                "Do you wish to continue?";
			

            if (MessageBox.Show(str,
                "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                if (WriteToFile_Delete())
                {
                    ReadFromFile();
                    BindDataSet();

                    // Deleting the last row leaves rowIndex past the end, so it is clamped: with 3
                    // rows and index 2 deleted, 2 rows remain and index 2 becomes 1.
                    if (!(rowIndex < dtProfiles.Rows.Count))
                        rowIndex = dtProfiles.Rows.Count - 1;

                    dgProfiles.UnSelect(dgProfiles.CurrentRowIndex);
                    dgProfiles.CurrentRowIndex = rowIndex;
                    dgProfiles.Select(dgProfiles.CurrentRowIndex);
                }
            }
		}	
	
		private void btnClose_Click(object sender, System.EventArgs e)
		{
            // ControlBox is off, so this button is the user's way out and it requires a selected
            // profile.
            if (selectedProfile == "" || selectedProfile == null)
            {
                MessageBox.Show("Please select a profile!", "HI*TRACK",
                    MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            else
            {
                this.Close();
            }
		}

		private void btnSelectProfile_Click(object sender, System.EventArgs e)
		{			
			// The grid's current row becomes the selection before WriteToFile_SelectProfile moves
			// the * to it.
			selectedIndex = dgProfiles.CurrentRowIndex;
			
			if(WriteToFile_SelectProfile())
			{
				ReadFromFile();
				BindDataSet();

				// Read from the rebound grid so the stored name matches what is now on disk.
				selectedProfile = ((DataRowView)HTCurrencyManager.Current)["Name"].ToString();
				
				dgProfiles.CurrentRowIndex = selectedIndex;
				dgProfiles.Select(dgProfiles.CurrentRowIndex);
				
                // Hide the "launch DB Manager" button if the connection doesn't point to localhost
                btnLaunchDBManager.Visible = CommonFunctions.DoesConnectionStringPointToLocalDB(
                    MainForm.Session.DataConnection.ConnectString);
			}
		}

		private void dgProfiles_Click(object sender, System.EventArgs e)
		{				
			// Unselect then Select highlights the whole current row after a click.
			dgProfiles.UnSelect(dgProfiles.CurrentRowIndex);
			dgProfiles.Select(dgProfiles.CurrentRowIndex);
		}

		private void dgProfiles_DoubleClick(object sender, System.EventArgs e)
		{
			// Double-click is a shortcut for Select Profile.
			btnSelectProfile_Click(null, null);			
		}

		private void btnLaunchDBManager_Click(object sender, System.EventArgs e)
		{
			try
			{
				// Launch the database manager
                System.Diagnostics.Process.Start(Application.StartupPath + "\\HiTrack_4_Database_Manager.exe");
				Application.Exit();
			}
			catch
			{
                	MessageBox.Show("HI*TRACK was unable to launch the Database Manager tool because the program could not be found.", "HI*TRACK", 
					MessageBoxButtons.OK, MessageBoxIcon.Warning);
			}
		}
		#endregion

	}
}

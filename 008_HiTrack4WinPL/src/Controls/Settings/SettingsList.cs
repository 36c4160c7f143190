/*
 * Builds a scrolling list of editable settings from a DataTable, with one row control per data
 * row, and saves the edits back through the session's settings collection. LoadData creates a
 * SettingsEntry for each row. Each entry picks its editor control from the row's "data_domain"
 * column and converts between that editor and the setting's stored string. Save first validates
 * every row, then has each row add, change or remove its setting, then calls SaveSettings.
 * Failures are collected in an error flag and a message string that each Save resets first.
 * AllSettingsEntries is null until LoadData runs, so LoadData must come before Save or
 * EnteredValue.
 */
using System;
using System.Drawing;
using System.IO;
using System.Xml.Xsl;
using System.Xml.XPath;
using System.Data;
using System.Windows.Forms;
using System.ComponentModel;

using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;


namespace HiTrack_4_Win_PL.Controls.Settings
{
	/// <summary>
	/// HITRACK - SettingsList
	/// 
	/// This presentation-level object controls both Person Profile settings, user profile settings,
	/// and System-Wide Settings.  This object has the ability to display and process those settings.
	/// </summary>
	public class SettingsList : System.Windows.Forms.UserControl
	{
		#region Class Declarations

		/// <summary>
		/// Designer container released in Dispose; InitializeComponent never assigns it, so the
		/// null check there matters.
		/// </summary>
		private System.ComponentModel.IContainer components = null;
		/// <summary>
		/// Auto-scrolling panel that fills the control; every row is added here, so a list taller
		/// or wider than the control gets scrollbars.
		/// </summary>
		private System.Windows.Forms.Panel panel1;

		//==========================
		// Class Level Declarations
		//==========================

		const int DETAILS_BUTTON_X = 8;			// NOTE: Also set specific control size lower in function SettingsEntry constructor
		/// <summary>
		/// X positions of the columns inside each row, shared by every SettingsEntry so the columns
		/// line up.
		/// </summary>
		const int DESCRIPTION_LABEL_X = 28;
		const int ENTRY_CONTROL_X = 308;
		const int DEFAULT_BUTTON_X = 600;
		/// <summary>
		/// Row height and vertical step: row i sits at y = i * 30, so the fourth row (i = 3) starts
		/// at y = 90.
		/// </summary>
		const int ITEM_Y_SPACING = 30;
	
		/// <summary>
		/// Set by GenerateError, cleared by ClearErrors, and read through ErrorOccured.
		/// </summary>
		private bool bErrorOccurred = false;
		/// <summary>
		/// Newline-separated messages for the last Save, read through ErrorMessages.
		/// </summary>
		private string strErrorMessages = string.Empty;

		/// <summary>
		/// One entry per data row, in table order; Save and EnteredValue walk this array, not
		/// panel1.Controls.
		/// </summary>
		private SettingsEntry[] AllSettingsEntries;

		#endregion Class Declarations


		#region Disposal Code
		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// Managed children are released only on an explicit Dispose, never from the finalizer
			// path.
			if ( disposing )
			{
				if ( components != null ) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#endregion Disposal Code


		#region Designer Code
		/// <summary>
		/// Sets panel1 to fill the control and scroll automatically; both start at 522 by 66.
		/// </summary>
		private void InitializeComponent()
		{
			this.panel1 = new System.Windows.Forms.Panel();
			this.SuspendLayout();
			// 
			// panel1
			// 
			this.panel1.AutoScroll = true;
			this.panel1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.panel1.Location = new System.Drawing.Point(0, 0);
			this.panel1.Name = "panel1";
			this.panel1.Size = new System.Drawing.Size(522, 66);
			this.panel1.TabIndex = 0;
			// 
			// SettingsList
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.Controls.Add(this.panel1);
			this.Name = "SettingsList";
			this.Size = new System.Drawing.Size(522, 66);
			this.ResumeLayout(false);

		}
		#endregion Designer Code
	

		#region Constructor Code

		/// <summary>
		/// Default control constructor
		/// </summary>
		public SettingsList()
		{
			// panel1 must exist before LoadData can add rows to it.
			InitializeComponent();
		}

		#endregion Constructor Code


		#region Public Instance Methods

		/// <summary>
		/// Stacks one SettingsEntry per data row down panel1. ObjectType is passed to every entry
		/// and decides which id the saved settings are tied to. Rows from an earlier call stay in
		/// panel1; only the new ones are kept in AllSettingsEntries.
		/// </summary>
		public void LoadData(DataTable SettingsData, string ObjectType)
		{
			// Even rows get gridcolor1 and odd rows gridcolor2, giving the alternating stripes.
			System.Drawing.Color darkcolor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridcolor1);
			System.Drawing.Color lightcolor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridcolor2);
			// An empty table gives an empty array, so a later Save skips straight to SaveSettings.
			AllSettingsEntries = new SettingsEntry[SettingsData.Rows.Count];

			for (int i = 0; i < SettingsData.Rows.Count; i++)
			{
				int Y = i * ITEM_Y_SPACING;
				AllSettingsEntries[i] = new SettingsEntry(SettingsData.Rows[i],ObjectType);
				AllSettingsEntries[i].Location = new Point(0,Y);
				// Rows are 700 wide, wider than the 522 designer size, so panel1 shows a
				// horizontal scrollbar at that size.
				AllSettingsEntries[i].Size = new Size(700,ITEM_Y_SPACING);
				AllSettingsEntries[i].BackColor = ((i%2)==0)?darkcolor:lightcolor; //Alternating colors
				panel1.Controls.Add(AllSettingsEntries[i]);
			}
		}

		/// <summary>
		/// Runs in three phases: validate every row, apply every row's change, then persist. Each
		/// phase runs only if the one before it logged no error. Returns true only when all three
		/// succeed.
		/// </summary>
		public bool Save()
		{
			// Reset first, so ErrorMessages describes only this call.
			ClearErrors();
			int i;
			// Every row is checked, not just the rows up to the first failure, so the user sees
			// all invalid entries at once.
			for (i = 0; i < AllSettingsEntries.Length; i++)
			{
				if (AllSettingsEntries[i].EntryValid() == false)
				{
					GenerateError("Entry is not valid for '" + AllSettingsEntries[i].ShortDescription + "'");
				}
			}
			// If any entry is invalid, no setting is added, changed or removed.
			if (ErrorOccured == true) return false; //Don't bother saving, if entries not valid

			// Each SaveEntry calls AddorModifySetting or RemoveSetting on the session's settings
			// collection. Rows handled before a failing row have already made their calls when
			// Save returns false.
			for (i = 0; i < AllSettingsEntries.Length; i++)
			{
				if (AllSettingsEntries[i].SaveEntry() == false)
				{
					GenerateError("Error occurred when saving value '" + AllSettingsEntries[i].ShortDescription + "'");
				}
			}
			if (ErrorOccured == true) return false; //Don't bother saving, if entries not valid

			// Only this call's failure is reported as a database write error.
			if (MainForm.Session.Facility.Settings.SaveSettings() == false)
			{
				GenerateError("Error occurred when writing settings to the database.");
				return false;
			}
			return true;
		}


		/// <summary>
		/// The value entered for the setting of that display name, or null when the list does not
		/// show it.
		/// </summary>
		public string EnteredValue(string NiceParamName)
		{
			// Linear search by display name; with duplicate names the first row wins.
			foreach (SettingsEntry entry in AllSettingsEntries)
				if (entry.ShortDescription == NiceParamName) return entry.Value;
			return null;
		}

		private void GenerateError(string NewMessage)
		{
			// The newline keeps each message on its own line when ErrorMessages is shown.
			strErrorMessages += NewMessage + "\n";
			bErrorOccurred = true;
		}

		public void ClearErrors()
		{
			strErrorMessages = string.Empty;
			bErrorOccurred = false;
		}
	
		public bool ErrorOccured
		{
			get {return bErrorOccurred;}
		}

		public string ErrorMessages
		{
			get {return strErrorMessages;}
		}
	
		#endregion Public Instance Methods


		#region Internal classes

		/// <summary>
		/// One settings row: an optional help button, a label, an editor chosen by data_domain, and
		/// an optional Reset button. The row reads the columns description, data_domain,
		/// nice_param_name, NiceValue, Value, system_wide_default, id and code_id.
		/// </summary>
		internal class SettingsEntry : UserControl
		{
			/// <summary>
			/// Source row; this class only reads it, so change detection in SaveEntry always
			/// compares against the values loaded at construction.
			/// </summary>
			DataRow drData;
			Button btnDetails;
			Label lblDescription;
			/// <summary>
			/// Typed as object so it can hold any editor. Each switch on data_domain casts it back,
			/// so the domain cases in the constructor, Value, NiceValue, EntryValid and SaveEntry
			/// must agree.
			/// </summary>
			object EntryControl;
			Button btnDefault;
			/// <summary>
			/// Object type code passed to AddorModifySetting with gObjectID.
			/// </summary>
			string strObjectType;
			Guid gObjectID; // uuid of the object we are working on (e.g. the id of the current user, or of the current facility, etc.)


			public SettingsEntry(DataRow SettingsEntry, string ObjectType)
			{
				// A fresh Guid keeps entry names unique; each editor's name is built from this
				// name plus its domain.
				this.Name = "SettingsEntry_" + Guid.NewGuid();
				strObjectType = ObjectType;

				drData = SettingsEntry;

				// Matching ignores case. S and F bind settings to the current facility, U to the
				// current user, and P to Guid.Empty. An unknown code only shows a message, so
				// gObjectID keeps its default, Guid.Empty.
				switch (ObjectType.ToUpper())
				{
					case "S":
					case "F":
						gObjectID = MainForm.Session.Facility.Id;
						break;
					case "U":
						gObjectID = MainForm.Session.User.Id;
						break;
					case "P":
						gObjectID = Guid.Empty;
						break;
					default:
						MessageBox.Show("SettingsEntry:Constructor\n\nHandler not defined for ObjectType '" + ObjectType + "'.\n\nThis is a programming bug!","HI*TRACK",MessageBoxButtons.OK,MessageBoxIcon.Error);
						break;
				}


				//Set up the help button
				if (drData["description"] != System.DBNull.Value && drData["description"].ToString().Trim() != string.Empty)
				{
					// Created only when description holds non-blank text; otherwise btnDetails
					// stays null and the row has no help button.
					btnDetails = new Button();
					btnDetails.BackgroundImage = Properties.Resources.HelpIcon;
					btnDetails.FlatStyle = FlatStyle.Flat;
					// Two pixels wider and one taller than the icon; a 16 by 16 icon gives an 18
					// by 17 button.
					btnDetails.Size = new Size(Properties.Resources.HelpIcon.Width + 2,Properties.Resources.HelpIcon.Height + 1);  //Enlarge
					btnDetails.Location = new Point(DETAILS_BUTTON_X,6);
					btnDetails.Click += new System.EventHandler(this.btnDetails_Click);
					btnDetails.ForeColor = this.BackColor;
					this.Controls.Add(btnDetails);
				}

				//Set up the default button - hide if the item cannot be defaulted
				if (drData["data_domain"] != System.DBNull.Value && drData["data_domain"].ToString().Trim() != string.Empty)
				{
					// Created only when data_domain is non-blank; a row without it also falls to
					// the default case of the editor switch below.
					btnDefault = new Button();
					btnDefault.Text = "Reset";
					btnDefault.Width = 50;
					btnDefault.Location = new Point(DEFAULT_BUTTON_X,4);
					CommonFunctions.ApplyButtonTemplate(ref btnDefault);
					// Reset only loads system_wide_default into the editor; nothing is stored
					// until Save.
					btnDefault.Click += new System.EventHandler(this.btnDefault_Click);
					this.Controls.Add(btnDefault);
				}

				//Setting's Description
				lblDescription = new Label();
				lblDescription.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
				lblDescription.ForeColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridtext);
				// The same nice_param_name text is ShortDescription, which EnteredValue matches on
				// and Save quotes in its messages.
				lblDescription.Text = drData["nice_param_name"].ToString();
				lblDescription.Location = new Point(DESCRIPTION_LABEL_X,6);
				lblDescription.Width = 270;
				this.Controls.Add(lblDescription);

		
				//Settings Value
				switch (drData["data_domain"].ToString().ToUpper())
				{
					// Each case adds its editor, names it and stores it in EntryControl before
					// assigning this.Value. The setter casts EntryControl, so that order is
					// required.
					case "FLOAT":
					case "STRING":
						TextBox FSTxt = new TextBox();
						this.Controls.Add(FSTxt);
						FSTxt.Name = this.Name + drData["data_domain"].ToString(); 
						FSTxt.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.data_entry);
						FSTxt.Location = new Point(ENTRY_CONTROL_X,4);
						// FLOAT gets a 50-pixel box and STRING a 250-pixel box.
						FSTxt.Width = 50 + ((drData["data_domain"].ToString().ToUpper() == "STRING")?200:0);
						EntryControl = FSTxt;

						this.Value = drData["NiceValue"].ToString();   //We use NiceValue in case it is a floating-point number, so our input box won't be restricted
						break;

					
					case "BOOLEAN":
						BooleanEntry Boolean = new BooleanEntry(drData);
						this.Controls.Add(Boolean);
						Boolean.Name = this.Name + drData["data_domain"].ToString(); 
						Boolean.Location = new Point(ENTRY_CONTROL_X,4);
						Boolean.Size = new Size(200,20);
						EntryControl = Boolean;
						this.Value = drData["NiceValue"].ToString();
						break;

					
					case "INTEGER":
						NumericUpDown numInt = new NumericUpDown();
						this.Controls.Add(numInt);
						numInt.Name = this.Name + drData["data_domain"].ToString(); 
						numInt.Location = new Point(ENTRY_CONTROL_X,4);
						numInt.Width = 50;
						numInt.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.data_entry);
						// A stored value above 255 makes the setter's assignment throw; the setter
						// catches it and shows 0.
						numInt.Maximum = 255; 
						numInt.Minimum = 0;
						EntryControl = numInt;
						this.Value = drData["NiceValue"].ToString();
						break;

					
					case "COLOR":
						ColorEntry clrEntry = new ColorEntry(drData);
						this.Controls.Add(clrEntry);
						clrEntry.Name = this.Name + drData["data_domain"].ToString(); 
						clrEntry.Location = new Point(ENTRY_CONTROL_X,4);
						clrEntry.Size = new Size(200,20);
						EntryControl = clrEntry;
						this.Value = drData["NiceValue"].ToString();
						break;

					
					case "FACILITY":
						ComboBox cmbFacility = new ComboBox();
						this.Controls.Add(cmbFacility);
						cmbFacility.Name = this.Name + drData["data_domain"].ToString(); 
						cmbFacility.DropDownStyle = ComboBoxStyle.DropDownList;
						cmbFacility.Location = new Point(ENTRY_CONTROL_X,4);
						cmbFacility.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.data_entry);
						cmbFacility.Width = 200;
						// Filters a copy of the session's facility list, keeping only rows whose
						// visibility is nonzero.
						DataView dvFMgmt = new DataView(MainForm.Session.FacilityList.Copy());
						dvFMgmt.RowFilter = "visibility <> 0";
						// The "-Blank-" entry is given Guid.Empty.ToString(). SaveEntry treats
						// that value as a request to remove the setting.
						CommonFunctions.SetupDropDownList(ref cmbFacility,dvFMgmt,"party_name","id", Guid.Empty.ToString(), "-Blank-");
						EntryControl = cmbFacility;
						// Loads the stored id from Value rather than NiceValue, because the list
						// is matched by id.
						this.Value = drData["Value"].ToString();
						break;


					case "VWSCREENINGTESTTYPES":
					case "NURSERY_LEVEL":
					case "INSURANCE_TYPE":
						ComboBox cmbCodeTable = new ComboBox();
						this.Controls.Add(cmbCodeTable);
						cmbCodeTable.Name = this.Name + drData["data_domain"].ToString(); 
						cmbCodeTable.DropDownStyle = ComboBoxStyle.DropDownList;
						cmbCodeTable.Location = new Point(ENTRY_CONTROL_X,4);
						cmbCodeTable.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.data_entry);
						cmbCodeTable.Width = 200;
						// Every entry of these domains reads its code table from the database when
						// it is built. The data_domain text names the table.
						HiTrack_4.BusinessLayer.CodeTable CodeTable = new HiTrack_4.BusinessLayer.CodeTable(MainForm.Session.DataConnection.ConnectString,MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
						DataView dvCodeTable = new DataView(CodeTable.getFullCodeTableList(drData["data_domain"].ToString()).Tables[0]);
						dvCodeTable.RowFilter = "visibility <> 0";
						// Shows each code's description and stores its code as the value.
						CommonFunctions.SetupDropDownList(ref cmbCodeTable,dvCodeTable,"description","code", Guid.Empty.ToString(),"-Blank-");
						EntryControl = cmbCodeTable;
						this.Value = drData["Value"].ToString();
						break;


					case "DATETIME":
						DateTimePicker dtDateTime = new DateTimePicker();
						this.Controls.Add(dtDateTime);
						dtDateTime.Name = this.Name + drData["data_domain"].ToString(); 
						dtDateTime.Location = new Point(ENTRY_CONTROL_X,4);
						dtDateTime.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.data_entry);
						CommonFunctions.ApplyCalendarTemplate(ref dtDateTime);
						EntryControl = dtDateTime;
						this.Value = drData["NiceValue"].ToString();
						break;


					// Path is assigned directly instead of through Value. The control sits at x
					// 300 rather than ENTRY_CONTROL_X.
					case "FOLDER_PATH":
						FolderDialog Dialog = new FolderDialog();
						this.Controls.Add(Dialog);
						Dialog.Name = this.Name + drData["data_domain"].ToString(); 
						Dialog.Location = new Point(300,4);
						EntryControl = Dialog;
						Dialog.Path = drData["NiceValue"].ToString(); 
						break;
					// EntryControl stays null here. Later, Value, NiceValue, EntryValid and
					// SaveEntry each show their own message, and EntryValid returns false, so Save
					// reports the row as invalid.
					default:
						MessageBox.Show("Initialization\n\nA handler was not set up to handle a data_domain item of type: " + drData["data_domain"] + "\n\nThis is a programming bug!","HI*TRACK",MessageBoxButtons.OK,MessageBoxIcon.Error);
						break;
				}

			}

			/// <summary>
			/// String form of the entered setting. Booleans become "Y" or "N", integers their
			/// digits, and colors "R|G|B"; pure red gives "255|0|0". List domains give the selected
			/// id, dates the short date in the current culture, and text and paths are returned
			/// unchanged.
			/// </summary>
			public string Value
			{
				get
				{
					switch (drData["data_domain"].ToString().ToUpper())
					{
						case "FLOAT":
						case "STRING":
							TextBox Txt = (TextBox)EntryControl;
							return Txt.Text;
						case "BOOLEAN":
							BooleanEntry Boolean = (BooleanEntry)EntryControl;
							return Boolean.Value?"Y":"N";								
						case "INTEGER":
							NumericUpDown numInt = (NumericUpDown)EntryControl;
							return numInt.Value.ToString();
						case "COLOR":
							ColorEntry clrEntry = (ColorEntry)EntryControl;
							Color GetColor = clrEntry.Value;
							return GetColor.R.ToString() + "|" + GetColor.G.ToString() + "|" + GetColor.B.ToString();

						case "FACILITY":
						case "VWSCREENINGTESTTYPES":
						case "NURSERY_LEVEL":
						case "INSURANCE_TYPE":
							ComboBox cmbFacility = (ComboBox)EntryControl;
							return cmbFacility.SelectedValue.ToString();

						case "DATETIME":
							DateTimePicker dtDateTime = (DateTimePicker)EntryControl;
							// The time part is dropped and the format follows the current culture.
							return dtDateTime.Value.ToShortDateString();

						case "FOLDER_PATH":
							FolderDialog Dialog = (FolderDialog)EntryControl;
							return Dialog.Path.ToString();
						default:
							MessageBox.Show("Entry:Get Value\n\nA handler was not set up to handle a data_domain item of type: " + drData["data_domain"] + "\n\nThis is a programming bug!","HI*TRACK",MessageBoxButtons.OK,MessageBoxIcon.Error);
							break;
					}
					return string.Empty;
				}
				// The inverse of the getter. Text that cannot be parsed falls back to a default or
				// leaves the editor unchanged, depending on the domain.
				set
				{
					switch (drData["data_domain"].ToString().ToUpper())
					{
						case "FLOAT":
						case "STRING":
							TextBox Txt = (TextBox)EntryControl;
							Txt.Text = value;
							break;
						case "BOOLEAN":
							BooleanEntry Boolean = (BooleanEntry)EntryControl;
							// Only "Y", with any case and surrounding spaces, gives Yes; "y " is
							// Yes, while "N", "" or "true" give No.
							Boolean.Value = (value.Trim().ToUpper() == "Y");
							break;
						case "INTEGER":
							NumericUpDown numInt = (NumericUpDown)EntryControl;
							try
							{
								// Text that is not a whole number, such as "" or "12.5", makes
								// Convert.ToInt16 throw, and the catch shows 0.
								numInt.Value = Convert.ToInt16(value);
							}
							catch
							{
								numInt.Value=0;
							}
							break;
						case "COLOR":
							ColorEntry clrEntry = (ColorEntry)EntryControl;
							try
							{
								// "255|128|0" gives orange. Fewer than three parts or a part over
								// 255 throws, and the catch falls back to white.
								string[] ColorParts = value.Split('|');
								Color GetColor = Color.FromArgb(Convert.ToInt16(ColorParts[0]),Convert.ToInt16(ColorParts[1]),Convert.ToInt16(ColorParts[2]));
								clrEntry.Value = GetColor;
							}
							catch
							{
								clrEntry.Value=Color.White;
							}
							break;

						case "FACILITY":
						case "VWSCREENINGTESTTYPES":
						case "NURSERY_LEVEL":
						case "INSURANCE_TYPE":
							ComboBox cmbFacility = (ComboBox)EntryControl;
							try
							{
								if (cmbFacility.Items.Count > 0)
								{
									// The stored id is text and the list's values are Guids, which Mono's
									// SelectedValue matches to nothing, so the item is found by its text.
									CommonFunctions.SetDDLIndexForValue(ref cmbFacility, cmbFacility.ValueMember, value, 0);
									// A value matching no item selects the first item; an empty
									// list leaves the selection untouched.
									if (cmbFacility.SelectedIndex == -1) cmbFacility.SelectedIndex = 0;
								}
							}
							catch
							{
								//Do nothing
							}
							break;

						case "DATETIME":
							DateTimePicker dtDateTime = (DateTimePicker)EntryControl;
							// Convert.ToDateTime parses using the current culture. Empty or
							// unparseable text leaves the picker's current value.
							try
							{
								dtDateTime.Value = Convert.ToDateTime(value.ToString());
							}
							catch
							{
								//Do nothing
							}
							break;

						case "FOLDER_PATH":
							FolderDialog Dialog = (FolderDialog)EntryControl;
							Dialog.Path = value;
							break;

						default:
							MessageBox.Show("Entry:Set Value\n\nA handler was not set up to handle a data_domain item of type: " + drData["data_domain"] + "\n\nThis is a programming bug!","HI*TRACK",MessageBoxButtons.OK,MessageBoxIcon.Error);
							break;
					}

				}
			}

			/// <summary>
			/// Human-readable form saved beside Value by AddorModifySetting. It equals Value except
			/// for list domains, which return the displayed text instead of the id.
			/// </summary>
			public string NiceValue
			{
				get
				{
					switch (drData["data_domain"].ToString().ToUpper())
					{
						case "INTEGER":
						case "COLOR":
						case "FLOAT":
						case "STRING":
						case "DATETIME":
						case "FOLDER_PATH":
							return Value;
						case "BOOLEAN":
							BooleanEntry Boolean = (BooleanEntry)EntryControl;
							return Boolean.Value?"Y":"N";								
						case "FACILITY":
						case "VWSCREENINGTESTTYPES":
						case "NURSERY_LEVEL":
						case "INSURANCE_TYPE":
							ComboBox cmbFacility = (ComboBox)EntryControl;
							return cmbFacility.Text.ToString();
						default:
							MessageBox.Show("Entry:Get NiceValue\n\nA handler was not set up to handle a data_domain item of type: " + drData["data_domain"] + "\n\nThis is a programming bug!","HI*TRACK",MessageBoxButtons.OK,MessageBoxIcon.Error);
							break;
					}
					return string.Empty;
				}
			}

			/// <summary>
			/// Only FLOAT is actually checked. The text must parse as a double in the current
			/// culture, so "1.5" passes while "abc" or an empty box fails. An unknown domain always
			/// fails.
			/// </summary>
			public bool EntryValid()
			{
				switch (drData["data_domain"].ToString().ToUpper())
				{
					case "FLOAT":
						try
						{
							TextBox Txt = (TextBox)EntryControl;
							double numDbl = Convert.ToDouble(Txt.Text);
							return true;
						}
						catch
						{
							return false;
						}

					case "STRING":
					case "BOOLEAN":
					case "INTEGER":
					case "COLOR":
					case "FACILITY":
					case "VWSCREENINGTESTTYPES":
					case "NURSERY_LEVEL":
					case "INSURANCE_TYPE":
					case "DATETIME":
					case "FOLDER_PATH":
						return true;
					default:
						MessageBox.Show("Entry Valid\n\nA handler was not set up to handle a data_domain item of type: " + drData["data_domain"] + "\n\nThis is a programming bug!","HI*TRACK",MessageBoxButtons.OK,MessageBoxIcon.Error);
						return false;
				}
			}

			/// <summary>
			/// Makes no call when the editor still shows the loaded value. A changed value either
			/// removes the row's stored setting or adds or modifies one through the session's
			/// settings collection.
			/// </summary>
			public bool SaveEntry()
			{
				//Returns true if entry saved, false if there was a problem
				bool NewValue = false;
				switch (drData["data_domain"].ToString().ToUpper())
				{
					case "FLOAT":
					case "STRING":
					case "INTEGER":
					case "COLOR":
					case "DATETIME":
					case "FOLDER_PATH":
					case "BOOLEAN":
						//Value is used when checking newness, so as not to round standard values
						if (this.Value != drData["NiceValue"].ToString()) NewValue = true;
						break;
					case "FACILITY":
					case "VWSCREENINGTESTTYPES":
					case "NURSERY_LEVEL":
					case "INSURANCE_TYPE":
						// List domains compare against the raw Value column, because their Value
						// is an id and NiceValue is display text.
						if (this.Value != drData["Value"].ToString()) NewValue = true;
						break;
					default:
						MessageBox.Show("Save Entry\n\nA handler was not set up to handle a data_domain item of type: " + drData["data_domain"] + "\n\nThis is a programming bug!","HI*TRACK",MessageBoxButtons.OK,MessageBoxIcon.Error);
						return false;
				}
				if (NewValue)
				{
					// A stored setting (id not null) changed back to system_wide_default, or to
					// the blank Guid, is removed rather than rewritten. A row with a null id whose
					// new value equals the default is still added.
					if (drData.IsNull("id") == false && (this.Value == drData["system_wide_default"].ToString() || this.Value == Guid.Empty.ToString()))
						MainForm.Session.Facility.Settings.RemoveSetting(new Guid(drData["id"].ToString()));
					else
						MainForm.Session.Facility.Settings.AddorModifySetting(drData["code_id"].ToString(), strObjectType, gObjectID, this.Value, this.NiceValue);
				}

				// Reaching here means success even if nothing changed; only an unknown domain
				// returns false.
				return true;
			}



			public string ShortDescription
			{
				get {return drData["nice_param_name"].ToString();}
			}

			public string LongDescription
			{
				get {return drData["description"].ToString();}
			}


			/// <summary>
			/// Shows the full description in a message box titled with the setting's name plus "
			/// Details".
			/// </summary>
			private void btnDetails_Click(object sender, System.EventArgs e)
			{
				MessageBox.Show(drData["description"].ToString(),drData["nice_param_name"].ToString() + " Details");			
			}
			private void btnDefault_Click(object sender, System.EventArgs e)
			{
				this.Value = drData["system_wide_default"].ToString();
			}

			/// <summary>
			/// Yes/No editor made of two radio buttons in one panel. Sharing a container makes them
			/// mutually exclusive, so checking one clears the other.
			/// </summary>
			private class BooleanEntry : UserControl
			{
				Panel BooleanEntryPanel;
				RadioButton rbYes;
				RadioButton rbNo;

				
				
				public BooleanEntry(DataRow SettingsEntry)
				{
					BooleanEntryPanel = new Panel();
					BooleanEntryPanel.Name = "BooleanEntryPanel_" + new Random().NextDouble().ToString();
					BooleanEntryPanel.Location = new Point(0,0);
					BooleanEntryPanel.Width=200;
					BooleanEntryPanel.Height=20;
					this.Controls.Add(BooleanEntryPanel);

					rbYes = new RadioButton();
					rbYes.Name = "BooleanEntryPanel_RBYes_" + new Random().NextDouble().ToString();
					rbYes.Text = "Yes";
					rbYes.Location = new Point(0,0);
					rbYes.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.data_entry);
					rbYes.Width = 50;
					BooleanEntryPanel.Controls.Add(rbYes);

					rbNo = new RadioButton();
					rbYes.Name = "BooleanEntryPanel_RBNo_" + new Random().NextDouble().ToString();
					rbNo.Text = "No";
					rbNo.Location = new Point(80,0);
					rbNo.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.data_entry);
					rbNo.Width = 50;
					BooleanEntryPanel.Controls.Add(rbNo);

				}
				public bool Value
				{
					// True only while Yes is checked; with neither button checked the value reads
					// as false.
					get {return rbYes.Checked;}
					set {if (value) rbYes.Checked=true; else rbNo.Checked=true;}
				}
			}

			/// <summary>
			/// Color editor whose value is the swatch button's BackColor. Clicking the swatch opens
			/// a modal chooser, and only OK copies the chosen color back.
			/// </summary>
			private class ColorEntry : UserControl
			{
				Form Popup;
				Button btnCurrentColor;
				ColorChooser ccNewColor;

				public ColorEntry(DataRow SettingsEntry)
				{
					btnCurrentColor = new Button();
					btnCurrentColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
					btnCurrentColor.Text = string.Empty;
					btnCurrentColor.Size = new Size(100,20);
					btnCurrentColor.Location = new Point(0,0);
					btnCurrentColor.Click += new System.EventHandler(this.btnCurrentColor_Click);
					this.Controls.Add(btnCurrentColor);

					// One chooser is kept for the control's lifetime and placed into each new
					// popup.
					ccNewColor = new ColorChooser();
				}
				public Color Value
				{
					get {return btnCurrentColor.BackColor;}
					set {btnCurrentColor.BackColor=value;}
				}


				/// <summary>
				/// Seeds the chooser with the current color, builds a fixed-size dialog around it
				/// and blocks until the dialog closes.
				/// </summary>
				private void btnCurrentColor_Click(object sender, System.EventArgs e)
				{
					ccNewColor.Color = this.Value;
					ccNewColor.Location = new Point(0,0);

					Popup = new Form();
					Popup.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
					Popup.MinimizeBox = false;
					Popup.MaximizeBox = false;
					Popup.ControlBox = true;
					Popup.Text = "Select Color";
					Popup.WindowState = FormWindowState.Normal;
					Popup.StartPosition = FormStartPosition.CenterParent;
					Popup.Size = new Size(300,400);
					Popup.MinimumSize = Popup.Size;
					Popup.MaximumSize = Popup.Size;

					Button btnOK = new Button();
					btnOK.Text = "OK";
					CommonFunctions.ApplyButtonTemplate(ref btnOK);
					Button btnCancel = new Button();
					btnCancel.Text = "Cancel";
					CommonFunctions.ApplyButtonTemplate(ref btnCancel);

					// Centres both buttons with a 20-pixel gap. If each is 75 wide, Cancel lands
					// at x = (300 - 75 - 75 - 20) / 2 = 65 and OK at 65 + 75 + 20 = 160.
					btnCancel.Location = new Point((Popup.Width - btnOK.Width - btnCancel.Width - 20) / 2,Popup.ClientSize.Height - btnOK.Height - 8);
					btnOK.Location = new Point(btnCancel.Location.X + btnCancel.Width + 20,Popup.ClientSize.Height - btnOK.Height - 8);
					btnOK.Click += new System.EventHandler(this.btnOK_Click);
					btnCancel.Click += new System.EventHandler(this.btnCancel_Click);

					// Enter presses OK and Escape presses Cancel.
					Popup.AcceptButton = btnOK;
					Popup.CancelButton = btnCancel;
				
					Popup.Controls.Add(btnOK);
					Popup.Controls.Add(btnCancel);
					Popup.Controls.Add(ccNewColor);
					Popup.ShowDialog();
				}

				private void btnOK_Click(object sender, System.EventArgs e)
				{
					// Only OK copies the chooser's color into Value; Cancel closes the dialog and
					// leaves the previous color.
					Popup.Close();
					Value = ccNewColor.Color;
				}

				private void btnCancel_Click(object sender, System.EventArgs e)
				{
					Popup.Close();
				}


			}
		
		}



		#endregion Internal classes
	}
}

/*
 * Entry of one contact, laid out in rows by code, with caption labels tied to their controls
 * through Tag. entry_type picks person or organization fields and must be set before LoadData,
 * which chooses the session id by it. LoadData fills the fields and m_data from the business layer
 * and takes a text snapshot that Changed compares against. Validate and the required-field methods
 * check and colour the entry. Save writes the contact, then its address, phone and e-mail rows,
 * updating existing rows found in m_data and adding the others.
 */
using System;
using System.Collections;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls
{
	/// <summary>
	/// Entry of one contact: a person (title, names, birth date, gender, deceased) or an
	/// organization, with alternate code, address, phone and e-mail. LoadData reads the session's
	/// Person.Id (or Party.Id for an organization); an empty id starts a new entry. Save adds or
	/// modifies the record through the business layer and writes the saved id back to the session.
	/// </summary>
	public class PersonDetails : UserControl
	{
		public delegate void DeceasedCheckedChange(bool Checked);
		public event DeceasedCheckedChange DeceasedChecked;

		public TextBox txtConNameFirst;
		public TextBox txtConNameLast;
		private TextBox txtConNameMiddle;
		private ComboBox cbxTitle;
		private ComboBox cbxGender;
		private HTCalendar calDOB;
		private CheckBox chkDeceased;
		private HTCalendar calDeceased;
		private TextBox txtOrganization;
		private TextBox txtAltCode;
		private TextBox txtAddress1;
		private TextBox txtAddress2;
		private TextBox txtCity;
		private TextBox txtState;
		private TextBox txtZip;
		private TextBox txtPhone;
		private TextBox txtEmail;
		private Label lblMedicalPerson;
		private Control[] personOnly;
		private Control[] organizationOnly;

		/// <summary>
		/// entry_type is assigned again in the constructor, so the person and organization boxes
		/// are shown or hidden to match.
		/// </summary>
		private DATA_ENTRY_TYPE m_entry_type = DATA_ENTRY_TYPE.PERSON;
		private USE_MODE m_use_mode = USE_MODE.CONTACT_FOR_PARTY;
		private Guid m_system_use_type = Guid.Empty;
		private bool m_mandatory = true;
		/// <summary>
		/// Guid.Empty means the next Save adds a new record; otherwise it modifies this one.
		/// </summary>
		private Guid m_id = Guid.Empty;
		private DateTime m_change_date = DateTime.MinValue;
		/// <summary>
		/// The loaded contact with its Address, Phone_Number and E_mail tables; null for a new
		/// contact, so every locator is then added rather than modified.
		/// </summary>
		private DataSet m_data;
		/// <summary>
		/// Snapshot text taken after a load or a successful save.
		/// </summary>
		private string m_baseline = string.Empty;

		public PersonDetails()
		{
			InitializeComponent();
			// Must come after InitializeComponent, which creates the personOnly and
			// organizationOnly arrays that the setter walks.
			this.entry_type = DATA_ENTRY_TYPE.PERSON;
		}

		#region Layout
		private int row;

		/// <summary>
		/// Places a control in the current row at x + 92, with its caption label at x. Row 4 gives
		/// y 120, and rows 5, 6 and 7 give 148, 171 and 194.
		/// </summary>
		private T Add<T>(T control, string caption, int x, int width) where T : Control
		{
			// Rows 5 to 7, under a baby's Birth Mother box, stand 23 apart, so the last (city, state,
			// e-mail) ends above y 215, where Medical People puts its Facility Assignment box.
			int top = 8 + row * 28 - Math.Max(0, row - 5) * 5;
			if (caption != null)
			{
				Label label = new Label();
				label.Text = caption;
				label.Location = new Point(x, top + 3);
				label.Size = new Size(90, 17);
				this.Controls.Add(label);
				// The caption is stored in Tag so ShowWithCaption can hide or show the label with
				// its control.
				control.Tag = label;
			}
			control.Location = new Point(x + 92, top);
			control.Size = new Size(width, 20);
			this.Controls.Add(control);
			return control;
		}

		/// <summary>
		/// Rows 0 to 3 hold the name, code, birth and deceased fields, row 4 is skipped, and the
		/// address fills rows 5 to 7. row then resets to 5 for a zip, phone and e-mail column,
		/// ending at 8, so the height is 8 × 28 = 224.
		/// </summary>
		private void InitializeComponent()
		{
			this.SuspendLayout();
			row = 0;
			this.cbxTitle = Add(new ComboBox(), "Title", 8, 80);
			this.cbxTitle.Name = "cbxTitle";
			this.cbxTitle.Items.AddRange(new object[] { "", "Mr.", "Mrs.", "Ms.", "Miss", "Dr." });
			this.txtOrganization = Add(new TextBox(), "Organization", 8, 300);
			this.txtOrganization.Name = "txtOrganization";
			row++;
			this.txtConNameFirst = Add(new TextBox(), "First Name", 8, 150);
			this.txtConNameFirst.Name = "txtConNameFirst";
			this.txtConNameMiddle = Add(new TextBox(), "Middle", 260, 100);
			this.txtConNameMiddle.Name = "txtConNameMiddle";
			row++;
			this.txtConNameLast = Add(new TextBox(), "Last Name", 8, 150);
			this.txtConNameLast.Name = "txtConNameLast";
			this.txtAltCode = Add(new TextBox(), "Code", 260, 100);
			this.txtAltCode.Name = "txtAltCode";
			row++;
			this.calDOB = Add(new HTCalendar(), "Birth Date", 8, 112);
			this.calDOB.Name = "calDOB";
			this.calDOB.MustEnterDate = false;
			this.calDOB.Checked = false;
			this.cbxGender = Add(new ComboBox(), "Gender", 260, 100);
			this.cbxGender.Name = "cbxGender";
			this.cbxGender.DropDownStyle = ComboBoxStyle.DropDownList;
			this.cbxGender.Items.AddRange(new object[] { "", "F", "M", "U" });
			this.chkDeceased = Add(new CheckBox(), null, 378, 90);
			this.chkDeceased.Name = "chkDeceased";
			this.chkDeceased.Text = "Deceased";
			this.chkDeceased.CheckedChanged += new EventHandler(chkDeceased_CheckedChanged);
			this.calDeceased = Add(new HTCalendar(), null, 478, 112);
			this.calDeceased.Name = "calDeceased";
			this.calDeceased.MustEnterDate = true;
			this.calDeceased.Enabled = false;
			// Row 4 stays free: a baby's Demographics puts its Birth Mother box there.
			row += 2;
			this.txtAddress1 = Add(new TextBox(), "Address", 8, 300);
			this.txtAddress1.Name = "txtAddress1";
			row++;
			this.txtAddress2 = Add(new TextBox(), "", 8, 300);
			this.txtAddress2.Name = "txtAddress2";
			row++;
			this.txtCity = Add(new TextBox(), "City", 8, 150);
			this.txtCity.Name = "txtCity";
			this.txtState = Add(new TextBox(), "State", 260, 40);
			this.txtState.Name = "txtState";
			this.txtState.MaxLength = 2;
			// Zip, phone and e-mail stand in a third column beside the address, so the entry fits
			// the 704 x 224 its hosts give it.
			row = 5;
			this.txtZip = Add(new TextBox(), "Zip", 410, 80);
			this.txtZip.Name = "txtZip";
			row++;
			this.txtPhone = Add(new TextBox(), "Phone", 410, 120);
			this.txtPhone.Name = "txtPhone";
			row++;
			this.txtEmail = Add(new TextBox(), "E-mail", 410, 190);
			this.txtEmail.Name = "txtEmail";
			row++;
			this.lblMedicalPerson = new Label();
			this.lblMedicalPerson.Location = new Point(470, 8);
			this.lblMedicalPerson.Size = new Size(230, 48);
			this.lblMedicalPerson.Text = "This contact is a medical person. Edit the name and code under Settings, Medical People.";
			this.lblMedicalPerson.Visible = false;
			this.Controls.Add(this.lblMedicalPerson);

			this.personOnly = new Control[] { cbxTitle, txtConNameFirst, txtConNameMiddle, txtConNameLast, calDOB, cbxGender, chkDeceased, calDeceased };
			this.organizationOnly = new Control[] { txtOrganization };
			this.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
			this.Name = "PersonDetails";
			this.Size = new Size(704, row * 28);
			this.ResumeLayout(false);
		}
		#endregion

		#region Properties
		public DATA_ENTRY_TYPE entry_type
		{
			get { return m_entry_type; }
			set
			{
				m_entry_type = value;
				bool person = value == DATA_ENTRY_TYPE.PERSON;
				// Only visibility changes here; the fields keep their text until ClearFields or
				// LoadData.
				foreach (Control c in personOnly) ShowWithCaption(c, person);
				foreach (Control c in organizationOnly) ShowWithCaption(c, !person);
			}
		}

		private static void ShowWithCaption(Control c, bool visible)
		{
			c.Visible = visible;
			if (c.Tag is Label) ((Label)c.Tag).Visible = visible;
		}

		/// <summary>The contact's system use (role) type, saved with the record.</summary>
		public Guid SystemUseType
		{
			get { return m_system_use_type; }
			set { m_system_use_type = value; }
		}

		/// <summary>When true a name (last name or organization) is needed to save.</summary>
		public bool Mandatory
		{
			get { return m_mandatory; }
			set { m_mandatory = value; }
		}

		public bool DeceasedEnabled
		{
			get { return chkDeceased.Enabled; }
			// The date box is enabled only when the check box is enabled and ticked.
			set { chkDeceased.Enabled = value; calDeceased.Enabled = value && chkDeceased.Checked; }
		}

		public bool DeceasedCheckedEventIsNull
		{
			get { return DeceasedChecked == null; }
		}

		/// <summary>Birth date, or DateTime.MinValue when none is entered.</summary>
		public DateTime DateOfBirth
		{
			// DateTime.MinValue stands for "no birth date" throughout this control, in Snapshot,
			// Validate and GetPersonFields.
			get { return calDOB.Checked ? calDOB.Date : DateTime.MinValue; }
		}

		public Guid PersonOrPartyID
		{
			get { return m_id; }
		}

		public DateTime ChangeDate
		{
			get { return m_change_date; }
		}

		public string AltCode
		{
			get { return txtAltCode.Text.Trim(); }
		}

		/// <summary>True when an entry differs from what was loaded.</summary>
		public bool Changed
		{
			// Compares the whole snapshot, so even a retyped identical value does not count, while
			// a field hidden by entry_type still does.
			get { return Snapshot() != m_baseline; }
		}
		#endregion

		#region Loading
		private HiTrack_4.BusinessLayer.PersonInfo NewPersonInfo()
		{
			return new HiTrack_4.BusinessLayer.PersonInfo(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
		}

		private HiTrack_4.BusinessLayer.PartyInfo NewPartyInfo()
		{
			return new HiTrack_4.BusinessLayer.PartyInfo(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
		}

		/// <summary>
		/// Shows the contact the session points at (Person.Id, or Party.Id for an organization).
		/// An empty id clears the entry for a new contact.
		/// </summary>
		public void LoadData(USE_MODE mode)
		{
			m_use_mode = mode;
			ClearFields();
			// ClearFields runs first, so a lookup that throws leaves an empty entry and no id from
			// an earlier contact.
			m_id = m_entry_type == DATA_ENTRY_TYPE.PERSON ? MainForm.Session.Person.Id : MainForm.Session.Party.Id;
			if (m_id != Guid.Empty)
			{
				if (m_entry_type == DATA_ENTRY_TYPE.PERSON)
				{
					HiTrack_4.BusinessLayer.PersonInfo info = NewPersonInfo();
					info.GetAllPersonInfo(m_id, ref m_data);
					// A person's change date comes from the business object, an organization's
					// from its row.
					m_change_date = info.ChangeDate;
					if (m_data.Tables["Person"].Rows.Count == 0)
						throw new ApplicationException("The contact " + m_id + " was not found.");
					ShowPerson(m_data.Tables["Person"].Rows[0]);
				}
				else
				{
					NewPartyInfo().GetAllPartyInfo(m_id, ref m_data);
					if (m_data.Tables["procPartySelect"].Rows.Count == 0)
						throw new ApplicationException("The organization " + m_id + " was not found.");
					DataRow party = m_data.Tables["procPartySelect"].Rows[0];
					txtOrganization.Text = FieldText(party, "party_name");
					txtAltCode.Text = FieldText(party, "alt_id");
					if (party["system_use_type"] != DBNull.Value) m_system_use_type = (Guid)party["system_use_type"];
					if (party["change_datetime"] != DBNull.Value) m_change_date = (DateTime)party["change_datetime"];
				}
				ShowLocators();
			}
			// Taken after filling, so Changed is false right after a load; for a new contact the
			// baseline is the cleared state.
			m_baseline = Snapshot();
		}

		private static string FieldText(DataRow row, string column)
		{
			// A missing column or a DBNull gives an empty string, so callers never test for null.
			return row.Table.Columns.Contains(column) && row[column] != DBNull.Value ? row[column].ToString() : string.Empty;
		}

		private static DataRow First(DataTable table)
		{
			if (table == null) return null;
			foreach (DataRow row in table.Rows)
				if (row.RowState != DataRowState.Deleted) return row;
			return null;
		}

		private static DateTime PartsToDate(DataRow row, string prefix)
		{
			try
			{
				// The date is stored as three parts; a null year means no date.
				if (row[prefix + "_yr"] == DBNull.Value) return DateTime.MinValue;
				return new DateTime(Convert.ToInt32(row[prefix + "_yr"]), Convert.ToInt32(row[prefix + "_mo"]), Convert.ToInt32(row[prefix + "_dy"]));
			}
			catch (ArgumentException)
			{
				// Parts that form no real date, such as month 13, raise an ArgumentException
				// subclass and are read as no date.
				return DateTime.MinValue;
			}
		}

		private void ShowPerson(DataRow person)
		{
			cbxTitle.Text = FieldText(person, "honorific");
			txtConNameFirst.Text = FieldText(person, "first_name");
			txtConNameMiddle.Text = FieldText(person, "middle_names");
			txtConNameLast.Text = FieldText(person, "last_name");
			txtAltCode.Text = FieldText(person, "alt_id");
			cbxGender.SelectedItem = FieldText(person, "gender");
			if (person["system_use_type"] != DBNull.Value) m_system_use_type = (Guid)person["system_use_type"];
			DateTime dob = PartsToDate(person, "birthdate");
			// The birth calendar is unticked when no date is stored, so DateOfBirth reads MinValue
			// again.
			calDOB.Checked = dob != DateTime.MinValue;
			if (dob != DateTime.MinValue) calDOB.Date = dob;
			chkDeceased.Checked = FieldText(person, "deceased") == "Y";
			DateTime died = PartsToDate(person, "deceased_date");
			// With no stored death date the calendar keeps whatever date it already showed.
			if (died != DateTime.MinValue) calDeceased.Date = died;
		}

		private void ShowLocators()
		{
			DataRow address = First(m_data.Tables["Address"]);
			if (address != null)
			{
				txtAddress1.Text = FieldText(address, "line_1");
				txtAddress2.Text = FieldText(address, "line_2");
				txtCity.Text = FieldText(address, "city");
				txtState.Text = FieldText(address, "state");
				txtZip.Text = FieldText(address, "zip");
			}
			DataRow phone = First(m_data.Tables["Phone_Number"]);
			if (phone != null) txtPhone.Text = FieldText(phone, "ph_number");
			DataRow email = First(m_data.Tables["E_mail"]);
			if (email != null) txtEmail.Text = FieldText(email, "email_address");
		}

		private string Snapshot()
		{
			// Joins every entry with '|'; a missing birth date formats as 00010101. The death date
			// is included even when Deceased is unticked.
			return string.Join("|", new string[] { cbxTitle.Text, txtConNameFirst.Text, txtConNameMiddle.Text, txtConNameLast.Text,
				DateOfBirth.ToString("yyyyMMdd"), cbxGender.Text, chkDeceased.Checked.ToString(), calDeceased.Date.ToString("yyyyMMdd"),
				txtOrganization.Text, txtAltCode.Text, txtAddress1.Text, txtAddress2.Text, txtCity.Text, txtState.Text, txtZip.Text,
				txtPhone.Text, txtEmail.Text });
		}

		public void ClearFields()
		{
			m_id = Guid.Empty;
			m_change_date = DateTime.MinValue;
			m_data = null;
			// Only direct child controls are visited. Text boxes are emptied, and text and combo
			// boxes lose any required-field colour.
			foreach (Control c in this.Controls)
			{
				if (c is TextBox) ((TextBox)c).Text = string.Empty;
				c.BackColor = (c is TextBox || c is ComboBox) ? SystemColors.Window : c.BackColor;
			}
			cbxTitle.Text = string.Empty;
			cbxGender.SelectedIndex = 0;
			calDOB.Checked = false;
			// If it was ticked, this raises CheckedChanged, which disables the death date and
			// fires DeceasedChecked.
			chkDeceased.Checked = false;
			lblMedicalPerson.Visible = false;
			// Undoes SetupUIforMedicalPerson, so a later load starts editable.
			SetReadOnly(false);
		}
		#endregion

		#region Screen adjustments
		/// <summary>
		/// A contact that is only a medical person keeps its name and code as set under Settings,
		/// so those fields are read-only here.
		/// </summary>
		public void SetupUIforMedicalPerson()
		{
			SetReadOnly(true);
			lblMedicalPerson.Visible = true;
		}

		private void SetReadOnly(bool read_only)
		{
			txtConNameFirst.ReadOnly = txtConNameMiddle.ReadOnly = txtConNameLast.ReadOnly = read_only;
			txtOrganization.ReadOnly = txtAltCode.ReadOnly = read_only;
			// A combo box has no read-only mode, so the title list is disabled instead.
			cbxTitle.Enabled = !read_only;
		}

		public void SetPersonTitle(string title)
		{
			cbxTitle.Text = title;
		}

		private void chkDeceased_CheckedChanged(object sender, EventArgs e)
		{
			// Also tests Enabled, so a disabled check box never enables the date through code
			// changes to Checked.
			calDeceased.Enabled = chkDeceased.Checked && chkDeceased.Enabled;
			if (DeceasedChecked != null)
				DeceasedChecked(chkDeceased.Checked);
		}
		#endregion

		#region Required fields
		/// <summary>
		/// The entered values keyed by their required-field names, for the business layer's
		/// required-field check.
		/// </summary>
		public Hashtable GetRequiredFields()
		{
			Hashtable fields = new Hashtable();
			if (m_entry_type == DATA_ENTRY_TYPE.PERSON)
			{
				fields[CommonFunctions.RequiredFieldsMap.BabyContact.lastName] = txtConNameLast.Text.Trim();
				fields[CommonFunctions.RequiredFieldsMap.BabyContact.firstName] = txtConNameFirst.Text.Trim();
				if (m_use_mode == USE_MODE.HITRACK_USER)
					fields[CommonFunctions.RequiredFieldsMap.StaticSettings.userLastName] = txtConNameLast.Text.Trim();
			}
			else
			{
				fields[CommonFunctions.RequiredFieldsMap.BabyContactOrganization.organization] = txtOrganization.Text.Trim();
				// The organization name is entered under both organization keys, so whichever
				// contact kind the settings check finds it.
				fields[CommonFunctions.RequiredFieldsMap.FacilityContactOrganization.lastName] = txtOrganization.Text.Trim();
			}
			// Address and contact fields are added for persons and organizations alike.
			fields[CommonFunctions.RequiredFieldsMap.BabyContact.address] = txtAddress1.Text.Trim();
			fields[CommonFunctions.RequiredFieldsMap.BabyContact.city] = txtCity.Text.Trim();
			fields[CommonFunctions.RequiredFieldsMap.BabyContact.state] = txtState.Text.Trim();
			fields[CommonFunctions.RequiredFieldsMap.BabyContact.zip] = txtZip.Text.Trim();
			fields[CommonFunctions.RequiredFieldsMap.BabyContact.phone] = txtPhone.Text.Trim();
			return fields;
		}

		/// <summary>
		/// Colours the entries named in the '|'-separated list with the facility's
		/// required-field colour.
		/// </summary>
		public void ColorRequiredFields(string missingFields)
		{
			// A null list changes nothing; names not in the switch are ignored.
			if (missingFields == null) return;
			bool is_set = false;
			string missing_field_color = MainForm.Session.Facility.Settings.RequestSettingValue("Required_Field_Color", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, ref is_set);
			Color color = HiTrack_4.BusinessLayer.Common.DecodeColorFromParameterValue(missing_field_color);
			foreach (string field in missingFields.Split('|'))
			{
				Control target = null;
				switch (field)
				{
					case CommonFunctions.RequiredFieldsMap.BabyContact.lastName: target = txtConNameLast; break;
					case CommonFunctions.RequiredFieldsMap.BabyContact.firstName: target = txtConNameFirst; break;
					// Several required-field names point at the same box, so the last name or
					// organization is coloured by whichever name is listed.
					case CommonFunctions.RequiredFieldsMap.StaticSettings.userLastName: target = txtConNameLast; break;
					case CommonFunctions.RequiredFieldsMap.BabyContactOrganization.organization: target = txtOrganization; break;
					case CommonFunctions.RequiredFieldsMap.FacilityContactOrganization.lastName: target = txtOrganization; break;
					case CommonFunctions.RequiredFieldsMap.BabyContact.address: target = txtAddress1; break;
					case CommonFunctions.RequiredFieldsMap.BabyContact.city: target = txtCity; break;
					case CommonFunctions.RequiredFieldsMap.BabyContact.state: target = txtState; break;
					case CommonFunctions.RequiredFieldsMap.BabyContact.zip: target = txtZip; break;
					case CommonFunctions.RequiredFieldsMap.BabyContact.phone: target = txtPhone; break;
				}
				if (target != null)
				{
					target.BackColor = color;
					// The text is set to black whatever colour the setting gives.
					target.ForeColor = Color.Black;
				}
			}
		}

		/// <summary>
		/// Colours the fields the settings require for this kind of contact: the baby's contacts
		/// when a baby is selected, otherwise the facility's.
		/// </summary>
		public void ColorRequiredFieldsBasedOnSettings()
		{
			string task_area;
			Guid facility_id;
			// With a baby selected, the baby's responsible facility supplies the settings;
			// otherwise the session's facility does.
			if (MainForm.Session.Baby.isset)
			{
				task_area = m_entry_type == DATA_ENTRY_TYPE.PERSON ? CommonFunctions.RequiredFieldsMap.BabyContact.TaskArea : CommonFunctions.RequiredFieldsMap.BabyContactOrganization.TaskArea;
				facility_id = MainForm.Session.Baby.ResponsibleFacility.Id;
			}
			else
			{
				task_area = m_entry_type == DATA_ENTRY_TYPE.PERSON ? CommonFunctions.RequiredFieldsMap.FacilityContact.TaskArea : CommonFunctions.RequiredFieldsMap.FacilityContactOrganization.TaskArea;
				facility_id = MainForm.Session.Facility.Id;
			}
			ColorRequiredFields(CommonFunctions.getRequiredFields(task_area, MainForm.Session.Site.Id, facility_id, Guid.Empty, MainForm.Session.User.Id, null, ref MainForm.Session));
		}
		#endregion

		#region Validation
		public bool SaveMode_is_Add()
		{
			return m_id == Guid.Empty;
		}

		/// <summary>True when a name has been typed.</summary>
		public bool PersonEntered()
		{
			if (m_entry_type == DATA_ENTRY_TYPE.ORGANIZATION)
				return txtOrganization.Text.Trim() != string.Empty;
			// For a person, either the first or the last name is enough here; ValidateLastName
			// adds the last-name rule.
			return txtConNameFirst.Text.Trim() != string.Empty || txtConNameLast.Text.Trim() != string.Empty;
		}

		/// <summary>A last name is given, or none is needed.</summary>
		public bool ValidateLastName()
		{
			// Passes when names are not mandatory or the entry is an organization; only a
			// mandatory person needs a last name.
			return !m_mandatory || m_entry_type != DATA_ENTRY_TYPE.PERSON || txtConNameLast.Text.Trim() != string.Empty;
		}

		/// <summary>An organization name is given, or none is needed.</summary>
		public bool ValidateOrganizationName()
		{
			return !m_mandatory || m_entry_type != DATA_ENTRY_TYPE.ORGANIZATION || txtOrganization.Text.Trim() != string.Empty;
		}

		/// <summary>The birth date, when given, is not in the future.</summary>
		public bool ValidateDateOfBirth()
		{
			return !calDOB.Checked || calDOB.Date <= DateTime.Today;
		}

		/// <summary>The entry holds what a save needs: the contact's name.</summary>
		public bool CheckSaveRequirements()
		{
			// Does not show messages, unlike Validate, and does not check the dates.
			return PersonEntered() && ValidateLastName() && ValidateOrganizationName();
		}

		/// <summary>Checks the entry and tells the user what is wrong.</summary>
		public new bool Validate()
		{
			string message = string.Empty;
			if (!ValidateLastName()) message += "Please enter the contact's last name.\n";
			if (!ValidateOrganizationName()) message += "Please enter the organization's name.\n";
			if (!ValidateDateOfBirth()) message += "The birth date cannot be in the future.\n";
			// The death date is compared only when both it and a birth date are given.
			if (chkDeceased.Checked && DateOfBirth != DateTime.MinValue && calDeceased.Date < DateOfBirth)
				message += "The deceased date cannot be before the birth date.\n";
			if (message == string.Empty) return true;
			MessageBox.Show(message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
			return false;
		}
		#endregion

		#region Saving
		private static object Value(string text)
		{
			text = text.Trim();
			// Blank or whitespace-only text is stored as DBNull, not as an empty string.
			return text == string.Empty ? (object)DBNull.Value : text;
		}

		/// <summary>The person fields as the business layer stores them.</summary>
		public Hashtable GetPersonFields()
		{
			Hashtable fields = new Hashtable();
			// The id is sent only when modifying; a new record gets its id from the add call.
			if (m_id != Guid.Empty) fields["id"] = m_id;
			fields["is_person"] = "Y";
			fields["honorific"] = Value(cbxTitle.Text);
			fields["first_name"] = Value(txtConNameFirst.Text);
			fields["middle_names"] = Value(txtConNameMiddle.Text);
			fields["last_name"] = Value(txtConNameLast.Text);
			fields["alt_id"] = Value(txtAltCode.Text);
			fields["gender"] = Value(cbxGender.Text);
			fields["organization"] = DBNull.Value;
			fields["system_use_type"] = m_system_use_type == Guid.Empty ? (object)DBNull.Value : m_system_use_type;
			fields["deceased"] = chkDeceased.Checked ? "Y" : "N";
			DateTime dob = DateOfBirth;
			// The birth date is split into year, month and day parts; all three are null when no
			// date is entered.
			fields["birthdate_yr"] = dob == DateTime.MinValue ? (object)DBNull.Value : dob.Year;
			fields["birthdate_mo"] = dob == DateTime.MinValue ? (object)DBNull.Value : dob.Month;
			fields["birthdate_dy"] = dob == DateTime.MinValue ? (object)DBNull.Value : dob.Day;
			// The death date parts are filled only while Deceased is ticked, so unticking clears a
			// stored date on save.
			fields["deceased_date_yr"] = chkDeceased.Checked ? (object)calDeceased.Date.Year : DBNull.Value;
			fields["deceased_date_mo"] = chkDeceased.Checked ? (object)calDeceased.Date.Month : DBNull.Value;
			fields["deceased_date_dy"] = chkDeceased.Checked ? (object)calDeceased.Date.Day : DBNull.Value;
			fields["deleted"] = "N";
			fields["change_user_id"] = MainForm.Session.User.Name;
			return fields;
		}

		/// <summary>The organization fields as the business layer stores them.</summary>
		public Hashtable GetPartyFields()
		{
			Hashtable fields = new Hashtable();
			if (m_id != Guid.Empty) fields["id"] = m_id;
			fields["party_name"] = Value(txtOrganization.Text);
			fields["alt_id"] = Value(txtAltCode.Text);
			fields["system_use_type"] = m_system_use_type == Guid.Empty ? (object)DBNull.Value : m_system_use_type;
			// The party row takes no null visibility; a new organization is shown, as a new person is.
			if (m_id == Guid.Empty) fields["visibility"] = 1;
			fields["change_user_id"] = MainForm.Session.User.Name;
			return fields;
		}

		/// <summary>
		/// Adds or modifies the contact and its address, phone and e-mail, then writes the saved id
		/// to the session (Person.Id, or Party.Id for an organization). False when the entry is
		/// not valid or the save fails.
		/// </summary>
		public bool Save()
		{
			// Validate shows its own messages, so a false return here needs no further message.
			if (!Validate()) return false;
			try
			{
				Guid facility_id = MainForm.Session.Facility.Id;
				bool person = m_entry_type == DATA_ENTRY_TYPE.PERSON;
				HiTrack_4.BusinessLayer.PersonInfo person_info = person ? NewPersonInfo() : null;
				HiTrack_4.BusinessLayer.PartyInfo party_info = person ? null : NewPartyInfo();
				if (person)
				{
					Hashtable fields = GetPersonFields();
					// m_id is set before SaveLocators, whose rows take m_id as their party_id.
					if (m_id == Guid.Empty) m_id = person_info.AddPerson(fields, facility_id);
					else { person_info.GetPerson(HiTrack_4.BusinessLayer.Common.Hash("person_id", m_id)); person_info.ModifyPerson(fields, facility_id); }
					MainForm.Session.Person.Id = m_id;
				}
				else
				{
					Hashtable fields = GetPartyFields();
					if (m_id == Guid.Empty) m_id = party_info.AddParty(fields, facility_id);
					else { party_info.GetPartyInfo(HiTrack_4.BusinessLayer.Common.Hash("id", m_id)); party_info.ModifyParty(fields, facility_id); }
					MainForm.Session.Party.Id = m_id;
				}
				// If this throws after an add, m_id already holds the new id, so a later Save
				// modifies that record and adds the locators again.
				SaveLocators(person_info, party_info);
				// The baseline is renewed only after everything is written, so Changed stays true
				// after a failed save.
				m_baseline = Snapshot();
				return true;
			}
			catch (Exception ex)
			{
				CommonUtilityMethods.DisplayMessageOnError("HI*TRACK could not save this contact.\n\nDetails: " + ex.Message);
				return false;
			}
		}

		private Hashtable Locator(DataRow existing)
		{
			Hashtable fields = new Hashtable();
			// An id from a loaded row makes the call a modify; without a row the locator is added
			// for m_id.
			if (existing != null) fields["id"] = existing["id"];
			fields["party_id"] = m_id;
			fields["change_user_id"] = MainForm.Session.User.Name;
			return fields;
		}

		private void SaveLocators(HiTrack_4.BusinessLayer.PersonInfo person_info, HiTrack_4.BusinessLayer.PartyInfo party_info)
		{
			DataRow address = m_data == null ? null : First(m_data.Tables["Address"]);
			if (address != null || txtAddress1.Text.Trim() != string.Empty || txtCity.Text.Trim() != string.Empty || txtZip.Text.Trim() != string.Empty)
			{
				Hashtable fields = Locator(address);
				fields["line_1"] = txtAddress1.Text.Trim();
				fields["line_2"] = txtAddress2.Text.Trim();
				fields["city"] = txtCity.Text.Trim();
				// The state is stored in upper case; its box allows two characters.
				fields["state"] = txtState.Text.Trim().ToUpper();
				fields["zip"] = txtZip.Text.Trim();
				if (address == null) { if (person_info != null) person_info.AddAddress(fields); else party_info.AddAddress(fields); }
				else { if (person_info != null) person_info.ModifyAddress(fields); else party_info.ModifyAddress(fields); }
			}
			DataRow phone = m_data == null ? null : First(m_data.Tables["Phone_Number"]);
			// Clearing a loaded phone modifies its row to a null number rather than removing it.
			if (phone != null || txtPhone.Text.Trim() != string.Empty)
			{
				Hashtable fields = Locator(phone);
				fields["ph_number"] = Value(txtPhone.Text);
				if (phone == null) { if (person_info != null) person_info.AddPhoneNumber(fields); else party_info.AddPhoneNumber(fields); }
				else { if (person_info != null) person_info.ModifyPhoneNumber(fields); else party_info.ModifyPhoneNumber(fields); }
			}
			DataRow email = m_data == null ? null : First(m_data.Tables["E_mail"]);
			if (email != null || txtEmail.Text.Trim() != string.Empty)
			{
				Hashtable fields = Locator(email);
				// Unlike the phone, a blank e-mail is stored as an empty string, not DBNull.
				fields["email_address"] = txtEmail.Text.Trim();
				if (email == null) { if (person_info != null) person_info.AddEmail(fields); else party_info.AddEmail(fields); }
				else { if (person_info != null) person_info.ModifyEmail(fields); else party_info.ModifyEmail(fields); }
			}
		}
		#endregion
	}
}

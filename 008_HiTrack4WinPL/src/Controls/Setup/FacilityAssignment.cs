/*
 * A user control that lists facilities and facility groups as checkboxes, and loads or saves which
 * of them a person is known to. LoadData must run first. It fills the list from the session and
 * creates the MedicalPersons object. The load, save and duplicate-check methods throw if that
 * object was never created. Group rows are appended after the facility rows, so checked and
 * unchecked values mix facility ids and group ids. Each method here that changes checks ends by
 * calling UpdateSelectedCount, which writes the checked count into the label.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.Setup
{
	public class FacilityAssignment : System.Windows.Forms.UserControl
	{
		/// <summary>
		/// Put in front of a group's description so group rows can be told apart from facility rows
		/// in the list.
		/// </summary>
		private const string GROUP_INDICATOR_PREFACE = "*";
		/// <summary>
		/// UpdateSelectedCount replaces "#" with the checked count; for example, 3 checked rows
		/// gives "Facility Assignment (3):".
		/// </summary>
		private const string TITLE = "Facility Assignment (#):";
		private DataBoundCheckedListBox lstFacilities;
		private System.Windows.Forms.Label label1;
		/// <summary>
		/// Set only by BindFacilityList when a session exists; until then it is null.
		/// </summary>
		private HiTrack_4.BusinessLayer.MedicalPersons mp;
		private System.Windows.Forms.Button btnClear;
		private System.Windows.Forms.Button btnSelectAll;
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public FacilityAssignment()
		{
			InitializeComponent();

			CommonFunctions.ApplyCheckedListBoxTemplate(ref lstFacilities);
			// Enter, GotFocus, Leave and SelectedValueChanged all share one handler, which only
			// refreshes the count label.
			lstFacilities.Enter += new EventHandler(lstFacilities_Enter);
			lstFacilities.GotFocus += new EventHandler(lstFacilities_Enter);
			lstFacilities.Leave += new EventHandler(lstFacilities_Enter);
			lstFacilities.SelectedValueChanged += new EventHandler(lstFacilities_Enter);
			lstFacilities.KeyPress += new KeyPressEventHandler(lstFacilities_KeyPress);
			lstFacilities.MouseUp += new MouseEventHandler(lstFacilities_MouseUp);
			CommonFunctions.ApplyButtonTemplate(ref btnClear);
			CommonFunctions.ApplyButtonTemplate(ref btnSelectAll);
		}

		public void LoadData()
		{
			BindFacilityList();
		}

		private void BindFacilityList()
		{
			// With no session nothing is bound and mp stays null, so later load, save and
			// duplicate checks throw.
			if (MainForm.Session != null)
			{
				DataSet ds;
				DataSet grps;
				HiTrack_4.BusinessLayer.Facility fac = new HiTrack_4.BusinessLayer.Facility(
					MainForm.Session.DataConnection.ConnectString, 
					MainForm.Session.User.Name,
					MainForm.Session.DatabaseTimeout);
				ds = fac.FacilityList("Y");
				grps = fac.FacilityGroup;

				// add to datasource
				DataRow r;
				// Each group becomes an extra row in the facility table, with visibility set to 1,
				// so one checked list holds both kinds of id.
				foreach (DataRow g in grps.Tables[0].Rows)
				{
					r = ds.Tables[0].NewRow();
					// A group described as "North" is shown as "*North".
					r["party_name"] = GROUP_INDICATOR_PREFACE + g["description"]; 
 					r["id"] = g["id"];
					r["visibility"] = 1;
					ds.Tables[0].Rows.Add(r);
				}

				CommonFunctions.SetupCheckedListBox(ref lstFacilities, ref ds, "Facility", "party_name", "id");

				mp = new HiTrack_4.BusinessLayer.MedicalPersons(
					MainForm.Session.DataConnection.ConnectString, 
					MainForm.Session.DatabaseTimeout);
			}
		}

		public void SetFacilityAssignment(Guid facility_id, bool checked_value)
		{
			// Every row is compared, so all rows carrying this id take the new checked state.
			for (int i = 0; i < lstFacilities.Values.Length; i ++) 
			{
				if (lstFacilities.Values[i].Equals(facility_id))
					lstFacilities.SetItemChecked(i, checked_value);
			}
			UpdateSelectedCount();
		}

		public bool AtLeastOneFacilitySelected()
		{
			return (lstFacilities.CheckedItems.Count > 0);
		}

		public void ClearSelections()
		{
			for (int i = 0; i < lstFacilities.Values.Length; i ++) 
				lstFacilities.SetItemChecked(i, false);
			UpdateSelectedCount();
		}

		private string PrepareString(Object o) 
		{
			// Missing keys and DBNull both become empty strings, so the lookup never receives
			// null.
			if (o == null || o.Equals(System.DBNull.Value)) 
				return string.Empty;
			return o.ToString();
		}

		public bool DuplicateAltIDExistsAtSelectedFacilities(
			Guid party_id, 
			Guid system_use_type, 
			Hashtable htFields,
			ref string existing_info)
		{
			if (mp == null) 
				throw new Exception("Person info not set for facilitiy assignment!");
			string alt_id = PrepareString(htFields["alt_id"]);
			string last_name = PrepareString(htFields["last_name"]);
			string first_name = PrepareString(htFields["first_name"]);
			string organization = PrepareString(htFields["organization"]);
			string displayed_name = PrepareString(htFields["party_name"]);
			string info = string.Empty;

			// Checks each checked id in list order and stops at the first one where another person
			// already has this alt id. On false, existing_info is left unchanged.
			for (int i = 0; i < lstFacilities.CheckedValues.Length; i ++) 
			{
				if (mp.AltIDExistsForAnotherPerson(
					alt_id, system_use_type, lstFacilities.CheckedValues[i], party_id,
					first_name, last_name, organization, displayed_name, ref info)) 
				{
					existing_info = info;
					return true;
				}
			}
			return false;
		}

		public bool SaveFacilityAssignmentForParty(Guid party_id, bool is_new, Guid current_facility_id)
		{
			if (mp == null) 
				throw new Exception("Person info not set for facility assignment!");

			if (!is_new) 
			{
				// Only an existing person has assignments to remove; every unchecked id, facility
				// or group, is passed. A person is removed from a facility only while known to
				// another, so the checked ones are added first; they are added again after, so
				// the checked set is what remains afterwards.
				mp.AddPersonKnownToFacilities(party_id, lstFacilities.CheckedValues, 
					Guid.Empty, MainForm.Session.User.Name);
				mp.RemoveFromFacilities(party_id, lstFacilities.UnCheckedValues);
			}

			// For a new person this is the only call. The method returns true whenever it does not
			// throw.
			mp.AddPersonKnownToFacilities(party_id, lstFacilities.CheckedValues, 
				Guid.Empty, MainForm.Session.User.Name);

			return true;
		}

		private bool IsSelected(Guid facility_id)
		{
			return lstFacilities.IsValueSelected(facility_id);
		}

		public bool LoadFacilityAssignmentForParty(Guid party_id)
		{
			if (mp == null) 
				throw new Exception("Person info not set for facilitiy assignment!");

			DataTable dt = mp.KnownToFacilities(party_id);
			// Each row ends up checked exactly when its id appears in the person's facility_id
			// rows and unchecked otherwise, so earlier checks are replaced. The id is quoted
			// inside a DataTable.Select filter string.
			for (int i = 0; i <= lstFacilities.Items.Count - 1; i ++) 
			{
				if (dt.Select("facility_id='" + 
					lstFacilities.Values[i].ToString() + "'").Length > 0)
					lstFacilities.SetItemChecked(i, true);
				else
					lstFacilities.SetItemChecked(i, false);
			}
			UpdateSelectedCount();
			return true;
		}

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
			this.lstFacilities = new DataBoundCheckedListBox();
			this.label1 = new System.Windows.Forms.Label();
			this.btnClear = new System.Windows.Forms.Button();
			this.btnSelectAll = new System.Windows.Forms.Button();
			this.SuspendLayout();
			// 
			// lstFacilities
			// 
			this.lstFacilities.CheckOnClick = true;
			this.lstFacilities.DataSource = null;
			this.lstFacilities.Location = new System.Drawing.Point(5, 25);
			this.lstFacilities.Name = "lstFacilities";
			this.lstFacilities.Size = new System.Drawing.Size(334, 123);
			this.lstFacilities.TabIndex = 3;
			this.lstFacilities.SelectedIndexChanged += new System.EventHandler(this.lstFacilities_SelectedIndexChanged);
			// 
			// label1
			// 
			this.label1.ForeColor = System.Drawing.Color.Black;
			this.label1.Location = new System.Drawing.Point(6, 4);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(334, 18);
			this.label1.TabIndex = 4;
			this.label1.Text = "Facility Assignment:";
			// 
			// btnClear
			// 
			this.btnClear.Location = new System.Drawing.Point(5, 148);
			this.btnClear.Name = "btnClear";
			this.btnClear.Size = new System.Drawing.Size(90, 23);
			this.btnClear.TabIndex = 6;
			this.btnClear.Text = "Select None";
			this.btnClear.Click += new System.EventHandler(this.btnClear_Click);
			// 
			// btnSelectAll
			// 
			this.btnSelectAll.Location = new System.Drawing.Point(106, 148);
			this.btnSelectAll.Name = "btnSelectAll";
			this.btnSelectAll.Size = new System.Drawing.Size(90, 23);
			this.btnSelectAll.TabIndex = 8;
			this.btnSelectAll.Text = "Select All";
			this.btnSelectAll.Click += new System.EventHandler(this.btnSelectAll_Click);
			// 
			// FacilityAssignment
			// 
			this.Controls.Add(this.btnSelectAll);
			this.Controls.Add(this.btnClear);
			this.Controls.Add(this.label1);
			this.Controls.Add(this.lstFacilities);
			this.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.Name = "FacilityAssignment";
			this.Size = new System.Drawing.Size(353, 184);
			this.ResumeLayout(false);

		}
		#endregion
		private void lstFacilities_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			UpdateSelectedCount();
		}

		private void UpdateSelectedCount() 
		{
			// The count comes from CheckedItems, so group rows count the same as facility rows.
			label1.Text = TITLE.Replace("#", lstFacilities.CheckedItems.Count.ToString());
		}

		private void lstFacilities_Enter(object sender, System.EventArgs e)
		{
			UpdateSelectedCount();
		}

		private void lstFacilities_MouseUp(object sender, MouseEventArgs e)
		{
			UpdateSelectedCount();
		}

		private void lstFacilities_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			UpdateSelectedCount();
		}

		private void btnClear_Click(object sender, System.EventArgs e)
		{
			ClearSelections();
		}

		private void btnSelectAll_Click(object sender, System.EventArgs e)
		{
			// Checks every row, groups included, then refreshes the label once.
			for (int i = 0; i < lstFacilities.Values.Length; i ++) 
				lstFacilities.SetItemChecked(i, true);
			UpdateSelectedCount();
		}

	}
}

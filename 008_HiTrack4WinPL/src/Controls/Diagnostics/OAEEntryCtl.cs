/*
 * A Windows Forms user control for entering one ear's OAE diagnostic test: ear, test type, result,
 * stage, test date and audiologist. SetupUI fills every dropdown from session data and puts a
 * blank row at index 0, which the rest of the class reads as "nothing chosen". Bind copies a
 * stored row into the controls, IsEmpty reports whether anything was entered, and IsReadyToSave
 * adds a message line for each missing field. Quick-add mode shrinks the control and leaves stage,
 * date and audiologist out of resets and validation.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
	public class OAEEntryCtl : System.Windows.Forms.UserControl
	{
		private System.Windows.Forms.GroupBox groupBox1;
		public System.Windows.Forms.ComboBox ddlEar;
		public System.Windows.Forms.ComboBox ddlType;
		public System.Windows.Forms.ComboBox ddlResult;
		public System.Windows.Forms.ComboBox ddlStage;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.Label label3;
		private System.Windows.Forms.Label label4;
		private System.Windows.Forms.Label label5;
		private System.Windows.Forms.Label label6;
		public System.Windows.Forms.DateTimePicker calTestDate;
		public LockableDDL lckAudiologist;
		public System.Windows.Forms.Panel pnlDxData;
		/// <summary>
		/// Read by the ear handler and IsReadyToSave to skip the stage, date and audiologist
		/// fields.
		/// </summary>
		private bool quick_add_mode = false;

		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public OAEEntryCtl()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();

			// Use a random name so deleting and re-inserting into the parent panel
			// will refresh the UI variables in the parent class.
			Name = Convert.ToString(new System.Random().NextDouble());
			
			SetupUI();

			quick_add_mode = false;
		}

		/// <summary>
		/// With the panel cut to 64 pixels, only the type (y 5) and result (y 37) rows stay
		/// visible; the date row at y 65 and everything below it are clipped.
		/// </summary>
		public OAEEntryCtl(bool quickadd)
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();

			// Use a random name so deleting and re-inserting into the parent panel
			// will refresh the UI variables in the parent class.
			Name = Convert.ToString(new System.Random().NextDouble());
			
			SetupUI();

			quick_add_mode = quickadd;

			if (quick_add_mode)
			{
				pnlDxData.Height = 64;
				this.groupBox1.Height = 116;
				Height = 116;
			}
		}

		private void SetupUI()
		{
			CommonFunctions.ApplyCalendarTemplate(ref calTestDate);
			// Limits the picker to the range from the baby's birth date to today.
			calTestDate.MinDate = MainForm.Session.Baby.DOB.Date;
			calTestDate.MaxDate = System.DateTime.Now.Date;

			// Set up UI dropdowns
			EventTestFreq dxtest4freq = new EventTestFreq(MainForm.Session.DataConnection.ConnectString,
				MainForm.Session.User.Name,MainForm.Session.DatabaseTimeout);
			// The returned DataSet holds the "TestTypes4Stages", "TestResults4Types" and
			// "EHDI_Stage" tables for this facility, protocol state and protocol.
			DataSet dxdata = dxtest4freq.getDxTestDDL(MainForm.Session.Baby.ResponsibleFacility.Id,
				MainForm.Session.Baby.ProtocolState.StateId,
				MainForm.Session.Baby.ProtocolUsed.Id);
			DataTable dx_test_type_hier = dxdata.Tables["TestTypes4Stages"];
			DataTable dx_test_result_type_hier = dxdata.Tables["TestResults4Types"];

			ddlStage.ValueMember = "code";
			ddlType.ValueMember = "test_type_code";
			ddlResult.ValueMember = "result_code";

			ddlStage.DisplayMember = "description";
			ddlType.DisplayMember = "description";
			ddlResult.DisplayMember = "description";
			
			DataTable dxStageTable = dxdata.Tables["EHDI_Stage"];
			// The blank row at index 0 is what IsEmpty, IsReadyToSave, Bind and the ear handler
			// treat as "no selection".
			DataRow drStage = dxStageTable.NewRow();
			dxStageTable.Rows.InsertAt(drStage,0);
			
			ddlStage.DataSource = dxStageTable;
			
			// Types are filtered to one fixed stage Guid, an extra row described "OAE" is
			// appended, and then a blank row is inserted at the top.
			DataTable dxTypeTable = dxtest4freq.GetTestTypesforStage(ref dx_test_type_hier,
				new Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")).Tables["TestTypes4Stages"];
			DataRow drType = dxTypeTable.NewRow();
			drType["test_type_code"] = new Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59699");
			drType["stage_code"] = new Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643");
			drType["description"] = "OAE";
			dxTypeTable.Rows.Add(drType);
			drType = dxTypeTable.NewRow();
			dxTypeTable.Rows.InsertAt(drType,0);
			
			ddlType.DataSource = dxTypeTable;

			// Results are filtered to a fixed test-type Guid and get their own blank row at index
			// 0.
			DataTable dxResultTable = dxtest4freq.GetTestResultsforTestType(ref dx_test_result_type_hier,
				new Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59602")).Tables["TestResults4Types"];
			DataRow drTest = dxResultTable.NewRow();
			dxResultTable.Rows.InsertAt(drTest,0);
			
			ddlResult.DataSource = dxResultTable;

			// Don't show the audiologist locking control if we are a quickadd control -
			// this is because quick add already has the audiologist picked so we don't
			// need or want to deal with auditing it somewhere else.

			if (!quick_add_mode)
			{
				DataTable dtAudiologist = MainForm.Session.Facility.FacilityAudiologists(false);
				// The list shows FullName and stores id, with an empty Guid as the initial value;
				// locking is turned off.
				lckAudiologist.SetParameters(dtAudiologist, "", System.Guid.Empty, "FullName", "id");
				lckAudiologist.Locked = false;
				lckAudiologist.LockingAvailable = false;
			}

			// Populate hearing test ear dropdown.
			DataTable dtEar = new DataTable();
			// The ear list is built here, not loaded; choosing the "Blank" value disables the data
			// panel.
			dtEar.Columns.Add("value");
			dtEar.Columns.Add("description");
			DataRow dr = dtEar.NewRow();
			dr["value"] = "L";
			dr["description"] = "Left";
			dtEar.Rows.Add(dr);
			dr = dtEar.NewRow();
			dr["value"] = "R";
			dr["description"] = "Right";
			dtEar.Rows.Add(dr);
			dr = dtEar.NewRow();
			dr["value"] = "Blank";
			dr["description"] = "[Blank]";
			dtEar.Rows.Add(dr);

			ddlEar.DisplayMember = "description";
			ddlEar.ValueMember = "value";
			ddlEar.DataSource = dtEar;

			// The handler is attached after DataSource is set, so the first selection made by
			// binding does not trigger a reset.
			ddlEar.SelectedValueChanged += new EventHandler(ddlEar_SelectedValueChanged);
		}

		/// <summary>
		/// Any ear change clears the dependent fields back to their blank rows. Full mode also
		/// clears stage and audiologist and resets the date to today.
		/// </summary>
		private void ddlEar_SelectedValueChanged(object sender, EventArgs e)
		{
			// Don't allow editing entry for blank ears.
			if (((string)ddlEar.SelectedValue) == "Blank")
				pnlDxData.Enabled = false;
			else
				pnlDxData.Enabled = true;

			// Reset to blank items.
			ddlType.SelectedIndex = 0;
			ddlResult.SelectedIndex = 0;

			if (!quick_add_mode)
			{
				ddlStage.SelectedIndex = 0;
				lckAudiologist.SelectedIndex = 0;
				calTestDate.Value = System.DateTime.Now.Date;
			}
		}

		public void Bind(System.Data.DataRowView vwCurrentSelectedRow)
		{
			// The ear must be set first, because its change handler resets the other fields; if it
			// were set later, it would wipe the values assigned below.
			ddlEar.SelectedValue = vwCurrentSelectedRow["ear"];
			ddlType.SelectedValue = vwCurrentSelectedRow["test_type"];
			calTestDate.Value = (DateTime)vwCurrentSelectedRow["test_date"];
			lckAudiologist.SelectedValue = (vwCurrentSelectedRow["screener_id"] == DBNull.Value ?
				System.Guid.Empty : (Guid)vwCurrentSelectedRow["screener_id"]);
			lckAudiologist.LockedText = vwCurrentSelectedRow["Tester_FullName"].ToString();

			// Find the proper value for the Result Option dropdown.
			bool resultFound = false;
			// Each index is selected in turn and compared as a Guid. For example, with items
			// [blank, A, B] and stored value B, index 1 fails, index 2 matches, and the loop
			// stops.
			for(int i=1 /* Skip the first blank item. */ ; i < ddlResult.Items.Count; i++ )
			{
				// If no row matches, the blank row is selected after the loop, as for the stage.
				ddlResult.SelectedIndex = i;
				if ((Guid)ddlResult.SelectedValue == (Guid)vwCurrentSelectedRow["result"])
				{
					resultFound = true;
					break;
				}
			}
			if (!resultFound)
				ddlResult.SelectedIndex = 0;
			// Find the proper value for the Test Stage dropdown.
			bool found = false;
			for(int i=1 /* Skip the first blank item. */ ; i < ddlStage.Items.Count; i++ )
			{
				ddlStage.SelectedIndex = i;
				if ((Guid)ddlStage.SelectedValue == (Guid)vwCurrentSelectedRow["stage_code"])
				{
					found = true;
					break;
				}
			}
			// Reset to empty item if we could not find a valid match in the dropdown list.
			if (!found)
				ddlStage.SelectedIndex = 0;
		}

		/// <summary>
		/// The control counts as empty only when no audiologist is chosen and result, stage and
		/// type are all on their blank rows; ear and date are ignored.
		/// </summary>
		public bool IsEmpty()
		{
			if ((Guid)lckAudiologist.SelectedValue != Guid.Empty ||
				ddlResult.SelectedIndex != 0 ||
				ddlStage.SelectedIndex != 0 ||
				ddlType.SelectedIndex != 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Returns the display text ("Left", "Right" or "[Blank]") for use in messages, or an empty
		/// string when nothing is selected.
		/// </summary>
		public string Ear()
		{
			if (ddlEar.SelectedIndex < 0)
				return "";
			else
			{
				DataRowView drv = (DataRowView)ddlEar.SelectedItem;
				return drv["description"].ToString();
			}
		}

		/// <summary>
		/// Adds to Message without clearing it, so one string can collect errors from several
		/// controls; an empty control always counts as ready. Example: on the left ear with type
		/// and result unset, it adds "\nOAE Left Type must be selected!" and "\nOAE Left Result
		/// must be selected!" and returns false.
		/// </summary>
		public bool IsReadyToSave(ref string Message)
		{
			bool ready = true;

			if (!IsEmpty())
			{
				if (ddlType.SelectedIndex == 0)
				{
					Message += "\nOAE " + Ear() + " Type must be selected!";
					ready = false;
				}
				if (ddlResult.SelectedIndex == 0)
				{
					Message += "\nOAE " + Ear() + " Result must be selected!";
					ready = false;
				}

				// quickadd mode only provides a subset of the visible controls
				// thus we skip the tests for control WE don't allow input over because
				// they aren't passed into this UI. The quickadd session handles validation
				// for its subset.

				if(!quick_add_mode)
				{
					// These checks repeat the picker's MinDate and MaxDate bounds in the messages
					// shown to the user.
					if (calTestDate.Value.Date < MainForm.Session.Baby.DOB.Date)
					{
						Message += "\nThe date cannot be earlier than the baby's date of birth: " + MainForm.Session.Baby.DOB.Date.ToShortDateString() + "!";
						ready = false;
					}
					if (calTestDate.Value.Date > System.DateTime.Now.Date)
					{
						Message += "\nThe date cannot be later than today's date!";
						ready = false;
					}
					if ((Guid)lckAudiologist.SelectedValue == System.Guid.Empty)
					{
						Message += "\nAudiologist must be selected!";
						ready = false;
					}
					if (ddlStage.SelectedIndex == 0)
					{
						Message += "\nTest Stage must be selected!";
						ready = false;
					}	
				}
			}
			return ready;
		}

		#region Designer generated code
		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// components is never assigned in this class, so the null check skips it, and
			// base.Dispose releases the child controls.
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(OAEEntryCtl));
			this.groupBox1 = new System.Windows.Forms.GroupBox();
			this.label6 = new System.Windows.Forms.Label();
			this.label5 = new System.Windows.Forms.Label();
			this.label4 = new System.Windows.Forms.Label();
			this.label3 = new System.Windows.Forms.Label();
			this.label2 = new System.Windows.Forms.Label();
			this.label1 = new System.Windows.Forms.Label();
			this.ddlStage = new System.Windows.Forms.ComboBox();
			this.calTestDate = new System.Windows.Forms.DateTimePicker();
			this.ddlResult = new System.Windows.Forms.ComboBox();
			this.ddlType = new System.Windows.Forms.ComboBox();
			this.ddlEar = new System.Windows.Forms.ComboBox();
			this.pnlDxData = new System.Windows.Forms.Panel();
			this.lckAudiologist = new HiTrack_4_Win_PL.Controls.LockableDDL();
			this.groupBox1.SuspendLayout();
			this.pnlDxData.SuspendLayout();
			this.SuspendLayout();
			// 
			// groupBox1
			// 
			this.groupBox1.Controls.Add(this.pnlDxData);
			this.groupBox1.Controls.Add(this.label1);
			this.groupBox1.Controls.Add(this.ddlEar);
			this.groupBox1.Location = new System.Drawing.Point(0, 0);
			this.groupBox1.Name = "groupBox1";
			this.groupBox1.Size = new System.Drawing.Size(264, 206);
			this.groupBox1.TabIndex = 0;
			this.groupBox1.TabStop = false;
			// 
			// label6
			// 
			this.label6.AutoSize = true;
			this.label6.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label6.ForeColor = System.Drawing.Color.Black;
			this.label6.Location = new System.Drawing.Point(14, 126);
			this.label6.Name = "label6";
			this.label6.Size = new System.Drawing.Size(86, 16);
			this.label6.TabIndex = 11;
			this.label6.Text = "Test Stage:";
			// 
			// label5
			// 
			this.label5.AutoSize = true;
			this.label5.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label5.ForeColor = System.Drawing.Color.Black;
			this.label5.Location = new System.Drawing.Point(8, 94);
			this.label5.Name = "label5";
			this.label5.Size = new System.Drawing.Size(91, 16);
			this.label5.TabIndex = 10;
			this.label5.Text = "Audiologist:";
			// 
			// label4
			// 
			this.label4.AutoSize = true;
			this.label4.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label4.ForeColor = System.Drawing.Color.Black;
			this.label4.Location = new System.Drawing.Point(20, 66);
			this.label4.Name = "label4";
			this.label4.Size = new System.Drawing.Size(78, 16);
			this.label4.TabIndex = 9;
			this.label4.Text = "Test Date:";
			// 
			// label3
			// 
			this.label3.AutoSize = true;
			this.label3.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label3.ForeColor = System.Drawing.Color.Black;
			this.label3.Location = new System.Drawing.Point(40, 38);
			this.label3.Name = "label3";
			this.label3.Size = new System.Drawing.Size(57, 16);
			this.label3.TabIndex = 8;
			this.label3.Text = "Result:";
			// 
			// label2
			// 
			this.label2.AutoSize = true;
			this.label2.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label2.ForeColor = System.Drawing.Color.Black;
			this.label2.Location = new System.Drawing.Point(48, 6);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(45, 16);
			this.label2.TabIndex = 7;
			this.label2.Text = "Type:";
			// 
			// label1
			// 
			this.label1.AutoSize = true;
			this.label1.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label1.ForeColor = System.Drawing.Color.Black;
			this.label1.Location = new System.Drawing.Point(61, 19);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(35, 16);
			this.label1.TabIndex = 6;
			this.label1.Text = "Ear:";
			// 
			// ddlStage
			// 
			this.ddlStage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ddlStage.Font = new System.Drawing.Font("Arial", 10F);
			this.ddlStage.Location = new System.Drawing.Point(96, 125);
			this.ddlStage.Name = "ddlStage";
			this.ddlStage.Size = new System.Drawing.Size(152, 24);
			this.ddlStage.TabIndex = 5;
			// 
			// calTestDate
			// 
			this.calTestDate.Location = new System.Drawing.Point(96, 65);
			this.calTestDate.Name = "calTestDate";
			this.calTestDate.Size = new System.Drawing.Size(152, 20);
			this.calTestDate.TabIndex = 3;
			// 
			// ddlResult
			// 
			this.ddlResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ddlResult.Font = new System.Drawing.Font("Arial", 10F);
			this.ddlResult.Location = new System.Drawing.Point(96, 37);
			this.ddlResult.Name = "ddlResult";
			this.ddlResult.Size = new System.Drawing.Size(112, 24);
			this.ddlResult.TabIndex = 2;
			// 
			// ddlType
			// 
			this.ddlType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ddlType.Font = new System.Drawing.Font("Arial", 10F);
			this.ddlType.Location = new System.Drawing.Point(96, 5);
			this.ddlType.Name = "ddlType";
			this.ddlType.Size = new System.Drawing.Size(72, 24);
			this.ddlType.TabIndex = 1;
			// 
			// ddlEar
			// 
			this.ddlEar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ddlEar.Font = new System.Drawing.Font("Arial", 10F);
			this.ddlEar.Location = new System.Drawing.Point(99, 16);
			this.ddlEar.Name = "ddlEar";
			this.ddlEar.Size = new System.Drawing.Size(72, 24);
			this.ddlEar.TabIndex = 0;
			// 
			// pnlDxData
			// 
			this.pnlDxData.Controls.Add(this.lckAudiologist);
			this.pnlDxData.Controls.Add(this.label3);
			this.pnlDxData.Controls.Add(this.label6);
			this.pnlDxData.Controls.Add(this.label2);
			this.pnlDxData.Controls.Add(this.ddlType);
			this.pnlDxData.Controls.Add(this.ddlStage);
			this.pnlDxData.Controls.Add(this.label5);
			this.pnlDxData.Controls.Add(this.calTestDate);
			this.pnlDxData.Controls.Add(this.ddlResult);
			this.pnlDxData.Controls.Add(this.label4);
			this.pnlDxData.Location = new System.Drawing.Point(3, 44);
			this.pnlDxData.Name = "pnlDxData";
			this.pnlDxData.Size = new System.Drawing.Size(255, 159);
			this.pnlDxData.TabIndex = 2;
			// 
			// lckAudiologist
			// 
			this.lckAudiologist.DisplayMember = "";
			this.lckAudiologist.Location = new System.Drawing.Point(96, 93);
			this.lckAudiologist.LockedText = "Value Unavailable";
			this.lckAudiologist.LockedValue = null;
			this.lckAudiologist.LockingAvailable = true;
			this.lckAudiologist.LockMessage = "";
			this.lckAudiologist.Name = "lckAudiologist";
			this.lckAudiologist.SelectedIndex = 0;
			this.lckAudiologist.SelectedText = "Value Unavailable";
			this.lckAudiologist.SelectedValue = null;
			this.lckAudiologist.Size = new System.Drawing.Size(152, 24);
			this.lckAudiologist.TabIndex = 4;
			this.lckAudiologist.UnlockMessage = "";
			this.lckAudiologist.ValueMember = "";
			// 
			// OAEEntryCtl
			// 
			this.Controls.Add(this.groupBox1);
			this.Name = "OAEEntryCtl";
			this.Size = new System.Drawing.Size(268, 212);
			this.groupBox1.ResumeLayout(false);
			this.groupBox1.PerformLayout();
			this.pnlDxData.ResumeLayout(false);
			this.pnlDxData.PerformLayout();
			this.ResumeLayout(false);

		}
		#endregion
	}
}

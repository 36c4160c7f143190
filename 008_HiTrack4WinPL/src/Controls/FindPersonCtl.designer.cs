using System;

namespace HiTrack_4_Win_PL.Controls
{
    public partial class FindPersonCtl : System.Windows.Forms.UserControl
    {
        public FindPersonCtl(ref System.Windows.Forms.TextBox Lastname, ref System.Windows.Forms.TextBox Firstname, bool AllowSelectNone, bool IncludeHTUsers)
        {
            InitializeComponent();
            Name = new Random().NextDouble().ToString();
            bIncludeHTUsers = IncludeHTUsers;
            bSelectionMade = false;
            txtLastNameReturn = Lastname;
            txtFirstNameReturn = Firstname;

            SetupUI();

            HTDataGrid.KeyDown += new System.Windows.Forms.KeyEventHandler(HTDataGridKeyHandler);
            HTDataGrid.Click += new System.EventHandler(HTDataGrid_Click);
            HTDataGrid.DoubleClick += new System.EventHandler(HTDataGrid_DoubleClick);
            HTDataGrid.CurrentCellChanged += new System.EventHandler(HTDataGrid_Click);

            if (!AllowSelectNone)
                btnSelectNone.Visible = false;
        }

        public System.Guid PersonGuid
        {
            get { return gPersonID; }
            set { gPersonID = value; }
        }

        public bool SelectionMade
        {
            get { return bSelectionMade; }
        }

        #region private members

        private HiTrack_4.BusinessLayer.PersonList HTBLPersonList = new HiTrack_4.BusinessLayer.PersonList();

        private bool ShowHiddenData = false;
        private bool TableStyleGenerated = false;
        private System.Guid gPersonID = Guid.Empty;
        private bool bSelectionMade = false;
        private bool bIncludeHTUsers = true;

        #region MemberUIControls

        private System.Windows.Forms.GroupBox panel1;
        private System.Windows.Forms.ListBox lstPersonRole;
        private System.Windows.Forms.TextBox txtLastName;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox txtFirstName;
        private System.Windows.Forms.Button btnSearch;
        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.TextBox txtLastNameReturn;
        private System.Windows.Forms.TextBox txtFirstNameReturn;
        private System.Windows.Forms.Button btnSelect;
        private System.Windows.Forms.Button btnCancel;
        private System.Windows.Forms.CurrencyManager HTCurrencyManager;
        private System.Windows.Forms.DataGrid HTDataGrid;
        private System.Data.DataRowView vwHTDataGridCurrentRow;
        private System.Windows.Forms.RadioButton rdoSystemRole;
        private System.Windows.Forms.RadioButton rdoNonSystemRoles;
        private System.Windows.Forms.Button btnSelectNone;        

        #endregion

        #endregion

        #region private methods

        private void SetupUI()
        {
			
			Common.CommonFunctions.ApplyButtonTemplate(ref btnSearch);
            Common.CommonFunctions.ApplyButtonTemplate(ref btnSelect);
            Common.CommonFunctions.ApplyButtonTemplate(ref btnCancel);
            Common.CommonFunctions.ApplyButtonTemplate(ref btnSelectNone);
            btnSelect.Enabled = false;
            lstPersonRole.Font = Common.CommonFunctions.GetHITRACKFont(Common.CommonFunctions.HITRACKFonts.listbox_text);
            FillListBox();

            txtFirstName.Font = Common.CommonFunctions.GetHITRACKFont(Common.CommonFunctions.HITRACKFonts.listbox_text);
            txtLastName.Font = Common.CommonFunctions.GetHITRACKFont(Common.CommonFunctions.HITRACKFonts.listbox_text);


            RefreshDataGrid();
        }

        private void FillListBox()
        {
            System.Data.DataSet dsPersonRole = HTBLPersonList.getSystemUseType(Forms.MainForm.Session.DataConnection.ConnectString);
            lstPersonRole.BeginUpdate();

            int i;
            string strCode;     // GUID converted to upper case string

            // Delete the rows we don't want to display
            for(i = 0; i < dsPersonRole.Tables["SystemUseType"].Rows.Count; i++)
            {
                strCode = dsPersonRole.Tables["SystemUseType"].Rows[i]["code"].ToString().ToUpper();
                if (strCode != "CCCCCCCC-FA1C-4398-9230-045D3CE59642"
                    && strCode != "CCCCCCCC-FA1C-4398-9230-045D3CE59641"
                    && strCode != "CCCCCCCC-FA1C-4398-9230-045D3CE59648"
                    && strCode != "CCCCCCCC-FA1C-4398-9230-045D3CE59651"
                    && strCode != "CCCCCCCC-FA1C-4398-9230-045D3CE59649"
                    )
                {
                    dsPersonRole.Tables["SystemUseType"].Rows[i].Delete();
                }
            }

            System.Data.DataRow drNewRow = dsPersonRole.Tables["SystemUseType"].NewRow();
            drNewRow["description"] = "-All-";
            drNewRow["code"] = Guid.Empty;
            dsPersonRole.Tables["SystemUseType"].Rows.InsertAt(drNewRow, 0);
            lstPersonRole.DisplayMember = "description";
            lstPersonRole.ValueMember   = "code";
            lstPersonRole.DataSource = dsPersonRole.Tables["SystemUseType"];

            lstPersonRole.EndUpdate();
        }

        private void RefreshDataGrid()
        {
            // If we haven't generated the table style yet, do so...
            if (!TableStyleGenerated) SetupTableStyle(ShowHiddenData);
           
            string strWhereClause = "";

            if (rdoNonSystemRoles.Checked)
            {
                if (txtLastName.Text != "" || txtFirstName.Text != "")
                    strWhereClause = "And system_use_type is null";
                else
                {
                    HTDataGrid.DataSource = null;
                    System.Windows.Forms.MessageBox.Show("Either Last Name or First Name must be filled in when searching for Other People",  "HI*TRACK");
                    return;
                }
            }
            else
            {
                if (lstPersonRole.GetSelected(0))
                {
                    strWhereClause = "And system_use_type is not null";
                }
                else
                {
                    strWhereClause = "And system_use_type in (";

                    for (int i = 0; i < lstPersonRole.SelectedItems.Count; i++)
                    {
                        System.Data.DataRowView drvRole = (System.Data.DataRowView)lstPersonRole.SelectedItems[i];
                        strWhereClause = strWhereClause + "'" + drvRole.Row[0].ToString() + "', ";
                    }

                    strWhereClause = strWhereClause.Substring(0, strWhereClause.Length - 2) + ")";
                }
            }

            try
            {
                System.Data.DataSet dsPersonList = HTBLPersonList.getPersonList(Forms.MainForm.Session.DataConnection.ConnectString, Forms.MainForm.Session.Facility.Id, txtLastName.Text.Replace("'","''"), txtFirstName.Text.Replace("'","''"), strWhereClause, bIncludeHTUsers);
                HTDataGrid.DataSource = dsPersonList.Tables["PersonList"];
            }
            catch
            {
                System.Windows.Forms.MessageBox.Show("HI*TRACK was unable to retrieve a list.\n\nMake sure you do not have parameters and try again.\n" + strWhereClause,  "HI*TRACK");
            }
            
            if (HTDataGrid.DataSource != null)
                HTCurrencyManager = (System.Windows.Forms.CurrencyManager)HTDataGrid.BindingContext[HTDataGrid.DataSource];
        }

		private bool SetupTableStyle(bool ShowHiddenData)
		{
			string myMappingName = "";

			// Set up array of custom column styles
			Common.DataGridNoActiveCellColumn[] MyColumns = 
					new Common.DataGridNoActiveCellColumn[5];
			SetupColumnParameters(ref MyColumns);

			// Set custom column styles for Table Style
			if (ShowHiddenData) myMappingName = "";
			else myMappingName = "PersonList";

			Common.CommonFunctions.ApplyDataGridTemplate(ref HTDataGrid, MyColumns, myMappingName);
			TableStyleGenerated = true;
			return true;
		}

		private void SetupColumnParameters(ref Common.DataGridNoActiveCellColumn[] MyColumns)
		{
			for (int i = 0; i < MyColumns.Length; i++)
			{
				MyColumns[i] = new Common.DataGridNoActiveCellColumn();
				MyColumns[i].ReadOnly = true;
                MyColumns[i].NullText = "";
				switch (i)
				{
					case 0:
						MyColumns[i].HeaderText = "Name";
						MyColumns[i].MappingName = "name";
						MyColumns[i].Width = 150;
						break;

					case 1:
						MyColumns[i].HeaderText = "Role";
						MyColumns[i].MappingName = "system_use_type_description";
						MyColumns[i].Width = 150;
						break;

                    case 2:
                        MyColumns[i].HeaderText = "Gender";
                        MyColumns[i].MappingName = "gender";
                        MyColumns[i].Width = 100;
                        break;

                    case 3:
                        MyColumns[i].HeaderText = "Title";
                        MyColumns[i].MappingName = "honorific";
                        MyColumns[i].Width = 110;
                        break;

					case 4:
						MyColumns[i].HeaderText = "City";
						MyColumns[i].MappingName = "city";
						MyColumns[i].Width = 150;
						break;

					default:
						System.Windows.Forms.MessageBox.Show("More columns passed to function than was expected!", "BabyListForm.cs - SetupColumnParameters()");
						break;
				}                
			}
		}

        #endregion

        #region Windows Form Designer generated code

        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.Container components = null;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.panel1 = new System.Windows.Forms.GroupBox();
            this.rdoNonSystemRoles = new System.Windows.Forms.RadioButton();
            this.rdoSystemRole = new System.Windows.Forms.RadioButton();
            this.btnSearch = new System.Windows.Forms.Button();
            this.label3 = new System.Windows.Forms.Label();
            this.txtFirstName = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.txtLastName = new System.Windows.Forms.TextBox();
            this.lstPersonRole = new System.Windows.Forms.ListBox();
            this.HTDataGrid = new System.Windows.Forms.DataGrid();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.btnSelect = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.btnSelectNone = new System.Windows.Forms.Button();
            this.panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.HTDataGrid)).BeginInit();
            this.groupBox1.SuspendLayout();
            this.SuspendLayout();
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.rdoNonSystemRoles);
            this.panel1.Controls.Add(this.rdoSystemRole);
            this.panel1.Controls.Add(this.btnSearch);
            this.panel1.Controls.Add(this.label3);
            this.panel1.Controls.Add(this.txtFirstName);
            this.panel1.Controls.Add(this.label2);
            this.panel1.Controls.Add(this.txtLastName);
            this.panel1.Controls.Add(this.lstPersonRole);
            this.panel1.ForeColor = System.Drawing.Color.Black;
            this.panel1.Location = new System.Drawing.Point(5, 0);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(305, 280);
            this.panel1.TabIndex = 0;
            this.panel1.TabStop = false;
            this.panel1.Text = "Search Criteria";
            // 
            // rdoNonSystemRoles
            // 
            this.rdoNonSystemRoles.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.rdoNonSystemRoles.ForeColor = System.Drawing.Color.Black;
            this.rdoNonSystemRoles.Location = new System.Drawing.Point(175, 20);
            this.rdoNonSystemRoles.Name = "rdoNonSystemRoles";
            this.rdoNonSystemRoles.Size = new System.Drawing.Size(115, 20);
            this.rdoNonSystemRoles.TabIndex = 8;
            this.rdoNonSystemRoles.Text = "Other People";
            this.rdoNonSystemRoles.CheckedChanged += new System.EventHandler(this.rdoNonSystemRoles_CheckedChanged);
            // 
            // rdoSystemRole
            // 
            this.rdoSystemRole.Checked = true;
            this.rdoSystemRole.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.rdoSystemRole.ForeColor = System.Drawing.Color.Black;
            this.rdoSystemRole.Location = new System.Drawing.Point(15, 20);
            this.rdoSystemRole.Name = "rdoSystemRole";
            this.rdoSystemRole.Size = new System.Drawing.Size(150, 20);
            this.rdoSystemRole.TabIndex = 7;
            this.rdoSystemRole.TabStop = true;
            this.rdoSystemRole.Text = "System Roles Only";
            this.rdoSystemRole.CheckedChanged += new System.EventHandler(this.rdoSystemRole_CheckedChanged);
            // 
            // btnSearch
            // 
            this.btnSearch.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.btnSearch.Location = new System.Drawing.Point(95, 255);
            this.btnSearch.Name = "btnSearch";
            this.btnSearch.TabIndex = 6;
            this.btnSearch.Text = "Search";
            this.btnSearch.Click += new System.EventHandler(this.btnSearch_Click);
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label3.ForeColor = System.Drawing.Color.Black;
            this.label3.Location = new System.Drawing.Point(15, 225);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(80, 19);
            this.label3.TabIndex = 5;
            this.label3.Text = "First Name:";
            // 
            // txtFirstName
            // 
            this.txtFirstName.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.txtFirstName.Location = new System.Drawing.Point(95, 225);
            this.txtFirstName.Name = "txtFirstName";
            this.txtFirstName.Size = new System.Drawing.Size(140, 23);
            this.txtFirstName.TabIndex = 4;
            this.txtFirstName.Text = "";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(15, 190);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(79, 19);
            this.label2.TabIndex = 3;
            this.label2.Text = "Last Name:";
            // 
            // txtLastName
            // 
            this.txtLastName.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.txtLastName.Location = new System.Drawing.Point(95, 190);
            this.txtLastName.Name = "txtLastName";
            this.txtLastName.Size = new System.Drawing.Size(140, 23);
            this.txtLastName.TabIndex = 2;
            this.txtLastName.Text = "";
            // 
            // lstPersonRole
            // 
            this.lstPersonRole.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lstPersonRole.ItemHeight = 16;
            this.lstPersonRole.Location = new System.Drawing.Point(95, 45);
            this.lstPersonRole.Name = "lstPersonRole";
            this.lstPersonRole.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended;
            this.lstPersonRole.Size = new System.Drawing.Size(200, 132);
            this.lstPersonRole.TabIndex = 0;
            // 
            // HTDataGrid
            // 
            this.HTDataGrid.DataMember = "";
            this.HTDataGrid.Dock = System.Windows.Forms.DockStyle.Fill;
            this.HTDataGrid.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.HTDataGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.HTDataGrid.Location = new System.Drawing.Point(3, 16);
            this.HTDataGrid.Name = "HTDataGrid";
            this.HTDataGrid.Size = new System.Drawing.Size(689, 251);
            this.HTDataGrid.TabIndex = 1;
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.HTDataGrid);
            this.groupBox1.ForeColor = System.Drawing.Color.Black;
            this.groupBox1.Location = new System.Drawing.Point(5, 285);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(695, 270);
            this.groupBox1.TabIndex = 3;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "Results";
            // 
            // btnSelect
            // 
            this.btnSelect.Location = new System.Drawing.Point(5, 565);
            this.btnSelect.Name = "btnSelect";
            this.btnSelect.TabIndex = 4;
            this.btnSelect.Text = "Select";
            this.btnSelect.Click += new System.EventHandler(this.btnSelect_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(115, 565);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.TabIndex = 5;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnSelectNone
            // 
            this.btnSelectNone.Location = new System.Drawing.Point(225, 565);
            this.btnSelectNone.Name = "btnSelectNone";
            this.btnSelectNone.TabIndex = 6;
            this.btnSelectNone.Text = "Select None";
            this.btnSelectNone.Click += new System.EventHandler(this.btnSelectNone_Click);
            // 
            // FindPersonCtl
            // 
            this.Controls.Add(this.btnSelectNone);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnSelect);
            this.Controls.Add(this.groupBox1);
            this.Controls.Add(this.panel1);
            this.Name = "FindPersonCtl";
            this.Size = new System.Drawing.Size(700, 595);
            this.panel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.HTDataGrid)).EndInit();
            this.groupBox1.ResumeLayout(false);
            this.ResumeLayout(false);

		}
		#endregion

		private void btnSelect_Click(object sender, System.EventArgs e)
		{
            if (HTDataGrid.CurrentRowIndex > -1)
            {
                vwHTDataGridCurrentRow = (System.Data.DataRowView)HTCurrencyManager.Current;
                gPersonID = (System.Guid)vwHTDataGridCurrentRow["id"];
                System.Data.DataRow myRow = vwHTDataGridCurrentRow.Row;
                txtLastNameReturn.Text = Common.CommonFunctions.NullValueString(ref myRow, "last_name");
                txtFirstNameReturn.Text = Common.CommonFunctions.NullValueString(ref myRow, "first_name");
                bSelectionMade = true;
                ParentForm.Close();
            }

            else System.Windows.Forms.MessageBox.Show("A person has not been selected. Please select a person and then click 'Select' again.",  "HI*TRACK");
		}

		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			ParentForm.Close();
		}

        private void btnSearch_Click(object sender, System.EventArgs e)
        {
            RefreshDataGrid();
        }

        /// <summary>
		/// Handle hotkeys for the DataGrid
        /// For discussion of possible handlers, see http://support.microsoft.com/Default.aspx?scid=kb%3Ben-us%3B810340&Product=cpp
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void HTDataGridKeyHandler(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			base.OnKeyDown (e);
			// Toggles the display of "Hidden Data" columns
			if (e.Control && e.KeyCode.Equals(System.Windows.Forms.Keys.F12))
			{
				if (ShowHiddenData) ShowHiddenData = false;
				else ShowHiddenData = true;
				TableStyleGenerated = false;
				RefreshDataGrid();
			}
		}

		private void HTDataGrid_Click(object sender, System.EventArgs e)
		{
            // Exception catch for unselecting the empty datagrid when no rows are present.
            try
            {
                // Unselect all rows, and then reselect the current row in the DataGrid
                HTDataGrid.UnSelect(HTDataGrid.CurrentRowIndex);
                HTDataGrid.Select(HTDataGrid.CurrentRowIndex);
            }
            catch
            {
            }

            btnSelect.Enabled = true;
		}

        private void rdoNonSystemRoles_CheckedChanged(object sender, EventArgs e)
        {
            if (rdoNonSystemRoles.Checked)
            {
                lstPersonRole.Enabled = false;
                HTDataGrid.DataSource = null;
            }
        }

        private void rdoSystemRole_CheckedChanged(object sender, EventArgs e)
        {
            if (rdoSystemRole.Checked)
            {
                lstPersonRole.Enabled = true;
                HTDataGrid.DataSource = null;
            }
        }

        private void btnSelectNone_Click(object sender, EventArgs e)
        {
            gPersonID = Guid.Empty;
            txtLastNameReturn.Text = "";
            txtFirstNameReturn.Text = "";
            bSelectionMade = true;
            ParentForm.Close();
        }

        private void HTDataGrid_DoubleClick(object sender, EventArgs e)
        {
            btnSelect_Click(null, null);
        }

    }
}

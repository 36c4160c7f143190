/*
 * A user control that lists custom field definitions in a grid and lets the user add or edit them.
 * The constructor builds the UI, wires the grid events, creates the business object from the
 * session and fills the grid. Add and Edit hide the grid and button panels, which exposes the data
 * entry panel underneath. Save, Cancel or a change reported by fixSystemPersonCtl1 go through
 * ResetUIView to reload the data and bring the grid back. EditMode and the currency manager's
 * current row decide whether Save modifies an existing row or adds a new one.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls
{
    public class CustomFieldsCtl : UserControl
    {
        private System.Windows.Forms.Panel pnlButtons;
        private System.Windows.Forms.DataGrid dgCustomFields;
        private System.Windows.Forms.Panel pnlDataGrid;
        private System.Windows.Forms.GroupBox pnlDataEditing;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Button btnAdd;
        private System.Windows.Forms.Button btnEdit;
        private System.Windows.Forms.TextBox txtFieldName;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox txtValues;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.CheckBox cbxShow;
        private System.Windows.Forms.Button btnSave;
        private System.Windows.Forms.Button btnCancel;
        private HiTrack_4.BusinessLayer.ObjectPropertyName BLObjectPropertyName;
        private System.Windows.Forms.CurrencyManager HTCurrencyManager;
        private DataGridNoActiveCellColumn[] HTColumns;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox txtAltCode;
        private System.Windows.Forms.Label label5;
        private SettingsManager manager;
        private FixSystemPersonCtl fixSystemPersonCtl1;
        private System.Windows.Forms.Panel pnlDataEntry;
        /// <summary>
        /// Set once SetupTableStyle succeeds, so column styles are applied on the first refresh
        /// only; Ctrl+F12 clears it to force a rebuild.
        /// </summary>
        private bool TableStyleGenerated = false;
        /// <summary>
        /// Toggled by Ctrl+F12 in the grid and passed to SetupTableStyle.
        /// </summary>
        private bool ShowHiddenData = false;
        /// <summary>
        /// Chosen by the Add or Edit handler; Save reads it to decide between modifying the current
        /// row and adding a new one.
        /// </summary>
        private bool EditMode = false;
        private System.ComponentModel.Container components = null;

        public CustomFieldsCtl()
        {
            InitializeComponent();
            
            SetupUI();

            // Click and CurrentCellChanged share one handler, so moving between rows with the
            // keyboard also highlights the row and shows Edit.
            this.dgCustomFields.Click += new EventHandler(dgCustomFields_Click);
            this.dgCustomFields.CurrentCellChanged += new EventHandler(dgCustomFields_Click);

            this.dgCustomFields.DoubleClick += new EventHandler(dgCustomFields_DoubleClick);
            this.dgCustomFields.KeyDown += new System.Windows.Forms.KeyEventHandler(dgCustomFields_KeyDown);
            this.fixSystemPersonCtl1.Change_Made += new FixSystemPersonCtl.Change_MadeDelg(fixSystemPersonCtl1_Change_Made);

            // Must be created before RefreshDataGrid, because it supplies the grid's data source.
            BLObjectPropertyName = new HiTrack_4.BusinessLayer.ObjectPropertyName(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            RefreshDataGrid();

            // The settings manager wraps the already populated grid; ValidateSelf later checks its
            // PendingChanges.
            manager = SettingsManagerFactory.CreateSettingsManager(100, this, new Control[] { dgCustomFields });
            manager.LoadNewSettings();

        }

        private void fixSystemPersonCtl1_Change_Made(string change_info)
        {
            // A change in fixSystemPersonCtl1 returns the control to the refreshed grid view.
            ResetUIView();
        }

        // methods---------------------------------------------------------

        private void SetupUI()
        {
            this.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);

            // data entry panel
            pnlDataGrid.Location = new Point(0, 0);
            // Docked to fill and brought to the front, the grid panel covers pnlDataEntry; hiding
            // it later is what reveals the entry panel.
            pnlDataGrid.Dock = DockStyle.Fill;
            pnlDataGrid.Visible = true;
            pnlDataGrid.BringToFront();
    
            // style the buttons 
            CommonFunctions.ApplyButtonTemplate(ref btnAdd);
            CommonFunctions.ApplyButtonTemplate(ref btnCancel);
            CommonFunctions.ApplyButtonTemplate(ref btnEdit);
            CommonFunctions.ApplyButtonTemplate(ref btnSave);

        }

        private void RefreshDataGrid()
        {
            // hide any buttons that depend on a selected row being already present
            this.btnEdit.Visible = false;

            // populate the Object_Property_Name
            dgCustomFields.DataSource = BLObjectPropertyName.GetObjectPropertyNameList(); 
            // Replacing DataSource needs a new currency manager, because Save and btnEdit_Click
            // read the selected row from its Current.
            HTCurrencyManager = (CurrencyManager)dgCustomFields.BindingContext[dgCustomFields.DataSource];

            // If styling throws, the flag stays false and the next refresh tries again.
            if (!TableStyleGenerated) TableStyleGenerated = SetupTableStyle(ShowHiddenData);
 
            // turn off the current row marker
            try
            {
                // Clears the highlight that binding leaves on the current row; any exception is
                // ignored.
                if (dgCustomFields.CurrentRowIndex > -1) dgCustomFields.UnSelect(dgCustomFields.CurrentRowIndex);
            }
            catch
            {
                // do nothing
            }
        }

        private void ResetDataEntry()
        {
            this.txtFieldName.Text = string.Empty;
            this.txtValues.Text = string.Empty;
            this.txtAltCode.Text = string.Empty;
            // New entries default to shown, which matches the designer's initial state.
            this.cbxShow.Checked = true;
        }

        /// <summary>
        /// Builds four columns from parallel arrays in which index i belongs together; for example,
        /// index 2 maps "alt_code" with header "Code" and width 40. Returns false on any exception,
        /// so the caller leaves TableStyleGenerated false.
        /// </summary>
        private bool SetupTableStyle(bool ShowHiddenData)
        {
            int intColumnCount = 4;
            string strMappingName = "";
            string[] strArMappingNames = { "description", "possible_values", "alt_code", "NiceVisibility" };
            string[] strArHeaderText = { "Field Name", "Possible Values", "Code", "Show" };
            int[] intArColWidths = { 190, 200, 40, 50 };

            try
            {
                // store the columns we need to operate on (for allowing changes and stuff)
                HTColumns = new DataGridNoActiveCellColumn[intColumnCount];

                // setup the columns
                for (int i = 0; i < intColumnCount; i++)
                {
                    HTColumns[i] = new DataGridNoActiveCellColumn();
                    HTColumns[i].MappingName = strArMappingNames[i];
                    HTColumns[i].HeaderText = strArHeaderText[i];
                    HTColumns[i].Width = intArColWidths[i];
                }
                // A null possible_values displays as "(text entry)", in line with the hint that
                // blank values mean free text entry.
                HTColumns[1].NullText = "(text entry)";
                HTColumns[2].NullText = "";


                // This mapping name is the only thing that differs between the normal grid style
                // and the hidden-data grid style.
                if (ShowHiddenData) strMappingName = "";
                else strMappingName = "Object_Property_Name";


                // apply the styles
                DataGrid temp = dgCustomFields;
                CommonFunctions.ApplyDataGridTemplate(ref temp, HTColumns, strMappingName);

                return true;
            }
            catch
            {
                return false;
            }
        }

        protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}
	
        #region Windows Form Designer generated code
        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.pnlButtons = new System.Windows.Forms.Panel();
            this.btnEdit = new System.Windows.Forms.Button();
            this.btnAdd = new System.Windows.Forms.Button();
            this.dgCustomFields = new System.Windows.Forms.DataGrid();
            this.pnlDataGrid = new System.Windows.Forms.Panel();
            this.pnlDataEditing = new System.Windows.Forms.GroupBox();
            this.label5 = new System.Windows.Forms.Label();
            this.txtAltCode = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.btnCancel = new System.Windows.Forms.Button();
            this.btnSave = new System.Windows.Forms.Button();
            this.cbxShow = new System.Windows.Forms.CheckBox();
            this.label3 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.txtValues = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.txtFieldName = new System.Windows.Forms.TextBox();
            this.fixSystemPersonCtl1 = new FixSystemPersonCtl();
            this.pnlDataEntry = new System.Windows.Forms.Panel();
            this.pnlButtons.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dgCustomFields)).BeginInit();
            this.pnlDataGrid.SuspendLayout();
            this.pnlDataEditing.SuspendLayout();
            this.pnlDataEntry.SuspendLayout();
            this.SuspendLayout();
            // 
            // pnlButtons
            // 
            this.pnlButtons.Controls.Add(this.btnEdit);
            this.pnlButtons.Controls.Add(this.btnAdd);
            this.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlButtons.Location = new System.Drawing.Point(3, 479);
            this.pnlButtons.Name = "pnlButtons";
            this.pnlButtons.Size = new System.Drawing.Size(716, 32);
            this.pnlButtons.TabIndex = 0;
            // 
            // btnEdit
            // 
            this.btnEdit.Location = new System.Drawing.Point(104, 8);
            this.btnEdit.Name = "btnEdit";
            this.btnEdit.Size = new System.Drawing.Size(75, 23);
            this.btnEdit.TabIndex = 1;
            this.btnEdit.Text = "Edit";
            this.btnEdit.Click += new System.EventHandler(this.btnEdit_Click);
            // 
            // btnAdd
            // 
            this.btnAdd.Location = new System.Drawing.Point(0, 8);
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.Size = new System.Drawing.Size(75, 23);
            this.btnAdd.TabIndex = 0;
            this.btnAdd.Text = "Add";
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // dgCustomFields
            // 
            this.dgCustomFields.DataMember = "";
            this.dgCustomFields.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dgCustomFields.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.dgCustomFields.Location = new System.Drawing.Point(0, 0);
            this.dgCustomFields.Name = "dgCustomFields";
            this.dgCustomFields.Size = new System.Drawing.Size(200, 100);
            this.dgCustomFields.TabIndex = 1;
            // 
            // pnlDataGrid
            // 
            this.pnlDataGrid.Controls.Add(this.dgCustomFields);
            this.pnlDataGrid.Location = new System.Drawing.Point(0, 216);
            this.pnlDataGrid.Name = "pnlDataGrid";
            this.pnlDataGrid.Size = new System.Drawing.Size(200, 100);
            this.pnlDataGrid.TabIndex = 2;
            // 
            // pnlDataEditing
            // 
            this.pnlDataEditing.Controls.Add(this.label5);
            this.pnlDataEditing.Controls.Add(this.txtAltCode);
            this.pnlDataEditing.Controls.Add(this.label4);
            this.pnlDataEditing.Controls.Add(this.btnCancel);
            this.pnlDataEditing.Controls.Add(this.btnSave);
            this.pnlDataEditing.Controls.Add(this.cbxShow);
            this.pnlDataEditing.Controls.Add(this.label3);
            this.pnlDataEditing.Controls.Add(this.label2);
            this.pnlDataEditing.Controls.Add(this.txtValues);
            this.pnlDataEditing.Controls.Add(this.label1);
            this.pnlDataEditing.Controls.Add(this.txtFieldName);
            this.pnlDataEditing.Location = new System.Drawing.Point(3, 3);
            this.pnlDataEditing.Name = "pnlDataEditing";
            this.pnlDataEditing.Size = new System.Drawing.Size(704, 201);
            this.pnlDataEditing.TabIndex = 3;
            this.pnlDataEditing.TabStop = false;
            this.pnlDataEditing.Text = "groupBox1";
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label5.Location = new System.Drawing.Point(256, 138);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(49, 16);
            this.label5.TabIndex = 7;
            this.label5.Text = "Code:";
            // 
            // txtAltCode
            // 
            this.txtAltCode.Font = new System.Drawing.Font("Arial", 10F);
            this.txtAltCode.Location = new System.Drawing.Point(304, 136);
            this.txtAltCode.MaxLength = 2;
            this.txtAltCode.Name = "txtAltCode";
            this.txtAltCode.Size = new System.Drawing.Size(32, 23);
            this.txtAltCode.TabIndex = 6;
            this.txtAltCode.WordWrap = false;
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label4.Location = new System.Drawing.Point(32, 88);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(300, 16);
            this.label4.TabIndex = 5;
            this.label4.Text = "Use commas to seperate items for a selection list.";
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(264, 168);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 23);
            this.btnCancel.TabIndex = 4;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(16, 168);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(75, 23);
            this.btnSave.TabIndex = 3;
            this.btnSave.Text = "Save";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // cbxShow
            // 
            this.cbxShow.Checked = true;
            this.cbxShow.CheckState = System.Windows.Forms.CheckState.Checked;
            this.cbxShow.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cbxShow.Location = new System.Drawing.Point(8, 136);
            this.cbxShow.Name = "cbxShow";
            this.cbxShow.Size = new System.Drawing.Size(192, 24);
            this.cbxShow.TabIndex = 2;
            this.cbxShow.Text = "Show in Custom Field list";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label3.Location = new System.Drawing.Point(56, 104);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(232, 16);
            this.label3.TabIndex = 4;
            this.label3.Text = "Leave Values entry blank for text entry.";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label2.Location = new System.Drawing.Point(37, 59);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(58, 16);
            this.label2.TabIndex = 3;
            this.label2.Text = "Values:";
            // 
            // txtValues
            // 
            this.txtValues.Font = new System.Drawing.Font("Arial", 10F);
            this.txtValues.Location = new System.Drawing.Point(96, 56);
            this.txtValues.MaxLength = 1024;
            this.txtValues.Name = "txtValues";
            this.txtValues.Size = new System.Drawing.Size(240, 23);
            this.txtValues.TabIndex = 1;
            this.txtValues.WordWrap = false;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label1.Location = new System.Drawing.Point(8, 24);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(90, 16);
            this.label1.TabIndex = 1;
            this.label1.Text = "Field Name:";
            // 
            // txtFieldName
            // 
            this.txtFieldName.Font = new System.Drawing.Font("Arial", 10F);
            this.txtFieldName.Location = new System.Drawing.Point(96, 21);
            this.txtFieldName.MaxLength = 64;
            this.txtFieldName.Name = "txtFieldName";
            this.txtFieldName.Size = new System.Drawing.Size(240, 23);
            this.txtFieldName.TabIndex = 0;
            this.txtFieldName.WordWrap = false;
            // 
            // fixSystemPersonCtl1
            // 
            this.fixSystemPersonCtl1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
            this.fixSystemPersonCtl1.ForeColor = System.Drawing.Color.Black;
            this.fixSystemPersonCtl1.Location = new System.Drawing.Point(3, 210);
            this.fixSystemPersonCtl1.Margin = new System.Windows.Forms.Padding(0);
            this.fixSystemPersonCtl1.Name = "fixSystemPersonCtl1";
            this.fixSystemPersonCtl1.Size = new System.Drawing.Size(704, 171);
            this.fixSystemPersonCtl1.TabIndex = 8;
            // 
            // pnlDataEntry
            // 
            this.pnlDataEntry.Controls.Add(this.fixSystemPersonCtl1);
            this.pnlDataEntry.Controls.Add(this.pnlDataEditing);
            this.pnlDataEntry.Location = new System.Drawing.Point(6, 6);
            this.pnlDataEntry.Name = "pnlDataEntry";
            this.pnlDataEntry.Size = new System.Drawing.Size(714, 388);
            this.pnlDataEntry.TabIndex = 4;
            // 
            // CustomFieldsCtl
            // 
            this.Controls.Add(this.pnlDataEntry);
            this.Controls.Add(this.pnlDataGrid);
            this.Controls.Add(this.pnlButtons);
            this.Name = "CustomFieldsCtl";
            this.Padding = new System.Windows.Forms.Padding(3);
            this.Size = new System.Drawing.Size(722, 514);
            this.pnlButtons.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.dgCustomFields)).EndInit();
            this.pnlDataGrid.ResumeLayout(false);
            this.pnlDataEditing.ResumeLayout(false);
            this.pnlDataEditing.PerformLayout();
            this.pnlDataEntry.ResumeLayout(false);
            this.ResumeLayout(false);

        }
        #endregion

		// click events

        private void btnSave_Click(object sender, EventArgs e)
		{
            Save();
            MainForm.htNav.MainForm.frmRightDocked.RefreshBabyBasketUI();
        }

        /// <summary>
        /// Rejects a field name that ends with "- custom field" after trimming, with case ignored;
        /// for example, "Eye Color - Custom Field " fails. Otherwise it modifies or adds the row,
        /// depending on EditMode. Returns false on rejection or failure, so ValidateSelf can pass
        /// that result on.
        /// </summary>
        private bool Save()
        {
            if (txtFieldName.Text.Trim().ToLower().EndsWith("- custom field"))
            {
                CommonUtilityMethods.DisplayMessageOnError("Category name cannot end with '- Custom Field'");
                return false;
            }
            else
            {
                // save the changes 
                if (EditMode)
                {
                    DataRowView drv;
                    // The grid stays hidden while the entry panel is open, so Current is still the
                    // row that was selected when Edit was clicked.
                    drv = (DataRowView)HTCurrencyManager.Current;
                    Guid gCode = (Guid)drv["code"];

                    // On failure the business object's ErrorMessages are shown, and the entry
                    // panel stays open with the user's input.
                    if (!BLObjectPropertyName.ModifyObjectPropertyName(gCode, txtFieldName.Text, HiTrack_4.BusinessLayer.Common.DATE_NULL, this.cbxShow.Checked, (short)-1, txtValues.Text, MainForm.Session.User.Name, txtAltCode.Text.Trim()))
                    {
                        CommonUtilityMethods.DisplayMessageOnError("The entry could not be saved.\n\nDetails: " + BLObjectPropertyName.ErrorMessages);
                        return false;
                    }
                }
                else
                {
                    // Add reports failure by returning Guid.Empty instead of a bool.
                    if (BLObjectPropertyName.AddObjectPropertyName(txtFieldName.Text, HiTrack_4.BusinessLayer.Common.DATE_NULL, this.cbxShow.Checked, (short)-1, txtValues.Text, MainForm.Session.User.Name, txtAltCode.Text.Trim()) == System.Guid.Empty)
                    {
                        CommonUtilityMethods.DisplayMessageOnError("The entry could not be saved.\n\nDetails: " + BLObjectPropertyName.ErrorMessages);
                        return false;
                    }
                }
                // Reached only after a successful save.
                ResetUIView();
                return true;
            }
        }

        /// <summary>
        /// Reloads the data, shows the grid and buttons again, brings the grid in front of the
        /// entry panel, then stores the settings in memory.
        /// </summary>
        private void ResetUIView()
        {
            RefreshDataGrid();

            pnlDataGrid.Visible = true;
            pnlButtons.Visible = true;
            pnlDataGrid.BringToFront();

            manager.StoreSettingsInMemory();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            ResetUIView();
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            // Add and Edit share one entry panel; only the caption and EditMode tell them apart.
            pnlDataEditing.Text = "Add Custom Field";
            EditMode = false;

            pnlDataGrid.Visible = false;
            pnlButtons.Visible = false;
            ResetDataEntry();
            txtFieldName.Focus();

            manager.StoreSettingsInMemory();

            // Hidden for a new entry, because LoadDataForControl needs the code of an existing
            // row.
            fixSystemPersonCtl1.Visible = false;
         }


		private void btnEdit_Click(object sender, System.EventArgs e)
		{
			// With no current row there is nothing to edit; this also covers a double-click on an
			// empty grid.
			if(dgCustomFields.CurrentRowIndex == -1)
				return;
			DataRowView drv;
			drv = (DataRowView)HTCurrencyManager.Current;

			pnlDataEditing.Text = "Edit Custom Field";
			EditMode = true;

			txtFieldName.Text = drv["description"].ToString();
			txtValues.Text = drv["possible_values"].ToString();
			// Only a visibility value of "1" checks the box; any other value, including null,
			// leaves it unchecked.
			cbxShow.Checked = ((drv["visibility"].ToString() == "1")?true:false);
			txtAltCode.Text = drv["alt_code"].ToString();
			txtFieldName.Focus();

			pnlDataGrid.Visible = false;
			pnlButtons.Visible = false;

            manager.StoreSettingsInMemory();

            // Shown and loaded with the row's code and the current name and code texts only when
            // the user's rights include "Advanced Tools".
            if (MainForm.Session.User.AccessRights.Contains("Advanced Tools"))
            {
                this.fixSystemPersonCtl1.Visible = true;
                this.fixSystemPersonCtl1.LoadDataForControl((Guid)drv["code"], this.txtFieldName.Text, this.txtAltCode.Text, Guid.Empty, (short)HiTrack_4.BusinessLayer.Common.HiTrackItemType.ObjPropo);
            }
            else
            {
                this.fixSystemPersonCtl1.Visible = false;
            }
        }


		private void dgCustomFields_DoubleClick(object sender, System.EventArgs e)
		{
			// Reuses the Edit handler, which ignores its arguments, so null is passed.
			btnEdit_Click(null,null);
		}

		private void dgCustomFields_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			// Raises this control's own key-down handling with the grid's event arguments.
			base.OnKeyDown(e);

			// Ctrl+F12 flips ShowHiddenData and clears TableStyleGenerated, so that
			// RefreshDataGrid rebuilds the columns with the other mapping name.
			if((e.Control) && (e.KeyCode.Equals(System.Windows.Forms.Keys.F12)))
			{
				if(ShowHiddenData)
					ShowHiddenData = false;
				else
					ShowHiddenData = true;
				TableStyleGenerated = false;
				RefreshDataGrid();
			}
		}


		private void dgCustomFields_Click(object sender, System.EventArgs e)
		{
            try
			{
				#region Row selection code

				// Without a current row, Edit stays hidden and nothing is highlighted.
				if(dgCustomFields.CurrentRowIndex == -1)
					return;

				// enable the appropriate buttons
				this.btnEdit.Visible = true;

				// make sure we can see selected rows, but first turn off any selected rows
				dgCustomFields.UnSelect(dgCustomFields.CurrentRowIndex);
				// Unselecting first and then selecting the current row makes it appear
				// highlighted; any exception is ignored.
				dgCustomFields.Select(dgCustomFields.CurrentRowIndex);

				#endregion
			}
			catch{} // do nothing
		}

// changes

        internal bool ValidateSelf()
        {
            #region Ask the user what they want to do if there are any pending changes.

            // Returns true when nothing is pending. Yes returns Save's result, No returns true so
            // the changes are dropped, and any other answer returns false.
            if (manager.PendingChanges)
            {
                DialogResult result = CommonFunctions.ValidationPrompt("custom field");
                if (result == DialogResult.Yes)
                    return this.Save();
                else
                    return (result == DialogResult.No);
            }
            else
                return true;

            #endregion
        }
	}
}

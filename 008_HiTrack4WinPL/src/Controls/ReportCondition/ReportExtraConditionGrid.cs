using System;
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data;
using HiTrack_4_Reports.Reports;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;
using HiTrack_4_Win_PL.Context;

namespace HiTrack_4_Win_PL.Controls.ReportCondition 
{
	public class ReportExtraConditionGrid : System.Windows.Forms.UserControl
	{
		private System.Windows.Forms.Label lblAdvCriteriaTitle;
		private System.Windows.Forms.Button btnAdd;
		private System.Windows.Forms.Button btnEdit;
		private System.Windows.Forms.Button btnDelete;
        private System.Windows.Forms.DataGrid dgConditions;

		private System.Collections.ArrayList m_Conditions;
        private DataTable dtAdvCriteria = null;
        private ReportLaucherBaseForm HTReportBaseForm;
        private System.Windows.Forms.Panel pnlButton;
        private System.Windows.Forms.Panel pnlTitle;
        private MenuItem grid_menu_item_add;
        private SessionContext sc;
		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public ReportExtraConditionGrid()
		{
			InitializeComponent();

            grid_menu_item_add = new MenuItem("Add Criteria");
            grid_menu_item_add.Click += new EventHandler(grid_menu_item_add_Click);

			SetupTableStyle();
			m_Conditions = new ArrayList();

            // set up data table columns (preserve table for future resizing)
            dtAdvCriteria = new DataTable("AdvCriteria");
			dtAdvCriteria.Columns.Add("Name", Type.GetType("System.String"));
			dtAdvCriteria.Columns.Add("PrettySQL", Type.GetType("System.String"));
			dtAdvCriteria.Columns.Add("Option", Type.GetType("System.String"));
			dtAdvCriteria.Columns.Add("Condition", Type.GetType("System.String"));
			refreshGrid("new", new FilterCondition());	// bound from the start: Mono's grid ends the program when an unbound one is left

            // setup buttons to have non-standard appearance
            CommonFunctions.ApplyButtonTemplate(ref btnAdd);
            CommonFunctions.ApplyButtonTemplate(ref btnEdit);
            CommonFunctions.ApplyButtonTemplate(ref btnDelete);

            // add resize event handling
            dgConditions.Resize += new EventHandler(dgConditions_Resize);

            // get handle to SessionContext
            sc = MainForm.Session;
		}

        private void grid_menu_item_add_Click(object sender, EventArgs  e)
        {
            this.btnAdd_Click(sender, e);
        }


        // provide parent form pointer so that panels can be switched out
        public void SetParentForm(ReportLaucherBaseForm ReportBaseForm)
        {
            HTReportBaseForm = ReportBaseForm;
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
        
        #region designer
		#region Component Designer generated code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            this.lblAdvCriteriaTitle = new System.Windows.Forms.Label();
            this.btnAdd = new System.Windows.Forms.Button();
            this.btnEdit = new System.Windows.Forms.Button();
            this.btnDelete = new System.Windows.Forms.Button();
            this.dgConditions = new System.Windows.Forms.DataGrid();
            this.pnlButton = new System.Windows.Forms.Panel();
            this.pnlTitle = new System.Windows.Forms.Panel();
            ((System.ComponentModel.ISupportInitialize)(this.dgConditions)).BeginInit();
            this.pnlButton.SuspendLayout();
            this.pnlTitle.SuspendLayout();
            this.SuspendLayout();
            // 
            // lblAdvCriteriaTitle
            // 
            this.lblAdvCriteriaTitle.AutoSize = true;
            this.lblAdvCriteriaTitle.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblAdvCriteriaTitle.ForeColor = System.Drawing.Color.Black;
            this.lblAdvCriteriaTitle.Location = new System.Drawing.Point(0, 0);
            this.lblAdvCriteriaTitle.Name = "lblAdvCriteriaTitle";
            this.lblAdvCriteriaTitle.Size = new System.Drawing.Size(187, 19);
            this.lblAdvCriteriaTitle.TabIndex = 0;
            this.lblAdvCriteriaTitle.Text = "Advanced Selection Criteria";
            this.lblAdvCriteriaTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // btnAdd
            // 
            this.btnAdd.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnAdd.Location = new System.Drawing.Point(8, 8);
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.TabIndex = 1;
            this.btnAdd.Text = "Add";
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // btnEdit
            // 
            this.btnEdit.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnEdit.Location = new System.Drawing.Point(104, 8);
            this.btnEdit.Name = "btnEdit";
            this.btnEdit.TabIndex = 2;
            this.btnEdit.Text = "Edit";
            this.btnEdit.Visible = false;
            this.btnEdit.Click += new System.EventHandler(this.btnEdit_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnDelete.Location = new System.Drawing.Point(200, 8);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.TabIndex = 3;
            this.btnDelete.Text = "Delete";
            this.btnDelete.Visible = false;
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // dgConditions
            // 
            this.dgConditions.DataMember = "";
            this.dgConditions.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dgConditions.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.dgConditions.Location = new System.Drawing.Point(0, 0);
            this.dgConditions.Name = "dgConditions";
            this.dgConditions.ReadOnly = true;
            this.dgConditions.Size = new System.Drawing.Size(704, 272);
            this.dgConditions.TabIndex = 4;
            this.dgConditions.Click += new System.EventHandler(this.dgConditions_Click);
            this.dgConditions.DataSourceChanged += new System.EventHandler(this.dgConditions_DataSourceChanged);
            this.dgConditions.DoubleClick += new System.EventHandler(this.dgConditions_DoubleClick);
            // 
            // pnlButton
            // 
            this.pnlButton.Controls.Add(this.btnAdd);
            this.pnlButton.Controls.Add(this.btnEdit);
            this.pnlButton.Controls.Add(this.btnDelete);
            this.pnlButton.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlButton.Location = new System.Drawing.Point(0, 240);
            this.pnlButton.Name = "pnlButton";
            this.pnlButton.Size = new System.Drawing.Size(704, 32);
            this.pnlButton.TabIndex = 5;
            // 
            // pnlTitle
            // 
            this.pnlTitle.Controls.Add(this.lblAdvCriteriaTitle);
            this.pnlTitle.Dock = System.Windows.Forms.DockStyle.Top;
            this.pnlTitle.Location = new System.Drawing.Point(0, 0);
            this.pnlTitle.Name = "pnlTitle";
            this.pnlTitle.Size = new System.Drawing.Size(704, 24);
            this.pnlTitle.TabIndex = 6;
            // 
            // ReportExtraConditionGrid
            // 
            this.Controls.Add(this.dgConditions);
            this.Controls.Add(this.pnlTitle);
            this.Controls.Add(this.pnlButton);
            this.Name = "ReportExtraConditionGrid";
            this.Size = new System.Drawing.Size(704, 272);
            ((System.ComponentModel.ISupportInitialize)(this.dgConditions)).EndInit();
            this.pnlButton.ResumeLayout(false);
            this.pnlTitle.ResumeLayout(false);
            this.ResumeLayout(false);

		}
		#endregion
		#endregion

		private void SetupTableStyle()
		{
			// The array has three entries, matching the three grid columns (Name, PrettySQL,
			// Option). The Condition column stays in the table but has no grid column, so it is
			// never displayed.
			DataGridNoActiveCellColumn[] MyColumns = new DataGridNoActiveCellColumn[3];
			SetupColumnParameters(ref MyColumns);
			CommonFunctions.ApplyDataGridTemplate(ref dgConditions, MyColumns, "AdvCriteria");

            // The menu item is created before this call in the constructor. Because each resize
            // calls this method again, the menu item is inserted at position 0 again every time.
            this.dgConditions.ContextMenu.MenuItems.Add(0, this.grid_menu_item_add);
		}

		private void SetupColumnParameters(ref DataGridNoActiveCellColumn[] MyColumns)
		{
			for (int c=0; c < MyColumns.Length; c++)
			{
				MyColumns[c] = new DataGridNoActiveCellColumn();
                MyColumns[c].ReadOnly = true;
				MyColumns[c].NullText = "";
				switch (c)
				{
					case 0:
						MyColumns[c].HeaderText = "Name";
						MyColumns[c].MappingName = "Name";
						MyColumns[c].Width = 100;
						break;
                    case 1:
						MyColumns[c].HeaderText = "Criteria";
						MyColumns[c].MappingName = "PrettySQL";
                        // The criteria column takes whatever width is left after the Name column
                        // (100), the Option column (48) and 4 extra pixels. For example, a grid
                        // 704 wide gives 704 - 152 = 552.
                        MyColumns[c].Width = dgConditions.Width - (100 + 48 + 4);
						break;
					case 2:
						MyColumns[c].MappingName = "Option";
						MyColumns[c].Width = 48;
						break;
					default:
						MessageBox.Show("More columns passed to function than was expected!");
						break;	
				}
			}
		}

		public string ExtraConditionWhereClause()
		{
			string WhereClause = "";
			Hashtable vars = new Hashtable();
			// Every condition's SQL is built with the same variable table, so each can refer to
			// the current session user's id as "userid".
			vars.Add("userid", sc.User.Id);

			for (int c=0;c<m_Conditions.Count;c++)
			{
				FilterCondition Filter = (FilterCondition)m_Conditions[c];
				if (c>0) WhereClause += " Or ";
				WhereClause += Filter.get_SQL(vars);
			}

			// Wrap in parentheses only when there are two or more conditions, so the OR chain
			// stays grouped when the caller joins it to other clauses with AND. Example: "A Or B"
			// becomes "(A Or B)"; a single "A" is left bare, and no conditions gives an empty
			// string.
			if (m_Conditions.Count >1) WhereClause = "(" + WhereClause + ")";

			return WhereClause;
		}

		public void ExtraConditionCriteria(DataSet ds)
		{
            const string TABLE = "advCriteria";
			object [] row = new object[1];
			for (int c=0;c<m_Conditions.Count;c++)
			{
				FilterCondition Filter = (FilterCondition)m_Conditions[c];
                // Every row except the last ends in " OR ", so the summary reads as one chain.
                // Each condition goes into its own row of the "advCriteria" table, which must
                // already exist in the data set.
                if (c < m_Conditions.Count - 1) row[0] = Filter.PrettySQL + " OR ";
				else                            row[0] = Filter.PrettySQL;
				ds.Tables[TABLE].Rows.Add(row);
			}
		}
        public string ExtraConditionCriteriaString()
        {
            string temp = "";
            for (int c = 0; c < m_Conditions.Count; c++)
            {
                FilterCondition Filter = (FilterCondition)m_Conditions[c];
                if (c < m_Conditions.Count - 1) temp = temp + Filter.PrettySQL + " OR ";
                else                            temp = temp + Filter.PrettySQL;
            }
            return temp;
        }

#region Grid Methods

        // This function copies the internal data table to and external table (used when reports are refreshed and the data is needed by a new report form)
        public DataTable AdvancedCriteriaData
        {
            // A copy is handed out so that the caller's table and this control's table can change
            // independently.
            get { return dtAdvCriteria.Copy(); }
            set
            {
                if (dtAdvCriteria != null)
                {
                    dtAdvCriteria.Dispose();
                    dtAdvCriteria = null;
                }
                dtAdvCriteria = value;
                // Passing an empty condition in "new" mode only rebinds the grid, and that
                // rebinding rebuilds m_Conditions from each row's serialized Condition column.
                refreshGrid("new", new FilterCondition());
            }
        }

        private void btnAdd_Click(object sender, System.EventArgs e)
        {
            if (HTReportBaseForm == null)
                MessageBox.Show("Could not open advanced criteria because the ReportLauncherBaseForm was not set with SetParentForm().", "HI*TRACK");
            else
            {
                ReportLaucherBaseForm frm = HTReportBaseForm;
                // This control is hidden while the criteria panel is open. refreshGrid makes it
                // visible again, both on save and on cancel.
                this.Visible = false;
                frm.showPanelAdvCriteria("new", null);
            }
        }

        private void btnEdit_Click(object sender, System.EventArgs e)
        {
            if (HTReportBaseForm == null)
                MessageBox.Show("Could not open advanced criteria because the ReportLauncherBaseForm was not set with SetParentForm().", "HI*TRACK");
            else
            {
                int currRow = this.dgConditions.CurrentRowIndex;

                // The grid row index doubles as the list index. This only holds while m_Conditions
                // and dtAdvCriteria keep the same rows in the same order.
                FilterCondition defaultCriteria = (FilterCondition)this.m_Conditions[currRow];
                ReportLaucherBaseForm frm = HTReportBaseForm;
                this.Visible = false;
                frm.showPanelAdvCriteria("edit", defaultCriteria);
            }
        }

        private void btnDelete_Click(object sender, System.EventArgs e)
		{
			int currRow = this.dgConditions.CurrentRowIndex;
			// The row is removed from both the list and the table at the same index so that the
			// two stay parallel.
			this.dgConditions.DataSource = null;	// Mono's grid breaks on a row added or removed while bound; process_dgConditions binds again
			this.m_Conditions.RemoveAt(currRow);
			this.dtAdvCriteria.Rows.RemoveAt(currRow);
			process_dgConditions("delete");
		}

        // This function processes the grid display according to 3 seperate criteria
        // For all cases, the UC is reset to visible, in case the user cancelled a new or edited condition
        // "new" mode: (1) if the condition is not empty, the table adds a new row to show it
        //             (2) if the condition is empty, the table is setup empty (while initializing)
        // "edit" mode: (1) if the condition is not empty, the current switched row is updated 
        //              (2) if the condition is empty, the current row is deleted through the btnDelete_Click function
        //              (3) the grid is set to the replace condition row
        public void refreshGrid(string mode, FilterCondition condition)
        {
            this.Visible = true;

            if (mode == "new" && !condition.isEmpty())
            {
                this.dgConditions.ColumnHeadersVisible = true;

                // A copy is stored rather than the caller's object, so later changes to that
                // object do not alter the saved condition or its serialized form.
                FilterCondition newCondition = condition.Copy();
                DataRow newRow = this.dtAdvCriteria.NewRow();
                newRow[0] = condition.Name;
                newRow[1] = condition.PrettySQL;
                newRow[2] = String.Empty;
                newRow[3] = newCondition.Serialize();
                this.m_Conditions.Add(newCondition);
                this.dgConditions.DataSource = null;	// as in btnDelete_Click
                this.dtAdvCriteria.Rows.Add(newRow);
                process_dgConditions(mode);
            }
            else if (mode == "edit")
            {
                this.dgConditions.ColumnHeadersVisible = true;

                if (condition.isEmpty())
                    btnDelete_Click(this, null);
                else
                {
                    FilterCondition newCondition = condition.Copy();
                    int currRow = this.dgConditions.CurrentRowIndex;
                    this.dtAdvCriteria.Rows[currRow][0] = condition.Name;
                    this.dtAdvCriteria.Rows[currRow][1] = condition.PrettySQL;
                    this.dtAdvCriteria.Rows[currRow][3] = newCondition.Serialize();
                    this.m_Conditions[currRow] = newCondition;
                    process_dgConditions(mode);
                }
            }
            else if (mode == "new" && condition.isEmpty())
            {
                this.dgConditions.DataSource = this.dtAdvCriteria;
                this.dgConditions.ColumnHeadersVisible = (this.dtAdvCriteria.Rows.Count > 0);
            }
        }

        // subroutine to keep the dgConditions datagrid updated in all edit modes
        private void process_dgConditions(string mode)
        {
            // blank any previous string values in the joining logic column and add the join string to all other conditions
            if (this.dtAdvCriteria.Rows.Count > 0)
            {
                // The last row gets a blank join label and every row before it gets "OR", which
                // mirrors the OR chain built in ExtraConditionWhereClause.
                this.dtAdvCriteria.Rows[this.dtAdvCriteria.Rows.Count - 1][2] = "";
                for (int c = 0; c < this.dtAdvCriteria.Rows.Count - 1; c++)
                    this.dtAdvCriteria.Rows[c][2] = "OR";
            }

            // fill the data grid with the updated data, keeping data row selected, and process buttons
            int tempRow = this.dgConditions.CurrentRowIndex;
            // Reassigning the data source raises DataSourceChanged, which rebuilds m_Conditions by
            // deserializing the Condition column.
            this.dgConditions.DataSource = this.dtAdvCriteria;
            if (mode == "new")  this.dgConditions.CurrentRowIndex = this.dtAdvCriteria.Rows.Count - 1;
            if (mode == "edit") this.dgConditions.CurrentRowIndex = tempRow;
            if (this.dgConditions.CurrentRowIndex != -1 && this.dtAdvCriteria.Rows.Count > 0) this.dgConditions.Select(this.dgConditions.CurrentRowIndex);
            process_Buttons();
        }

        // subroutine to turn on/off buttons depending on whether there are current selections
		private void process_Buttons()
		{
			// if 0 criteria, only add is allowed
			if (this.dtAdvCriteria.Rows.Count == 0)
			{
				this.btnEdit.Visible = false;
				this.btnDelete.Visible = false;
			}
			// otherwise turn the Edit and Delete buttons on
			else
			{
				this.btnEdit.Visible = true;
				this.btnDelete.Visible = true;
			}
		}

        #endregion

        #region Table Event-Handling Function
		private void dgConditions_DataSourceChanged(object sender, System.EventArgs e)
		{
			DataTable theTable = (DataTable) this.dgConditions.DataSource;
			if (theTable == null) return;	// Mono raises this while the table styles are set up, before any source, and when unbound for a row's change
			dtAdvCriteria = theTable;
			theTable.DefaultView.AllowNew = false;	// the grid is read-only: with no new row Mono's grid edits no cell of an empty table

			// refresh the arraylist of conditions
			m_Conditions.Clear();
			foreach (DataRow row in theTable.Rows)
			{
				string temp ;
				try
				{
					temp = row["Condition"].ToString();
					m_Conditions.Add(FilterCondition.Deserialize(temp));
				}
				catch
				{
                    // clear rows and condititions if any of the condititions can't be deserialized
                    // (we don't want to cause an error in the rest of the data set if some items are corrupted)
                    theTable.Rows.Clear();
					m_Conditions.Clear();
					break;
				}
			}

			process_Buttons();
		}

        private void dgConditions_Click(object sender, System.EventArgs e)
        {
            try
            {
                if (this.dgConditions.CurrentRowIndex != -1)
                {
                    this.dgConditions.UnSelect(this.dgConditions.CurrentRowIndex);
                    this.dgConditions.Select(this.dgConditions.CurrentRowIndex);
                }
            }
            catch { }
        }

        private void dgConditions_DoubleClick(object sender, System.EventArgs e)
        {
            if (this.dgConditions.CurrentRowIndex != -1 && this.dtAdvCriteria.Rows.Count > 0)	// Mono's row of an empty table is 0
            {
                this.btnEdit_Click(null, null);
            }
        }

        private void dgConditions_Resize(object sender, System.EventArgs e)
        {
            SetupTableStyle();
        }
        #endregion
    }
}

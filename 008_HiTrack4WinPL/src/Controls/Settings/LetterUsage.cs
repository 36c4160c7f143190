/*
 * A settings control that lets the user tick which letters the facility uses, and saves only the
 * ticks that changed. LoadData must run first. It takes the session facility's letter generator,
 * copies that generator's letter table with an added boolean "use" column, styles and binds the
 * grid, and ticks each letter that has a usage row. bUsageValidation keeps the last loaded or
 * saved tick for each row, in letters_usage order, so ValidateChangesPending can detect edits.
 * SaveData sends the changed ticks to the generator as add and remove lists, then asks it to save,
 * and ErrorMessages exposes any error text it returns. The Criteria button or a double click on
 * the grid shows the criteria for the current letter.
 */
using System;
using System.Data;
using System.Windows.Forms;

using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.DataAccess;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Common.Letters;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.Settings
{
    public class LetterUsage : System.Windows.Forms.UserControl
    {
        private System.Windows.Forms.Panel pnlButtons;
		private System.Windows.Forms.Button btnSelectNone;
        private System.Windows.Forms.Button btnSelectAll;
        private System.Windows.Forms.DataGrid dgdletterusage;
		private System.Windows.Forms.Button btnCriteria;
        private LetterGenerator letter_generator;
        /// <summary>
        /// Working copy of the generator's letter table plus the "use" column, so the ticks live
        /// here and the generator's own Letter table gets no extra column.
        /// </summary>
        private DataTable letters_usage;
		private LetterUsageDataset letters_usage_source;
		/// <summary>
		/// Usage rows as fetched at load; a letter counts as already used when some row here has
		/// its letter_id.
		/// </summary>
		private System.Data.DataTable letters_for_facility;
        /// <summary>
        /// One saved tick per letters_usage row, matched by index, so its length must equal that
        /// table's row count.
        /// </summary>
        private bool [] bUsageValidation;

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        private void InitializeComponent()
        {
            this.pnlButtons = new System.Windows.Forms.Panel();
            this.btnSelectNone = new System.Windows.Forms.Button();
            this.btnSelectAll = new System.Windows.Forms.Button();
            this.dgdletterusage = new System.Windows.Forms.DataGrid();
            this.btnCriteria = new System.Windows.Forms.Button();
            this.pnlButtons.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dgdletterusage)).BeginInit();
            this.SuspendLayout();
            // 
            // pnlButtons
            // 
            this.pnlButtons.Controls.Add(this.btnCriteria);
            this.pnlButtons.Controls.Add(this.btnSelectNone);
            this.pnlButtons.Controls.Add(this.btnSelectAll);
            this.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlButtons.Location = new System.Drawing.Point(0, 241);
            this.pnlButtons.Name = "pnlButtons";
            this.pnlButtons.Size = new System.Drawing.Size(309, 31);
            this.pnlButtons.TabIndex = 0;
            // 
            // btnSelectNone
            // 
            this.btnSelectNone.Location = new System.Drawing.Point(129, 3);
            this.btnSelectNone.Name = "btnSelectNone";
            this.btnSelectNone.Size = new System.Drawing.Size(75, 25);
            this.btnSelectNone.TabIndex = 1;
            this.btnSelectNone.Text = "Select None";
            this.btnSelectNone.UseVisualStyleBackColor = true;
            this.btnSelectNone.Click += new System.EventHandler(this.btnSelectNone_Click);
            // 
            // btnSelectAll
            // 
            this.btnSelectAll.Location = new System.Drawing.Point(27, 3);
            this.btnSelectAll.Name = "btnSelectAll";
            this.btnSelectAll.Size = new System.Drawing.Size(75, 25);
            this.btnSelectAll.TabIndex = 0;
            this.btnSelectAll.Text = "Select All";
            this.btnSelectAll.UseVisualStyleBackColor = true;
            this.btnSelectAll.Click += new System.EventHandler(this.btnSelectAll_Click);
            // 
            // dgdletterusage
            // 
            this.dgdletterusage.DataMember = "";
            this.dgdletterusage.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dgdletterusage.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.dgdletterusage.Location = new System.Drawing.Point(0, 0);
            this.dgdletterusage.Name = "dgdletterusage";
            this.dgdletterusage.Size = new System.Drawing.Size(309, 241);
            this.dgdletterusage.TabIndex = 2;
            // 
            // btnCriteria
            // 
            this.btnCriteria.Location = new System.Drawing.Point(219, 3);
            this.btnCriteria.Name = "btnCriteria";
            this.btnCriteria.Size = new System.Drawing.Size(75, 25);
            this.btnCriteria.TabIndex = 2;
            this.btnCriteria.Text = "Criteria";
            this.btnCriteria.UseVisualStyleBackColor = true;
            this.btnCriteria.Click += new System.EventHandler(this.btnCriteria_Click);
            // 
            // LetterUsage
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 14F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.dgdletterusage);
            this.Controls.Add(this.pnlButtons);
            this.Name = "LetterUsage";
            this.Size = new System.Drawing.Size(309, 272);
            this.Resize += new System.EventHandler(this.LetterUsage_Resize);
            this.pnlButtons.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.dgdletterusage)).EndInit();
            this.ResumeLayout(false);

        }
        #endregion
        private System.ComponentModel.IContainer components = null;
        private string strErrorMessages = string.Empty;

        public LetterUsage()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Must be called before SaveData, ValidateChangesPending or any button, because those read
        /// letter_generator and letters_usage, which are null until this runs.
        /// </summary>
        public void LoadData()
        {
            this.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
            
            letter_generator = MainForm.Session.Facility.LetterGen;
            InitializeUsageGrid();

            CommonFunctions.ApplyButtonTemplate(ref this.btnSelectAll);
            CommonFunctions.ApplyButtonTemplate(ref this.btnSelectNone);
            CommonFunctions.ApplyButtonTemplate(ref this.btnCriteria);
          
            this.dgdletterusage.Click += new EventHandler(dgdletterusage_Click);
            this.dgdletterusage.DoubleClick += new EventHandler(dgdletterusage_DoubleClick);
        }

        private void dgdletterusage_DoubleClick(object sender, EventArgs e)
        {
            ShowCriteria();
        }

        public bool SaveData()
        { 
            System.Collections.ArrayList arrlstAdd = new System.Collections.ArrayList();
            System.Collections.ArrayList arrlstRemove = new System.Collections.ArrayList();
            // Each row compares its load-time state (bOld) with its current tick (bNew), e.g. used
            // at load and now unticked goes to the remove list, while unchanged rows go to neither
            // list.
            for ( int i = 0; i < letters_usage.Rows.Count; i++)
            {
                Guid id = (Guid)letters_usage.Rows[i]["id"];
                bool bOld = letters_for_facility.Select("letter_id = '" + id + "'").Length > 0;
                bool bNew = (bool) letters_usage.Rows[i]["use"];
                // Records the value being saved as the new baseline, so ValidateChangesPending
                // compares against it afterwards.
                bUsageValidation[i] = bNew;
            
                if ( (bOld == true) && (bNew == false) )
                {
                    //remove
                    arrlstRemove.Add(id);
                }
                else if ( (bOld == false) && (bNew == true) )
                {
                    //new
                    arrlstAdd.Add(id);
                }
            }

            // Is Add list used
            bool use = arrlstAdd.Count>0;
            if(use)
            {
                Guid [] guidsValuesAdd = (Guid[]) arrlstAdd.ToArray( typeof(Guid));
                letter_generator.AddLetterUsageForFacility( guidsValuesAdd );
            }
            // is Remove list used
            bool remove = arrlstRemove.Count>0;
            if(remove)
            {
                Guid[] guidsValuesRemove = (Guid[]) arrlstRemove.ToArray( typeof(Guid));
                letter_generator.RemoveLetterUsageForFacility(guidsValuesRemove );
            }

            // With no differences SaveLetterUsage is not called and strErrorMessages keeps its
            // previous text.
            bool act = (use || remove);
            
            // Check now to see if comparison requires an update
            if (act == false)
            {
                return true;
            }
            return letter_generator.SaveLetterUsage(ref strErrorMessages);
        }

        public bool ValidateChangesPending()
        {
            // Returns true at the first row whose tick differs from its baseline.
            for(int i = 0; i < letters_usage.Rows.Count; i++)
            {
                if ( ((bool) letters_usage.Rows[i]["use"]) != bUsageValidation[i])
                    return true;
            }
            return false;
        }

        public string  ErrorMessages
        { 
            get
            { 
                return strErrorMessages ; 
            } 
        }

        /// <summary>
        /// The order matters: the styling needs letters_usage_source, and the binding needs
        /// letters_usage and letters_for_facility, all filled by the first call.
        /// </summary>
        private void InitializeUsageGrid()
        {
            GetDataGridSelectionsForLetterUsage();
            ApplyDataGridTemplateToLetterUsage();
            BindDataGridToDataSourceForLetterUsage();
        }

        private void GetDataGridSelectionsForLetterUsage()
        {
            letters_usage_source = letter_generator.GetFacilityUsageDataSet();
            // Copy keeps the added column and the edited ticks out of the generator's dataset.
            letters_usage = letters_usage_source.Letter.Copy();

            DataColumn dc = new DataColumn( "use", typeof( bool ));
            // New rows start unticked until the binding step sets them from letters_for_facility.
            dc.DefaultValue = false;
            letters_usage.Columns.Add(dc);
           
            letters_for_facility = letters_usage_source.Letter_Usage;
        }

        private void BindDataGridToDataSourceForLetterUsage()
        {
            // The view blocks adding and deleting rows. A click on a header sorts the grid, so
            // SaveData and ValidateChangesPending read letters_usage, not grid rows.
            DataView dv = new DataView(letters_usage);
            dv.AllowNew = dv.AllowDelete = false;
            dgdletterusage.DataSource = dv;

            // This should reference the variable field count in the letter_usage table
            bUsageValidation = new bool[ letters_usage.Rows.Count] ;

            for (int iRowCount = 0; iRowCount < letters_usage.Rows.Count; iRowCount++)
            {
                Guid letter_guid = (Guid) letters_usage.Rows[iRowCount]["id"];
                DataRow [] rows_for_letter_guid = letters_for_facility.Select("letter_id = '" + letter_guid + "'");
                
                bool bChecked = !(rows_for_letter_guid.Length == 0);
                // Writing through the grid indexer stores the tick in the bound DataView row;
                // before any sort, grid row i is letters_usage row i.
                dgdletterusage[ iRowCount, LetterUsageConstants.USE_INDEX] = bChecked;
                bUsageValidation[iRowCount] = bChecked;
            }

            dgdletterusage[0, LetterUsageConstants.USE_INDEX] = bUsageValidation[0];
            ShowUsageValues();
        }

        /// <summary>
        /// Mono's grid paints the check box it edits from the state the edit began with (row 0,
        /// unticked, before any edit), and repaints nothing after values are written through it:
        /// the edit is dropped unwritten and the grid repainted, so the boxes show the values held.
        /// </summary>
        private void ShowUsageValues()
        {
            // The final true abandons the pending edit on the current row's check box instead of
            // writing it back.
            dgdletterusage.EndEdit(dgdletterusage.TableStyles[0].GridColumnStyles[LetterUsageConstants.USE_INDEX], dgdletterusage.CurrentRowIndex, true);
            dgdletterusage.Invalidate();
        }

        private void ApplyDataGridTemplateToLetterUsage()
        {
            LetterUtilities.ApplyDataGridStyle( 
                ref dgdletterusage,
                LetterUsageConstants.Display_Names,
                LetterUsageConstants.Mapping_Names,
                LetterUsageConstants.WIDTHS,
                letters_usage_source.Letter.TableName,
                LetterUsageConstants.BOOL_INDICES
                );
        }

        private void dgdletterusage_Click(object sender, EventArgs e)
        {
            // This should be used where 1/2 checkboxes are used in a particular row.
            LetterUtilities.ProcessClickForSingleCheckBox(ref dgdletterusage, LetterUsageConstants.USE_INDEX);
        }

        private void LetterUsage_Resize(object sender, EventArgs e)
        {
            // Integer layout from the control width, e.g. width 309 and button width 75 give
            // (309-75)/3 = 78, placing Select All at x 14, Select None at 142 and Criteria at 270;
            // Criteria reuses Select None's Y.
            btnSelectAll.Location = new System.Drawing.Point((this.Width - btnSelectAll.Width) / 3 - 64, btnSelectAll.Location.Y);
            btnSelectNone.Location = new System.Drawing.Point((this.Width - btnSelectNone.Width) / 3 + 64, btnSelectNone.Location.Y);
            btnCriteria.Location = new System.Drawing.Point((this.Width - btnCriteria.Width) / 3 + 64 *3, btnSelectNone.Location.Y);
            
        }

        private void btnSelectAll_Click(object sender, EventArgs e)
        {
            // Every row gets the same value, so a sorted grid order does not change the result.
            for (int iRowCount = 0; iRowCount < letters_usage.Rows.Count; iRowCount++)
                dgdletterusage[ iRowCount, LetterUsageConstants.USE_INDEX] = true;
            ShowUsageValues();
        }

        private void btnSelectNone_Click(object sender, EventArgs e)
        {
            for (int iRowCount = 0; iRowCount < letters_usage.Rows.Count; iRowCount++)
                dgdletterusage[iRowCount, LetterUsageConstants.USE_INDEX] = false;
            ShowUsageValues();
        }

        private void btnCriteria_Click(object sender, System.EventArgs e)
        {
            ShowCriteria();
        }

        private void ShowCriteria()
        {
            // The current row comes from the currency manager of the bound view, so it is the
            // highlighted row even after a header sort.
            System.Windows.Forms.CurrencyManager manager = (System.Windows.Forms.CurrencyManager)dgdletterusage.BindingContext[dgdletterusage.DataSource];
            DataRowView rowView = (System.Data.DataRowView)manager.Current;
            DataRow dr = rowView.Row;
            string title = CommonFunctions.NullValueString(ref dr, "title");

            // Criteria are looked up for this letter under the facility's current protocol.
            DataTable dtCriteria = letter_generator.LetterIsForClassificationsDataTable((Guid)rowView["id"], MainForm.Session.Facility.CurrentProtocol.Id);

            // An empty criteria table is reported as the letter not being generated automatically.
            if (dtCriteria.Rows.Count == 0)
                MessageBox.Show(title + " is not generated automatically.");
            else
                CommonFunctions.ShowDatatableInForm(dtCriteria, "Criteria for " + title);
        }
    }
}

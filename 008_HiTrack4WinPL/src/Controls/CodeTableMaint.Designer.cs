namespace HiTrack_4_Win_PL.Controls
{
    partial class CodeTableMaint
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
                components.Dispose();
            base.Dispose(disposing);
        }

        #region Component Designer generated code
        private void InitializeComponent()
        {
            this.lblList = new System.Windows.Forms.Label();
            this.cboList = new System.Windows.Forms.ComboBox();
            this.lblTitle = new System.Windows.Forms.Label();
            this.dgvEntries = new System.Windows.Forms.DataGridView();
            this.lblDescription = new System.Windows.Forms.Label();
            this.txtDescription = new System.Windows.Forms.TextBox();
            this.lblAltCode = new System.Windows.Forms.Label();
            this.txtAltCode = new System.Windows.Forms.TextBox();
            this.chkObsolete = new System.Windows.Forms.CheckBox();
            this.dtpObsolete = new System.Windows.Forms.DateTimePicker();
            this.btnNew = new System.Windows.Forms.Button();
            this.btnSave = new System.Windows.Forms.Button();
            this.btnDelete = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.dgvEntries)).BeginInit();
            this.SuspendLayout();
            // 
            // lblList
            // 
            this.lblList.Location = new System.Drawing.Point(8, 10);
            this.lblList.Name = "lblList";
            this.lblList.Size = new System.Drawing.Size(70, 20);
            this.lblList.Text = "Pick List:";
            // 
            // cboList
            // 
            this.cboList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboList.Location = new System.Drawing.Point(80, 8);
            this.cboList.Name = "cboList";
            this.cboList.Size = new System.Drawing.Size(240, 21);
            this.cboList.TabIndex = 0;
            this.cboList.SelectedIndexChanged += new System.EventHandler(this.cboList_SelectedIndexChanged);
            // 
            // lblTitle
            // 
            this.lblTitle.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblTitle.Location = new System.Drawing.Point(8, 36);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(400, 20);
            // 
            // dgvEntries
            // 
            this.dgvEntries.AllowUserToAddRows = false;
            this.dgvEntries.AllowUserToDeleteRows = false;
            this.dgvEntries.Location = new System.Drawing.Point(8, 60);
            this.dgvEntries.MultiSelect = false;
            this.dgvEntries.Name = "dgvEntries";
            this.dgvEntries.ReadOnly = true;
            this.dgvEntries.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dgvEntries.Size = new System.Drawing.Size(560, 260);
            this.dgvEntries.TabIndex = 1;
            this.dgvEntries.SelectionChanged += new System.EventHandler(this.dgvEntries_SelectionChanged);
            // 
            // lblDescription
            // 
            this.lblDescription.Location = new System.Drawing.Point(8, 332);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(90, 20);
            this.lblDescription.Text = "Description:";
            // 
            // txtDescription
            // 
            this.txtDescription.Location = new System.Drawing.Point(100, 330);
            this.txtDescription.MaxLength = 1024;
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Size = new System.Drawing.Size(300, 20);
            this.txtDescription.TabIndex = 2;
            // 
            // lblAltCode
            // 
            this.lblAltCode.Location = new System.Drawing.Point(8, 358);
            this.lblAltCode.Name = "lblAltCode";
            this.lblAltCode.Size = new System.Drawing.Size(90, 20);
            this.lblAltCode.Text = "Alt Code:";
            // 
            // txtAltCode
            // 
            this.txtAltCode.Location = new System.Drawing.Point(100, 356);
            this.txtAltCode.MaxLength = 20;
            this.txtAltCode.Name = "txtAltCode";
            this.txtAltCode.Size = new System.Drawing.Size(120, 20);
            this.txtAltCode.TabIndex = 3;
            // 
            // chkObsolete
            // 
            this.chkObsolete.Location = new System.Drawing.Point(8, 382);
            this.chkObsolete.Name = "chkObsolete";
            this.chkObsolete.Size = new System.Drawing.Size(90, 20);
            this.chkObsolete.TabIndex = 4;
            this.chkObsolete.Text = "Obsolete:";
            // 
            // dtpObsolete
            // 
            this.dtpObsolete.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpObsolete.Location = new System.Drawing.Point(100, 382);
            this.dtpObsolete.Name = "dtpObsolete";
            this.dtpObsolete.Size = new System.Drawing.Size(120, 20);
            this.dtpObsolete.TabIndex = 5;
            // 
            // btnNew
            // 
            this.btnNew.Location = new System.Drawing.Point(100, 412);
            this.btnNew.Name = "btnNew";
            this.btnNew.Size = new System.Drawing.Size(75, 25);
            this.btnNew.TabIndex = 6;
            this.btnNew.Text = "New";
            this.btnNew.Click += new System.EventHandler(this.btnNew_Click);
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(180, 412);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(75, 25);
            this.btnSave.TabIndex = 7;
            this.btnSave.Text = "Add";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Location = new System.Drawing.Point(260, 412);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(75, 25);
            this.btnDelete.TabIndex = 8;
            this.btnDelete.Text = "Delete";
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // CodeTableMaint
            // 
            this.Controls.Add(this.lblList);
            this.Controls.Add(this.cboList);
            this.Controls.Add(this.lblTitle);
            this.Controls.Add(this.dgvEntries);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.lblAltCode);
            this.Controls.Add(this.txtAltCode);
            this.Controls.Add(this.chkObsolete);
            this.Controls.Add(this.dtpObsolete);
            this.Controls.Add(this.btnNew);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.btnDelete);
            this.Name = "CodeTableMaint";
            this.Size = new System.Drawing.Size(580, 450);
            ((System.ComponentModel.ISupportInitialize)(this.dgvEntries)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        #endregion

        private System.Windows.Forms.Label lblList;
        private System.Windows.Forms.ComboBox cboList;
        private System.Windows.Forms.Label lblTitle;
        private System.Windows.Forms.DataGridView dgvEntries;
        private System.Windows.Forms.Label lblDescription;
        private System.Windows.Forms.TextBox txtDescription;
        private System.Windows.Forms.Label lblAltCode;
        private System.Windows.Forms.TextBox txtAltCode;
        private System.Windows.Forms.CheckBox chkObsolete;
        private System.Windows.Forms.DateTimePicker dtpObsolete;
        private System.Windows.Forms.Button btnNew;
        private System.Windows.Forms.Button btnSave;
        private System.Windows.Forms.Button btnDelete;
    }
}

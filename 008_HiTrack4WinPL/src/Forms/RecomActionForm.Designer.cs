namespace HiTrack_4_Win_PL.Forms
{
    partial class RecomActionForm
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.DataGridView grdRecomAction;
        private System.Windows.Forms.GroupBox gbxEntry;
        private System.Windows.Forms.Label lblActionType;
        private System.Windows.Forms.ComboBox ddlActionType;
        private System.Windows.Forms.Label lblStatus;
        private System.Windows.Forms.ComboBox ddlStatus;
        private System.Windows.Forms.Label lblRecomDate;
        private System.Windows.Forms.DateTimePicker dtpRecomDate;
        private System.Windows.Forms.Label lblTargetDate;
        private System.Windows.Forms.DateTimePicker dtpTargetDate;
        private System.Windows.Forms.Label lblConfirmDate;
        private System.Windows.Forms.DateTimePicker dtpConfirmDate;
        private System.Windows.Forms.Label lblNotes;
        private System.Windows.Forms.TextBox txtNotes;
        private System.Windows.Forms.RadioButton optPerson;
        private System.Windows.Forms.TextBox txtRespLastName;
        private System.Windows.Forms.TextBox txtRespFirstName;
        private System.Windows.Forms.RadioButton optOrganization;
        private System.Windows.Forms.ComboBox ddlRespOrg;
        private System.Windows.Forms.Label lblMedPerson;
        private System.Windows.Forms.TextBox txtMedLastName;
        private System.Windows.Forms.TextBox txtMedFirstName;
        private System.Windows.Forms.Button btnNew;
        private System.Windows.Forms.Button btnSave;
        private System.Windows.Forms.Button btnDelete;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.grdRecomAction = new System.Windows.Forms.DataGridView();
            this.gbxEntry = new System.Windows.Forms.GroupBox();
            this.lblActionType = new System.Windows.Forms.Label();
            this.ddlActionType = new System.Windows.Forms.ComboBox();
            this.lblStatus = new System.Windows.Forms.Label();
            this.ddlStatus = new System.Windows.Forms.ComboBox();
            this.lblRecomDate = new System.Windows.Forms.Label();
            this.dtpRecomDate = new System.Windows.Forms.DateTimePicker();
            this.lblTargetDate = new System.Windows.Forms.Label();
            this.dtpTargetDate = new System.Windows.Forms.DateTimePicker();
            this.lblConfirmDate = new System.Windows.Forms.Label();
            this.dtpConfirmDate = new System.Windows.Forms.DateTimePicker();
            this.lblNotes = new System.Windows.Forms.Label();
            this.txtNotes = new System.Windows.Forms.TextBox();
            this.optPerson = new System.Windows.Forms.RadioButton();
            this.txtRespLastName = new System.Windows.Forms.TextBox();
            this.txtRespFirstName = new System.Windows.Forms.TextBox();
            this.optOrganization = new System.Windows.Forms.RadioButton();
            this.ddlRespOrg = new System.Windows.Forms.ComboBox();
            this.lblMedPerson = new System.Windows.Forms.Label();
            this.txtMedLastName = new System.Windows.Forms.TextBox();
            this.txtMedFirstName = new System.Windows.Forms.TextBox();
            this.btnNew = new System.Windows.Forms.Button();
            this.btnSave = new System.Windows.Forms.Button();
            this.btnDelete = new System.Windows.Forms.Button();
            this.MainPanel.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdRecomAction)).BeginInit();
            this.gbxEntry.SuspendLayout();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.gbxEntry);
            this.MainPanel.Controls.Add(this.grdRecomAction);
            this.MainPanel.Size = new System.Drawing.Size(760, 570);
            // 
            // grdRecomAction
            // 
            this.grdRecomAction.AllowUserToAddRows = false;
            this.grdRecomAction.AllowUserToDeleteRows = false;
            this.grdRecomAction.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdRecomAction.Location = new System.Drawing.Point(8, 8);
            this.grdRecomAction.MultiSelect = false;
            this.grdRecomAction.Name = "grdRecomAction";
            this.grdRecomAction.ReadOnly = true;
            this.grdRecomAction.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdRecomAction.DataBindingComplete += new System.Windows.Forms.DataGridViewBindingCompleteEventHandler(this.grdRecomAction_DataBindingComplete);
            this.grdRecomAction.Size = new System.Drawing.Size(744, 200);
            this.grdRecomAction.TabIndex = 0;
            this.grdRecomAction.CellDoubleClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.grdRecomAction_CellDoubleClick);
            // 
            // gbxEntry
            // 
            this.gbxEntry.Controls.Add(this.lblActionType);
            this.gbxEntry.Controls.Add(this.ddlActionType);
            this.gbxEntry.Controls.Add(this.lblStatus);
            this.gbxEntry.Controls.Add(this.ddlStatus);
            this.gbxEntry.Controls.Add(this.lblRecomDate);
            this.gbxEntry.Controls.Add(this.dtpRecomDate);
            this.gbxEntry.Controls.Add(this.lblTargetDate);
            this.gbxEntry.Controls.Add(this.dtpTargetDate);
            this.gbxEntry.Controls.Add(this.lblConfirmDate);
            this.gbxEntry.Controls.Add(this.dtpConfirmDate);
            this.gbxEntry.Controls.Add(this.lblNotes);
            this.gbxEntry.Controls.Add(this.txtNotes);
            this.gbxEntry.Controls.Add(this.optPerson);
            this.gbxEntry.Controls.Add(this.txtRespLastName);
            this.gbxEntry.Controls.Add(this.txtRespFirstName);
            this.gbxEntry.Controls.Add(this.optOrganization);
            this.gbxEntry.Controls.Add(this.ddlRespOrg);
            this.gbxEntry.Controls.Add(this.lblMedPerson);
            this.gbxEntry.Controls.Add(this.txtMedLastName);
            this.gbxEntry.Controls.Add(this.txtMedFirstName);
            this.gbxEntry.Controls.Add(this.btnNew);
            this.gbxEntry.Controls.Add(this.btnSave);
            this.gbxEntry.Controls.Add(this.btnDelete);
            this.gbxEntry.Location = new System.Drawing.Point(8, 216);
            this.gbxEntry.Name = "gbxEntry";
            this.gbxEntry.Size = new System.Drawing.Size(744, 346);
            this.gbxEntry.TabIndex = 1;
            this.gbxEntry.TabStop = false;
            this.gbxEntry.Text = "Add Recommended Action";
            // 
            // lblActionType
            // 
            this.lblActionType.Location = new System.Drawing.Point(8, 28);
            this.lblActionType.Name = "lblActionType";
            this.lblActionType.Size = new System.Drawing.Size(140, 20);
            this.lblActionType.Text = "Action Type:";
            // 
            // ddlActionType
            // 
            this.ddlActionType.Location = new System.Drawing.Point(152, 24);
            this.ddlActionType.Name = "ddlActionType";
            this.ddlActionType.Size = new System.Drawing.Size(320, 21);
            this.ddlActionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            // 
            // lblStatus
            // 
            this.lblStatus.Location = new System.Drawing.Point(8, 57);
            this.lblStatus.Name = "lblStatus";
            this.lblStatus.Size = new System.Drawing.Size(140, 20);
            this.lblStatus.Text = "Status:";
            // 
            // ddlStatus
            // 
            this.ddlStatus.Location = new System.Drawing.Point(152, 53);
            this.ddlStatus.Name = "ddlStatus";
            this.ddlStatus.Size = new System.Drawing.Size(320, 21);
            this.ddlStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            // 
            // lblRecomDate
            // 
            this.lblRecomDate.Location = new System.Drawing.Point(8, 86);
            this.lblRecomDate.Name = "lblRecomDate";
            this.lblRecomDate.Size = new System.Drawing.Size(140, 20);
            this.lblRecomDate.Text = "Recommended Date:";
            // 
            // dtpRecomDate
            // 
            this.dtpRecomDate.Location = new System.Drawing.Point(152, 82);
            this.dtpRecomDate.Name = "dtpRecomDate";
            this.dtpRecomDate.Size = new System.Drawing.Size(120, 20);
            this.dtpRecomDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            // 
            // lblTargetDate
            // 
            this.lblTargetDate.Location = new System.Drawing.Point(8, 114);
            this.lblTargetDate.Name = "lblTargetDate";
            this.lblTargetDate.Size = new System.Drawing.Size(140, 20);
            this.lblTargetDate.Text = "Target Date:";
            // 
            // dtpTargetDate
            // 
            this.dtpTargetDate.Location = new System.Drawing.Point(152, 110);
            this.dtpTargetDate.Name = "dtpTargetDate";
            this.dtpTargetDate.Size = new System.Drawing.Size(120, 20);
            this.dtpTargetDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpTargetDate.ShowCheckBox = true;
            // 
            // lblConfirmDate
            // 
            this.lblConfirmDate.Location = new System.Drawing.Point(8, 142);
            this.lblConfirmDate.Name = "lblConfirmDate";
            this.lblConfirmDate.Size = new System.Drawing.Size(140, 20);
            this.lblConfirmDate.Text = "Confirmed Date:";
            // 
            // dtpConfirmDate
            // 
            this.dtpConfirmDate.Location = new System.Drawing.Point(152, 138);
            this.dtpConfirmDate.Name = "dtpConfirmDate";
            this.dtpConfirmDate.Size = new System.Drawing.Size(120, 20);
            this.dtpConfirmDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpConfirmDate.ShowCheckBox = true;
            // 
            // lblNotes
            // 
            this.lblNotes.Location = new System.Drawing.Point(8, 170);
            this.lblNotes.Name = "lblNotes";
            this.lblNotes.Size = new System.Drawing.Size(140, 20);
            this.lblNotes.Text = "Notes:";
            // 
            // txtNotes
            // 
            this.txtNotes.Location = new System.Drawing.Point(152, 166);
            this.txtNotes.Name = "txtNotes";
            this.txtNotes.Size = new System.Drawing.Size(420, 48);
            this.txtNotes.Multiline = true;
            // 
            // optPerson
            // 
            this.optPerson.Location = new System.Drawing.Point(8, 222);
            this.optPerson.Name = "optPerson";
            this.optPerson.Size = new System.Drawing.Size(140, 20);
            this.optPerson.Text = "Responsible Person";
            this.optPerson.CheckedChanged += new System.EventHandler(this.optPerson_CheckedChanged);
            // 
            // txtRespLastName
            // 
            this.txtRespLastName.Location = new System.Drawing.Point(152, 222);
            this.txtRespLastName.Name = "txtRespLastName";
            this.txtRespLastName.Size = new System.Drawing.Size(150, 20);
            // 
            // txtRespFirstName
            // 
            this.txtRespFirstName.Location = new System.Drawing.Point(310, 222);
            this.txtRespFirstName.Name = "txtRespFirstName";
            this.txtRespFirstName.Size = new System.Drawing.Size(150, 20);
            // 
            // optOrganization
            // 
            this.optOrganization.Location = new System.Drawing.Point(8, 250);
            this.optOrganization.Name = "optOrganization";
            this.optOrganization.Size = new System.Drawing.Size(140, 20);
            this.optOrganization.Text = "Responsible Org.";
            // 
            // ddlRespOrg
            // 
            this.ddlRespOrg.Location = new System.Drawing.Point(152, 250);
            this.ddlRespOrg.Name = "ddlRespOrg";
            this.ddlRespOrg.Size = new System.Drawing.Size(308, 21);
            this.ddlRespOrg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            // 
            // lblMedPerson
            // 
            this.lblMedPerson.Location = new System.Drawing.Point(8, 282);
            this.lblMedPerson.Name = "lblMedPerson";
            this.lblMedPerson.Size = new System.Drawing.Size(140, 20);
            this.lblMedPerson.Text = "Recommended By (Last, First):";
            // 
            // txtMedLastName
            // 
            this.txtMedLastName.Location = new System.Drawing.Point(152, 278);
            this.txtMedLastName.Name = "txtMedLastName";
            this.txtMedLastName.Size = new System.Drawing.Size(150, 20);
            // 
            // txtMedFirstName
            // 
            this.txtMedFirstName.Location = new System.Drawing.Point(310, 278);
            this.txtMedFirstName.Name = "txtMedFirstName";
            this.txtMedFirstName.Size = new System.Drawing.Size(150, 20);
            // 
            // btnNew
            // 
            this.btnNew.Location = new System.Drawing.Point(152, 310);
            this.btnNew.Name = "btnNew";
            this.btnNew.Size = new System.Drawing.Size(80, 24);
            this.btnNew.Text = "New";
            this.btnNew.Click += new System.EventHandler(this.btnNew_Click);
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(240, 310);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(80, 24);
            this.btnSave.Text = "Save";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Location = new System.Drawing.Point(328, 310);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(80, 24);
            this.btnDelete.Text = "Delete";
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // RecomActionForm
            // 
            this.ClientSize = new System.Drawing.Size(760, 570);
            this.Name = "RecomActionForm";
            this.MainPanel.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.grdRecomAction)).EndInit();
            this.gbxEntry.ResumeLayout(false);
            this.gbxEntry.PerformLayout();
            this.ResumeLayout(false);
        }

        #endregion
    }
}

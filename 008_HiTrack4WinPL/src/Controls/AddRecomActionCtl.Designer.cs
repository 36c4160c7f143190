namespace HiTrack_4_Win_PL.Controls
{
    partial class AddRecomActionCtl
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
            this.lblAction = new System.Windows.Forms.Label();
            this.ActionDDL = new System.Windows.Forms.ComboBox();
            this.lblStatus = new System.Windows.Forms.Label();
            this.StatusDDL = new HiTrack_4_Win_PL.Controls.LockableDDL();
            this.lblTarget = new System.Windows.Forms.Label();
            this.TargetDatePck = new HiTrack_4_Win_PL.Controls.HTCalendar();
            this.chkAgeTarget = new System.Windows.Forms.CheckBox();
            this.cmboAgeTarget = new System.Windows.Forms.ComboBox();
            this.lblConfirmed = new System.Windows.Forms.Label();
            this.ConfirmedDatePck = new HiTrack_4_Win_PL.Controls.HTCalendar();
            this.chkAgeConfirmed = new System.Windows.Forms.CheckBox();
            this.cmboAgeConfirmed = new System.Windows.Forms.ComboBox();
            this.lblResponsible = new System.Windows.Forms.Label();
            this.PersonRdo = new System.Windows.Forms.RadioButton();
            this.OrganizationRdo = new System.Windows.Forms.RadioButton();
            this.RespPersonLastNameBox = new System.Windows.Forms.TextBox();
            this.RespPersonFirstNameBox = new System.Windows.Forms.TextBox();
            this.btnFindResp = new System.Windows.Forms.Button();
            this.RespPersonDDL = new System.Windows.Forms.ComboBox();
            this.lblRecommended = new System.Windows.Forms.Label();
            this.RecommendedLastNameBox = new System.Windows.Forms.TextBox();
            this.RecommendedFirstNameBox = new System.Windows.Forms.TextBox();
            this.btnFindRecom = new System.Windows.Forms.Button();
            this.lblRecomDate = new System.Windows.Forms.Label();
            this.RecommendedDatePck = new System.Windows.Forms.DateTimePicker();
            this.lblNotes = new System.Windows.Forms.Label();
            this.NotesBox = new System.Windows.Forms.TextBox();
            this.SuspendLayout();
            // 
            // lblAction
            // 
            this.lblAction.Location = new System.Drawing.Point(4, 8);
            this.lblAction.Name = "lblAction";
            this.lblAction.Size = new System.Drawing.Size(120, 24);
            this.lblAction.Text = "Action:";
            // 
            // ActionDDL
            // 
            this.ActionDDL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ActionDDL.Location = new System.Drawing.Point(130, 6);
            this.ActionDDL.Name = "ActionDDL";
            this.ActionDDL.Size = new System.Drawing.Size(240, 24);
            this.ActionDDL.TabIndex = 0;
            // 
            // lblStatus
            // 
            this.lblStatus.Location = new System.Drawing.Point(4, 38);
            this.lblStatus.Name = "lblStatus";
            this.lblStatus.Size = new System.Drawing.Size(120, 24);
            this.lblStatus.Text = "Status:";
            // 
            // StatusDDL
            // 
            this.StatusDDL.Location = new System.Drawing.Point(130, 36);
            this.StatusDDL.Name = "StatusDDL";
            this.StatusDDL.Size = new System.Drawing.Size(240, 24);
            this.StatusDDL.TabIndex = 1;
            // 
            // lblTarget
            // 
            this.lblTarget.Location = new System.Drawing.Point(4, 68);
            this.lblTarget.Name = "lblTarget";
            this.lblTarget.Size = new System.Drawing.Size(120, 24);
            this.lblTarget.Text = "Target Date:";
            // 
            // TargetDatePck
            // 
            this.TargetDatePck.Location = new System.Drawing.Point(130, 66);
            this.TargetDatePck.Name = "TargetDatePck";
            this.TargetDatePck.Size = new System.Drawing.Size(240, 24);
            this.TargetDatePck.TabIndex = 2;
            // 
            // chkAgeTarget
            // 
            this.chkAgeTarget.Location = new System.Drawing.Point(4, 98);
            this.chkAgeTarget.Name = "chkAgeTarget";
            this.chkAgeTarget.Size = new System.Drawing.Size(124, 24);
            this.chkAgeTarget.TabIndex = 3;
            this.chkAgeTarget.Text = "Target Age (mo):";
            this.chkAgeTarget.CheckedChanged += new System.EventHandler(this.chkAge_CheckedChanged);
            // 
            // cmboAgeTarget
            // 
            this.cmboAgeTarget.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cmboAgeTarget.Location = new System.Drawing.Point(130, 96);
            this.cmboAgeTarget.Name = "cmboAgeTarget";
            this.cmboAgeTarget.Size = new System.Drawing.Size(80, 24);
            this.cmboAgeTarget.TabIndex = 4;
            this.cmboAgeTarget.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown;
            this.cmboAgeTarget.Enabled = false;
            // 
            // lblConfirmed
            // 
            this.lblConfirmed.Location = new System.Drawing.Point(4, 128);
            this.lblConfirmed.Name = "lblConfirmed";
            this.lblConfirmed.Size = new System.Drawing.Size(120, 24);
            this.lblConfirmed.Text = "Confirmed Date:";
            // 
            // ConfirmedDatePck
            // 
            this.ConfirmedDatePck.Location = new System.Drawing.Point(130, 126);
            this.ConfirmedDatePck.Name = "ConfirmedDatePck";
            this.ConfirmedDatePck.Size = new System.Drawing.Size(240, 24);
            this.ConfirmedDatePck.TabIndex = 5;
            // 
            // chkAgeConfirmed
            // 
            this.chkAgeConfirmed.Location = new System.Drawing.Point(4, 158);
            this.chkAgeConfirmed.Name = "chkAgeConfirmed";
            this.chkAgeConfirmed.Size = new System.Drawing.Size(124, 24);
            this.chkAgeConfirmed.TabIndex = 6;
            this.chkAgeConfirmed.Text = "Confirmed Age (mo):";
            this.chkAgeConfirmed.CheckedChanged += new System.EventHandler(this.chkAge_CheckedChanged);
            // 
            // cmboAgeConfirmed
            // 
            this.cmboAgeConfirmed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cmboAgeConfirmed.Location = new System.Drawing.Point(130, 156);
            this.cmboAgeConfirmed.Name = "cmboAgeConfirmed";
            this.cmboAgeConfirmed.Size = new System.Drawing.Size(80, 24);
            this.cmboAgeConfirmed.TabIndex = 7;
            this.cmboAgeConfirmed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown;
            this.cmboAgeConfirmed.Enabled = false;
            // 
            // lblResponsible
            // 
            this.lblResponsible.Location = new System.Drawing.Point(4, 190);
            this.lblResponsible.Name = "lblResponsible";
            this.lblResponsible.Size = new System.Drawing.Size(120, 24);
            this.lblResponsible.Text = "Responsible:";
            // 
            // PersonRdo
            // 
            this.PersonRdo.Location = new System.Drawing.Point(130, 188);
            this.PersonRdo.Name = "PersonRdo";
            this.PersonRdo.Size = new System.Drawing.Size(80, 24);
            this.PersonRdo.TabIndex = 8;
            this.PersonRdo.Text = "Person";
            this.PersonRdo.CheckedChanged += new System.EventHandler(this.RespRdo_CheckedChanged);
            // 
            // OrganizationRdo
            // 
            this.OrganizationRdo.Location = new System.Drawing.Point(214, 188);
            this.OrganizationRdo.Name = "OrganizationRdo";
            this.OrganizationRdo.Size = new System.Drawing.Size(120, 24);
            this.OrganizationRdo.TabIndex = 9;
            this.OrganizationRdo.Text = "Organization";
            this.OrganizationRdo.CheckedChanged += new System.EventHandler(this.RespRdo_CheckedChanged);
            // 
            // RespPersonLastNameBox
            // 
            this.RespPersonLastNameBox.Location = new System.Drawing.Point(130, 216);
            this.RespPersonLastNameBox.Name = "RespPersonLastNameBox";
            this.RespPersonLastNameBox.Size = new System.Drawing.Size(115, 24);
            this.RespPersonLastNameBox.TabIndex = 10;
            // 
            // RespPersonFirstNameBox
            // 
            this.RespPersonFirstNameBox.Location = new System.Drawing.Point(250, 216);
            this.RespPersonFirstNameBox.Name = "RespPersonFirstNameBox";
            this.RespPersonFirstNameBox.Size = new System.Drawing.Size(115, 24);
            this.RespPersonFirstNameBox.TabIndex = 11;
            // 
            // btnFindResp
            // 
            this.btnFindResp.Location = new System.Drawing.Point(130, 244);
            this.btnFindResp.Name = "btnFindResp";
            this.btnFindResp.Size = new System.Drawing.Size(75, 24);
            this.btnFindResp.TabIndex = 12;
            this.btnFindResp.Text = "Find";
            this.btnFindResp.Click += new System.EventHandler(this.btnFindResp_Click);
            // 
            // RespPersonDDL
            // 
            this.RespPersonDDL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.RespPersonDDL.Location = new System.Drawing.Point(130, 216);
            this.RespPersonDDL.Name = "RespPersonDDL";
            this.RespPersonDDL.Size = new System.Drawing.Size(240, 24);
            this.RespPersonDDL.TabIndex = 13;
            this.RespPersonDDL.Visible = false;
            // 
            // lblRecommended
            // 
            this.lblRecommended.Location = new System.Drawing.Point(4, 278);
            this.lblRecommended.Name = "lblRecommended";
            this.lblRecommended.Size = new System.Drawing.Size(120, 24);
            this.lblRecommended.Text = "Recommended by:";
            // 
            // RecommendedLastNameBox
            // 
            this.RecommendedLastNameBox.Location = new System.Drawing.Point(130, 276);
            this.RecommendedLastNameBox.Name = "RecommendedLastNameBox";
            this.RecommendedLastNameBox.Size = new System.Drawing.Size(115, 24);
            this.RecommendedLastNameBox.TabIndex = 14;
            // 
            // RecommendedFirstNameBox
            // 
            this.RecommendedFirstNameBox.Location = new System.Drawing.Point(250, 276);
            this.RecommendedFirstNameBox.Name = "RecommendedFirstNameBox";
            this.RecommendedFirstNameBox.Size = new System.Drawing.Size(115, 24);
            this.RecommendedFirstNameBox.TabIndex = 15;
            // 
            // btnFindRecom
            // 
            this.btnFindRecom.Location = new System.Drawing.Point(130, 304);
            this.btnFindRecom.Name = "btnFindRecom";
            this.btnFindRecom.Size = new System.Drawing.Size(75, 24);
            this.btnFindRecom.TabIndex = 16;
            this.btnFindRecom.Text = "Find";
            this.btnFindRecom.Click += new System.EventHandler(this.btnFindRecom_Click);
            // 
            // lblRecomDate
            // 
            this.lblRecomDate.Location = new System.Drawing.Point(4, 338);
            this.lblRecomDate.Name = "lblRecomDate";
            this.lblRecomDate.Size = new System.Drawing.Size(120, 24);
            this.lblRecomDate.Text = "Recommended on:";
            // 
            // RecommendedDatePck
            // 
            this.RecommendedDatePck.Location = new System.Drawing.Point(130, 336);
            this.RecommendedDatePck.Name = "RecommendedDatePck";
            this.RecommendedDatePck.Size = new System.Drawing.Size(240, 24);
            this.RecommendedDatePck.TabIndex = 17;
            // 
            // lblNotes
            // 
            this.lblNotes.Location = new System.Drawing.Point(4, 368);
            this.lblNotes.Name = "lblNotes";
            this.lblNotes.Size = new System.Drawing.Size(120, 24);
            this.lblNotes.Text = "Notes:";
            // 
            // NotesBox
            // 
            this.NotesBox.Location = new System.Drawing.Point(130, 366);
            this.NotesBox.Name = "NotesBox";
            this.NotesBox.Size = new System.Drawing.Size(240, 44);
            this.NotesBox.Multiline = true;
            this.NotesBox.TabIndex = 18;
            // 
            // AddRecomActionCtl
            // 
            this.Controls.Add(this.lblAction);
            this.Controls.Add(this.ActionDDL);
            this.Controls.Add(this.lblStatus);
            this.Controls.Add(this.StatusDDL);
            this.Controls.Add(this.lblTarget);
            this.Controls.Add(this.TargetDatePck);
            this.Controls.Add(this.chkAgeTarget);
            this.Controls.Add(this.cmboAgeTarget);
            this.Controls.Add(this.lblConfirmed);
            this.Controls.Add(this.ConfirmedDatePck);
            this.Controls.Add(this.chkAgeConfirmed);
            this.Controls.Add(this.cmboAgeConfirmed);
            this.Controls.Add(this.lblResponsible);
            this.Controls.Add(this.PersonRdo);
            this.Controls.Add(this.OrganizationRdo);
            this.Controls.Add(this.RespPersonLastNameBox);
            this.Controls.Add(this.RespPersonFirstNameBox);
            this.Controls.Add(this.btnFindResp);
            this.Controls.Add(this.RespPersonDDL);
            this.Controls.Add(this.lblRecommended);
            this.Controls.Add(this.RecommendedLastNameBox);
            this.Controls.Add(this.RecommendedFirstNameBox);
            this.Controls.Add(this.btnFindRecom);
            this.Controls.Add(this.lblRecomDate);
            this.Controls.Add(this.RecommendedDatePck);
            this.Controls.Add(this.lblNotes);
            this.Controls.Add(this.NotesBox);
            this.Name = "AddRecomActionCtl";
            this.Size = new System.Drawing.Size(395, 420);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        #endregion

        private System.Windows.Forms.Label lblAction;
        public System.Windows.Forms.ComboBox ActionDDL;
        private System.Windows.Forms.Label lblStatus;
        public HiTrack_4_Win_PL.Controls.LockableDDL StatusDDL;
        private System.Windows.Forms.Label lblTarget;
        public HiTrack_4_Win_PL.Controls.HTCalendar TargetDatePck;
        public System.Windows.Forms.CheckBox chkAgeTarget;
        public System.Windows.Forms.ComboBox cmboAgeTarget;
        private System.Windows.Forms.Label lblConfirmed;
        public HiTrack_4_Win_PL.Controls.HTCalendar ConfirmedDatePck;
        public System.Windows.Forms.CheckBox chkAgeConfirmed;
        public System.Windows.Forms.ComboBox cmboAgeConfirmed;
        private System.Windows.Forms.Label lblResponsible;
        public System.Windows.Forms.RadioButton PersonRdo;
        public System.Windows.Forms.RadioButton OrganizationRdo;
        public System.Windows.Forms.TextBox RespPersonLastNameBox;
        public System.Windows.Forms.TextBox RespPersonFirstNameBox;
        private System.Windows.Forms.Button btnFindResp;
        public System.Windows.Forms.ComboBox RespPersonDDL;
        private System.Windows.Forms.Label lblRecommended;
        public System.Windows.Forms.TextBox RecommendedLastNameBox;
        public System.Windows.Forms.TextBox RecommendedFirstNameBox;
        private System.Windows.Forms.Button btnFindRecom;
        private System.Windows.Forms.Label lblRecomDate;
        public System.Windows.Forms.DateTimePicker RecommendedDatePck;
        private System.Windows.Forms.Label lblNotes;
        public System.Windows.Forms.TextBox NotesBox;
    }
}

namespace HiTrack_4_Win_PL.Controls.Contact
{
    partial class ContactControl
    {
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ContactControl));
            this.ContactListPnl = new System.Windows.Forms.Panel();
            this.HostBtnPanel = new System.Windows.Forms.Panel();
            this.btnAddOrganization = new System.Windows.Forms.Button();
            this.pictAdvancedDetails = new System.Windows.Forms.PictureBox();
            this.EditBtn = new System.Windows.Forms.Button();
            this.DeleteBtn = new System.Windows.Forms.Button();
            this.AddBtn = new System.Windows.Forms.Button();
            this.contacts_grid = new System.Windows.Forms.DataGrid();
            this.ContactEntryPnl = new System.Windows.Forms.Panel();
            this.ContactRoleGrpBox = new System.Windows.Forms.GroupBox();
            this.CancelBtn = new System.Windows.Forms.Button();
            this.SaveBtn = new System.Windows.Forms.Button();
            this.ContactInfoGrpBox = new System.Windows.Forms.GroupBox();
            this.personDetails1 = new PersonDetails();
            this.MessageLbl = new System.Windows.Forms.Label();
            this.ContactListPnl.SuspendLayout();
            this.HostBtnPanel.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictAdvancedDetails)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.contacts_grid)).BeginInit();
            this.ContactEntryPnl.SuspendLayout();
            this.ContactInfoGrpBox.SuspendLayout();
            this.SuspendLayout();
            // 
            // ContactListPnl
            // 
            this.ContactListPnl.Controls.Add(this.HostBtnPanel);
            this.ContactListPnl.Controls.Add(this.contacts_grid);
            this.ContactListPnl.Location = new System.Drawing.Point(8, 24);
            this.ContactListPnl.Name = "ContactListPnl";
            this.ContactListPnl.Size = new System.Drawing.Size(728, 192);
            this.ContactListPnl.TabIndex = 0;
            // 
            // HostBtnPanel
            // 
            this.HostBtnPanel.Controls.Add(this.btnAddOrganization);
            this.HostBtnPanel.Controls.Add(this.pictAdvancedDetails);
            this.HostBtnPanel.Controls.Add(this.EditBtn);
            this.HostBtnPanel.Controls.Add(this.DeleteBtn);
            this.HostBtnPanel.Controls.Add(this.AddBtn);
            this.HostBtnPanel.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.HostBtnPanel.Location = new System.Drawing.Point(0, 152);
            this.HostBtnPanel.Name = "HostBtnPanel";
            this.HostBtnPanel.Size = new System.Drawing.Size(728, 40);
            this.HostBtnPanel.TabIndex = 1;
            // 
            // btnAddOrganization
            // 
            this.btnAddOrganization.Location = new System.Drawing.Point(192, 8);
            this.btnAddOrganization.Name = "btnAddOrganization";
            this.btnAddOrganization.Size = new System.Drawing.Size(104, 23);
            this.btnAddOrganization.TabIndex = 1;
            this.btnAddOrganization.Text = "Add Organization";
            this.btnAddOrganization.Click += new System.EventHandler(this.btnAddOrganization_Click_1);
            // 
            // pictAdvancedDetails
            // 
            this.pictAdvancedDetails.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.pictAdvancedDetails.Image = ((System.Drawing.Image)(resources.GetObject("pictAdvancedDetails.Image")));
            this.pictAdvancedDetails.Location = new System.Drawing.Point(647, 8);
            this.pictAdvancedDetails.Name = "pictAdvancedDetails";
            this.pictAdvancedDetails.Size = new System.Drawing.Size(18, 18);
            this.pictAdvancedDetails.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage;
            this.pictAdvancedDetails.TabIndex = 8;
            this.pictAdvancedDetails.TabStop = false;
            this.pictAdvancedDetails.Click += new System.EventHandler(this.pictAdvancedDetails_Click);
            // 
            // EditBtn
            // 
            this.EditBtn.Location = new System.Drawing.Point(304, 8);
            this.EditBtn.Name = "EditBtn";
            this.EditBtn.Size = new System.Drawing.Size(72, 23);
            this.EditBtn.TabIndex = 2;
            this.EditBtn.Text = "Edit";
            this.EditBtn.Click += new System.EventHandler(this.EditBtn_Click);
            // 
            // DeleteBtn
            // 
            this.DeleteBtn.Location = new System.Drawing.Point(384, 8);
            this.DeleteBtn.Name = "DeleteBtn";
            this.DeleteBtn.Size = new System.Drawing.Size(72, 23);
            this.DeleteBtn.TabIndex = 3;
            this.DeleteBtn.Text = "Delete";
            this.DeleteBtn.Click += new System.EventHandler(this.DeleteBtn_Click);
            // 
            // AddBtn
            // 
            this.AddBtn.Location = new System.Drawing.Point(111, 8);
            this.AddBtn.Name = "AddBtn";
            this.AddBtn.Size = new System.Drawing.Size(72, 23);
            this.AddBtn.TabIndex = 0;
            this.AddBtn.Text = "Add";
            this.AddBtn.Click += new System.EventHandler(this.AddBtn_Click);
            // 
            // contacts_grid
            // 
            this.contacts_grid.DataMember = "";
            this.contacts_grid.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.contacts_grid.Location = new System.Drawing.Point(8, 0);
            this.contacts_grid.Name = "contacts_grid";
            this.contacts_grid.Size = new System.Drawing.Size(712, 300);
            this.contacts_grid.TabIndex = 0;
            this.contacts_grid.Click += new System.EventHandler(this.contacts_grid_Click);
            this.contacts_grid.Enter += new System.EventHandler(this.contacts_grid_Enter);
            this.contacts_grid.KeyDown += new System.Windows.Forms.KeyEventHandler(this.contacts_grid_KeyDown);
            this.contacts_grid.PreviewKeyDown += new System.Windows.Forms.PreviewKeyDownEventHandler(this.contacts_grid_PreviewKeyDown);
            // 
            // ContactEntryPnl
            // 
            this.ContactEntryPnl.Controls.Add(this.ContactRoleGrpBox);
            this.ContactEntryPnl.Controls.Add(this.CancelBtn);
            this.ContactEntryPnl.Controls.Add(this.SaveBtn);
            this.ContactEntryPnl.Controls.Add(this.ContactInfoGrpBox);
            this.ContactEntryPnl.Location = new System.Drawing.Point(5, 224);
            this.ContactEntryPnl.Name = "ContactEntryPnl";
            this.ContactEntryPnl.Size = new System.Drawing.Size(728, 480);
            this.ContactEntryPnl.TabIndex = 0;
            this.ContactEntryPnl.Visible = false;
            this.ContactEntryPnl.Enter += new System.EventHandler(this.ContactEntryPanel_Enter);
            // 
            // ContactRoleGrpBox
            // 
            this.ContactRoleGrpBox.ForeColor = System.Drawing.Color.Black;
            this.ContactRoleGrpBox.Location = new System.Drawing.Point(5, 270);
            this.ContactRoleGrpBox.Name = "ContactRoleGrpBox";
            this.ContactRoleGrpBox.Size = new System.Drawing.Size(715, 130);
            this.ContactRoleGrpBox.TabIndex = 1;
            this.ContactRoleGrpBox.TabStop = false;
            this.ContactRoleGrpBox.Text = "Contact Role";
            // 
            // CancelBtn
            // 
            this.CancelBtn.Location = new System.Drawing.Point(328, 414);
            this.CancelBtn.Name = "CancelBtn";
            this.CancelBtn.Size = new System.Drawing.Size(75, 23);
            this.CancelBtn.TabIndex = 3;
            this.CancelBtn.Text = "Cancel";
            this.CancelBtn.Click += new System.EventHandler(this.Cancel_Click);
            // 
            // SaveBtn
            // 
            this.SaveBtn.Location = new System.Drawing.Point(240, 414);
            this.SaveBtn.Name = "SaveBtn";
            this.SaveBtn.Size = new System.Drawing.Size(75, 23);
            this.SaveBtn.TabIndex = 2;
            this.SaveBtn.Text = "Save";
            this.SaveBtn.Click += new System.EventHandler(this.Save_Click);
            // 
            // ContactInfoGrpBox
            // 
            this.ContactInfoGrpBox.Controls.Add(this.personDetails1);
            this.ContactInfoGrpBox.ForeColor = System.Drawing.Color.Black;
            this.ContactInfoGrpBox.Location = new System.Drawing.Point(5, 5);
            this.ContactInfoGrpBox.Name = "ContactInfoGrpBox";
            this.ContactInfoGrpBox.Size = new System.Drawing.Size(715, 259);
            this.ContactInfoGrpBox.TabIndex = 0;
            this.ContactInfoGrpBox.TabStop = false;
            this.ContactInfoGrpBox.Text = "Contact Info";
            // 
            // personDetails1
            // 
            this.personDetails1.DeceasedEnabled = true;
            this.personDetails1.entry_type = DATA_ENTRY_TYPE.PERSON;
            this.personDetails1.Location = new System.Drawing.Point(5, 16);
            this.personDetails1.Mandatory = true;
            this.personDetails1.Name = "personDetails1";
            this.personDetails1.Size = new System.Drawing.Size(704, 232);
            this.personDetails1.SystemUseType = new System.Guid("00000000-0000-0000-0000-000000000000");
            this.personDetails1.TabIndex = 0;
            // 
            // MessageLbl
            // 
            this.MessageLbl.Location = new System.Drawing.Point(0, 0);
            this.MessageLbl.Name = "MessageLbl";
            this.MessageLbl.Size = new System.Drawing.Size(100, 23);
            this.MessageLbl.TabIndex = 0;
            // 
            // ContactControl
            // 
            this.Controls.Add(this.ContactEntryPnl);
            this.Controls.Add(this.ContactListPnl);
            this.Name = "ContactControl";
            this.Size = new System.Drawing.Size(744, 712);
            this.ContactListPnl.ResumeLayout(false);
            this.HostBtnPanel.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.pictAdvancedDetails)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.contacts_grid)).EndInit();
            this.ContactEntryPnl.ResumeLayout(false);
            this.ContactInfoGrpBox.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Panel ContactListPnl;
        private System.Windows.Forms.Panel ContactEntryPnl;
        private System.Windows.Forms.Panel HostBtnPanel;
        private System.Windows.Forms.CurrencyManager HTCurrencyManager;
        private HiTrack_4.BusinessLayer.Contacts contacts;
        private HiTrack_4.BusinessLayer.ContactsDataSet contacts_data_source;
        private System.Windows.Forms.DataGrid contacts_grid;
        private System.Windows.Forms.Button AddBtn;
        private System.Windows.Forms.Button DeleteBtn;
        private System.Windows.Forms.Label MessageLbl;
        private System.Windows.Forms.Button EditBtn;
        private System.Windows.Forms.Button CancelBtn;
        private System.Windows.Forms.Button SaveBtn;
        private System.Guid contact_id;
        private System.Guid for_party_id;
        private bool pending_changes;
        private DataBoundCheckedListBox[] role_groups;
        private System.Windows.Forms.GroupBox ContactInfoGrpBox;
        private PersonDetails personDetails1;
        private System.Windows.Forms.GroupBox ContactRoleGrpBox;
        private System.Windows.Forms.PictureBox pictAdvancedDetails;
        private System.Windows.Forms.Button btnAddOrganization;
    }
}

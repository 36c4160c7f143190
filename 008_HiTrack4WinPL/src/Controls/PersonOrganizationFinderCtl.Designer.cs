namespace HiTrack_4_Win_PL.Controls
{
    partial class PersonOrganizationFinderCtl
    {
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        public System.Windows.Forms.Label personNameLbl;
        public System.Windows.Forms.RadioButton PersonRdo;
        public System.Windows.Forms.RadioButton OrganizationRdo;
        public System.Windows.Forms.TextBox personLastNameBox;
        public System.Windows.Forms.TextBox personFirstNameBox;
        public System.Windows.Forms.Button personFindBtn; 
        public System.Windows.Forms.Label personFirstNameLbl; 
        public System.Windows.Forms.Label personLastNameLbl; 
        public LockableDDL personDDL; 
        public System.Windows.Forms.RadioButton AnyoneRdo;
        private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel1; 
        public System.Windows.Forms.Label descriptionLbl; 
        private System.Windows.Forms.TextBox PersonGuidBox;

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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(HiTrack_4_Win_PL.Controls.PersonOrganizationFinderCtl));
            this.personNameLbl = new System.Windows.Forms.Label();
            this.PersonRdo = new System.Windows.Forms.RadioButton();
            this.OrganizationRdo = new System.Windows.Forms.RadioButton();
            this.personLastNameBox = new System.Windows.Forms.TextBox();
            this.personFirstNameBox = new System.Windows.Forms.TextBox();
            this.personFindBtn = new System.Windows.Forms.Button();
            this.personFirstNameLbl = new System.Windows.Forms.Label();
            this.personLastNameLbl = new System.Windows.Forms.Label();
            this.personDDL = new HiTrack_4_Win_PL.Controls.LockableDDL();
            this.AnyoneRdo = new System.Windows.Forms.RadioButton();
            this.flowLayoutPanel1 = new System.Windows.Forms.FlowLayoutPanel();
            this.descriptionLbl = new System.Windows.Forms.Label();
            this.PersonGuidBox = new System.Windows.Forms.TextBox();
            this.flowLayoutPanel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // personNameLbl
            // 
            this.personNameLbl.AutoSize = true;
            this.personNameLbl.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.personNameLbl.ForeColor = System.Drawing.Color.Black;
            this.personNameLbl.Location = new System.Drawing.Point(248, 83);
            this.personNameLbl.Name = "personNameLbl";
            this.personNameLbl.Size = new System.Drawing.Size(51, 16);
            this.personNameLbl.TabIndex = 34;
            this.personNameLbl.Text = "Name:";
            this.personNameLbl.Visible = false;
            // 
            // PersonRdo
            // 
            this.PersonRdo.Checked = true;
            this.PersonRdo.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.PersonRdo.ForeColor = System.Drawing.Color.Black;
            this.PersonRdo.Location = new System.Drawing.Point(188, 3);
            this.PersonRdo.Name = "PersonRdo";
            this.PersonRdo.Size = new System.Drawing.Size(79, 24);
            this.PersonRdo.TabIndex = 29;
            this.PersonRdo.TabStop = true;
            this.PersonRdo.Text = "Person";
            this.PersonRdo.CheckedChanged += new System.EventHandler(this.PersonRdo_CheckedChanged);
            // 
            // OrganizationRdo
            // 
            this.OrganizationRdo.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.OrganizationRdo.ForeColor = System.Drawing.Color.Black;
            this.OrganizationRdo.Location = new System.Drawing.Point(273, 3);
            this.OrganizationRdo.Name = "OrganizationRdo";
            this.OrganizationRdo.Size = new System.Drawing.Size(120, 24);
            this.OrganizationRdo.TabIndex = 30;
            this.OrganizationRdo.Text = "Organization";
            this.OrganizationRdo.CheckedChanged += new System.EventHandler(this.OrganizationRdo_CheckedChanged);
            // 
            // personLastNameBox
            // 
            this.personLastNameBox.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.personLastNameBox.Location = new System.Drawing.Point(83, 43);
            this.personLastNameBox.Name = "personLastNameBox";
            this.personLastNameBox.ReadOnly = true;
            this.personLastNameBox.Size = new System.Drawing.Size(136, 22);
            this.personLastNameBox.TabIndex = 31;
            // 
            // personFirstNameBox
            // 
            this.personFirstNameBox.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.personFirstNameBox.Location = new System.Drawing.Point(83, 83);
            this.personFirstNameBox.Name = "personFirstNameBox";
            this.personFirstNameBox.ReadOnly = true;
            this.personFirstNameBox.Size = new System.Drawing.Size(136, 22);
            this.personFirstNameBox.TabIndex = 32;
            // 
            // personFindBtn
            // 
            this.personFindBtn.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.personFindBtn.Location = new System.Drawing.Point(251, 42);
            this.personFindBtn.Name = "personFindBtn";
            this.personFindBtn.Size = new System.Drawing.Size(75, 23);
            this.personFindBtn.TabIndex = 33;
            this.personFindBtn.Text = "Find Person";
            this.personFindBtn.Click += new System.EventHandler(this.personFindBtn_Click);
            // 
            // personFirstNameLbl
            // 
            this.personFirstNameLbl.AutoSize = true;
            this.personFirstNameLbl.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.personFirstNameLbl.ForeColor = System.Drawing.Color.Black;
            this.personFirstNameLbl.Location = new System.Drawing.Point(3, 83);
            this.personFirstNameLbl.Name = "personFirstNameLbl";
            this.personFirstNameLbl.Size = new System.Drawing.Size(87, 16);
            this.personFirstNameLbl.TabIndex = 28;
            this.personFirstNameLbl.Text = "First Name:";
            // 
            // personLastNameLbl
            // 
            this.personLastNameLbl.AutoSize = true;
            this.personLastNameLbl.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.personLastNameLbl.ForeColor = System.Drawing.Color.Black;
            this.personLastNameLbl.Location = new System.Drawing.Point(3, 43);
            this.personLastNameLbl.Name = "personLastNameLbl";
            this.personLastNameLbl.Size = new System.Drawing.Size(84, 16);
            this.personLastNameLbl.TabIndex = 27;
            this.personLastNameLbl.Text = "Last Name:";
            // 
            // personDDL
            // 
            this.personDDL.DisplayMember = "";
            this.personDDL.Location = new System.Drawing.Point(305, 81);
            this.personDDL.LockedText = "Value Unavailable";
            this.personDDL.LockedValue = null;
            this.personDDL.LockingAvailable = true;
            this.personDDL.LockMessage = "";
            this.personDDL.Name = "personDDL";
            this.personDDL.SelectedIndex = 0;
            this.personDDL.SelectedText = "Value Unavailable";
            this.personDDL.SelectedValue = null;
            this.personDDL.Size = new System.Drawing.Size(202, 24);
            this.personDDL.TabIndex = 35;
            this.personDDL.UnlockMessage = "";
            this.personDDL.ValueMember = "";
            this.personDDL.Visible = false;
            // 
            // AnyoneRdo
            // 
            this.AnyoneRdo.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.AnyoneRdo.ForeColor = System.Drawing.Color.Black;
            this.AnyoneRdo.Location = new System.Drawing.Point(102, 3);
            this.AnyoneRdo.Name = "AnyoneRdo";
            this.AnyoneRdo.Size = new System.Drawing.Size(80, 24);
            this.AnyoneRdo.TabIndex = 31;
            this.AnyoneRdo.Text = "Anyone";
            this.AnyoneRdo.Visible = false;
            this.AnyoneRdo.CheckedChanged += new System.EventHandler(this.AnyoneRdo_CheckedChanged);
            // 
            // flowLayoutPanel1
            // 
            this.flowLayoutPanel1.Controls.Add(this.descriptionLbl);
            this.flowLayoutPanel1.Controls.Add(this.AnyoneRdo);
            this.flowLayoutPanel1.Controls.Add(this.PersonRdo);
            this.flowLayoutPanel1.Controls.Add(this.OrganizationRdo);
            this.flowLayoutPanel1.Location = new System.Drawing.Point(0, 3);
            this.flowLayoutPanel1.Name = "flowLayoutPanel1";
            this.flowLayoutPanel1.Size = new System.Drawing.Size(473, 29);
            this.flowLayoutPanel1.TabIndex = 36;
            // 
            // descriptionLbl
            //             
            this.descriptionLbl.AutoSize = true;
            this.descriptionLbl.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.descriptionLbl.ForeColor = System.Drawing.Color.Black;
            this.descriptionLbl.Location = new System.Drawing.Point(3, 0);
            this.descriptionLbl.Name = "descriptionLbl";
            this.descriptionLbl.Padding = new System.Windows.Forms.Padding(0, 6, 0, 0);
            this.descriptionLbl.Size = new System.Drawing.Size(93, 22);
            this.descriptionLbl.TabIndex = 28;
            this.descriptionLbl.Text = "Description:";
            this.descriptionLbl.Visible = false;
            // 
            // PersonGuidBox
            // 
            this.PersonGuidBox.Location = new System.Drawing.Point(343, 42);
            this.PersonGuidBox.Name = "PersonGuidBox";
            this.PersonGuidBox.Size = new System.Drawing.Size(117, 20);
            this.PersonGuidBox.TabIndex = 37;
            this.PersonGuidBox.Visible = false;
            // 
            // PersonOrganizationFinderCtl
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;            
            this.Controls.Add(this.PersonGuidBox);            
            this.Controls.Add(this.flowLayoutPanel1);
            this.Controls.Add(this.personDDL);            
            this.Controls.Add(this.personNameLbl);
            this.Controls.Add(this.personLastNameBox);
            this.Controls.Add(this.personFirstNameBox);
            this.Controls.Add(this.personFindBtn);
            this.Controls.Add(this.personFirstNameLbl);
            this.Controls.Add(this.personLastNameLbl);            
            this.Name = "PersonOrganizationFinderCtl";
            this.Size = new System.Drawing.Size(473, 113);
            this.flowLayoutPanel1.ResumeLayout(false);
            this.flowLayoutPanel1.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion       
    }
}

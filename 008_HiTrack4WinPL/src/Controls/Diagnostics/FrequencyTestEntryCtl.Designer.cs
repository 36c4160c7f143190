namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    partial class FrequencyTestEntryCtl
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
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.lblEar = new System.Windows.Forms.Label();
            this.ddlEar = new System.Windows.Forms.ComboBox();
            this.pnlDxData = new System.Windows.Forms.Panel();
            this.pnlSession = new System.Windows.Forms.Panel();
            this.lblDate = new System.Windows.Forms.Label();
            this.calTestDate = new System.Windows.Forms.DateTimePicker();
            this.lblAudiologist = new System.Windows.Forms.Label();
            this.lckAudiologist = new HiTrack_4_Win_PL.Controls.LockableDDL();
            this.lblStage = new System.Windows.Forms.Label();
            this.ddlStage = new System.Windows.Forms.ComboBox();
            this.pnlChoices = new System.Windows.Forms.Panel();
            this.lblConduction = new System.Windows.Forms.Label();
            this.ddlConduction = new System.Windows.Forms.ComboBox();
            this.pnlFrequencies = new System.Windows.Forms.Panel();
            this.groupBox1.SuspendLayout();
            this.pnlDxData.SuspendLayout();
            this.pnlSession.SuspendLayout();
            this.pnlChoices.SuspendLayout();
            this.SuspendLayout();
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.pnlDxData);
            this.groupBox1.Controls.Add(this.lblEar);
            this.groupBox1.Controls.Add(this.ddlEar);
            this.groupBox1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.TabStop = false;
            // 
            // lblEar
            // 
            this.lblEar.AutoSize = true;
            this.lblEar.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblEar.Location = new System.Drawing.Point(60, 19);
            this.lblEar.Name = "lblEar";
            this.lblEar.Text = "Ear:";
            // 
            // ddlEar
            // 
            this.ddlEar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlEar.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlEar.Location = new System.Drawing.Point(100, 16);
            this.ddlEar.Name = "ddlEar";
            this.ddlEar.Size = new System.Drawing.Size(90, 24);
            this.ddlEar.TabIndex = 0;
            // 
            // pnlDxData
            // 
            this.pnlDxData.Controls.Add(this.pnlFrequencies);
            this.pnlDxData.Controls.Add(this.pnlChoices);
            this.pnlDxData.Controls.Add(this.pnlSession);
            this.pnlDxData.Location = new System.Drawing.Point(3, 44);
            this.pnlDxData.Name = "pnlDxData";
            this.pnlDxData.Size = new System.Drawing.Size(330, 400);
            this.pnlDxData.TabIndex = 1;
            // 
            // pnlSession
            // 
            this.pnlSession.Controls.Add(this.lblDate);
            this.pnlSession.Controls.Add(this.calTestDate);
            this.pnlSession.Controls.Add(this.lblAudiologist);
            this.pnlSession.Controls.Add(this.lckAudiologist);
            this.pnlSession.Controls.Add(this.lblStage);
            this.pnlSession.Controls.Add(this.ddlStage);
            this.pnlSession.Dock = System.Windows.Forms.DockStyle.Top;
            this.pnlSession.Name = "pnlSession";
            this.pnlSession.Size = new System.Drawing.Size(330, 90);
            this.pnlSession.TabIndex = 0;
            // 
            // lblDate
            // 
            this.lblDate.AutoSize = true;
            this.lblDate.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblDate.Location = new System.Drawing.Point(4, 6);
            this.lblDate.Name = "lblDate";
            this.lblDate.Text = "Test Date:";
            // 
            // calTestDate
            // 
            this.calTestDate.Location = new System.Drawing.Point(100, 4);
            this.calTestDate.Name = "calTestDate";
            this.calTestDate.Size = new System.Drawing.Size(152, 20);
            this.calTestDate.TabIndex = 1;
            // 
            // lblAudiologist
            // 
            this.lblAudiologist.AutoSize = true;
            this.lblAudiologist.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblAudiologist.Location = new System.Drawing.Point(4, 34);
            this.lblAudiologist.Name = "lblAudiologist";
            this.lblAudiologist.Text = "Audiologist:";
            // 
            // lckAudiologist
            // 
            this.lckAudiologist.Location = new System.Drawing.Point(100, 32);
            this.lckAudiologist.Name = "lckAudiologist";
            this.lckAudiologist.Size = new System.Drawing.Size(200, 24);
            this.lckAudiologist.TabIndex = 2;
            // 
            // lblStage
            // 
            this.lblStage.AutoSize = true;
            this.lblStage.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblStage.Location = new System.Drawing.Point(4, 62);
            this.lblStage.Name = "lblStage";
            this.lblStage.Text = "Test Stage:";
            // 
            // ddlStage
            // 
            this.ddlStage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlStage.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlStage.Location = new System.Drawing.Point(100, 60);
            this.ddlStage.Name = "ddlStage";
            this.ddlStage.Size = new System.Drawing.Size(200, 24);
            this.ddlStage.TabIndex = 3;
            // 
            // pnlChoices
            // 
            this.pnlChoices.Controls.Add(this.lblConduction);
            this.pnlChoices.Controls.Add(this.ddlConduction);
            this.pnlChoices.Dock = System.Windows.Forms.DockStyle.Top;
            this.pnlChoices.Name = "pnlChoices";
            this.pnlChoices.Size = new System.Drawing.Size(330, 86);
            this.pnlChoices.TabIndex = 1;
            // 
            // lblConduction
            // 
            this.lblConduction.AutoSize = true;
            this.lblConduction.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblConduction.Location = new System.Drawing.Point(4, 6);
            this.lblConduction.Name = "lblConduction";
            this.lblConduction.Text = "Conduction:";
            // 
            // ddlConduction
            // 
            this.ddlConduction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlConduction.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlConduction.Location = new System.Drawing.Point(100, 4);
            this.ddlConduction.Name = "ddlConduction";
            this.ddlConduction.Size = new System.Drawing.Size(150, 24);
            this.ddlConduction.TabIndex = 4;
            // 
            // pnlFrequencies
            // 
            this.pnlFrequencies.Dock = System.Windows.Forms.DockStyle.Top;
            this.pnlFrequencies.Name = "pnlFrequencies";
            this.pnlFrequencies.Size = new System.Drawing.Size(330, 200);
            this.pnlFrequencies.TabIndex = 2;
            // 
            // FrequencyTestEntryCtl
            // 
            this.Controls.Add(this.groupBox1);
            this.Name = "FrequencyTestEntryCtl";
            this.Size = new System.Drawing.Size(340, 450);
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.pnlDxData.ResumeLayout(false);
            this.pnlSession.ResumeLayout(false);
            this.pnlSession.PerformLayout();
            this.pnlChoices.ResumeLayout(false);
            this.pnlChoices.PerformLayout();
            this.ResumeLayout(false);
        }
        #endregion

        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.Label lblEar;
        public System.Windows.Forms.ComboBox ddlEar;
        public System.Windows.Forms.Panel pnlDxData;
        private System.Windows.Forms.Panel pnlSession;
        private System.Windows.Forms.Label lblDate;
        public System.Windows.Forms.DateTimePicker calTestDate;
        private System.Windows.Forms.Label lblAudiologist;
        public HiTrack_4_Win_PL.Controls.LockableDDL lckAudiologist;
        private System.Windows.Forms.Label lblStage;
        public System.Windows.Forms.ComboBox ddlStage;
        protected System.Windows.Forms.Panel pnlChoices;
        private System.Windows.Forms.Label lblConduction;
        public System.Windows.Forms.ComboBox ddlConduction;
        protected System.Windows.Forms.Panel pnlFrequencies;
    }
}

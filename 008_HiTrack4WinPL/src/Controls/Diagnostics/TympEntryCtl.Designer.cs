namespace HiTrack_4_Win_PL.Controls.Diagnostics {
    partial class TympEntryCtl {
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.Container components = null;
        
        #region Component Designer generated code
        
        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing) {
            if (disposing) {
                if (components != null) {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent() {
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.label1 = new System.Windows.Forms.Label();
            this.ddlEar = new System.Windows.Forms.ComboBox();
            this.pnlDxData = new System.Windows.Forms.Panel();
            this.lckAudiologist = new HiTrack_4_Win_PL.Controls.LockableDDL();
            this.label6 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.ddlStage = new System.Windows.Forms.ComboBox();
            this.calTestDate = new System.Windows.Forms.DateTimePicker();
            this.ddlResult = new System.Windows.Forms.ComboBox();
            this.ddlType = new System.Windows.Forms.ComboBox();
            this.groupBox1.SuspendLayout();
            this.pnlDxData.SuspendLayout();
            this.SuspendLayout();
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.pnlDxData);
            this.groupBox1.Controls.Add(this.label1);
            this.groupBox1.Controls.Add(this.ddlEar);
            this.groupBox1.Location = new System.Drawing.Point(0, 0);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(264, 200);
            this.groupBox1.TabIndex = 0;
            this.groupBox1.TabStop = false;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(58, 20);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(35, 16);
            this.label1.TabIndex = 6;
            this.label1.Text = "Ear:";
            // 
            // ddlEar
            // 
            this.ddlEar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlEar.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlEar.Location = new System.Drawing.Point(96, 16);
            this.ddlEar.Name = "ddlEar";
            this.ddlEar.Size = new System.Drawing.Size(72, 24);
            this.ddlEar.TabIndex = 0;
            // 
            // pnlDxData
            // 
            this.pnlDxData.Controls.Add(this.lckAudiologist);
            this.pnlDxData.Controls.Add(this.label6);
            this.pnlDxData.Controls.Add(this.label5);
            this.pnlDxData.Controls.Add(this.label4);
            this.pnlDxData.Controls.Add(this.label3);
            this.pnlDxData.Controls.Add(this.label2);
            this.pnlDxData.Controls.Add(this.ddlStage);
            this.pnlDxData.Controls.Add(this.calTestDate);
            this.pnlDxData.Controls.Add(this.ddlResult);
            this.pnlDxData.Controls.Add(this.ddlType);
            this.pnlDxData.Location = new System.Drawing.Point(3, 42);
            this.pnlDxData.Name = "pnlDxData";
            this.pnlDxData.Size = new System.Drawing.Size(257, 154);
            this.pnlDxData.TabIndex = 1;
            // 
            // lckAudiologist
            // 
            this.lckAudiologist.DisplayMember = "";
            this.lckAudiologist.Location = new System.Drawing.Point(94, 95);
            this.lckAudiologist.LockedText = "Value Unavailable";
            this.lckAudiologist.LockedValue = null;
            this.lckAudiologist.LockingAvailable = true;
            this.lckAudiologist.LockMessage = "";
            this.lckAudiologist.Name = "lckAudiologist";
            this.lckAudiologist.SelectedIndex = 0;
            this.lckAudiologist.SelectedText = "Value Unavailable";
            this.lckAudiologist.SelectedValue = null;
            this.lckAudiologist.Size = new System.Drawing.Size(160, 24);
            this.lckAudiologist.TabIndex = 15;
            this.lckAudiologist.UnlockMessage = "";
            this.lckAudiologist.ValueMember = "";
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label6.ForeColor = System.Drawing.Color.Black;
            this.label6.Location = new System.Drawing.Point(12, 131);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(86, 16);
            this.label6.TabIndex = 21;
            this.label6.Text = "Test Stage:";
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label5.ForeColor = System.Drawing.Color.Black;
            this.label5.Location = new System.Drawing.Point(6, 99);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(91, 16);
            this.label5.TabIndex = 20;
            this.label5.Text = "Audiologist:";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(18, 71);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(78, 16);
            this.label4.TabIndex = 19;
            this.label4.Text = "Test Date:";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label3.ForeColor = System.Drawing.Color.Black;
            this.label3.Location = new System.Drawing.Point(38, 43);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(57, 16);
            this.label3.TabIndex = 18;
            this.label3.Text = "Result:";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(46, 11);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(45, 16);
            this.label2.TabIndex = 17;
            this.label2.Text = "Type:";
            // 
            // ddlStage
            // 
            this.ddlStage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlStage.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlStage.Location = new System.Drawing.Point(94, 127);
            this.ddlStage.Name = "ddlStage";
            this.ddlStage.Size = new System.Drawing.Size(160, 24);
            this.ddlStage.TabIndex = 16;
            // 
            // calTestDate
            // 
            this.calTestDate.Location = new System.Drawing.Point(94, 67);
            this.calTestDate.Name = "calTestDate";
            this.calTestDate.Size = new System.Drawing.Size(160, 20);
            this.calTestDate.TabIndex = 14;
            // 
            // ddlResult
            // 
            this.ddlResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlResult.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlResult.Location = new System.Drawing.Point(94, 39);
            this.ddlResult.Name = "ddlResult";
            this.ddlResult.Size = new System.Drawing.Size(160, 24);
            this.ddlResult.TabIndex = 13;
            // 
            // ddlType
            // 
            this.ddlType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlType.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlType.Location = new System.Drawing.Point(94, 7);
            this.ddlType.Name = "ddlType";
            this.ddlType.Size = new System.Drawing.Size(72, 24);
            this.ddlType.TabIndex = 12;
            // 
            // TympEntryCtl
            // 
            this.Controls.Add(this.groupBox1);
            this.Name = "TympEntryCtl";
            this.Size = new System.Drawing.Size(264, 200);
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.pnlDxData.ResumeLayout(false);
            this.pnlDxData.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        public System.Windows.Forms.ComboBox ddlEar;
        public LockableDDL lckAudiologist;
        public System.Windows.Forms.Panel pnlDxData;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label2;
        public System.Windows.Forms.ComboBox ddlStage;
        public System.Windows.Forms.DateTimePicker calTestDate;
        public System.Windows.Forms.ComboBox ddlResult;
        public System.Windows.Forms.ComboBox ddlType;
        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.Label label1;
    }
}

namespace HiTrack_4_Win_PL.Controls
{
    partial class QuickAddCtl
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
            this.lblBaby = new System.Windows.Forms.Label();
            this.lblDate = new System.Windows.Forms.Label();
            this.calTestDate = new System.Windows.Forms.DateTimePicker();
            this.lblStage = new System.Windows.Forms.Label();
            this.ddlStage = new System.Windows.Forms.ComboBox();
            this.lblType = new System.Windows.Forms.Label();
            this.ddlType = new System.Windows.Forms.ComboBox();
            this.lblScreener = new System.Windows.Forms.Label();
            this.lckScreener = new HiTrack_4_Win_PL.Controls.LockableDDL();
            this.lblRight = new System.Windows.Forms.Label();
            this.ddlRightResult = new System.Windows.Forms.ComboBox();
            this.lblLeft = new System.Windows.Forms.Label();
            this.ddlLeftResult = new System.Windows.Forms.ComboBox();
            this.btnAdd = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // lblBaby
            // 
            this.lblBaby.AutoSize = true;
            this.lblBaby.Location = new System.Drawing.Point(4, 4);
            this.lblBaby.Name = "lblBaby";
            this.lblBaby.Text = "Quick add screening";
            // 
            // lblDate
            // 
            this.lblDate.AutoSize = true;
            this.lblDate.Location = new System.Drawing.Point(4, 34);
            this.lblDate.Name = "lblDate";
            this.lblDate.Text = "Test Date:";
            // 
            // calTestDate
            // 
            this.calTestDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.calTestDate.Location = new System.Drawing.Point(100, 32);
            this.calTestDate.Name = "calTestDate";
            this.calTestDate.Size = new System.Drawing.Size(130, 22);
            this.calTestDate.TabIndex = 0;
            // 
            // lblStage
            // 
            this.lblStage.AutoSize = true;
            this.lblStage.Location = new System.Drawing.Point(250, 34);
            this.lblStage.Name = "lblStage";
            this.lblStage.Text = "Stage:";
            // 
            // ddlStage
            // 
            this.ddlStage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlStage.Location = new System.Drawing.Point(320, 32);
            this.ddlStage.Name = "ddlStage";
            this.ddlStage.Size = new System.Drawing.Size(200, 24);
            this.ddlStage.TabIndex = 1;
            // 
            // lblType
            // 
            this.lblType.AutoSize = true;
            this.lblType.Location = new System.Drawing.Point(540, 34);
            this.lblType.Name = "lblType";
            this.lblType.Text = "Type:";
            // 
            // ddlType
            // 
            this.ddlType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlType.Location = new System.Drawing.Point(600, 32);
            this.ddlType.Name = "ddlType";
            this.ddlType.Size = new System.Drawing.Size(200, 24);
            this.ddlType.TabIndex = 2;
            // 
            // lblScreener
            // 
            this.lblScreener.AutoSize = true;
            this.lblScreener.Location = new System.Drawing.Point(4, 74);
            this.lblScreener.Name = "lblScreener";
            this.lblScreener.Text = "Screener:";
            // 
            // lckScreener
            // 
            this.lckScreener.Location = new System.Drawing.Point(100, 72);
            this.lckScreener.Name = "lckScreener";
            this.lckScreener.Size = new System.Drawing.Size(200, 24);
            this.lckScreener.TabIndex = 3;
            // 
            // lblRight
            // 
            this.lblRight.AutoSize = true;
            this.lblRight.Location = new System.Drawing.Point(320, 74);
            this.lblRight.Name = "lblRight";
            this.lblRight.Text = "Right:";
            // 
            // ddlRightResult
            // 
            this.ddlRightResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlRightResult.Location = new System.Drawing.Point(380, 72);
            this.ddlRightResult.Name = "ddlRightResult";
            this.ddlRightResult.Size = new System.Drawing.Size(140, 24);
            this.ddlRightResult.TabIndex = 4;
            // 
            // lblLeft
            // 
            this.lblLeft.AutoSize = true;
            this.lblLeft.Location = new System.Drawing.Point(540, 74);
            this.lblLeft.Name = "lblLeft";
            this.lblLeft.Text = "Left:";
            // 
            // ddlLeftResult
            // 
            this.ddlLeftResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlLeftResult.Location = new System.Drawing.Point(600, 72);
            this.ddlLeftResult.Name = "ddlLeftResult";
            this.ddlLeftResult.Size = new System.Drawing.Size(140, 24);
            this.ddlLeftResult.TabIndex = 5;
            // 
            // btnAdd
            // 
            this.btnAdd.Location = new System.Drawing.Point(820, 72);
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.Size = new System.Drawing.Size(90, 26);
            this.btnAdd.TabIndex = 6;
            this.btnAdd.Text = "Add";
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // QuickAddCtl
            // 
            this.Controls.Add(this.lblBaby);
            this.Controls.Add(this.lblDate);
            this.Controls.Add(this.calTestDate);
            this.Controls.Add(this.lblStage);
            this.Controls.Add(this.ddlStage);
            this.Controls.Add(this.lblType);
            this.Controls.Add(this.ddlType);
            this.Controls.Add(this.lblScreener);
            this.Controls.Add(this.lckScreener);
            this.Controls.Add(this.lblRight);
            this.Controls.Add(this.ddlRightResult);
            this.Controls.Add(this.lblLeft);
            this.Controls.Add(this.ddlLeftResult);
            this.Controls.Add(this.btnAdd);
            this.Name = "QuickAddCtl";
            this.Size = new System.Drawing.Size(984, 168);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        #endregion

        private System.Windows.Forms.Label lblBaby;
        private System.Windows.Forms.Label lblDate;
        private System.Windows.Forms.DateTimePicker calTestDate;
        private System.Windows.Forms.Label lblStage;
        private System.Windows.Forms.ComboBox ddlStage;
        private System.Windows.Forms.Label lblType;
        private System.Windows.Forms.ComboBox ddlType;
        private System.Windows.Forms.Label lblScreener;
        private HiTrack_4_Win_PL.Controls.LockableDDL lckScreener;
        private System.Windows.Forms.Label lblRight;
        private System.Windows.Forms.ComboBox ddlRightResult;
        private System.Windows.Forms.Label lblLeft;
        private System.Windows.Forms.ComboBox ddlLeftResult;
        private System.Windows.Forms.Button btnAdd;
    }
}

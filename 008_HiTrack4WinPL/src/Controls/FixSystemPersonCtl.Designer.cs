namespace HiTrack_4_Win_PL.Controls
{
    partial class FixSystemPersonCtl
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
            this.lblItem = new System.Windows.Forms.Label();
            this.cboItem = new System.Windows.Forms.ComboBox();
            this.lblUsage = new System.Windows.Forms.Label();
            this.lblReplacement = new System.Windows.Forms.Label();
            this.cboReplacement = new System.Windows.Forms.ComboBox();
            this.chkKeepCode = new System.Windows.Forms.CheckBox();
            this.btnReplace = new System.Windows.Forms.Button();
            this.btnClose = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // lblItem
            // 
            this.lblItem.Location = new System.Drawing.Point(6, 8);
            this.lblItem.Name = "lblItem";
            this.lblItem.Size = new System.Drawing.Size(110, 20);
            this.lblItem.Text = "Item to fix:";
            // 
            // cboItem
            // 
            this.cboItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboItem.Location = new System.Drawing.Point(120, 6);
            this.cboItem.Name = "cboItem";
            this.cboItem.Size = new System.Drawing.Size(300, 21);
            this.cboItem.TabIndex = 0;
            // 
            // lblUsage
            // 
            this.lblUsage.Location = new System.Drawing.Point(120, 32);
            this.lblUsage.Name = "lblUsage";
            this.lblUsage.Size = new System.Drawing.Size(400, 44);
            // 
            // lblReplacement
            // 
            this.lblReplacement.Location = new System.Drawing.Point(6, 84);
            this.lblReplacement.Name = "lblReplacement";
            this.lblReplacement.Size = new System.Drawing.Size(110, 20);
            this.lblReplacement.Text = "Replace with:";
            // 
            // cboReplacement
            // 
            this.cboReplacement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboReplacement.Location = new System.Drawing.Point(120, 82);
            this.cboReplacement.Name = "cboReplacement";
            this.cboReplacement.Size = new System.Drawing.Size(300, 21);
            this.cboReplacement.TabIndex = 1;
            // 
            // chkKeepCode
            // 
            this.chkKeepCode.Location = new System.Drawing.Point(120, 108);
            this.chkKeepCode.Name = "chkKeepCode";
            this.chkKeepCode.Size = new System.Drawing.Size(360, 20);
            this.chkKeepCode.TabIndex = 2;
            this.chkKeepCode.Text = "Give the replacement this item's code";
            // 
            // btnReplace
            // 
            this.btnReplace.Location = new System.Drawing.Point(120, 134);
            this.btnReplace.Name = "btnReplace";
            this.btnReplace.Size = new System.Drawing.Size(90, 25);
            this.btnReplace.TabIndex = 3;
            this.btnReplace.Text = "Replace";
            this.btnReplace.Click += new System.EventHandler(this.btnReplace_Click);
            // 
            // btnClose
            // 
            this.btnClose.Location = new System.Drawing.Point(220, 134);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(90, 25);
            this.btnClose.TabIndex = 4;
            this.btnClose.Text = "Close";
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // FixSystemPersonCtl
            // 
            this.Controls.Add(this.lblItem);
            this.Controls.Add(this.cboItem);
            this.Controls.Add(this.lblUsage);
            this.Controls.Add(this.lblReplacement);
            this.Controls.Add(this.cboReplacement);
            this.Controls.Add(this.chkKeepCode);
            this.Controls.Add(this.btnReplace);
            this.Controls.Add(this.btnClose);
            this.Name = "FixSystemPersonCtl";
            this.Size = new System.Drawing.Size(538, 171);
            this.ResumeLayout(false);
        }
        #endregion

        private System.Windows.Forms.Label lblItem;
        private System.Windows.Forms.ComboBox cboItem;
        private System.Windows.Forms.Label lblUsage;
        private System.Windows.Forms.Label lblReplacement;
        private System.Windows.Forms.ComboBox cboReplacement;
        private System.Windows.Forms.CheckBox chkKeepCode;
        private System.Windows.Forms.Button btnReplace;
        private System.Windows.Forms.Button btnClose;
    }
}

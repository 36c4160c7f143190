namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    partial class BehavEntryCtl
    {
        #region Component Designer generated code
        private void InitializeComponent()
        {
            this.lblType = new System.Windows.Forms.Label();
            this.ddlType = new System.Windows.Forms.ComboBox();
            this.SuspendLayout();
            // 
            // lblType
            // 
            this.lblType.AutoSize = true;
            this.lblType.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblType.Location = new System.Drawing.Point(4, 34);
            this.lblType.Name = "lblType";
            this.lblType.Text = "Type:";
            // 
            // ddlType
            // 
            this.ddlType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlType.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlType.Location = new System.Drawing.Point(100, 32);
            this.ddlType.Name = "ddlType";
            this.ddlType.Size = new System.Drawing.Size(200, 24);
            this.ddlType.TabIndex = 5;
            // 
            // BehavEntryCtl
            // 
            this.pnlChoices.Controls.Add(this.lblType);
            this.pnlChoices.Controls.Add(this.ddlType);
            this.Name = "BehavEntryCtl";
            this.ResumeLayout(false);
        }
        #endregion

        private System.Windows.Forms.Label lblType;
        public System.Windows.Forms.ComboBox ddlType;
    }
}

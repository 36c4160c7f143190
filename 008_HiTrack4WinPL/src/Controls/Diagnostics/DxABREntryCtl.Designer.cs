namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    partial class DxABREntryCtl
    {
        #region Component Designer generated code
        private void InitializeComponent()
        {
            this.lblStimulus = new System.Windows.Forms.Label();
            this.ddlStimulus = new System.Windows.Forms.ComboBox();
            this.lblScale = new System.Windows.Forms.Label();
            this.ddlScale = new System.Windows.Forms.ComboBox();
            this.SuspendLayout();
            // 
            // lblStimulus
            // 
            this.lblStimulus.AutoSize = true;
            this.lblStimulus.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblStimulus.Location = new System.Drawing.Point(4, 34);
            this.lblStimulus.Name = "lblStimulus";
            this.lblStimulus.Text = "Stimulus:";
            // 
            // ddlStimulus
            // 
            this.ddlStimulus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlStimulus.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlStimulus.Location = new System.Drawing.Point(100, 32);
            this.ddlStimulus.Name = "ddlStimulus";
            this.ddlStimulus.Size = new System.Drawing.Size(150, 24);
            this.ddlStimulus.TabIndex = 5;
            // 
            // lblScale
            // 
            this.lblScale.AutoSize = true;
            this.lblScale.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblScale.Location = new System.Drawing.Point(4, 62);
            this.lblScale.Name = "lblScale";
            this.lblScale.Text = "Scale:";
            // 
            // ddlScale
            // 
            this.ddlScale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlScale.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlScale.Location = new System.Drawing.Point(100, 60);
            this.ddlScale.Name = "ddlScale";
            this.ddlScale.Size = new System.Drawing.Size(150, 24);
            this.ddlScale.TabIndex = 6;
            // 
            // DxABREntryCtl
            // 
            this.pnlChoices.Controls.Add(this.lblStimulus);
            this.pnlChoices.Controls.Add(this.ddlStimulus);
            this.pnlChoices.Controls.Add(this.lblScale);
            this.pnlChoices.Controls.Add(this.ddlScale);
            this.Name = "DxABREntryCtl";
            this.ResumeLayout(false);
        }
        #endregion

        private System.Windows.Forms.Label lblStimulus;
        public System.Windows.Forms.ComboBox ddlStimulus;
        private System.Windows.Forms.Label lblScale;
        public System.Windows.Forms.ComboBox ddlScale;
    }
}

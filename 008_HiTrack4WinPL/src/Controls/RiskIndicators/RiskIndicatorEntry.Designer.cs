namespace HiTrack_4_Win_PL.Controls.RiskIndicators
{
    partial class RiskIndicatorEntry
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
            this.lblIndicator = new System.Windows.Forms.Label();
            this.rdoYes = new System.Windows.Forms.RadioButton();
            this.rdoNo = new System.Windows.Forms.RadioButton();
            this.txtDetails = new System.Windows.Forms.TextBox();
            this.SuspendLayout();
            // 
            // lblIndicator
            // 
            this.lblIndicator.Location = new System.Drawing.Point(20, 2);
            this.lblIndicator.Name = "lblIndicator";
            this.lblIndicator.Size = new System.Drawing.Size(300, 20);
            this.lblIndicator.TabIndex = 0;
            // 
            // rdoYes
            // 
            this.rdoYes.Location = new System.Drawing.Point(340, 2);
            this.rdoYes.Name = "rdoYes";
            this.rdoYes.Size = new System.Drawing.Size(20, 20);
            this.rdoYes.TabIndex = 1;
            // 
            // rdoNo
            // 
            this.rdoNo.Location = new System.Drawing.Point(388, 2);
            this.rdoNo.Name = "rdoNo";
            this.rdoNo.Size = new System.Drawing.Size(20, 20);
            this.rdoNo.TabIndex = 2;
            // 
            // txtDetails
            // 
            this.txtDetails.Location = new System.Drawing.Point(432, 1);
            this.txtDetails.MaxLength = 255;
            this.txtDetails.Name = "txtDetails";
            this.txtDetails.Size = new System.Drawing.Size(260, 20);
            this.txtDetails.TabIndex = 3;
            // 
            // RiskIndicatorEntry
            // 
            this.Controls.Add(this.lblIndicator);
            this.Controls.Add(this.rdoYes);
            this.Controls.Add(this.rdoNo);
            this.Controls.Add(this.txtDetails);
            this.Name = "RiskIndicatorEntry";
            this.Size = new System.Drawing.Size(700, 24);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        #endregion

        private System.Windows.Forms.Label lblIndicator;
        private System.Windows.Forms.RadioButton rdoYes;
        private System.Windows.Forms.RadioButton rdoNo;
        private System.Windows.Forms.TextBox txtDetails;
    }
}

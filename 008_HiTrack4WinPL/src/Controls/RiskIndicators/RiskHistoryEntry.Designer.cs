namespace HiTrack_4_Win_PL.Controls.RiskIndicators
{
    partial class RiskHistoryEntry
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
            this.components = new System.ComponentModel.Container();
            this.lblValue = new System.Windows.Forms.Label();
            this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
            this.SuspendLayout();
            // 
            // lblValue
            // 
            this.lblValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lblValue.Dock = System.Windows.Forms.DockStyle.Fill;
            this.lblValue.Name = "lblValue";
            this.lblValue.TabIndex = 0;
            this.lblValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // RiskHistoryEntry
            // 
            this.Controls.Add(this.lblValue);
            this.Name = "RiskHistoryEntry";
            this.Size = new System.Drawing.Size(98, 36);
            this.ResumeLayout(false);
        }
        #endregion

        private System.Windows.Forms.Label lblValue;
        private System.Windows.Forms.ToolTip toolTip1;
    }
}

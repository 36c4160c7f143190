namespace HiTrack_4_Win_PL.Forms
{
    partial class BabyPictureForm
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.GroupBox gbxDetail;
        private System.Windows.Forms.Label lblDetail;
        private System.Windows.Forms.TabControl tabSections;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.gbxDetail = new System.Windows.Forms.GroupBox();
            this.lblDetail = new System.Windows.Forms.Label();
            this.tabSections = new System.Windows.Forms.TabControl();
            this.MainPanel.SuspendLayout();
            this.gbxDetail.SuspendLayout();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.tabSections);
            this.MainPanel.Controls.Add(this.gbxDetail);
            this.MainPanel.Size = new System.Drawing.Size(760, 600);
            // 
            // gbxDetail
            // 
            this.gbxDetail.Controls.Add(this.lblDetail);
            this.gbxDetail.Dock = System.Windows.Forms.DockStyle.Top;
            this.gbxDetail.Location = new System.Drawing.Point(0, 0);
            this.gbxDetail.Name = "gbxDetail";
            this.gbxDetail.Size = new System.Drawing.Size(760, 216);
            this.gbxDetail.TabIndex = 0;
            this.gbxDetail.TabStop = false;
            this.gbxDetail.Text = "Baby";
            // 
            // lblDetail
            // 
            this.lblDetail.Dock = System.Windows.Forms.DockStyle.Fill;
            this.lblDetail.Font = new System.Drawing.Font("Arial", 9.75F);
            this.lblDetail.Name = "lblDetail";
            this.lblDetail.TabIndex = 0;
            // 
            // tabSections
            // 
            this.tabSections.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabSections.Location = new System.Drawing.Point(0, 216);
            this.tabSections.Name = "tabSections";
            this.tabSections.SelectedIndex = 0;
            this.tabSections.Size = new System.Drawing.Size(760, 384);
            this.tabSections.TabIndex = 1;
            // 
            // BabyPictureForm
            // 
            this.ClientSize = new System.Drawing.Size(760, 600);
            this.Name = "BabyPictureForm";
            this.MainPanel.ResumeLayout(false);
            this.gbxDetail.ResumeLayout(false);
            this.ResumeLayout(false);
        }

        #endregion
    }
}

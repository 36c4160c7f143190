namespace HiTrack_4_Win_PL.Controls
{
    partial class MergeTogether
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
            this.chkCombine = new System.Windows.Forms.CheckBox();
            this.lblBabyA = new System.Windows.Forms.Label();
            this.lblBabyB = new System.Windows.Forms.Label();
            this.btnCombine = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // chkCombine
            // 
            this.chkCombine.Location = new System.Drawing.Point(2, 8);
            this.chkCombine.Name = "chkCombine";
            this.chkCombine.Size = new System.Drawing.Size(80, 22);
            this.chkCombine.TabIndex = 0;
            this.chkCombine.Text = "Combine";
            this.chkCombine.CheckedChanged += new System.EventHandler(this.chkCombine_CheckedChanged);
            // 
            // lblBabyA
            // 
            this.lblBabyA.Location = new System.Drawing.Point(84, 1);
            this.lblBabyA.Name = "lblBabyA";
            this.lblBabyA.Size = new System.Drawing.Size(160, 17);
            // 
            // lblBabyB
            // 
            this.lblBabyB.Location = new System.Drawing.Point(84, 19);
            this.lblBabyB.Name = "lblBabyB";
            this.lblBabyB.Size = new System.Drawing.Size(160, 17);
            // 
            // btnCombine
            // 
            this.btnCombine.Enabled = false;
            this.btnCombine.Location = new System.Drawing.Point(248, 6);
            this.btnCombine.Name = "btnCombine";
            this.btnCombine.Size = new System.Drawing.Size(64, 25);
            this.btnCombine.TabIndex = 1;
            this.btnCombine.Text = "Go";
            this.btnCombine.Click += new System.EventHandler(this.btnCombine_Click);
            // 
            // MergeTogether
            // 
            this.Controls.Add(this.chkCombine);
            this.Controls.Add(this.lblBabyA);
            this.Controls.Add(this.lblBabyB);
            this.Controls.Add(this.btnCombine);
            this.Name = "MergeTogether";
            this.Size = new System.Drawing.Size(316, 37);
            this.ResumeLayout(false);
        }
        #endregion

        private System.Windows.Forms.CheckBox chkCombine;
        private System.Windows.Forms.Label lblBabyA;
        private System.Windows.Forms.Label lblBabyB;
        private System.Windows.Forms.Button btnCombine;
    }
}

namespace HiTrack_4_Win_PL.Controls.Settings
{
    partial class UserPassword
    {
        private System.ComponentModel.IContainer components = null;
        private HiTrack_4_Win_PL.Controls.ChangePassword changePassword1;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        private void InitializeComponent()
        {
            this.changePassword1 = new HiTrack_4_Win_PL.Controls.ChangePassword();
            this.SuspendLayout();
            // 
            // changePassword1
            // 
            this.changePassword1.Location = new System.Drawing.Point(8, 8);
            this.changePassword1.Name = "changePassword1";
            this.changePassword1.Size = new System.Drawing.Size(376, 352);
            this.changePassword1.TabIndex = 0;
            // 
            // UserPassword
            // 
            this.Controls.Add(this.changePassword1);
            this.Name = "UserPassword";
            this.Size = new System.Drawing.Size(400, 376);
            this.ResumeLayout(false);
        }

        #endregion
    }
}

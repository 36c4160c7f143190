namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    partial class OAECtl
    {
        #region Component Designer generated code
        private void InitializeComponent()
        {
            this.SuspendLayout();
            // 
            // OAECtl
            // 
            this.Name = "OAECtl";
            this.ResumeLayout(false);
        }
        #endregion
    }
}

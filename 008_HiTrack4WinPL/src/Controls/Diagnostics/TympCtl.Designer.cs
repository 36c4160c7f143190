namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    partial class TympCtl
    {
        #region Component Designer generated code
        private void InitializeComponent()
        {
            this.SuspendLayout();
            // 
            // TympCtl
            // 
            this.Name = "TympCtl";
            this.ResumeLayout(false);
        }
        #endregion
    }
}

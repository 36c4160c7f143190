namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    partial class DxABRCtl
    {
        #region Component Designer generated code
        private void InitializeComponent()
        {
            this.SuspendLayout();
            // 
            // DxABRCtl
            // 
            this.Name = "DxABRCtl";
            this.ResumeLayout(false);
        }
        #endregion
    }
}

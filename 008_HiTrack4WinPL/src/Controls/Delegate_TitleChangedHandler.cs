using System; using System.Collections.Generic; using System.Linq; using System.Text;

namespace HiTrack_4_Win_PL.Controls
{
    // delegate for UC_Lab_Tests to communicate with UC_Diagnostics_ddls
    public delegate void VariableValueModified();
}

namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    // delegate for UC_Vendor_Master to communicate title change with the Window_
    public delegate void TitleChangedHandler(object sender, TitleChangedArgs e);
}

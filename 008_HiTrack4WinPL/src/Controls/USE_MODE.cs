using System; using System.Collections.Generic; using System.Linq; using System.Text; using System.Reflection; using System.Windows; using System.Windows.Controls; using Xceed.Wpf.DataGrid; using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary> Enum for specifying a contact page's USE MODE.
    /// 
    /// contact_for_party indicates the contact is to be selected for user choice (in contrast to the other use modes).
    /// 
    /// system_use indicates the contact is automatcially retrieved from a predefined key value (in contrast to the other use modes). </summary>
    /// 
    /// hitrack_user indicates the contact will be associated with a HiTrack user record (as opposed to being a contact for a participant). 
    public enum USE_MODE { CONTACT_FOR_PARTY = 1, SYSTEM_USE = 2, HITRACK_USER = 3 }
}

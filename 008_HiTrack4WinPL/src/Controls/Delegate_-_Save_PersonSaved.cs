using System; using System.Collections.Generic; using System.Linq; using System.Text;

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary>
    /// Subscribers get no arguments, so they cannot tell from the call what was saved.
    /// </summary>
    public delegate void Save();
    public delegate void PropertiesSaved();
    public delegate void RTFImported_delg();
}

namespace HiTrack_4_Win_PL.Controls.Contact
{
    public delegate void AddEditOpened();

    /// <summary>
    /// The flag tells subscribers whether anything changed before the add or edit closed.
    /// </summary>
    public delegate void AddEditClosed(bool changes_were_made);

    // this is used as a way for the card page (which is dominated by the tab control) to manage loading/unloading tabs when a contact is saved
    public delegate void PersonSaved(bool need_to_rebind_ddls);
}

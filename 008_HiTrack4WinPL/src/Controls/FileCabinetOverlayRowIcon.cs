/*
 * Enum for the open-or-closed folder icon of an overlay row.
 */
using System; using System.Collections.Generic; using System.Linq; using System.Text; using System.Windows; using System.Windows.Controls; using System.Windows.Input; using System.Windows.Media; using HiTrack_4_Win_PL.Common;


namespace HiTrack_4_Win_PL.Controls
{
    /// <summary>
    /// OpenFolder is 0, the default.
    /// </summary>
    public enum FileCabinetOverlayRowIcon { OpenFolder, ClosedFolder }
}

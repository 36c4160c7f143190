/*
 * Enum telling whether an overlay needs action.
 */
using System; using System.Collections.Generic; using System.Linq; using System.Text; using System.IO; using System.Windows; using System.Windows.Controls;  using System.Windows.Media;  using System.Windows.Input;  using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// NoAction is 0, so unset values mean no action.
    /// </summary>
    public enum FileCabinetOverlayTypes { NoAction, ActionNeeded }
}

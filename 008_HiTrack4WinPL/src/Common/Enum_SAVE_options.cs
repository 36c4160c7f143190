/*
 * Two enums selecting add or edit, and save or ignore.
 */
using System; using System.Collections.Generic; using System.Linq; using System.Text; using System.IO;

namespace HiTrack_4_Win_PL.Common
{
    #region Enum for SAVE_MODE
    /// <summary>
    /// Starting at 1 leaves the default 0 unnamed.
    /// </summary>
    public enum SAVE_MODE  {  Add = 1, Edit = 2 }
    #endregion

    #region Enum for SAVE_SETTINGS_MODE
    public enum SAVE_SETTINGS_MODE { SAVE = 1, IGNORE = 2 }
    #endregion
}

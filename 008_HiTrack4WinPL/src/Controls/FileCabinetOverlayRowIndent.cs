/*
 * Three overlay-row indent depths; unassigned values default to Level1.
 */
namespace HiTrack_4_Win_PL.Controls
{
    public enum FileCabinetOverlayRowIndent { Level1, Level2, Level3 }
}

/*
 * Enum choosing whether a contact relation concerns a baby or a facility.
 */
using System; using System.Collections.Generic; using System.Linq; using System.Text; using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Controls.Contact
{
    public enum RELATION_MODE { BABY = 23, FACILITY = 56 }
}

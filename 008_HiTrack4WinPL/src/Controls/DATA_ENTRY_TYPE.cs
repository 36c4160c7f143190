using System; using System.Collections.Generic; using System.Linq; using System.Text;

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary>
    /// Enum for specifying data entry type.
    /// 
    /// PERSON = show UC_Person
    /// 
    /// ORGANIZATION = show UC_Organization 
    /// </summary>
    public enum DATA_ENTRY_TYPE { PERSON = 1, ORGANIZATION = 2 }
}

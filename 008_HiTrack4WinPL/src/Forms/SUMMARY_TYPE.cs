/*
 * Enum naming five summary and report kinds; FLOWCHART is 0, the default.
 */
using System; using System.Collections.Generic; using System.Linq; using System.Text;

namespace HiTrack_4_Win_PL.Forms
{
    public enum SUMMARY_TYPE { FLOWCHART, HOSPITAL_SUMMARY, QUARTERLY_REPORT, TECHNOLOGY_REPORT, MILESTONES_REPORT }
}

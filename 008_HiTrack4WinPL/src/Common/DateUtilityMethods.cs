/*
 * Checks a start and end date against today and each other, showing an information message for the
 * first rule broken and returning false.
 */
using System;

namespace HiTrack_4_Win_PL.Common
{
    public class DateUtilityMethods : CommonUtilityMethods
    {
        /// <summary>
        /// Only the date parts are compared, so times are ignored: a start at 23:00 and an end at
        /// 08:00 on the same day pass.
        /// </summary>
        public static bool AreValidDates(DateTime start_date, DateTime end_date)
        {
            if (start_date.Date > DateTime.Today)
            {
                CommonUtilityMethods.DisplayMessage("Start Date cannot be later than today's date: " 
                    + DateTime.Now.ToShortDateString());
                return false;
            }
            else if (end_date.Date > DateTime.Today)
            {
                CommonUtilityMethods.DisplayMessage("End Date cannot be later than today's date: " 
                    + DateTime.Now.ToShortDateString());
                return false;
            }
            else if (start_date.Date > end_date.Date)
            {
                CommonUtilityMethods.DisplayMessage(" Start Date cannot be later than the End Date");
                return false;
            }
            else return true;
        }
        
    }
}

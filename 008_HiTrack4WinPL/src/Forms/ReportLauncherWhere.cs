using System;
using System.Data;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Where-clause and criteria pieces shared by the early intervention, hearing loss, summary and
    /// user defined report launchers: the general and advanced conditions joined, restricted to the
    /// current facility and, unless the facility's setting includes them, without babies needing
    /// inpatient screening.
    /// </summary>
    internal static class ReportLauncherWhere
    {
        /// <summary>
        /// Joins the non-empty parts with " AND " and appends the facility and inpatient
        /// restrictions on dbo.vwBabyFullForFacility.
        /// </summary>
        public static string Combine(params string[] parts)
        {
            string where = "";
            foreach (string part in parts)
            {
                if (part == null || part == "") continue;
                where = (where == "") ? part : where + " AND " + part;
            }
            if (where != "") where += " AND ";
            where += " dbo.vwBabyFullForFacility.facility_id = '" + MainForm.Session.Facility.Id.ToString() + "'";
            if (!IncludeIPBabies())
                where += HiTrack_4.BusinessLayer.Common.GenerateExcludeIPBabiesWhereClause("dbo.vwBabyFullForFacility", MainForm.Session.Facility.Id);
            return where;
        }

        /// <summary>
        /// True when the facility's Include_IP_Babies_in_Reports setting is exactly "Y".
        /// </summary>
        public static bool IncludeIPBabies()
        {
            bool useDefaultFacility = false;
            string value = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports",
                MainForm.Session.Facility.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref useDefaultFacility);
            return value == "Y";
        }

        /// <summary>
        /// The criteria table printed on a report: criteriaName and criteriaValue.
        /// </summary>
        public static DataSet NewCriteriaDataSet()
        {
            DataSet ds = new DataSet();
            ds.Tables.Add("criteria");
            ds.Tables["criteria"].Columns.Add("criteriaName", typeof(string));
            ds.Tables["criteria"].Columns.Add("criteriaValue", typeof(string));
            return ds;
        }
    }
}

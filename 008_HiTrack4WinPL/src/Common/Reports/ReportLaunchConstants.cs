/*
 * Holds the table and column names that report launcher forms share with the data sets they read
 * or build. Each TABLE_NAME, DISPLAY_NAME and VALUE_NAME triple names a lookup table in a
 * drop-down data set, along with the columns bound as the shown text and the value. The criteria
 * classes name the tables that collect chosen criteria for printing, and reportFilterName holds
 * readable filter labels.
 */
namespace HiTrack_4_Win_PL.Common.Reports
{
	public class RiskIndicatorConstants
	{
		public const string TABLE_NAME = "risk_indicator";
		public const string DISPLAY_NAME = "label";
		public const string VALUE_NAME = "id";

		public RiskIndicatorConstants()
		{
		}
	}

	public class ActionTypeConstants
	{
		public const string TABLE_NAME = "Action_Type";
		public const string DISPLAY_NAME = "description";
		public const string VALUE_NAME = "code";

		public ActionTypeConstants()
		{
		}
	}

	public class SortByConstants
	{
		/// <summary>
		/// ReportLauncherOutp binds its sort drop-down to the table of this name in the data set
		/// from getReportDDL, so the two names must match.
		/// </summary>
		public const string TABLE_NAME = "sortBy";
		public const string DISPLAY_NAME = "name";
		public const string VALUE_NAME = "value";

		public SortByConstants()
		{
		}

	}
	public class reportCriteria
	{
		public reportCriteria()
		{
		}		
		/// <summary>
		/// criteria() in ReportLauncherOutp creates a table with this name and two string columns,
		/// then fills it with criterion name and value rows.
		/// </summary>
		public static readonly string tblName = "criteria";
		public static readonly string firstColumnName = "criteriaName";
		public static readonly string SecondColumnName = "criteriaValue";
	}
	public class reportAdvCriteria 
	{
		public reportAdvCriteria()
		{
		}		
		/// <summary>
		/// advCriteria() builds a one-column table under this name for the extra-condition
		/// descriptions.
		/// </summary>
		public static readonly string tblName = "advCriteria";
		public static readonly string firstColumnName = "criteriaDesc";
	}

	public class reportFilterName
	{
		public reportFilterName()
		{
		}
		public static readonly string baby_birthdate = "Baby Birthdate";
		public static readonly string inp_date = "Inpatient Screening Date";
		public static readonly string outp_date = "Outpatient Screening Date";
		public static readonly string entered_date = "Enter Date";
		public static readonly string birth_facility = "Birth Facility";
		public static readonly string inp_site = "Inpatient Screening Site";
		public static readonly string nursery = "Nursery";
		public static readonly string inp_status = "Inpatient Status";
		public static readonly string outp_status = "Outpatient Status";
		public static readonly string risk_indicator = "Risk Indicator";
	}

}

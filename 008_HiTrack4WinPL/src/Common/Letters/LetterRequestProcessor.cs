using System;
using System.Data;

using HiTrack_4;
using HiTrack_4.BusinessLayer;


namespace HiTrack_4_Win_PL.Common.Letters
{
	/// <summary>
	/// Summary description for LetterRequestProcessor.
	/// </summary>
	public class LetterRequestProcessor
	{

		public static DataTable FetchLetterRequests(LetterGenerator letter_generator, 
																 Guid facility_id, Guid protocol_state_id)
		{
			DataSet ds = letter_generator.LettersForBabyState(facility_id, protocol_state_id);

			DataTable dt = ds.Tables[LetterRequestConstants.MAPPING_NAME];

			//add the Generate Check box Column 
			DataColumn col = new DataColumn("Generate", typeof(bool));              
			// Every row, existing or added later, starts unchecked and with an empty contact-name
			// string.
			col.DefaultValue = false;
			dt.Columns.Add(col);                                       

			//Add the extra column for the contacts names
			DataColumn col2 = new DataColumn("contacts_names", typeof(string));              
			col2.DefaultValue = string.Empty;
			dt.Columns.Add(col2);    

			return dt;
		}

	}//class
}//namespace

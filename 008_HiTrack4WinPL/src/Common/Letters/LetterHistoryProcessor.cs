/*
 * Fetches one party's letter history between two dates for the Letter History grid. The baby and
 * facility entry points each fix the party code and share one private path. That path asks the
 * LetterGenerator for a DataSet, takes the table named by LetterHistoryConstants.MAPPING_NAME and
 * appends a boolean Resend column that starts unchecked.
 */
using System;
using System.Data;

using HiTrack_4.BusinessLayer;


namespace HiTrack_4_Win_PL.Common.Letters
{
	/// <summary>
	/// Summary description for LetterHistoryProcessor.
	/// </summary>
	public class LetterHistoryProcessor
	{

		public static DataTable FetchLetterHistoryForBaby(LetterGenerator letter_generator, Guid baby_id,
			DateTime start_date, DateTime end_date)
		{
			return FetchLetterHistoryForParty(letter_generator, LetterUtilities.BABY, baby_id, start_date, end_date);
		}
		
		public static DataTable FetchLetterHistoryForFacility(LetterGenerator letter_generator, Guid facility_id,
			DateTime start_date, DateTime end_date)
		{
			return FetchLetterHistoryForParty(letter_generator, LetterUtilities.FACILITY, facility_id, start_date, end_date);
		}
		private static DataTable FetchLetterHistoryForParty(LetterGenerator letter_generator, string party_type, 
			Guid party_id, DateTime start_date, DateTime end_date)
		{
			DataSet ds = letter_generator.LetterHistory(party_type, party_id, start_date, end_date);

			// The generator's DataSet must contain a table with this name, or the lookup gives
			// null.
			DataTable dt = ds.Tables[LetterHistoryConstants.MAPPING_NAME];

			//add the Resend Check box Column 
			DataColumn col = new DataColumn("Resend", typeof(bool));              
			col.DefaultValue = false;
			dt.Columns.Add(col); 
	
			return dt;
		}

	
	}//class
}//namespace

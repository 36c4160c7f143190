namespace HiTrack_4_Win_PL.Common.Letters
{
	/// <summary>
	/// for datagrid on Letter History Form
	/// </summary>
	public class LetterHistoryConstants
	{
		public const string MAPPING_NAME = "Letter_History";
		/// <summary>
		/// Generation date column. Null values display as "(not gen'd)".
		/// </summary>
		public const string ARCHIVE_DATE = "Letter_Copy_Generated_On";
		/// <summary>
		/// This is a column position, not a column name.
		/// </summary>
		public const int LETTER_COPY_ID = 0;
	}
}

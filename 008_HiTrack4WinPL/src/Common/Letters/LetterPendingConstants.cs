namespace HiTrack_4_Win_PL.Common.Letters
{
	/// <summary>
	/// for datagrid on Pending Letters Form 
	/// 
	/// </summary>
	public class LetterPendingConstants
	{
		/// <summary>
		/// Name of the pending-letters table in the generator's dataset.
		/// </summary>
		public const string MAPPING_NAME = "procPendingLetters";
		public const string LETTER_COPY_ID = "Letter_Copy_ID";
	}
}

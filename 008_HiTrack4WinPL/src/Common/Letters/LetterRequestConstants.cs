namespace HiTrack_4_Win_PL.Common.Letters
{
	/// <summary>
	/// for datagrid on Request Letters Form 
	/// 
	/// </summary>
	public class LetterRequestConstants
	{
		/// <summary>
		/// Name of the requestable-letters table in the generator's dataset.
		/// </summary>
		public const string MAPPING_NAME = "Letter_Is_For_State_And_Baby_Role";
	}
}

namespace HiTrack_4_Win_PL.Common
{
	/// <summary>
	/// Texts shared by the program's message boxes.
	/// </summary>
	public class MessageDisplay
	{
		public const string ApplicationName = "HI*TRACK";
	}
}

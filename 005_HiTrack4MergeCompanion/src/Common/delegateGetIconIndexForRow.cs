namespace HiTrack_4_MergeCompanion.Common {
	/// <summary>
	/// Gives DataGridIconTextColumn the index in its ImageList of the icon to draw for a row.
	/// </summary>
	public delegate int delegateGetIconIndexForRow(int rowNum);
}

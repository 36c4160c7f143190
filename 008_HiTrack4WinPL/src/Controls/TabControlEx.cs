using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace HiTrack_4_Win_PL.Controls
{
	/// <summary>
	/// A TabControl that asks before the selected tab changes: a SelectedIndexChanging handler
	/// that sets Cancel keeps the current tab.
	/// </summary>
	public class TabControlEx : TabControl
	{
		public delegate void SelectedIndexChangingEventHandler(object sender, CancelEventArgs e);
		public event SelectedIndexChangingEventHandler SelectedIndexChanging;

		protected override void OnSelecting(TabControlCancelEventArgs e)
		{
			// Only a change made by the user is asked about; the tab being left is still selected.
			if (SelectedIndexChanging != null && e.Action == TabControlAction.Selecting && e.TabPageIndex != this.SelectedIndex)
			{
				CancelEventArgs args = new CancelEventArgs();
				SelectedIndexChanging(this, args);
				if (args.Cancel)
				{
					e.Cancel = true;
					return;
				}
			}
			base.OnSelecting(e);
		}
	}
}

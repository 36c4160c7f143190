using System;
using System.Windows.Forms;

namespace HiTrack_4_Win_PL.Controls
{
	public class FileFolderCtl : UserControl
	{
	}
}

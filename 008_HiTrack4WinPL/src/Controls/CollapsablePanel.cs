using System;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Controls
{
	/// <summary>
	/// A titled section whose content can be folded away: the title button toggles IsCollapsed.
	/// Expanded, the panel is the title plus Maximum_Display_Height high; collapsed, only the
	/// title shows. Row_Height is the owner's size unit for one row of entries.
	/// </summary>
	public class CollapsablePanel : UserControl
	{
		private const int BUTTON_HEIGHT = 25;

		private Button btnTitle;
		private Panel pnlContent;
		private bool isCollapsed;
		private int maximumDisplayHeight = 100;
		private int rowHeight = 100;

		public CollapsablePanel()
		{
			InitializeComponent();
		}

		private void InitializeComponent()
		{
			this.btnTitle = new Button();
			this.pnlContent = new Panel();
			this.SuspendLayout();
			// 
			// btnTitle
			// 
			this.btnTitle.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.buttoncolor);
			this.btnTitle.Dock = DockStyle.Top;
			this.btnTitle.FlatStyle = FlatStyle.Flat;
			this.btnTitle.Font = new Font("Arial", 9F, FontStyle.Bold);
			this.btnTitle.Height = BUTTON_HEIGHT;
			this.btnTitle.Name = "btnTitle";
			this.btnTitle.TabIndex = 0;
			this.btnTitle.TextAlign = ContentAlignment.MiddleLeft;
			this.btnTitle.Click += new EventHandler(btnTitle_Click);
			// 
			// pnlContent
			// 
			this.pnlContent.Dock = DockStyle.Fill;
			this.pnlContent.Name = "pnlContent";
			this.pnlContent.TabIndex = 1;
			// 
			// CollapsablePanel
			// 
			this.Controls.Add(this.pnlContent);
			this.Controls.Add(this.btnTitle);
			this.Name = "CollapsablePanel";
			this.ResumeLayout(false);
		}

		/// <summary>The panel the owner fills with the section's controls.</summary>
		public Panel ContentPane
		{
			get { return pnlContent; }
		}

		public string Button_Text
		{
			get { return btnTitle.Text; }
			set { btnTitle.Text = value; }
		}

		public bool IsCollapsed
		{
			get { return isCollapsed; }
			set
			{
				isCollapsed = value;
				pnlContent.Visible = !value;
				this.Height = value ? BUTTON_HEIGHT : BUTTON_HEIGHT + maximumDisplayHeight;
			}
		}

		/// <summary>Height of the content while expanded.</summary>
		public int Maximum_Display_Height
		{
			get { return maximumDisplayHeight; }
			set { maximumDisplayHeight = value; }
		}

		public int Row_Height
		{
			get { return rowHeight; }
			set { rowHeight = value; }
		}

		private void btnTitle_Click(object sender, EventArgs e)
		{
			this.IsCollapsed = !this.IsCollapsed;
		}
	}
}

using System;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
	/// <summary>
	/// Base of the screens shown in the content area between the side panels. Derived screens put
	/// their controls on MainPanel, keep their saved choices in manager, and answer ValidateForm when
	/// the user navigates away.
	/// </summary>
	public class TemplateForm : Form
	{
		protected System.Windows.Forms.Panel MainPanel;
		protected SettingsManager manager;
		protected SAVE_SETTINGS_MODE mode;

		public TemplateForm()
		{
			InitializeComponent();
		}

		/// <summary>
		/// Called before the screen is left; false keeps the user on it.
		/// </summary>
		public virtual bool ValidateForm()
		{
			return true;
		}

		private void InitializeComponent()
		{
			this.MainPanel = new System.Windows.Forms.Panel();
			this.SuspendLayout();
			// 
			// MainPanel
			// 
			this.MainPanel.AutoScroll = true;
			this.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill;
			this.MainPanel.Location = new System.Drawing.Point(0, 0);
			this.MainPanel.Name = "MainPanel";
			this.MainPanel.TabIndex = 0;
			// 
			// TemplateForm
			// 
			this.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
			this.ControlBox = false;
			this.Controls.Add(this.MainPanel);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			// Navigator shows a screen at client size 0 before docking it; on Mono an auto-scrolling
			// panel smaller than its scroll bars throws, so the screen never gets that small.
			this.MinimumSize = new System.Drawing.Size(100, 100);
			this.Name = "TemplateForm";
			this.ShowInTaskbar = false;
			this.ResumeLayout(false);
		}
	}
}

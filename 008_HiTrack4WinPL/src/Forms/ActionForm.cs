/*
 * An MDI child form that hosts one file-folder control and passes its visibility, user-hidden
 * flag, messages and refresh straight through to that control. The constructor runs designer
 * layout, then creates the control hidden at the top-left corner, then applies the shared
 * application background color. Changing visibility also repaints the parent form's current child.
 */
using HiTrack_4_Win_PL.Common;
using System.Drawing;
using System.Drawing.Imaging;
using System.Windows.Forms;
using Xceed.Wpf.DataGrid;
using System.Windows;
using Microsoft.VisualBasic;

namespace HiTrack_4_Win_PL.Forms
{
	public class ActionForm : System.Windows.Forms.Form
	{
		private HiTrack_4_Win_PL.Controls.FileFolderCtl HTFileFolderCtl;
        public bool IsVisible = true;
        private System.ComponentModel.Container components = null;
		public ActionForm() : base()
		{
			//This call is required by the Windows Form Designer.
			InitializeComponent();
			// Runs after InitializeComponent so the control joins the finished layout; every
			// member below dereferences HTFileFolderCtl, so it must exist first.
			SetupFileFolder();
			this.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.appbackground);		}

        public bool FileFolderVisible
        {
            get
            {
                return HTFileFolderCtl.Visible;
            }
            set 
            {
                HTFileFolderCtl.Visible = value;
                // The cast requires MdiParent to be a MainForm; it throws if the form has no such
                // parent. Invalidating frmCurrent repaints it once the control shows or hides.
                MainForm obMainForm = (MainForm)this.MdiParent;
                if (obMainForm.frmCurrent != null)
                    obMainForm.frmCurrent.Invalidate();
            }
        }

        public bool FileFolderHiddenByUser
        {
            get
            {
                return HTFileFolderCtl.HiddenByUser;
            }
            set
            {
                HTFileFolderCtl.HiddenByUser = value;
            }
        }
        public void FileFolderRefresh()
        {
            HTFileFolderCtl.FileFolderRefresh();
        }
        public string FileFolderMessages
        {
            get
            {
                return HTFileFolderCtl.FileFolderMessages;
            }
            set
            {
                HTFileFolderCtl.FileFolderMessages = value;
            }
        }
		private void SetupFileFolder()
		{
			// Disposes any earlier control, which also removes it from Controls, so calling setup
			// again replaces the control instead of stacking a second one.
			if (HTFileFolderCtl != null) HTFileFolderCtl.Dispose();
			HTFileFolderCtl = new HiTrack_4_Win_PL.Controls.FileFolderCtl();
			HTFileFolderCtl.Visible = false;
			HTFileFolderCtl.Cursor = System.Windows.Forms.Cursors.Hand;
			HTFileFolderCtl.Location = new System.Drawing.Point(0, 0);
			HTFileFolderCtl.Name = "HTFileFolderCtl";
			HTFileFolderCtl.TabIndex = 0;
			this.Controls.Add(HTFileFolderCtl);
		}
		//Form overrides dispose to clean up the component list.
		protected override void Dispose(bool disposing)
		{
            if (disposing)
            {
                if (!(components == null))
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
		}

		//Required by the Windows Form Designer
		//Do not modify the following code.
		#region " Windows Form Designer generated code "
		private void InitializeComponent()
		{
			this.SuspendLayout();
			//
			//ActionForm
			//
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
			this.ClientSize = new System.Drawing.Size(248, 500);
			this.ControlBox = false;
			this.Font = new System.Drawing.Font("Arial", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,0);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.Name = "ActionForm";
			this.ResumeLayout(false);

		}
		#endregion
	}
}

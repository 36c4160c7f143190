/*
 * Hosts a baby basket control that fills this borderless form. The form exposes the control's
 * permission flags and passes add and refresh calls through to it. When a baby is picked in the
 * basket, it moves the main window to the baby list screen if needed and selects that baby there.
 * The form relies on its MdiParent being MainForm and on the main window's current form being a
 * BabyListForm after that navigation.
 */
using System;
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;


namespace HiTrack_4_Win_PL.Forms
{
	#region ActionForm Class
	public class RightDockedForm : System.Windows.Forms.Form
	{
		private HiTrack_4_Win_PL.Controls.BabyBasketCtl HTBabyBasketCtl;
		public bool IsVisible = true;
		private System.ComponentModel.Container components = null;

		
		#region Constructor, Init, Clean, BabyBasketProps

		public RightDockedForm()
		{
			InitializeComponent();
			SetupBabyBasket();
			this.BackColor = HiTrack_4_Win_PL.Common.CommonFunctions.GetHITRACKColor(HiTrack_4_Win_PL.Common.CommonFunctions.HITRACKColors.appbackground);
		}

		//------------------------------------------------------------
		public bool BabyBasketVisible
		{
			get
			{
				return HTBabyBasketCtl.Visible;
			}

			set
			{
				HTBabyBasketCtl.Visible = value;

				// Casting MdiParent requires that the form is already parented to MainForm. The
				// current form is invalidated so it repaints after the basket appears or
				// disappears.
				MainForm mainFm = (MainForm) MdiParent;
						
				if (mainFm.frmCurrent != null)
					mainFm.frmCurrent.Invalidate();
			}
		}

		//------------------------------------------------------------
		public bool BabyBasketAllowAddingAll
		{
			get
			{
				return HTBabyBasketCtl.AllowAddingAllToBasket;
			}
			set
			{
				HTBabyBasketCtl.AllowAddingAllToBasket = value;
			}
		}

		public bool BabyBasketAllowLetterRequest
		{
			get
			{
				return HTBabyBasketCtl.AllowLetterRequestFromBasket;
			}
			set
			{
				HTBabyBasketCtl.AllowLetterRequestFromBasket = value;
			}
		}

		public bool BabyBasketAllowAddingSingle
		{
			get
			{
				return HTBabyBasketCtl.AllowAddingSingleToBasket;
			}
			set
			{
				HTBabyBasketCtl.AllowAddingSingleToBasket = value;
			}
		}

		private void SetupBabyBasket()
		{
			// Any existing basket is disposed before a new one is made. On the first call from the
			// constructor, the field is still null.
			if (HTBabyBasketCtl != null)
				HTBabyBasketCtl.Dispose();
					
			HTBabyBasketCtl = new HiTrack_4_Win_PL.Controls.BabyBasketCtl();
			HTBabyBasketCtl.Location = new Point(0,0);
			HTBabyBasketCtl.Name = "HTBabyBasketCtl";
			HTBabyBasketCtl.TabIndex = 0;
			HTBabyBasketCtl.Dock = DockStyle.Fill;
			this.Controls.Add(HTBabyBasketCtl);

			// Each basket selection is routed to HTBabyBasketCtl_BabySelected.
			HTBabyBasketCtl.BabySelected += new Controls.BabyBasketCtl.Baby_Selected_Delegate(HTBabyBasketCtl_BabySelected);
		}

		//------------------------------------------------------------
		public void AddBabyByIDExternally(Guid baby_id)
		{
			HTBabyBasketCtl.AddBabyByIDExternally(baby_id);
		}

		//------------------------------------------------------------
		public void AddBabiesExternally(System.Collections.ArrayList babyguids)
		{
			HTBabyBasketCtl.AddBabiesExternally(babyguids);
		}
		#endregion

		#region BabyBasketEvents
		private void HTBabyBasketCtl_BabySelected(Guid id, DateTime dob, string facility_name)
		{

			// if we are not on the baby_list screen, we need to navigate to it first.
			if (MainForm.htNav.LastNavigation != HiTrack_4_Win_PL.Navigator.NavigationAction.BabyList)
			{
				// A throwaway LinkLabel named "FullViewButton" is passed to the navigator's
				// handler as the sender, to trigger the same navigation as the full view link.
				LinkLabel ll = new LinkLabel();
				ll.Name = "FullViewButton";
				MainForm.htNav.NavigatorEventHandler(ll, null);

				// also check to see if they could have stayed where they were.
				if (MainForm.htNav.LastNavigation != HiTrack_4_Win_PL.Navigator.NavigationAction.BabyList)
					return;
			}


			// if the baby list form is visible, then call the goto CR on it...
			MainForm m = (MainForm)this.MdiParent;
			if (m.frmCurrent != null)
			{
				// The cast assumes that navigation left a BabyListForm as the current form.
				HiTrack_4_Win_PL.Forms.BabyListForm blf = (HiTrack_4_Win_PL.Forms.BabyListForm)m.frmCurrent;
				blf.SetSelectedBabyById(id);

				// If the session's current baby differs from the requested id after selection, the
				// baby was not found in the loaded list. The message names the facility and the
				// DOB range to widen.
				if (!MainForm.Session.Baby.Id.Equals(id))
				{
					MessageBox.Show("This baby is not included in your current Baby List." +
						"\nYou may need to expand the " + facility_name + " DOB range to include '" + dob.ToShortDateString() + "'");
				}
			}
		}
		#endregion

		//------------------------------------------------------------
		public void RefreshBabyBasketUI()
		{
			HTBabyBasketCtl.RefreshUI();
		}

		#region Clean/Init
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );

		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.SuspendLayout();
			// 
			// RightDockedForm
			// 
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
			this.AutoScaleBaseSize = new System.Drawing.Size(6, 13);
			this.ClientSize = new System.Drawing.Size(248, 500);
			this.ControlBox = false;
			this.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.Name = "ActionForm";
			this.ResumeLayout(false);

		}
		#endregion
		#endregion
	}
	#endregion
}

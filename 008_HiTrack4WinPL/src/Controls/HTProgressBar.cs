/*
 * Draws a progress strip with a bold text line under it, in one of two modes: a fixed-width
 * gradient block that bounces back and forth, or a fill in proportion to a value within a range. A
 * one-millisecond WinForms timer drives everything. Each tick first polls the status delegate
 * given to the constructor, and when that returns false it closes the containing form and ends the
 * UI thread's message loop. Otherwise the tick rebuilds the label from OutsideMessage plus the
 * elapsed time or a count, moves the bouncing block, and invalidates the control so OnPaint
 * redraws. The SetProgressBarInfo overloads switch modes by rewriting the range, value and flag
 * fields that both the tick and OnPaint read.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.ComponentModel;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Controls
{
	/// <summary>
	/// Summary description for ProgressBar.
	/// </summary>
	public class HTProgressBar : System.Windows.Forms.UserControl
	{
		private System.ComponentModel.Container components = null;
		private System.Windows.Forms.Timer MyTimer = new System.Windows.Forms.Timer();
		private const int  iBackgroundHeight = 24;
		private const int iBarHeight = 24;
		
		private long lMaximum = 0;
		private long lValue = 0;
		private long lMinimum = 0;
		private long lStep = 2;

		private System.Drawing.Color clrBar1 = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
		private System.Drawing.Color clrBar2 = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.selectioncolor);
		private System.Drawing.Color clrBG = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridbackcolor);
		private System.Drawing.Color clrBorder = System.Drawing.Color.White;

		/// <summary>
		/// Set once at construction, so elapsed time is measured from here, and no overload resets
		/// it.
		/// </summary>
		private System.DateTime StartTime = System.DateTime.Now;
		private bool bShowElapsedTime = false;
		private int iBackgroundWidth = 0;
		private int iBarWidth = 50;
		
		private bool bTravelRight = true;

		public string OutsideMessage = String.Empty;

		public System.Windows.Forms.Form LauncherForm;

		#region Navigator.ProgressBarStatusDelegate MyDelegate;
		/// <summary>
		/// Polled on every tick; a false return shuts down the bar's form and thread.
		/// </summary>
		private Navigator.ProgressBarStatusDelegate MyDelegate;
		#endregion
		private System.Windows.Forms.Label lblMessage;
		private bool bShowActualProgress = false;

		#region Private Methods
		public HTProgressBar()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();

			throw new Exception("DON'T USE THE DEFAULT CONSTRUCTOR!\n\nIt is only provided for form designer support.");
		}

		public HTProgressBar(Navigator.ProgressBarStatusDelegate PBStatusDelegate, bool ShowTime)
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();

			// Every tick invalidates the whole control, so all drawing happens in OnPaint into an
			// off-screen buffer to avoid flicker.
			this.SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.DoubleBuffer, true);

			MyTimer.Interval = 1;
			MyTimer.Enabled=true;
			MyTimer.Tick += new EventHandler(MyTimer_Tick);

			iBackgroundWidth = this.Width;
			MyDelegate = PBStatusDelegate;
			this.bShowElapsedTime = ShowTime;

			this.Height = 42;  // 24+ for height of text...

			// Captured after InitializeComponent has set the width to 296; nothing updates it
			// later, so resizing the control doesn't rescale the bar.
			iBackgroundWidth = this.Width;

			// The parameterless overload sets the elapsed-time flag to true and the message to the
			// elapsed-time prefix, whatever ShowTime was.
			SetProgressBarInfo();
		}

		public string ElapsedTime
		{
			get
			{
				// Subtracting a span equal to StartTime's ticks leaves a DateTime whose ticks are
				// the elapsed time, so its clock fields read as a duration: 75 seconds gives
				// 01:15, and 1 h 5 min gives 1:05:00. Only the time-of-day part is formatted, so
				// whole days don't show.
				TimeSpan oElapsed = new TimeSpan(StartTime.Ticks);
				DateTime time = DateTime.Now - oElapsed;
				if(time.Hour < 1)
					return time.ToString("mm:ss");
				else
					return time.ToString("h:mm:ss");
			}
		}

		public void SetProgressBarInfo()
		{
			lMinimum = 0;
			OutsideMessage = "Elapsed Time: ";
			lValue = 0;
			lStep = 2;
			lMaximum = 100;
			bShowElapsedTime = true;
			bShowActualProgress = false;
		}
		public void SetProgressBarInfo(string Message)
		{
			lMinimum = 0;
			OutsideMessage = Message;
			lValue = 0;
			lStep = 2;
			lMaximum = 100;
			bShowElapsedTime = false;
	
			bShowActualProgress = false;
		}
		/// <summary>
		/// Proportional mode: OnPaint fills Value's share of the range across the width, and the
		/// label shows "Value of Maximum".
		/// </summary>
		public void SetProgressBarInfo(string Message, long Value, long Maximum)
		{
			lMinimum = 0;
			OutsideMessage = Message;
			lValue = Value;
			lStep = 2;
			lMaximum = Maximum;
			bShowElapsedTime = false;
			bShowActualProgress = true;
		}
		public void SetProgressBarInfo(string Message, long Minimum, long Value, long Maximum)
		{
			lMinimum = Minimum;
			OutsideMessage = Message;
			lValue = Value;
			lStep = 2;
			lMaximum = Maximum;
			bShowElapsedTime = false;
			bShowActualProgress = true;
		}


		#region protected override void Dispose( bool disposing )
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				MyTimer.Dispose(); // its tick would end the UI thread's loop once the bar is gone
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}
		#endregion

		#region Private Methods

		#region private void InitializeComponent()
		private void InitializeComponent()
		{
			this.lblMessage = new System.Windows.Forms.Label();
			this.SuspendLayout();
			// 
			// lblMessage
			// 
			this.lblMessage.AutoSize = true;
			this.lblMessage.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblMessage.ForeColor = System.Drawing.SystemColors.WindowText;
			this.lblMessage.Location = new System.Drawing.Point(0, 26);
			this.lblMessage.Name = "lblMessage";
			this.lblMessage.Size = new System.Drawing.Size(0, 16);
			this.Controls.Add(this.lblMessage);
			this.ForeColor = System.Drawing.Color.Magenta;
			this.Name = "HTProgressBar";
			this.Size = new System.Drawing.Size(296, 48);
			this.ResumeLayout(false);

		}

		#endregion

		#region private void MyTimer_Tick(object sender, System.EventArgs e)
		private void MyTimer_Tick(object sender, System.EventArgs e)
		{
			if(MyDelegate != null)
			{
				// On false the tick returns before touching the label or repainting.
				if(!MyDelegate())
				{
					try
					{
						if (FindForm() != null) FindForm().Close(); // Mono keeps a dialog left by ExitThread alone modal
						System.Windows.Forms.Application.ExitThread();
					}
					catch(System.Threading.ThreadAbortException)
					{
					}
					return;
				}
			}

			// Update the message
			lblMessage.Text = OutsideMessage;

			// Update the elapsed time
			if(bShowElapsedTime)
			{
				TimeSpan oElapsed = new TimeSpan(StartTime.Ticks);
				DateTime time = DateTime.Now - oElapsed;
				if(time.Hour < 1)
					lblMessage.Text += time.ToString("mm:ss");
				else
					lblMessage.Text += time.ToString("h:mm:ss");
			}

			// Update the actual progress
			if(bShowActualProgress)
			{
				// A negative maximum means there is no known total, so only the value is shown,
				// and only when it is not negative.
				if(lMaximum > -1)
				{
					lblMessage.Text += lValue + " of " + lMaximum;
				}
				else
				{
					if(lValue > -1)
						lblMessage.Text += lValue;
				}
			}
			else	// these calculates the movement of our little bar
			{
				// Bounces between lMinimum and the lMaximum that OnPaint set. At width 296 with a
				// 50-pixel block, lValue climbs by 2 from 0 to 246, flips, falls to -2, then flips
				// back; the upper flip needs an exact match.
				if(lValue == lMaximum || lValue < lMinimum)
					bTravelRight = !bTravelRight;

				if(bTravelRight)
					lValue += lStep;
				else
					lValue -= lStep;
			}
			this.Invalidate();
		}
		#endregion

		#region protected override void OnPaint(PaintEventArgs e)
		protected override void OnPaint(PaintEventArgs e)
		{
			System.Drawing.SolidBrush ClrBrush = new SolidBrush(clrBG);
			e.Graphics.FillRectangle(ClrBrush, 0, 0, iBackgroundWidth, iBackgroundHeight);
			ClrBrush.Dispose();
			if(!bShowActualProgress)
			{
				// Marquee mode redefines the range on every paint: the maximum is the last left
				// edge that keeps the block inside the background.
				lMinimum = 0;
				lMaximum = iBackgroundWidth - iBarWidth;
				Rectangle rect = new Rectangle((int)lValue, 0, iBarWidth, iBarHeight); 
				LinearGradientBrush fillBrush = new LinearGradientBrush(rect, clrBar1, clrBar2, 45);
				e.Graphics.FillRectangle(fillBrush, rect);
				fillBrush.Dispose();
			}
			else
			{
				//Avoid divide by zero errors...
				if(lMaximum == lMinimum || lValue == 0)
				{
					DrawBorder(e.Graphics);
					return;
				}
				int iPBarMaxWidth = (iBackgroundWidth);
				// Uses the value's position in the range; min 0, value 25, max 100 on 296 pixels
				// gives 296*25/100 = 74. The product is computed as long because lValue is long.
				int iWidth = (int)(iPBarMaxWidth * (lValue-lMinimum)/(lMaximum-lMinimum));
				if(iWidth <= 0)
				{
					DrawBorder(e.Graphics);
					return;
				}
				if(bShowActualProgress)
				{
					Rectangle rect = new Rectangle(0, 0, iWidth, iBarHeight); 
					LinearGradientBrush fillBrush = new LinearGradientBrush(rect, clrBar1, clrBar2, 45);
					e.Graphics.FillRectangle(fillBrush, rect);
					fillBrush.Dispose();
				}
			}

			DrawBorder(e.Graphics);
		}

		protected void DrawBorder(Graphics g)
		{
			// draw border around control...
			Rectangle ClrBorder = new Rectangle(0,0,iBackgroundWidth-1, iBackgroundHeight-1);
			// Inset by one pixel because DrawRectangle outlines width+1 pixels, which keeps the
			// right and bottom edges inside the background.
			g.DrawRectangle(new Pen(this.clrBorder, 1), ClrBorder);
		}
		#endregion

		#endregion
		#endregion
	}
}

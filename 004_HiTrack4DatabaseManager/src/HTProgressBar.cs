using System;
using System.Drawing;
using System.Drawing.Design;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace HiTrack_4_Database_Manager
{
	/// --------------------------------------------------------------------------------
	/// <summary>
	/// Progress bar with HI*TRACK formatting
	/// </summary>
	/// --------------------------------------------------------------------------------
	public class HTProgressBar : System.Windows.Forms.UserControl
	{
		/// <summary>
		/// Background and bar share a 24 pixel height; the message label sits below at y 26.
		/// </summary>
		private const int iBackgroundHeight = 24;
		private const int iBarHeight = 24;
		private long lMaximum = 0;
		private int iBackgroundWidth;
		private System.Windows.Forms.Timer MyTimer = new System.Windows.Forms.Timer();
		private System.DateTime StartTime = System.DateTime.Now;
		private long lValue  = 0;
        private long lMinimum = 0;
		/// <summary>
		/// Bounce mode moves the bar this many pixels per tick.
		/// </summary>
		private long lStep  = 2;
		private System.Drawing.Color clrBar1 = Common.GetHITRACKColor(Common.HITRACKColors.formbackground);
		private System.Drawing.Color clrBar2 = Common.GetHITRACKColor(Common.HITRACKColors.selectioncolor);
		private System.Drawing.Color clrBG = Common.GetHITRACKColor(Common.HITRACKColors.gridbackcolor);
		private System.Drawing.Color clrBorder = Color.White;
		private MainForm.ProgressBarStatusDelegate MyDelegate;
		private System.Windows.Forms.Label lblMessage;
        private bool bShowElapsedTime = false;
        private bool bTravelRight = true;
        public string OutsideMessage = string.Empty;
        private bool bShowActualProgress;
		/// <summary>
		/// Width in pixels of the bouncing block when real progress is not shown.
		/// </summary>
		private int iBarWidth = 50;
		private System.ComponentModel.Container components = null;
		public System.Windows.Forms.Form LauncherForm;

		#region Initialization
		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Since we want to know how long this thing has been going, the system time is
		/// recorded when this class is instantiated.
		/// </summary>
		/// <param name="PBStatusDelegate">delegate queried on each tick; false closes the bar's form</param>
		/// <param name="ShowTime">whether to show the elapsed time</param>
		/// --------------------------------------------------------------------------------
		public HTProgressBar(MainForm.ProgressBarStatusDelegate PBStatusDelegate, bool ShowTime)
		{
			InitializeComponent();
			// User painting with double buffering keeps the bar from flickering on every tick.
			SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.DoubleBuffer, true);
			// With a 1 ms interval the rate is bounded by how fast the message loop delivers timer
			// ticks.
			MyTimer.Interval = 1;
			MyTimer.Enabled = true;
			MyTimer.Tick += new EventHandler(MyTimer_Tick);
			iBackgroundWidth = this.Width;
			MyDelegate = PBStatusDelegate;
			bShowElapsedTime = ShowTime;
			Height = 42;
			// Width is read again after setting Height; the background keeps this width even if
			// the control is resized later.
			iBackgroundWidth = Width;
			// Starts in elapsed-time bounce mode, so the message reads "Elapsed Time: " followed
			// by the clock.
			SetProgressBarInfo();
		}
    
        /// --------------------------------------------------------------------------------
        /// <summary>
        /// Recommended to use the other constructor.  It is only here to make
        /// VisualStudio designer happy.
		/// </summary>
        /// --------------------------------------------------------------------------------
		public HTProgressBar()
		{
			InitializeComponent();
            // Always throws, so only the delegate constructor gives a working bar.
            throw new System.Exception("DON'T USE THE DEFAULT CONSTRUCTOR!\n\nIt is only provided for form designer support.");
		}


		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Get the time that has elapsed since this object was instantiated.
		/// </summary>
		/// <returns>a string that represents the elapsed time</returns>
		/// --------------------------------------------------------------------------------
		public string ElapsedTime 
		{ 

			get 
			{
				// Subtracting the start ticks from now turns the elapsed duration into a DateTime
				// counted from year one, so it can be formatted as a clock.
				System.TimeSpan ts = new TimeSpan(StartTime.Ticks);
				System.DateTime timeSpan = DateTime.Now - ts;
				
				// Under an hour shows 05:07; from an hour on shows 1:05:07. Beyond a day the day
				// count is dropped from the text.
				if(timeSpan.Hour < 1)
					return timeSpan.ToString("mm:ss");
				else
					return timeSpan.ToString("h:mm:ss");
			}
		}

		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		/// <param name="disposing"></param>
		/// --------------------------------------------------------------------------------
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

		private void InitializeComponent()
		{
            this.lblMessage = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // lblMessage
            // 
            this.lblMessage.AutoSize = true;
            this.lblMessage.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblMessage.ForeColor = System.Drawing.Color.Black;
            this.lblMessage.Location = new System.Drawing.Point(0, 26);
            this.lblMessage.Name = "lblMessage";
            this.lblMessage.Size = new System.Drawing.Size(0, 16);
            // 
            // HTProgressBar
            // 
            this.Controls.Add(this.lblMessage);
            this.ForeColor = System.Drawing.Color.Magenta;
            this.Name = "HTProgressBar";
            this.Size = new System.Drawing.Size(296, 48);
            this.ResumeLayout(false);
		}
		#endregion
		#endregion

		#region Public Members
		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Method to reset the progress bar to show the elapsed time.
		/// </summary>
		/// --------------------------------------------------------------------------------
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

		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Method to set outside message for the progress bar.
		/// </summary>
		/// <param name="Message">string representing progress message</param>
		/// --------------------------------------------------------------------------------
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

		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Method to set outside message and maximum value for the progress bar.
		/// </summary>
		/// <param name="Message">string representing progress message</param>
		/// <param name="Value">int for current setting</param>
		/// <param name="Maximum">int representing maximum value</param>
		/// --------------------------------------------------------------------------------
		public void SetProgressBarInfo(string Message, long Value, long Maximum)
		{
			lMinimum = 0;
			OutsideMessage = Message;
			lValue = Value;
			lStep = 2;
			lMaximum = Maximum;
			bShowElapsedTime = false;
            this.bShowActualProgress = true;

        }

        public void SetProgressBarInfo(string Message, long Minimum, long Value, long Maximum)
        {
            this.lMinimum = Minimum;
            OutsideMessage = Message;
            lValue = Value;
            lStep = 2;
            lMaximum = Maximum;
            bShowElapsedTime = false;
            this.bShowActualProgress = true;

        }

		#endregion
		#region Private Members
		private void MyTimer_Tick(object sender, System.EventArgs e)
		{
			if(MyDelegate != null)
			{
				// A false answer from the status delegate closes the bar's form and skips any
				// further drawing.
				if(!MyDelegate())
				{
					MyTimer.Enabled = false;
					if (FindForm() != null) FindForm().Close();
					return;
				}
			}

            // The label is rebuilt every tick from OutsideMessage, so later edits to that field
            // show on the next tick.
            lblMessage.Text = OutsideMessage;
			if(bShowElapsedTime)
			{
                // Display elapsed time because the progress is not known for the process
                System.TimeSpan ts = new TimeSpan(StartTime.Ticks);
                System.DateTime timeSpan = DateTime.Now - ts;
                if (timeSpan.Hour < 1)
                    lblMessage.Text += timeSpan.ToString("mm:ss");
                else
                    lblMessage.Text += timeSpan.ToString("h:mm:ss");
			}

            if (this.bShowActualProgress)
            {
                // Real progress reads like "12 of 40"; a negative maximum shows only the value,
                // and nothing when the value is also negative.
                if (lMaximum > -1)
                    lblMessage.Text = lblMessage.Text + lValue + " of " + lMaximum;
                else
                {
                    if (lValue > -1)
                        lblMessage.Text += lValue;
                }
            }
            else
            {
                // The direction flips at either end. OnPaint resets lMaximum to the free width,
                // 246 for a 296 pixel control, and with a step of 2 from 0 the value lands on 246
                // exactly. An odd free width is never hit, so the bar would run past the edge.
                if (lValue == lMaximum || lValue < lMinimum)
                    bTravelRight = !bTravelRight;

                // Go right or left, depending on which direction it is traveling
                if (bTravelRight)
                    lValue += lStep;
                else
                    lValue -= lStep;
            }

			Invalidate();
		}
        /// --------------------------------------------------------------------------------
        /// <summary>
        /// Overridden onPaint method.  Paints the progress bar.
		/// </summary>
        /// <param name="e">graphics info</param>
        /// --------------------------------------------------------------------------------
        protected override void OnPaint( PaintEventArgs e )
		{
			// Draw the background
			System.Drawing.SolidBrush bg = new SolidBrush(clrBG);
			e.Graphics.FillRectangle(bg, 0, 0, iBackgroundWidth, iBackgroundHeight);
			bg.Dispose();
			int barHeight;

            Rectangle rect;
            if (!bShowActualProgress)
            {
                lMinimum = 0;
                // In bounce mode the range is recomputed on each paint from the background and
                // block widths, replacing whatever maximum was set.
                lMaximum = iBackgroundWidth - iBarWidth;

                // Draw the bar, possibly with the currently set width
                rect = new Rectangle((int)lValue, 0, iBarWidth, iBarHeight);
                LinearGradientBrush bar1 = new LinearGradientBrush(rect, clrBar1, clrBar2, 45.0F);
                e.Graphics.FillRectangle(bar1, rect);
                bar1.Dispose();

            }
			#region if we're tracking progress
			else 
			{
                // Handle divide by zero errors if we are tracking actual progress and it was not set yet
				if(!(lMaximum == lMinimum || lValue == lMinimum))
				{
                    // Calculate the barwidth based on the maximum value
                    barHeight = (int)(iBackgroundWidth * (lValue - lMinimum) / (lMaximum - lMinimum));

					// Values too small to reach one pixel round down to zero and draw no bar.
					if(barHeight != 0)
					{
					if(bShowActualProgress)
					{
						// Draw the progress bar
						rect = new Rectangle(0, 0, barHeight, iBarHeight);
						LinearGradientBrush bar2 = new LinearGradientBrush(rect, clrBar1, clrBar2, 45.0F);
						e.Graphics.FillRectangle(bar2, rect);
						bar2.Dispose();
					}
					}
					else
					{
						DrawBorder(e.Graphics);
						return;
					}
				}
				else
				{
					DrawBorder(e.Graphics);
					return;
				}			
			}
			#endregion if we're tracking progress

			DrawBorder(e.Graphics);
		}
		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Private method to draw a border around the background.
		/// </summary>
		/// <param name="g">current graphics object</param>
		/// --------------------------------------------------------------------------------
		protected void DrawBorder( Graphics g ) 
		{
			// One pixel less in each direction keeps the right and bottom edges of the pen inside
			// the painted area.
			Rectangle r = new Rectangle(0, 0, iBackgroundWidth - 1, iBarHeight - 1);
			g.DrawRectangle(new Pen(clrBorder, 1), r);
		}
		#endregion	
	}
}

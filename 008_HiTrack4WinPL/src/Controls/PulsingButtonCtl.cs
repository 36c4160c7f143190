/*
 * Button whose background pulses between the configured HiTrack button color and a shade 50 darker
 * in green and blue, with a solid black 2-pixel border drawn on every paint. A Windows Forms timer
 * started in the constructor drives the pulse, and each tick re-reads the configured color.
 * Turning PulseEnabled off stops the timer and restores the plain color.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;


namespace HiTrack_4_Win_PL.Controls
{
	public class PulsingButtonCtl : System.Windows.Forms.Button
	{
		private System.ComponentModel.Container components = null;
		private System.Windows.Forms.Timer PulseButtonTimer = new System.Windows.Forms.Timer();
		/// <summary>
		/// Direction of the pulse: true brightens green and blue, false darkens them.
		/// </summary>
		private bool bPulseTimerCountingUp = false;
		private int iTimerInterval = 1;
		private int iPulseRate = 2;
		private bool bPulseEnabled = true;
	
		public PulsingButtonCtl()
		{
			InitializeComponent();

			PulseButtonTimer.Interval = iTimerInterval;
			PulseButtonTimer.Tick += new EventHandler(PulseButtonTimer_Tick);
			PulseButtonTimer.Enabled = true;

			this.Paint += new PaintEventHandler(HTButtonPaintHandler);

			this.BackColor = Common.CommonFunctions.GetHITRACKColor(Common.CommonFunctions.HITRACKColors.buttoncolor);
			this.Font = Common.CommonFunctions.GetHITRACKFont(Common.CommonFunctions.HITRACKFonts.button_text);
			this.Height = 20;

			

		}

		private void PulseButtonTimer_Tick(object sender, System.EventArgs e)
		{
			// When the button is disabled or pulsing is off, the tick resets the plain color
			// instead of stepping it.
			if (this.Enabled && bPulseEnabled  )
			{
				//check color because HiTrack colors may have changed
				Color c = Common.CommonFunctions.GetHITRACKColor(Common.CommonFunctions.HITRACKColors.buttoncolor);
				
				Color backgroundcolor = this.BackColor;

				// Keeps blue between the configured blue minus 50 and the configured blue. With
				// blue 200 and rate 2, the steps go 198, 196 down to 152, where 152-2 <= 150 turns
				// the pulse upward. The second test runs after this one, so where both match, the
				// pulse goes down.
				if ((backgroundcolor.B - iPulseRate <= c.B - 50)|| (backgroundcolor.G == c.G - 50) ) 
					bPulseTimerCountingUp = true;
				if ((backgroundcolor.B  + iPulseRate >= c.B) || (backgroundcolor.G  == c.G) )
					bPulseTimerCountingUp = false;
				if(bPulseTimerCountingUp)
				{
					this.BackColor = Color.FromArgb(backgroundcolor.R, backgroundcolor.G + iPulseRate, backgroundcolor.B + iPulseRate);
				} 
				else
				{
					this.BackColor = Color.FromArgb(backgroundcolor.R, backgroundcolor.G - iPulseRate, backgroundcolor.B - iPulseRate);
				}
			}
			else 
				this.BackColor = Common.CommonFunctions.GetHITRACKColor(Common.CommonFunctions.HITRACKColors.buttoncolor);
		}

		private void HTButtonPaintHandler(Object sender, PaintEventArgs pe)
		{
			Button button = (Button) sender;
			int m_borderWidth = 2;
			Color m_borderColor = System.Drawing.Color.Black;

			Rectangle rect = new Rectangle(new Point(0, 0), button.Size);

			// Draws all four edges alike, 2 pixels wide in black, around the button's full size.
			ControlPaint.DrawBorder(pe.Graphics, rect, m_borderColor, m_borderWidth, ButtonBorderStyle.Solid,
				m_borderColor, m_borderWidth, ButtonBorderStyle.Solid,
				m_borderColor, m_borderWidth, ButtonBorderStyle.Solid,
				m_borderColor, m_borderWidth, ButtonBorderStyle.Solid);
		} 

		public int PulseRate
		{
			get{return iPulseRate;}
			set{iPulseRate = value;}
		}

		public bool PulseEnabled
		{
			get{return bPulseEnabled;}
			set{
				bPulseEnabled = value;
				PulseButtonTimer.Enabled = value;
				if (!value)
					this.BackColor = Common.CommonFunctions.GetHITRACKColor(Common.CommonFunctions.HITRACKColors.buttoncolor);
				}
		}

		#region Component Designer generated code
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
				// The timer is not held in components, so it is stopped, unhooked and disposed
				// here.
				PulseButtonTimer.Stop();
				PulseButtonTimer.Tick -= new EventHandler(PulseButtonTimer_Tick);
				PulseButtonTimer.Dispose();
			}
			base.Dispose( disposing );
		}

		private void InitializeComponent()
		{
		}
		#endregion

		

	}
}

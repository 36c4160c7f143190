namespace HiTrack_4_Database_Manager
{	
	/// --------------------------------------------------------------------------------
	/// <summary>
	/// The Common class has commonly used methods.  Changes here will
	/// effect various portions of HiTrack.
	/// </summary>
	/// --------------------------------------------------------------------------------
	public class Common
	{
		#region COMMON EMUMERATIONS
		public enum HITRACKColors
		{
			appbackground,
			formbackground,
			buttoncolor,
			gridtext,
			selectioncolor,
			gridbackcolor
		};

		public enum HITRACKFonts
		{
			button_text
		}
		#endregion END COMMON EMUMERATIONS

		#region COMMON METHODS
		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Paint Handler to enable a correct border appearance for buttons
		/// </summary>
		/// <param name="sender">object that raised the event</param>
		/// <param name="pe">event paramerters</param>
		/// --------------------------------------------------------------------------------
		public static void HTButtonPaintHandler(object sender, System.Windows.Forms.PaintEventArgs pe) 
		{
			// The sender is cast directly, so this handler must only be attached to Button
			// controls.
			System.Windows.Forms.Button button = (System.Windows.Forms.Button)sender;
			int borderWidth = 2;
			System.Drawing.Color borderColor = System.Drawing.Color.Black;
			// The border covers the whole client area, 2 pixels black on all four sides, drawn
			// over the button's normal painting.
			System.Drawing.Rectangle rect = 
				new System.Drawing.Rectangle(new System.Drawing.Point(0,0),button.Size);
			System.Windows.Forms.ControlPaint.DrawBorder(pe.Graphics, rect, 
				borderColor, borderWidth,
				System.Windows.Forms.ButtonBorderStyle.Solid,
				borderColor, borderWidth,
				System.Windows.Forms.ButtonBorderStyle.Solid,
				borderColor, borderWidth,
				System.Windows.Forms.ButtonBorderStyle.Solid,
				borderColor, borderWidth,
				System.Windows.Forms.ButtonBorderStyle.Solid);
		}

		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Returns the requested color for HI*TRACK.
		/// </summary>
		/// <param name="MyColor">enumerated HITRACKColor</param>
		/// <returns>the appropriate System.Drawing.Color</returns>
		/// --------------------------------------------------------------------------------
		public static System.Drawing.Color GetHITRACKColor(HITRACKColors MyColor) 
		{
			// Every value of the enum has a case; the default branch is only reached by a cast
			// integer outside the enum.
			switch(MyColor)
			{
				case HITRACKColors.appbackground:	
					return System.Drawing.Color.FromArgb(248, 226, 210);
				case HITRACKColors.formbackground:	
					return System.Drawing.Color.FromArgb(255, 241, 225);
				case HITRACKColors.buttoncolor:	
					return System.Drawing.Color.FromArgb(242, 230, 211);
				case HITRACKColors.gridtext:	
					return System.Drawing.Color.FromArgb(0,0,0);
				case HITRACKColors.selectioncolor:	
					return System.Drawing.Color.FromArgb(200, 200, 245);
				case HITRACKColors.gridbackcolor:	
					return System.Drawing.Color.FromArgb(168, 176, 192);
				default:
					// An unknown value shows a message box and still returns white, so callers
					// always get a usable colour.
					System.Windows.Forms.MessageBox.Show("GetHITRACKColor: Invalid color " + MyColor + "requested!");
					return System.Drawing.Color.White;
			}
		}

		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Returns the requested font for HI*TRACK.
		/// </summary>
		/// <param name="FontType">enumerated HITRACKFont</param>
		/// <returns>the appropriate System.Drawing.Font</returns>
		/// --------------------------------------------------------------------------------
		public static System.Drawing.Font GetHITRACKFont(HITRACKFonts FontType) 
		{
			switch(FontType)
			{
				case HITRACKFonts.button_text:
					// Sized in pixels, not points, so the button text keeps the same pixel size
					// regardless of display DPI.
					return new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel);
			  // An unknown value shows a message box and returns a bold 10 point Arial fallback.
			  default:
					System.Windows.Forms.MessageBox.Show("GetHITRACKFont: Invalid font type " + FontType + "requested!");
					return new System.Drawing.Font("Arial", 10.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
				}
		}

		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Sets the HI*TRACK button template for all buttons used within HI*TRACK.
		/// </summary>
		/// <param name="HTButton">pass by reference: button control</param>
		/// --------------------------------------------------------------------------------
		public static void ApplyButtonTemplate(ref System.Windows.Forms.Button HTButton)
		{
			// Each call adds another Paint handler, so applying the template twice draws the
			// border twice.
			HTButton.Paint += new System.Windows.Forms.PaintEventHandler(HTButtonPaintHandler);
			HTButton.BackColor = Common.GetHITRACKColor(Common.HITRACKColors.buttoncolor); 
			// A new Font is created on each call and handed to the button.
			HTButton.Font = Common.GetHITRACKFont(Common.HITRACKFonts.button_text);
			// Fixed at 20 pixels high; width is left to the caller.
			HTButton.Height = 20;
			HTButton.ForeColor = Common.GetHITRACKColor(Common.HITRACKColors.gridtext);	
		}

		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Method that returns a bool value as to whether or not the string passes is an
		/// alphanumeric string.
		/// </summary>
		/// <param name="strToCheck">string to check</param>
		/// <returns>bool representing whether or not the string is an alphanumeric string</returns>
		/// --------------------------------------------------------------------------------
        public static bool IsAlphanumericString(string strToCheck)
        {
            // The pattern matches any single character outside ASCII letters and digits, so an
            // empty string returns true and accented letters or spaces return false.
            System.Text.RegularExpressions.Regex objAlphaPattern = new System.Text.RegularExpressions.Regex("[^a-zA-Z0-9]");
            return !objAlphaPattern.IsMatch(strToCheck);
        }
        #endregion
    }
}

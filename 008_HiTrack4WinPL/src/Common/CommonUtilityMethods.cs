using System;
using System.Windows.Controls;
using System.Windows.Forms.Integration;
using System.Windows.Forms;
using Xceed.Wpf.DataGrid;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Common
{
    public class CommonUtilityMethods
    {
        /// <summary>
        /// If the passed message string's length is > 0, this method shows a MessageBox 
        /// with care message icon (hand), returns true.
        /// Used to show errors. Don't forget to call return after this method.
        /// </summary>
        /// <param name="message">The message to display.</param>
        /// <returns>bool.</returns>
        public static bool DisplayMessageOnError(string message)
        {
            // Only the empty string counts as no error; a null message is not equal to
            // String.Empty, so it still reaches the dialog and returns true.
            if (message != String.Empty)
            {
                // The wait indicator is turned off first so it does not stay visible behind the
                // modal error box.
                MainForm.ShowUserWaitUI(false);
                System.Windows.Forms.MessageBox.Show(message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return true;
            }
            else return false;
        }

        /// <summary>
        /// Displays a MessageBox with the passed message string. 
        /// Used to show simple messages.
        /// </summary>
        /// <param name="message">The message to display.</param>
        public static void DisplayMessage(string message)
        {
            // Turns off the wait indicator before the modal box, as for errors.
            MainForm.ShowUserWaitUI(false);
            System.Windows.Forms.MessageBox.Show(message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        /// <summary>
        /// Returns true only when the user clicks Yes; closing the box with No counts as false.
        /// </summary>
        public static bool GetConfirmationFromUser(string message)
        {
            bool result = System.Windows.Forms.MessageBox.Show(message, "HI*TRACK",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes;
            return result;
            
        }
    }
}

/*
 * Event data carrying a title and a count, both set once by the constructor and afterwards only
 * readable.
 */
using System;

namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    public class TitleChangedArgs : EventArgs
    {
        /// <summary>
        /// The constructor overwrites this default, so a null Title is stored and returned as null.
        /// </summary>
        private string sTitle = string.Empty;
        private int iCount = 0;

        public TitleChangedArgs(string Title, int Count)
        {
            sTitle = Title;
            iCount = Count;
        }

        public string Title
        {
            get
            {
                return sTitle;
            }
        }

        public int Count
        {
            get
            {
                return iCount;
            }
        }
    }
}

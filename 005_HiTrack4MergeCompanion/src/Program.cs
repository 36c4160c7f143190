/*
 * Entry point: runs MainForm on a single-threaded apartment thread until that form closes.
 */
using System;
using System.Windows.Forms;

namespace HiTrack_4_MergeCompanion
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.Run(new MainForm());
        }
    }
}

using System;
using System.ComponentModel;
using System.Reflection;
using System.Runtime.Serialization;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Forms;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// The header: the folder counts are read in the background and shown when the read ends.
    /// </summary>
    public class HeaderFormTests
    {
        // The database is unreachable while the counts are read: the header keeps its old counts
        // and the program goes on. Only the link the handler recolours is built.
        [Fact]
        public void AFailedFolderCountLeavesTheProgramRunning()
        {
            Display.Ensure();
            object header = FormatterServices.GetUninitializedObject(typeof(HeaderForm));
            GC.SuppressFinalize(header);
            typeof(HeaderForm).GetField("lnkActionNeeded", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(header, new LinkLabel());

            typeof(HeaderForm).GetMethod("bgwFolderCounts_RunWorkerCompleted", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(header, new object[] { null, new RunWorkerCompletedEventArgs(null, new InvalidOperationException("The server was not found"), false) });
        }
    }
}

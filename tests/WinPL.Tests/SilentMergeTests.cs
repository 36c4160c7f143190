using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// The silent merge: "MERGE sourceId sourceDb sourceFolder facilityGuid letterFacilityGuid"
    /// on the command line merges without any window. Arguments that can't be used are written
    /// to Logs/Error*.txt beside the program and nothing is merged.
    /// </summary>
    public class SilentMergeTests
    {
        private static readonly string exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HiTrack_4_Win_PL.exe");

        private static string[] Logs(string folder)
        {
            string logs = Path.Combine(folder, "Logs");
            return Directory.Exists(logs) ? Directory.GetFiles(logs, "Error*.txt") : new string[0];
        }

        /// <summary>Runs the client with the arguments and returns what it logged.</summary>
        private static string RunAndReadLog(params string[] args)
        {
            string folder = AppDomain.CurrentDomain.BaseDirectory.TrimEnd('/', '\\');
            string[] before = Logs(folder);
            ProcessStartInfo psi = new ProcessStartInfo("mono", "\"" + exe + "\" " + string.Join(" ", args.Select(a => "\"" + a + "\"")));
            psi.UseShellExecute = false;
            psi.RedirectStandardOutput = true;
            using (Process p = Process.Start(psi))
            {
                p.StandardOutput.ReadToEnd();
                Assert.True(p.WaitForExit(60000));
            }
            return string.Join("\n", Logs(folder).Except(before).Select(File.ReadAllText));
        }

        [Fact]
        public void FewerThanFiveValuesAreRefused()
        {
            Assert.Contains("Too few Merge parameters", RunAndReadLog("MERGE", "1", "HT4Merge"));
        }

        // MERGE need not come first (e.g. after LR); the values are read from after it.
        [Fact]
        public void ASourceIdThatIsNoNumberStopsTheMerge()
        {
            Assert.Contains("Invalid Merge Source ID", RunAndReadLog("LR", "MERGE", "one", "HT4Merge", "/tmp", Guid.NewGuid().ToString(), Guid.NewGuid().ToString()));
        }

        [Fact]
        public void AFacilityThatIsNoGuidStopsTheMerge()
        {
            Assert.Contains("Invalid Facility ID", RunAndReadLog("MERGE", "1", "HT4Merge", "/tmp", "facility", Guid.NewGuid().ToString()));
        }
    }
}

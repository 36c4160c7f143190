using System;
using System.Diagnostics;
using System.IO;
using HiTrack_4_Win_PL;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// Report exports: the file a launcher has written into Temp is opened on the desktop, which on
    /// Unix means handing it to xdg-open (Mono's Process.Start of a file answers "Access denied").
    /// </summary>
    public class ReportExportTests
    {
        [Fact]
        public void TheWrittenReportIsHandedToTheDesktop()
        {
            string folder = Path.Combine(Path.GetTempPath(), "ht4-export-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(folder);
            string report = Path.Combine(folder, "Screening 1.csv");
            File.WriteAllText(report, "id,baby_name\n");
            // an xdg-open of our own, first on PATH, that notes what it was given
            string log = Path.Combine(folder, "opened.txt");
            File.WriteAllText(Path.Combine(folder, "xdg-open"), "#!/bin/sh\necho \"$1\" > '" + log + "'\n");
            Process.Start("chmod", "+x \"" + Path.Combine(folder, "xdg-open") + "\"").WaitForExit();
            string path = Environment.GetEnvironmentVariable("PATH");
            Environment.SetEnvironmentVariable("PATH", folder + Path.PathSeparator + path);
            try
            {
                Type common = typeof(Navigator).Assembly.GetType("HiTrack_4_Win_PL.Common.CommonFunctions");
                using (Process opened = (Process)common.GetMethod("OpenOnDesktop").Invoke(null, new object[] { report }))
                    Assert.True(opened.WaitForExit(10000));
            }
            finally
            {
                Environment.SetEnvironmentVariable("PATH", path);
            }
            Assert.Equal(report, File.ReadAllText(log).Trim());
        }
    }
}

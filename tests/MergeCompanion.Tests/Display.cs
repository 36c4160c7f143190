using System;
using System.Diagnostics;

// Windows Forms under Mono takes one UI thread: the tests' controls and forms are made one test at a time.
[assembly: Xunit.CollectionBehavior(DisableTestParallelization = true)]

namespace MergeCompanion.Tests
{
    /// <summary>
    /// Windows Forms controls under Mono need an X display even when no window is shown. When
    /// none is set, a private Xvfb is started for the test run; it ends with the tests.
    /// </summary>
    internal static class Display
    {
        private static readonly object gate = new object();
        private static Process xvfb;

        public static void Ensure()
        {
            lock (gate)
            {
                if (!string.IsNullOrEmpty(Environment.GetEnvironmentVariable("DISPLAY")) || Environment.OSVersion.Platform != PlatformID.Unix)
                    return;
                // Xvfb picks a free display and writes its number once it takes connections
                ProcessStartInfo psi = new ProcessStartInfo("Xvfb", "-displayfd 1 -nolisten tcp");
                psi.UseShellExecute = false;
                psi.RedirectStandardOutput = psi.RedirectStandardError = true;
                xvfb = Process.Start(psi);
                Environment.SetEnvironmentVariable("DISPLAY", ":" + xvfb.StandardOutput.ReadLine());
                EventHandler stop = delegate { try { if (!xvfb.HasExited) xvfb.Kill(); } catch { } };
                AppDomain.CurrentDomain.DomainUnload += stop;
                AppDomain.CurrentDomain.ProcessExit += stop;
            }
        }
    }
}

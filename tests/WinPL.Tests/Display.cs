using System;
using System.Diagnostics;
using System.IO;
using System.Threading;

// Windows Forms under Mono takes one UI thread: the tests' controls and forms are made one test at a time.
[assembly: Xunit.CollectionBehavior(DisableTestParallelization = true)]

namespace WinPL.Tests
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
                int number = 90;
                while (File.Exists("/tmp/.X11-unix/X" + number) || File.Exists("/tmp/.X" + number + "-lock"))
                    number++;
                ProcessStartInfo psi = new ProcessStartInfo("Xvfb", ":" + number + " -nolisten tcp");
                psi.UseShellExecute = false;
                psi.RedirectStandardOutput = psi.RedirectStandardError = true;
                xvfb = Process.Start(psi);
                for (int i = 0; i < 50 && !File.Exists("/tmp/.X11-unix/X" + number); i++)
                    Thread.Sleep(100);
                Environment.SetEnvironmentVariable("DISPLAY", ":" + number);
                EventHandler stop = delegate { try { if (!xvfb.HasExited) xvfb.Kill(); } catch { } };
                AppDomain.CurrentDomain.DomainUnload += stop;
                AppDomain.CurrentDomain.ProcessExit += stop;
            }
        }
    }
}

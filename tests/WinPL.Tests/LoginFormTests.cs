using System;
using System.Diagnostics;
using System.IO;
using System.Reflection;
using System.Runtime.Serialization;
using System.Threading;
using HiTrack_4_Win_PL.Forms;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// The sign-in screen: its logo opens the maker's page with the desktop's program for links.
    /// </summary>
    public class LoginFormTests
    {
        // The desktop's opener is a script here that writes down what it was handed. The click
        // handler uses nothing of the form, which is not built: building it writes a connection
        // profile beside the test runner.
        [Fact]
        public void TheLogoHandsItsLinkToTheDesktop()
        {
            string folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName;
            string opened = Path.Combine(folder, "opened");
            File.WriteAllText(Path.Combine(folder, "xdg-open"), "#!/bin/sh\necho \"$1\" > " + opened + ".new && mv " + opened + ".new " + opened + "\n");
            Process.Start("chmod", "+x " + Path.Combine(folder, "xdg-open")).WaitForExit();
            string path = Environment.GetEnvironmentVariable("PATH");
            Environment.SetEnvironmentVariable("PATH", folder + ":" + path);
            try
            {
                object login = FormatterServices.GetUninitializedObject(typeof(LoginForm));
                GC.SuppressFinalize(login);
                typeof(LoginForm).GetMethod("facebookLogo_Click", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(login, new object[] { null, EventArgs.Empty });

                for (int i = 0; i < 50 && !File.Exists(opened); i++)
                    Thread.Sleep(100);
                Assert.Equal("https://www.facebook.com/example.page", File.ReadAllText(opened).Trim());
            }
            finally
            {
                Environment.SetEnvironmentVariable("PATH", path);
                Directory.Delete(folder, true);
            }
        }
    }
}

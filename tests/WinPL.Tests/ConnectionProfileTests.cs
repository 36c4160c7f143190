using System;
using System.IO;
using System.Reflection;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// Connection profiles: cp.ht4 holds one encrypted line per profile, name="connection", the
    /// active one marked with "*"; the client and the silent merge connect with the active one.
    /// </summary>
    public class ConnectionProfileTests : IDisposable
    {
        private readonly string file = Path.Combine(Path.GetTempPath(), "cp" + Guid.NewGuid().ToString("N") + ".ht4");

        public void Dispose()
        {
            File.Delete(file);
        }

        // CommonFunctions is internal to the client.
        private static object Call(string method, object[] args)
        {
            Type functions = typeof(HiTrack_4_Win_PL.Forms.MainForm).Assembly.GetType("HiTrack_4_Win_PL.Common.CommonFunctions");
            return functions.GetMethod(method, BindingFlags.Public | BindingFlags.Static).Invoke(null, args);
        }

        private string SelectedConnection(ref string name)
        {
            object[] args = { file, name };
            string connection = (string)Call("GetSelectedConnectionString", args);
            name = (string)args[1];
            return connection;
        }

        private void WriteProfiles(params string[] lines)
        {
            using (StreamWriter w = new StreamWriter(file))
                foreach (string line in lines)
                    w.WriteLine(HiTrack_4.BusinessLayer.Common.EncryptText(line, ""));
        }

        [Fact]
        public void TheMarkedProfileIsTheOneConnectedTo()
        {
            WriteProfiles("Backup=\"Data Source=10.1.1.1;Initial Catalog=HiTrack_4;\"",
                          "*Main=\"Data Source=127.0.0.1,1433;Initial Catalog=HiTrack_4;User ID=ht;\"");
            string name = string.Empty;

            string connection = SelectedConnection(ref name);

            Assert.Equal("Data Source=127.0.0.1,1433;Initial Catalog=HiTrack_4;User ID=ht;", connection);
            Assert.Equal("Main", name);
        }

        // Without a marked profile there is nothing to connect to; the login form then opens the wizard.
        [Fact]
        public void NoMarkedProfileGivesNoConnection()
        {
            WriteProfiles("Backup=\"Data Source=10.1.1.1;Initial Catalog=HiTrack_4;\"");
            string name = "unchanged";

            Assert.Equal(string.Empty, SelectedConnection(ref name));
            Assert.Equal("unchanged", name);
        }

        // "Manage Database" is offered only for a database on this machine, whatever the port or
        // instance; a connection naming its server with "server=" is not taken as local.
        [Theory]
        [InlineData("Data Source=127.0.0.1,1433;Initial Catalog=HiTrack_4;", true)]
        [InlineData("Data Source=(local)\\SQLEXPRESS;Initial Catalog=HiTrack_4;", true)]
        [InlineData("Server=localhost;Database=HiTrack_4;", false)]
        [InlineData("Initial Catalog=HiTrack_4;Data Source=127.0.0.1,1433", true)]
        public void OnlyThisMachineCountsAsLocal(string connection, bool local)
        {
            Assert.Equal(local, (bool)Call("DoesConnectionStringPointToLocalDB", new object[] { connection }));
        }

        // A profile's connection need not end with ';': its last setting is read too.
        [Fact]
        public void TheLastSettingOfAProfileIsRead()
        {
            System.Collections.Hashtable settings = new HiTrack_4_Win_PL.Common.ConnectionString().ConvertToProperties("Data Source=127.0.0.1,1433;User ID=sa;Password=HiTrack4");
            Assert.Equal("HiTrack4", settings["Password"]);
        }
    }
}

using System;

namespace WinPL.Tests
{
    /// <summary>
    /// The database as stubs/SqlServer/start.sh serves it. HT4_TEST_SERVER overrides the server
    /// ("127.0.0.1,1433").
    /// </summary>
    internal static class TestDb
    {
        public static string ConnectionString
        {
            get
            {
                string server = Environment.GetEnvironmentVariable("HT4_TEST_SERVER");
                return "Data Source=" + (string.IsNullOrEmpty(server) ? "127.0.0.1,1433" : server) + ";Initial Catalog=HiTrack_4;User ID=sa;Password=HiTrack4";
            }
        }
    }
}

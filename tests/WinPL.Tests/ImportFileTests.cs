using System.Reflection;
using System.Runtime.Serialization;
using HiTrack_4_Win_PL.Forms;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// Manage Imports: the chosen file is copied by its name into the program's Temp folder,
    /// beside the Schema.ini that names it.
    /// </summary>
    public class ImportFileTests
    {
        private static string Call(string method, string path)
        {
            object form = FormatterServices.GetUninitializedObject(typeof(UserDefinedImportForm));
            return (string)typeof(UserDefinedImportForm).GetMethod(method, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(form, new object[] { path });
        }

        [Fact]
        public void TheFileIsNamedWithoutItsFolder()
        {
            Assert.Equal("births.csv", Call("GetFileNameFromPath", "/home/clerk/imports/births.csv"));
            Assert.Equal("/home/clerk/imports/", Call("GetPathFromPathWithFileName", "/home/clerk/imports/births.csv"));
        }
    }
}

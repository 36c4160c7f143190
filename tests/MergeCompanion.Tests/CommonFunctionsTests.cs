using System;
using System.IO;
using System.Reflection;
using HiTrack_4_MergeCompanion;
using Xunit;

namespace MergeCompanion.Tests
{
    public class CommonFunctionsTests : IDisposable
    {
        private readonly string folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"));

        public CommonFunctionsTests() { Directory.CreateDirectory(folder); }

        public void Dispose() { Directory.Delete(folder, true); }

        // CommonFunctions is internal to the companion
        private static void RenameAndTimeStamp(string path)
        {
            MethodInfo m = typeof(MainForm).Assembly.GetType("HiTrack_4_MergeCompanion.Common.CommonFunctions").GetMethod("RenameAndTimeStamp");
            try { m.Invoke(null, new object[] { path }); }
            catch (TargetInvocationException e) { throw e.InnerException; }
        }

        [Fact]
        public void RenameAndTimeStamp_CopiesToStampedOldFileAndDeletesTheUpload()
        {
            string source = Path.Combine(folder, "merge.dat");
            File.WriteAllText(source, "rows");
            DateTime before = DateTime.Now;

            RenameAndTimeStamp(source);

            Assert.False(File.Exists(source));
            string[] old = Directory.GetFiles(folder);
            Assert.Single(old);
            string name = Path.GetFileName(old[0]);
            // dots become underscores, then _yyyy-MM-dd-hh-mm-ss (12-hour clock) and .old
            Assert.Matches(@"^merge_dat_\d{4}-\d{2}-\d{2}-\d{2}-\d{2}-\d{2}\.old$", name);
            Assert.StartsWith("merge_dat_" + before.ToString("yyyy-MM-dd-hh"), name);
            Assert.Equal("rows", File.ReadAllText(old[0]));
        }

        [Fact]
        public void RenameAndTimeStamp_DotInFolderName_StampsTheFileInItsFolder()
        {
            string dotted = Path.Combine(folder, "v1.2");
            Directory.CreateDirectory(dotted);
            string source = Path.Combine(dotted, "merge.dat");
            File.WriteAllText(source, "rows");

            // only the file name's dots are replaced, so the copy lands beside the upload
            RenameAndTimeStamp(source);
            Assert.False(File.Exists(source));
            Assert.Matches(@"^merge_dat_.*\.old$", Path.GetFileName(Assert.Single(Directory.GetFiles(dotted))));
        }
    }
}

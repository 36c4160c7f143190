/*
 * Checks that ReporterService writes each report to its own file, numbered in order, and turns %0A
 * back into line breaks.
 */
using System.IO;
using ExceptionReporterWS;
using Xunit;

namespace ExceptionReporterWS.Tests
{
    public class ReporterServiceTests
    {
        // The path comes from App.config's UnhandledExceptionsPath, as the service's web.config gives it.
        [Fact]
        public void EachReportLandsInTheNextNumberedFileWithNewlinesRestored()
        {
            string dir = "/tmp/ExceptionReporterWS.Tests/";
            // Clearing the folder first makes the numbering start at error1.txt.
            if (Directory.Exists(dir)) Directory.Delete(dir, true);
            var service = new ReporterService();
            service.SendExceptionInfo("first%0Aline two");
            service.SendExceptionInfo("second");
            string[] files = Directory.GetFiles(dir);
            Assert.Equal(2, files.Length);
            // Directory.GetFiles promises no order, so each file is picked by the ending of its
            // name.
            string first = files[0].EndsWith("error1.txt") ? files[0] : files[1];
            string second = files[0].EndsWith("error2.txt") ? files[0] : files[1];
            Assert.EndsWith("error1.txt", first);
            Assert.EndsWith("error2.txt", second);
            // The encoded %0A in the first report is written out as Environment.NewLine.
            Assert.Equal("first" + System.Environment.NewLine + "line two", File.ReadAllText(first));
            Assert.Equal("second", File.ReadAllText(second));
        }
    }
}

/*
 * Checks the user text that MainForm gives each batch status number of the merger. Codes 2, 3, 4,
 * 5, 97 and 99 append the second argument after two spaces, and codes 0, 90 and 98 ignore it. An
 * unlisted number such as 42 yields an empty string.
 */
using System.Reflection;
using System.Runtime.Serialization;
using HiTrack_4_MergeCompanion;
using Xunit;

namespace MergeCompanion.Tests
{
    public class StatusMessageTests
    {
        // MainForm's private CreateUserTextFromBatchStatusResult, called on a form whose
        // constructor has not run (no display is needed); the partial-success text (1) reads a control
        // and is left out.
        private static string Message(int status, string other)
        {
            // This only allocates the form, so no control or window handle exists, and the tested
            // codes must build their text without touching the form's state.
            object form = FormatterServices.GetUninitializedObject(typeof(MainForm));
            MethodInfo m = typeof(MainForm).GetMethod("CreateUserTextFromBatchStatusResult", BindingFlags.Instance | BindingFlags.NonPublic);
            return (string)m.Invoke(form, new object[] { status, other });
        }

        [Theory]
        [InlineData(0, "Merge Completed Successfully!")]
        [InlineData(2, "Unknown codes exist  x")]
        [InlineData(3, "bad connections:  x")]
        [InlineData(4, "aborted because of internal error  x")]
        [InlineData(5, "No data to merge!  x")]
        [InlineData(90, "Ready to merge.")]
        [InlineData(97, "Another user at your facility is currently merging.  x")]
        [InlineData(98, "Merge in progress.")]
        [InlineData(99, "error occurred:  x")]
        [InlineData(42, "")]
        public void BatchStatusNumbersOfTheMerger_GiveTheirMessages(int status, string expected)
        {
            // With "x" as the extra text, the appending codes end in two spaces followed by x.
            Assert.Equal(expected, Message(status, "x"));
        }
    }
}

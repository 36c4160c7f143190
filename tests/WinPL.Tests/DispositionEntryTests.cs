using HiTrack_4_Win_PL.Controls.Diagnostics;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// Diagnostic quick add: an ear's hearing disposition is saved only when something was entered
    /// for that ear; its confirmed date is optional and starts unticked.
    /// </summary>
    public class DispositionEntryTests
    {
        [Fact]
        public void AnUntouchedEarHasNothingToSave()
        {
            Display.Ensure();
            DispositionCtl ear = new DispositionCtl(true);
            bool empty;

            Assert.False(ear.CheckForDataEntered());
            Assert.True(ear.IsOkayToSave(out empty));
            Assert.True(empty);
        }
    }
}

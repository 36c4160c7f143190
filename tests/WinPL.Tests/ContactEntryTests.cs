using System.Drawing;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Controls;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// Contact entry (Contact Info, a baby's primary contact, a facility group's contact): the
    /// person's fields and the role lists that the save hands to the business layer.
    /// </summary>
    public class ContactEntryTests
    {
        // Contact Info, Demographics and Facility Groups give the entry 704 x 224 or so.
        [Fact]
        public void EveryFieldLiesInsideTheSpaceItsHostsGive()
        {
            Display.Ensure();
            PersonDetails details = new PersonDetails();
            details.Size = new Size(704, 224);
            foreach (Control c in details.Controls)
                Assert.True(c.Right <= 704 && c.Bottom <= 224, c.Name + " " + c.Bounds);
        }
    }
}

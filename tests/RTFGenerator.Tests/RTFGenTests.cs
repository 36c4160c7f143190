/*
 * Builds small RTF documents through RTFGen and its nested Table and NestedTables helpers, then
 * checks the control words that ToString returns.
 */
using System.Text;
using RTFGenerator;
using Xunit;

namespace RTFGenerator.Tests
{
    public class RTFGenTests
    {
        // The letter code writes a table of query results: a header row, then one row per record.
        [Fact]
        public void TableOfRecordsHasOneCellEdgePerColumnAndEndsEachRow()
        {
            // Three cells with edges at 1440 and 4320 mean 1440 twips (one inch) per column here,
            // because right edges are cumulative: 1440, 2880, 4320.
            var t = new RTFGen.Table(new StringBuilder(""), RTFGen.Alignment.justified, RTFGen.Alignment.justified, 0, 3, 1);
            t.startTable(true);
            t.addCell("first");
            t.addCell("last");
            t.addCell("dob");
            t.endRow();
            t.endTable();
            string rtf = t.ToString();
            Assert.StartsWith("\\par \\trowd \\trqj \\trleft0", rtf);
            Assert.Contains("\\cellx1440", rtf);
            Assert.Contains("\\cellx4320", rtf);
            // Justified alignment puts \qj before each cell's braced text and \cell after it.
            Assert.Contains("\\intbl \\qj  {last} \\cell", rtf);
            Assert.EndsWith("\\row\\pard", rtf);
        }

        // The letter header nests a multi-column child-info table inside the outer columns.
        [Fact]
        public void NestedTablesAddUpColumnWidthsToRightEdges()
        {
            var header = new RTFGen.NestedTables(2);
            // Outer widths of 1000 and 500 give right edges of 1000 and 1500, which the closing
            // outer row lists.
            header.SetColumn(0, 1000, RTFGen.Alignment.left);
            header.SetColumn(1, 500, RTFGen.Alignment.left);
            // Inner widths of 700 and 300 add up to edges of 700 and 1000. Right alignment writes
            // \qr and left alignment writes \ql.
            var cols = new[] { new RTFGen.Column(0, 700, RTFGen.Alignment.right), new RTFGen.Column(1, 300, RTFGen.Alignment.left) };
            header.AddCellToMultiColumnTable(cols, new[] { "Name:", "Baby" });
            header.EndThisNestedTable();
            header.EndAllNestedTables();
            string rtf = header.ToString();
            Assert.Contains("\\qr Name:\\nestcell \\ql Baby\\nestcell }", rtf);
            Assert.Contains("\\trowd \\cellx700 \\cellx1000\\nestrow}", rtf);
            Assert.EndsWith("\\intbl{\\cell}\\intbl{\\trowd \\cellx1000 \\cellx1500 \\row}\\pard", rtf);
        }

        // Letter margins come in inches and are written once, right after \ansi.
        [Fact]
        public void PageMarginsAreInsertedOnceAfterAnsiInTwips()
        {
            var letter = new RTFGen();
            letter.startRTF();
            letter.addText("Dear parent");
            // 1.25 in × 1440 = 1800 twips for margl and 0.5 × 1440 = 720 for margr, while the two
            // 1-inch values give 1440 for the top and bottom margins.
            letter.setPageMargins(1.25f, 1f, 0.5f, 1f);
            // This second call would give margl2880, yet the expected string holds only the first
            // call's margins.
            letter.setPageMargins(2f, 2f, 2f, 2f);
            letter.endRTF();
            Assert.Equal("{\\rtf1 \\ansi \\margl1800 \\margr720 \\margt1440 \\margb1440 Dear parent}", letter.ToString());
        }
    }
}

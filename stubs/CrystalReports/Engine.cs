// A stand-in for the Crystal Reports renderer: CrystalDecisions.CrystalReports.Engine, the members the
// project calls. There are no .rpt layouts: a report's sections and text objects come into being when
// the code first asks for them, and rendering means listing the text objects and the tables it was given.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Text;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : Component
    {
        private readonly ReportDefinition definition = new ReportDefinition();
        private DataSet dataSource;

        public ReportDefinition ReportDefinition
        {
            get { return definition; }
        }

        /// <summary>The data the report shows; the viewer and ExportToDisk read it.</summary>
        public DataSet DataSource
        {
            get { return dataSource; }
        }

        public void SetDataSource(DataSet dataSet)
        {
            dataSource = dataSet;
        }

        /// <summary>
        /// Does nothing in this stub, while the library's Refresh reloads the report's data.
        /// </summary>
        public void Refresh()
        {
        }

        public void ExportToDisk(ExportFormatType formatType, string fileName)
        {
            switch (formatType)
            {
                case ExportFormatType.PortableDocFormat:
                    File.WriteAllBytes(fileName, SimplePdf.Write(RenderLines()));
                    break;
                // Only PDF is written here and any other format throws, while the library's
                // ExportToDisk also writes formats such as Word, Excel and RTF.
                default:
                    throw new ArgumentOutOfRangeException("formatType");
            }
        }

        /// <summary>The report as text lines: the texts of the sections not suppressed, then every table.</summary>
        public List<string> RenderLines()
        {
            var lines = new List<string>();
            foreach (Section section in definition.Sections)
            {
                if (section.SectionFormat.EnableSuppress) continue;
                foreach (ReportObject item in section.ReportObjects)
                {
                    var text = item as TextObject;
                    if (text != null && !string.IsNullOrEmpty(text.Text))
                        lines.AddRange(text.Text.Replace("\r\n", "\n").Split('\n'));
                }
            }
            if (dataSource == null) return lines;
            foreach (DataTable table in dataSource.Tables)
            {
                lines.Add("");
                lines.Add(table.TableName);
                var cells = new List<string>();
                foreach (DataColumn column in table.Columns) cells.Add(column.ColumnName);
                lines.Add(string.Join(" | ", cells));
                foreach (DataRow row in table.Rows)
                {
                    if (row.RowState == DataRowState.Deleted) continue;
                    cells.Clear();
                    foreach (DataColumn column in table.Columns) cells.Add(Convert.ToString(row[column]));
                    lines.Add(string.Join(" | ", cells));
                }
            }
            return lines;
        }
    }

    /// <summary>Base of the report classes the designer generates for each embedded layout.</summary>
    public class ReportClass : ReportDocument
    {
        /// <summary>
        /// These are only stored and no layout is loaded from the named resource, whereas the
        /// library loads the report embedded under this name.
        /// </summary>
        public virtual string ResourceName { get; set; }
        public virtual bool NewGenerator { get; set; }
        public virtual string FullResourceName { get; set; }
    }

    public class ReportDefinition
    {
        private readonly Sections sections = new Sections();

        public Sections Sections
        {
            get { return sections; }
        }
    }

    /// <summary>The report's sections by position; asking for one past the end adds the sections up to it.</summary>
    public class Sections : IEnumerable<Section>
    {
        private readonly List<Section> items = new List<Section>();

        public Section this[int index]
        {
            get
            {
                if (index < 0) throw new ArgumentOutOfRangeException("index");
                while (items.Count <= index) items.Add(new Section());
                return items[index];
            }
        }

        public IEnumerator<Section> GetEnumerator()
        {
            return items.GetEnumerator();
        }

        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator()
        {
            return items.GetEnumerator();
        }
    }

    public class Section
    {
        private readonly SectionFormat format = new SectionFormat();
        private readonly ReportObjects reportObjects = new ReportObjects();

        public SectionFormat SectionFormat
        {
            get { return format; }
        }

        public ReportObjects ReportObjects
        {
            get { return reportObjects; }
        }
    }

    public class SectionFormat
    {
        public bool EnableSuppress { get; set; }
    }

    /// <summary>A section's objects by name; the layout would hold text objects, so a name not seen yet gets a new one.</summary>
    public class ReportObjects : IEnumerable<ReportObject>
    {
        private readonly List<ReportObject> items = new List<ReportObject>();

        public ReportObject this[string name]
        {
            get
            {
                foreach (ReportObject item in items)
                    if (string.Equals(item.Name, name, StringComparison.OrdinalIgnoreCase)) return item;
                // The library finds only objects defined in the layout and never makes one on
                // request, and what it finds need not be a text object.
                var created = new TextObject(name);
                items.Add(created);
                return created;
            }
        }

        public IEnumerator<ReportObject> GetEnumerator()
        {
            return items.GetEnumerator();
        }

        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator()
        {
            return items.GetEnumerator();
        }
    }

    public abstract class ReportObject
    {
        protected ReportObject(string name)
        {
            Name = name;
        }

        public string Name { get; private set; }
    }

    public class TextObject : ReportObject
    {
        public TextObject(string name) : base(name)
        {
        }

        public string Text { get; set; }
    }

    /// <summary>Writes text lines as a plain PDF: Courier, 60 lines of 110 characters a page.</summary>
    internal static class SimplePdf
    {
        private const int LinesPerPage = 60;
        private const int CharsPerLine = 110;

        public static byte[] Write(IList<string> text)
        {
            var lines = new List<string>();
            foreach (string line in text)
            {
                string rest = line ?? "";
                while (rest.Length > CharsPerLine)
                {
                    lines.Add(rest.Substring(0, CharsPerLine));
                    rest = rest.Substring(CharsPerLine);
                }
                lines.Add(rest);
            }
            var pages = new List<string>();
            for (int start = 0; start < Math.Max(lines.Count, 1); start += LinesPerPage)
            {
                var content = new StringBuilder("BT /F1 8 Tf 10 TL 36 806 Td\n");
                for (int i = start; i < Math.Min(start + LinesPerPage, lines.Count); i++)
                    content.Append('(').Append(Escape(lines[i])).Append(") Tj T*\n");
                content.Append("ET");
                pages.Add(content.ToString());
            }

            // Objects: 1 catalog, 2 pages, 3 font, then a page and its content for each page.
            var objects = new List<string>();
            objects.Add("<< /Type /Catalog /Pages 2 0 R >>");
            var kids = new StringBuilder();
            for (int p = 0; p < pages.Count; p++) kids.Append(4 + 2 * p).Append(" 0 R ");
            objects.Add("<< /Type /Pages /Kids [" + kids + "] /Count " + pages.Count + " >>");
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>");
            for (int p = 0; p < pages.Count; p++)
            {
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " + (5 + 2 * p) + " 0 R >>");
                objects.Add("<< /Length " + Latin1.GetByteCount(pages[p]) + " >>\nstream\n" + pages[p] + "\nendstream");
            }

            var output = new MemoryStream();
            var offsets = new List<long>();
            Append(output, "%PDF-1.4\n");
            for (int i = 0; i < objects.Count; i++)
            {
                offsets.Add(output.Length);
                Append(output, (i + 1) + " 0 obj\n" + objects[i] + "\nendobj\n");
            }
            long xref = output.Length;
            var trailer = new StringBuilder("xref\n0 " + (objects.Count + 1) + "\n0000000000 65535 f \n");
            foreach (long offset in offsets) trailer.Append(offset.ToString("0000000000")).Append(" 00000 n \n");
            trailer.Append("trailer\n<< /Size " + (objects.Count + 1) + " /Root 1 0 R >>\nstartxref\n" + xref + "\n%%EOF\n");
            Append(output, trailer.ToString());
            return output.ToArray();
        }

        private static readonly Encoding Latin1 = Encoding.GetEncoding(28591);

        private static void Append(Stream stream, string text)
        {
            byte[] bytes = Latin1.GetBytes(text);
            stream.Write(bytes, 0, bytes.Length);
        }

        private static string Escape(string text)
        {
            return (text ?? "").Replace("\\", "\\\\").Replace("(", "\\(").Replace(")", "\\)").Replace("\t", " ");
        }
    }
}

// Stand-in for Aspose.Words, not the vendor's code: a small RTF document model with the members
// the business layer's LetterGenerator calls. A document is the RTF header (font/colour/style tables) and a
// list of sections (the body text between \sect marks). MailMerge fills MERGEFIELD fields.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Text;

namespace Aspose.Words
{
    public enum SaveFormat
    {
        Rtf = 8
    }

    public enum ImportFormatMode
    {
        UseDestinationStyles = 0
    }

    public abstract class Node
    {
        public abstract Node Clone(bool isCloneChildren);
    }

    /// <summary>One section: its RTF body text, without the closing \sect.</summary>
    public class Section : Node
    {
        internal string Body;

        internal Section(string body) { Body = body; }

        public override Node Clone(bool isCloneChildren) { return new Section(Body); }
    }

    public class Document : Node, IEnumerable
    {
        internal string Header = "\\rtf1\\ansi\\deff0{\\fonttbl{\\f0 Times New Roman;}}";
        internal readonly List<Section> Sections = new List<Section>();
        private MailMerge mailMerge;

        public Document(Stream stream)
        {
            if (stream.CanSeek) stream.Position = 0;
            using (var ms = new MemoryStream())
            {
                stream.CopyTo(ms);
                Load(Rtf.Ansi.GetString(ms.ToArray()));
            }
        }

        public Document(string fileName)
        {
            Load(Rtf.Ansi.GetString(File.ReadAllBytes(fileName)));
        }

        private Document() { }

        public MailMerge MailMerge
        {
            get { return mailMerge ?? (mailMerge = new MailMerge(this)); }
        }

        private void Load(string text)
        {
            string t = text.TrimStart('\uFEFF', ' ', '\r', '\n', '\t');
            if (!t.StartsWith("{\\rtf", StringComparison.Ordinal))
            {
                // Plain text: each line becomes a paragraph of one section.
                var sb = new StringBuilder();
                foreach (string line in t.Replace("\r\n", "\n").Split('\n'))
                    sb.Append(Rtf.Escape(line)).Append("\\par ");
                Sections.Add(new Section(sb.ToString()));
                return;
            }
            int end = Rtf.MatchingBrace(t, 0);
            string inner = t.Substring(1, (end < 0 ? t.Length : end) - 1);
            int bodyStart = Rtf.HeaderLength(inner);
            Header = inner.Substring(0, bodyStart);
            foreach (string part in Rtf.SplitSections(inner.Substring(bodyStart)))
                Sections.Add(new Section(part));
            if (Sections.Count == 0) Sections.Add(new Section(""));
        }

        public Document Clone()
        {
            var d = new Document { Header = Header };
            foreach (Section s in Sections) d.Sections.Add((Section)s.Clone(true));
            return d;
        }

        public override Node Clone(bool isCloneChildren) { return Clone(); }

        /// <summary>
        /// This stub ignores the import mode and only clones the node, whereas Aspose.Words creates
        /// a node owned by this document and resolves its styles and lists as the mode directs.
        /// </summary>
        public Node ImportNode(Node srcNode, bool isImportChildren, ImportFormatMode importFormatMode)
        {
            // Destination styles: the imported node keeps its text and uses this document's tables.
            return srcNode.Clone(isImportChildren);
        }

        public Node AppendChild(Node newChild)
        {
            var s = newChild as Section;
            if (s == null) throw new ArgumentException("Only a section can be appended to a document.");
            Sections.Add(s);
            return s;
        }

        public IEnumerator GetEnumerator()
        {
            return new List<Section>(Sections).GetEnumerator();
        }

        public string ToRtf()
        {
            var sb = new StringBuilder("{").Append(Header);
            for (int i = 0; i < Sections.Count; i++)
            {
                if (i > 0) sb.Append("\\sect ");
                sb.Append(Sections[i].Body);
            }
            return sb.Append("}").ToString();
        }

        public void Save(Stream stream, SaveFormat saveFormat)
        {
            CheckFormat(saveFormat);
            byte[] bytes = Rtf.Ansi.GetBytes(ToRtf());
            stream.Write(bytes, 0, bytes.Length);
        }

        public void Save(string fileName, SaveFormat saveFormat)
        {
            CheckFormat(saveFormat);
            File.WriteAllBytes(fileName, Rtf.Ansi.GetBytes(ToRtf()));
        }

        /// <summary>
        /// Aspose.Words saves to many formats, among them DOC, DOCX and PDF, whereas this stub
        /// throws for any format but Rtf.
        /// </summary>
        private static void CheckFormat(SaveFormat saveFormat)
        {
            if (saveFormat != SaveFormat.Rtf)
                throw new NotSupportedException("This stand-in saves RTF only.");
        }

        public string ToTxt()
        {
            var sb = new StringBuilder();
            for (int i = 0; i < Sections.Count; i++)
            {
                if (i > 0) sb.Append("\r\n");
                sb.Append(Rtf.ToText(Sections[i].Body));
            }
            return sb.ToString();
        }
    }
}

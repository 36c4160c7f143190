// Stand-in for Aspose.Words (MailMerge and License), not the vendor's code.
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Text;

namespace Aspose.Words
{
    public class MailMerge
    {
        private readonly Document doc;

        internal MailMerge(Document doc) { this.doc = doc; }

        /// <summary>
        /// Fills the document once per row: every MERGEFIELD whose name is a column of the table
        /// gets that row's value; the copies for later rows follow as new sections. Fields with no
        /// matching column are left as they are.
        /// </summary>
        public void Execute(DataTable table)
        {
            // Only the field name is taken from each MERGEFIELD, so format switches in the field
            // code are not applied to the merged value, whereas Aspose.Words formats values by
            // such switches.
            var template = new List<Section>(doc.Sections);
            doc.Sections.Clear();
            foreach (DataRow row in table.Rows)
                foreach (Section s in template)
                    doc.Sections.Add(new Section(Rtf.MergeFields(s.Body, row)));
            if (doc.Sections.Count == 0) doc.Sections.AddRange(template);
        }
    }

    public class License
    {
        /// <summary>
        /// Looks for the licence file by the given name, then beside this assembly. The stand-in
        /// holds no licence check of its own, so it accepts no licence: a missing file throws as
        /// the real component does, and a present one cannot be verified.
        /// </summary>
        public void SetLicense(string licenseName)
        {
            string beside = Path.Combine(Path.GetDirectoryName(typeof(License).Assembly.Location) ?? "", Path.GetFileName(licenseName));
            if (!File.Exists(licenseName) && !File.Exists(beside))
                throw new InvalidOperationException("Cannot find license '" + licenseName + "'.");
            // Even when a file is found, this stub throws, so no licence is ever applied, whereas
            // Aspose.Words accepts a readable, valid licence file and then runs without its
            // evaluation limits.
            throw new InvalidOperationException("The license '" + licenseName + "' cannot be verified.");
        }
    }

    /// <summary>RTF text helpers of the stand-in.</summary>
    internal static class Rtf
    {
        // RTF text is 8-bit ANSI (\ansi, code page 1252); \'xx escapes are read in it too.
        internal static readonly Encoding Ansi = GetAnsi();

        private static Encoding GetAnsi()
        {
            try { return Encoding.GetEncoding(1252); }
            catch (Exception) { return Encoding.GetEncoding(28591); }
        }

        private static readonly string[] HeaderGroups = { "fonttbl", "colortbl", "stylesheet", "info", "*", "listtable", "listoverridetable", "rsidtbl", "generator" };

        internal static int MatchingBrace(string s, int open)
        {
            int depth = 0;
            for (int i = open; i < s.Length; i++)
            {
                char c = s[i];
                if (c == '\\') { i++; continue; }
                if (c == '{') depth++;
                else if (c == '}' && --depth == 0) return i;
            }
            return -1;
        }

        /// <summary>Length of the header inside the outer group: \rtf1 and the control words and table groups before the first body text.</summary>
        internal static int HeaderLength(string inner)
        {
            int i = 0;
            while (i < inner.Length)
            {
                char c = inner[i];
                if (c == '\r' || c == '\n') { i++; continue; }
                if (c == '{')
                {
                    string word = ControlWordAt(inner, i + 1);
                    if (Array.IndexOf(HeaderGroups, word) < 0) break;
                    int close = MatchingBrace(inner, i);
                    if (close < 0) break;
                    i = close + 1;
                    continue;
                }
                if (c == '\\')
                {
                    string word = ControlWordAt(inner, i);
                    if (word == "" || word == "par" || word == "pard" || word == "sectd" || word == "plain") break;
                    i = SkipControl(inner, i);
                    continue;
                }
                break;
            }
            return i;
        }

        private static string ControlWordAt(string s, int backslash)
        {
            if (backslash >= s.Length || s[backslash] != '\\') return "";
            int j = backslash + 1;
            if (j < s.Length && s[j] == '*') return "*";
            int start = j;
            while (j < s.Length && char.IsLetter(s[j])) j++;
            return s.Substring(start, j - start);
        }

        private static int SkipControl(string s, int i)
        {
            int j = i + 1;
            if (j < s.Length && !char.IsLetter(s[j])) return j + 1;
            while (j < s.Length && char.IsLetter(s[j])) j++;
            if (j < s.Length && (s[j] == '-' || char.IsDigit(s[j]))) { j++; while (j < s.Length && char.IsDigit(s[j])) j++; }
            if (j < s.Length && s[j] == ' ') j++;
            return j;
        }

        /// <summary>Splits a body at top-level \sect control words.</summary>
        internal static List<string> SplitSections(string body)
        {
            var parts = new List<string>();
            int depth = 0, start = 0;
            for (int i = 0; i < body.Length; i++)
            {
                char c = body[i];
                if (c == '{') depth++;
                else if (c == '}') depth--;
                else if (c == '\\')
                {
                    if (depth == 0 && ControlWordAt(body, i) == "sect")
                    {
                        parts.Add(body.Substring(start, i - start));
                        i = SkipControl(body, i) - 1;
                        start = i + 1;
                    }
                    else i++;
                }
            }
            parts.Add(body.Substring(start));
            return parts;
        }

        internal static string Escape(string text)
        {
            var sb = new StringBuilder();
            foreach (char c in text)
            {
                if (c == '\\' || c == '{' || c == '}') sb.Append('\\').Append(c);
                else if (c == '\n') sb.Append("\\line ");
                else if (c == '\r') { }
                else if (c == '\t') sb.Append("\\tab ");
                else if (c > 127) sb.Append("\\u").Append((int)(short)c).Append('?');
                else sb.Append(c);
            }
            return sb.ToString();
        }

        /// <summary>Replaces each {\field ...} whose instruction is MERGEFIELD name by the row's value.</summary>
        internal static string MergeFields(string body, DataRow row)
        {
            var sb = new StringBuilder();
            int i = 0;
            while (i < body.Length)
            {
                int f = body.IndexOf("{\\field", i, StringComparison.Ordinal);
                if (f < 0) { sb.Append(body, i, body.Length - i); break; }
                int close = MatchingBrace(body, f);
                if (close < 0) { sb.Append(body, i, body.Length - i); break; }
                sb.Append(body, i, f - i);
                string field = body.Substring(f, close - f + 1);
                string name = MergeFieldName(field);
                if (name != null && row.Table.Columns.Contains(name))
                    sb.Append(Escape(row.IsNull(name) ? "" : Convert.ToString(row[name])));
                else
                    sb.Append(field);
                i = close + 1;
            }
            return sb.ToString();
        }

        private static string MergeFieldName(string field)
        {
            int inst = field.IndexOf("\\fldinst", StringComparison.Ordinal);
            if (inst < 0) return null;
            int open = field.LastIndexOf('{', inst);
            int close = MatchingBrace(field, open);
            if (close < 0) return null;
            string text = ToText(field.Substring(open + 1, close - open - 1)).Trim();
            if (!text.StartsWith("MERGEFIELD", StringComparison.OrdinalIgnoreCase)) return null;
            string rest = text.Substring(10).Trim();
            if (rest.StartsWith("\"")) { int q = rest.IndexOf('"', 1); return q > 0 ? rest.Substring(1, q - 1) : rest.Trim('"'); }
            int sp = rest.IndexOf(' ');
            return sp < 0 ? rest : rest.Substring(0, sp);
        }

        /// <summary>Plain text of RTF: paragraphs and line breaks become new lines; destinations are skipped.</summary>
        internal static string ToText(string rtf)
        {
            var sb = new StringBuilder();
            var skip = new Stack<bool>();
            bool skipping = false;
            for (int i = 0; i < rtf.Length; i++)
            {
                char c = rtf[i];
                if (c == '{')
                {
                    skip.Push(skipping);
                    string word = ControlWordAt(rtf, i + 1);
                    if (word == "*" || Array.IndexOf(HeaderGroups, word) >= 0 || word == "pict" || word == "fldinst") skipping = true;
                }
                else if (c == '}') { skipping = skip.Count > 0 && skip.Pop(); }
                else if (c == '\\')
                {
                    if (i + 1 < rtf.Length && (rtf[i + 1] == '\\' || rtf[i + 1] == '{' || rtf[i + 1] == '}'))
                    {
                        if (!skipping) sb.Append(rtf[i + 1]);
                        i++;
                        continue;
                    }
                    if (i + 1 < rtf.Length && rtf[i + 1] == '\'')
                    {
                        if (!skipping && i + 3 < rtf.Length)
                            sb.Append(Ansi.GetString(new[] { Convert.ToByte(rtf.Substring(i + 2, 2), 16) }));
                        i += 3;
                        continue;
                    }
                    string word = ControlWordAt(rtf, i);
                    int next = SkipControl(rtf, i);
                    if (!skipping)
                    {
                        if (word == "par" || word == "line" || word == "sect" || word == "page") sb.Append("\r\n");
                        else if (word == "tab" || word == "cell") sb.Append('\t');
                        else if (word == "u")
                        {
                            string num = rtf.Substring(i + 2, next - i - 2).Trim();
                            short code;
                            if (short.TryParse(num, out code)) sb.Append((char)(ushort)code);
                            if (next < rtf.Length && rtf[next] == '?') next++;
                        }
                    }
                    i = next - 1;
                }
                else if (c == '\r' || c == '\n') { }
                else if (!skipping) sb.Append(c);
            }
            return sb.ToString();
        }
    }
}

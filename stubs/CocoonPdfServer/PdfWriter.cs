// Part of the stand-in for the Cocoon report server: a minimal PDF 1.4 writer (Letter pages,
// Helvetica text, JPEG images placed as DCT-encoded XObjects).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Text;

namespace CocoonPdfServer
{
    public class PdfPage
    {
        internal readonly StringBuilder Content = new StringBuilder();
        internal readonly List<byte[]> Images = new List<byte[]>();
        internal readonly List<int[]> ImageSizes = new List<int[]>();

        public void Text(double x, double y, double size, string text)
        {
            Content.AppendFormat(CultureInfo.InvariantCulture, "BT /F1 {0} Tf {1} {2} Td ({3}) Tj ET\n", size, x, y, Escape(text));
        }

        /// <summary>Places a JPEG inside the box (x, y, width, height), keeping its proportions.</summary>
        public void Jpeg(double x, double y, double width, double height, byte[] jpeg)
        {
            int[] size = JpegSize(jpeg);
            if (size == null) return;
            double scale = Math.Min(width / size[0], height / size[1]);
            double w = size[0] * scale, h = size[1] * scale;
            Images.Add(jpeg);
            ImageSizes.Add(size);
            Content.AppendFormat(CultureInfo.InvariantCulture, "q {0} 0 0 {1} {2} {3} cm /Im{4} Do Q\n",
                w, h, x, y + height - h, Images.Count);
        }

        private static string Escape(string s)
        {
            StringBuilder sb = new StringBuilder();
            foreach (char c in s ?? "")
            {
                if (c == '\\' || c == '(' || c == ')') sb.Append('\\').Append(c);
                else if (c < 32) sb.Append(' ');
                else if (c > 255) sb.Append('?');
                else sb.Append(c);
            }
            return sb.ToString();
        }

        /// <summary>Width and height from the JPEG's start-of-frame marker; null if none is found.</summary>
        internal static int[] JpegSize(byte[] d)
        {
            int i = 2;
            while (i + 9 < d.Length)
            {
                if (d[i] != 0xFF) { i++; continue; }
                byte marker = d[i + 1];
                if (marker >= 0xC0 && marker <= 0xCF && marker != 0xC4 && marker != 0xC8 && marker != 0xCC)
                    return new int[] { (d[i + 7] << 8) | d[i + 8], (d[i + 5] << 8) | d[i + 6], d[i + 9] };
                int length = (d[i + 2] << 8) | d[i + 3];
                i += 2 + length;
            }
            return null;
        }
    }

    public class PdfWriter
    {
        private readonly List<PdfPage> pages = new List<PdfPage>();

        public PdfPage AddPage()
        {
            PdfPage page = new PdfPage();
            pages.Add(page);
            return page;
        }

        public byte[] ToBytes()
        {
            Encoding latin1 = Encoding.GetEncoding(28591);
            MemoryStream output = new MemoryStream();
            List<long> offsets = new List<long>();
            Action<string> write = s => { byte[] b = latin1.GetBytes(s); output.Write(b, 0, b.Length); };
            Action<int, string, byte[]> obj = (num, dict, stream) =>
            {
                while (offsets.Count < num) offsets.Add(0);
                offsets[num - 1] = output.Position;
                write(num + " 0 obj\n" + dict + "\n");
                if (stream != null)
                {
                    write("stream\n");
                    output.Write(stream, 0, stream.Length);
                    write("\nendstream\n");
                }
                write("endobj\n");
            };

            write("%PDF-1.4\n");
            // 1 catalog, 2 page tree, 3 font; then per page: page, contents, images.
            int next = 4;
            List<int> pageNums = new List<int>();
            List<string> pageObjects = new List<string>();
            StringBuilder kids = new StringBuilder();
            foreach (PdfPage page in pages)
            {
                int pageNum = next++;
                int contentNum = next++;
                StringBuilder xobjects = new StringBuilder();
                List<int> imageNums = new List<int>();
                for (int i = 0; i < page.Images.Count; i++)
                {
                    imageNums.Add(next);
                    xobjects.AppendFormat("/Im{0} {1} 0 R ", i + 1, next++);
                }
                kids.Append(pageNum).Append(" 0 R ");
                byte[] content = latin1.GetBytes(page.Content.ToString());
                obj(pageNum, "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Contents " + contentNum +
                    " 0 R /Resources << /Font << /F1 3 0 R >> /XObject << " + xobjects + ">> >> >>", null);
                obj(contentNum, "<< /Length " + content.Length + " >>", content);
                for (int i = 0; i < page.Images.Count; i++)
                {
                    int[] size = page.ImageSizes[i];
                    string colors = size[2] == 1 ? "/DeviceGray" : size[2] == 4 ? "/DeviceCMYK" : "/DeviceRGB";
                    obj(imageNums[i], "<< /Type /XObject /Subtype /Image /Width " + size[0] + " /Height " + size[1] +
                        " /ColorSpace " + colors + " /BitsPerComponent 8 /Filter /DCTDecode /Length " + page.Images[i].Length + " >>",
                        page.Images[i]);
                }
            }
            obj(1, "<< /Type /Catalog /Pages 2 0 R >>", null);
            obj(2, "<< /Type /Pages /Kids [" + kids + "] /Count " + pages.Count + " >>", null);
            obj(3, "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>", null);

            long xref = output.Position;
            write("xref\n0 " + (offsets.Count + 1) + "\n0000000000 65535 f \n");
            foreach (long o in offsets) write(o.ToString("D10") + " 00000 n \n");
            write("trailer\n<< /Size " + (offsets.Count + 1) + " /Root 1 0 R >>\nstartxref\n" + xref + "\n%%EOF\n");
            return output.ToArray();
        }
    }
}

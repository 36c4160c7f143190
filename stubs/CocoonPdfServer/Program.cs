// A stand-in for the Cocoon report server that the web application's DisplayAudiogram posts to
// (appSetting CocoonServerReports). It listens on this machine, takes the form field "report"
// (the audiogram XML: Baby/Name and one Audiogram element per audiogram with Title, Date,
// Image url, Audiologist, Stage) and answers with a PDF, one page per audiogram.
// Usage: CocoonPdfServer.exe [prefix]   (default http://127.0.0.1:8888/)
using System;
using System.IO;
using System.Net;
using System.Text;
using System.Xml;

namespace CocoonPdfServer
{
    public static class Program
    {
        public static void Main(string[] args)
        {
            string prefix = args.Length > 0 ? args[0] : "http://127.0.0.1:8888/";
            HttpListener listener = new HttpListener();
            listener.Prefixes.Add(prefix);
            listener.Start();
            Console.WriteLine("Audiogram PDF server listening on " + prefix);
            while (true)
            {
                HttpListenerContext context = listener.GetContext();
                try
                {
                    Handle(context);
                }
                catch (Exception ex)
                {
                    Console.Error.WriteLine(ex);
                    try
                    {
                        context.Response.StatusCode = 500;
                        byte[] msg = Encoding.UTF8.GetBytes(ex.Message);
                        context.Response.OutputStream.Write(msg, 0, msg.Length);
                        context.Response.Close();
                    }
                    catch (Exception) { }
                }
            }
        }

        private static void Handle(HttpListenerContext context)
        {
            if (context.Request.HttpMethod != "POST")
            {
                context.Response.StatusCode = 405;
                context.Response.Close();
                return;
            }
            string body;
            using (StreamReader reader = new StreamReader(context.Request.InputStream, Encoding.UTF8))
                body = reader.ReadToEnd();
            string report = FormField(body, "report");
            if (report == null)
            {
                context.Response.StatusCode = 400;
                context.Response.Close();
                return;
            }
            byte[] pdf = AudiogramReport.Render(report);
            context.Response.ContentType = "application/pdf";
            context.Response.ContentLength64 = pdf.Length;
            context.Response.OutputStream.Write(pdf, 0, pdf.Length);
            context.Response.Close();
        }

        /// <summary>The value of one field of an application/x-www-form-urlencoded body.</summary>
        public static string FormField(string body, string name)
        {
            foreach (string pair in body.Split('&'))
            {
                int eq = pair.IndexOf('=');
                string key = Decode(eq < 0 ? pair : pair.Substring(0, eq));
                if (key == name) return eq < 0 ? "" : Decode(pair.Substring(eq + 1));
            }
            return null;
        }

        private static string Decode(string s)
        {
            return Uri.UnescapeDataString(s.Replace('+', ' '));
        }
    }

    /// <summary>Lays the audiogram XML out as PDF pages.</summary>
    public static class AudiogramReport
    {
        public static byte[] Render(string xml)
        {
            XmlDocument doc = new XmlDocument();
            doc.LoadXml(xml);
            string babyName = Text(doc.DocumentElement, "Name");
            PdfWriter pdf = new PdfWriter();
            XmlNodeList audiograms = doc.DocumentElement.SelectNodes("Audiogram");
            if (audiograms.Count == 0)
            {
                PdfPage page = pdf.AddPage();
                page.Text(50, 760, 16, "Audiograms for " + babyName);
                page.Text(50, 730, 11, "No audiograms were recorded.");
            }
            foreach (XmlElement a in audiograms)
            {
                PdfPage page = pdf.AddPage();
                page.Text(50, 760, 16, "Audiogram for " + babyName);
                page.Text(50, 735, 12, Text(a, "Title"));
                page.Text(50, 718, 10, "Date: " + Text(a, "Date"));
                page.Text(50, 704, 10, "Audiologist: " + Text(a, "Audiologist"));
                page.Text(50, 690, 10, "Stage: " + Text(a, "Stage"));
                XmlElement image = a.SelectSingleNode("Image") as XmlElement;
                string path = image == null ? "" : image.GetAttribute("url").Trim();
                if (path != "" && File.Exists(path))
                    page.Jpeg(50, 160, 500, 510, File.ReadAllBytes(path));
                else
                    page.Text(50, 660, 10, "(audiogram image not available)");
                int y = 140;
                foreach (XmlNode n in a.ChildNodes)
                {
                    if (n.Name == "Title" || n.Name == "Date" || n.Name == "Image" || n.Name == "Audiologist" || n.Name == "Stage") continue;
                    string note = n.InnerText.Trim();
                    if (note == "" || y < 40) continue;
                    page.Text(50, y, 10, note);
                    y -= 14;
                }
            }
            return pdf.ToBytes();
        }

        private static string Text(XmlElement parent, string name)
        {
            XmlNode n = parent.SelectSingleNode(name);
            return n == null ? "" : n.InnerText.Trim();
        }
    }
}

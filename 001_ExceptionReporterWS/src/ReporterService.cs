/*
 * Saves a posted exception report as a text file in a configured folder, turning encoded line
 * feeds into line breaks and numbering the file after any existing ones for the same minute.
 */
using System;
using System.Web;
using System.Web.Services;
using System.IO;
using System.Web.Configuration;

namespace ExceptionReporterWS
{
    [WebService(Namespace = "http://www.galvodex.example/ExceptionReporterWS/")]
    [WebServiceBinding(ConformsTo = WsiProfiles.BasicProfile1_1)]
    [System.ComponentModel.ToolboxItem(false)]
    public class ReporterService : System.Web.Services.WebService
    {
        [WebMethod]
        public void SendExceptionInfo(String content)
        {
            content = content.Replace("%0A", Environment.NewLine);
            String ioPath = WebConfigurationManager.AppSettings.Get("UnhandledExceptionsPath").ToString();
            String fileName = DateTime.Today.Year + "_" + DateTime.Today.Month + "_" + DateTime.Today.Day + "_" + DateTime.Now.Hour + DateTime.Now.Minute;
            int m = 0, i = 1;
            // Paths are joined by plain concatenation, so the configured folder must end with a
            // separator.
            while (File.Exists(ioPath + fileName + "error" + i + ".txt"))
            {
                m = i;
                i++;
            }
            // With error1 and error2 present, the loop ends at i = 3, m = 2, giving error3.
            fileName = fileName + "error" + ++m + ".txt";
            if (!Directory.Exists(ioPath)) Directory.CreateDirectory(ioPath);
            File.WriteAllText(ioPath + fileName, content);
        }

    }
}

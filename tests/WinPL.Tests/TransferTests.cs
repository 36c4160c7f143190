using System;
using System.IO;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Controls.HTExport;
using HiTrack_4_Win_PL.Forms;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// Tools, State/Regional Transfer: the transfer file is written in the folder the user chose,
    /// starting from the Transfer path saved under Default Paths.
    /// </summary>
    public class TransferTests
    {
        [Fact]
        public void TheTransferFileLiesInTheChosenFolder()
        {
            Display.Ensure();
            string root = Path.Combine(Path.GetTempPath(), "ht4-transfer-" + Guid.NewGuid().ToString("N"));
            string saved = Path.Combine(root, "State");
            Directory.CreateDirectory(Path.Combine(root, "Transfer"));
            Directory.CreateDirectory(saved);
            Settings settings = new Settings(Connection, "admin", 60);
            settings.LoadData();
            // the user's Transfer path as Settings, Default Paths keeps it, without a trailing separator
            settings.AddorModifySetting(new Guid("4415242A-BBBB-4398-9230-045D3CE59632"), "U", Admin, saved, saved);
            MainForm.Session.Facility.Id = Facility;
            MainForm.Session.Facility.Settings = settings;
            MainForm.Session.User.Id = Admin;
            HTBabyInfoExporter exporter = Exporter(root, settings);
            HTExportSelection selection = new HTExportSelection();
            selection.LoadExportSelectionUI(exporter);

            string made = selection.ExportData(exporter);

            Assert.Equal(saved, Path.GetDirectoryName(made));
            Assert.True(File.Exists(made));
        }

        /// <summary>Baby Basket, Create Unencrypted XML File: the file lies in the folder typed without a trailing separator.</summary>
        [Fact]
        public void TheBabyBasketsFileLiesInTheChosenFolder()
        {
            Display.Ensure();
            string root = Path.Combine(Path.GetTempPath(), "ht4-basket-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(root);
            FolderDialog folder = new FolderDialog();
            folder.Path = root;

            string made = Exporter(root, new Settings(Connection, "admin", 60)).ExportBabyInfoBasedBabyBasket(folder.Path, Guid.NewGuid());

            Assert.Equal(root, Path.GetDirectoryName(made));
        }

        // as the program's saved connection: a new setting's id is read on a second connection
        private static readonly string Connection = TestDb.ConnectionString + ";Persist Security Info=True";
        private static readonly Guid Facility = new Guid("115A570F-AA48-547A-B5AE-B920032BB189"), Admin = new Guid("B7CC33E8-1D38-53AB-8357-F456BE15A8C6");

        private static HTBabyInfoExporter Exporter(string root, Settings settings)
        {
            HTBabyInfoExporter exporter = new HTBabyInfoExporter(Connection, root, Facility, "Main Facility", Admin, "admin", ref settings, 60);
            exporter.ApplicationRootPath = root;
            exporter.PlainXMLFormat = true;
            return exporter;
        }
    }
}

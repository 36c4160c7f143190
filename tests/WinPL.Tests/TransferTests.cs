using System;
using System.IO;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Controls.HTExport;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>Tools, State/Regional Transfer: the transfer file is written where the user chose.</summary>
    public class TransferTests
    {
        [Fact]
        public void TheTransferFileLiesInTheChosenFolder()
        {
            Display.Ensure();
            string root = Path.Combine(Path.GetTempPath(), "ht4-transfer-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(Path.Combine(root, "Transfer"));
            HTBabyInfoExporter exporter = Exporter(root);
            HTExportSelection selection = new HTExportSelection();
            // as Tools does it: the screen offers the program's Transfer folder, without a trailing separator
            selection.LoadExportSelectionUI(exporter);

            string made = selection.ExportData(exporter);

            Assert.Equal(Path.Combine(root, "Transfer"), Path.GetDirectoryName(made));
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

            string made = Exporter(root).ExportBabyInfoBasedBabyBasket(folder.Path, Guid.NewGuid());

            Assert.Equal(root, Path.GetDirectoryName(made));
        }

        private static HTBabyInfoExporter Exporter(string root)
        {
            Settings settings = new Settings(TestDb.ConnectionString, "admin", 60);
            HTBabyInfoExporter exporter = new HTBabyInfoExporter(TestDb.ConnectionString, root, new Guid("115A570F-AA48-547A-B5AE-B920032BB189"), "Main Facility",
                new Guid("B7CC33E8-1D38-53AB-8357-F456BE15A8C6"), "admin", ref settings, 60);
            exporter.ApplicationRootPath = root;
            exporter.PlainXMLFormat = true;
            return exporter;
        }
    }
}

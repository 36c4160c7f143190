using System;
using System.IO;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.HTExport
{
    /// <summary>
    /// Tools' state/regional transfer choices: which babies (since the last standard transfer, by
    /// birth date, by change date, or the whole facility), the folder the file goes to and
    /// whether it is plain XML. ExportData runs the matching HTBabyInfoExporter export.
    /// </summary>
    public partial class HTExportSelection : UserControl
    {
        public const string STANDARD = "Standard Transfer";
        public const string BIRTH_DATE = "Birth date Transfer";
        public const string CHANGE_DATE = "Change date Transfer";
        public const string FACILITY = "Facility Transfer";

        public HTExportSelection()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Shows the default choice and the folder: the Transfer path saved under Default Paths when
        /// it exists (as the baby basket reads it), else Transfer beside the program.
        /// </summary>
        public void LoadExportSelectionUI(HTBabyInfoExporter exporter)
        {
            rdoStandard.Checked = true;
            dtpFrom.Value = DateTime.Today.AddMonths(-1);
            dtpTo.Value = DateTime.Today;
            chkPlainXML.Checked = exporter.PlainXMLFormat;
            bool noSetting = false;
            string saved = MainForm.Session.Facility.Settings.RequestSettingValue("Transfer_path", Guid.Empty, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref noSetting);
            if (Directory.Exists(saved))
                fdFolder.Path = saved;
            else if (fdFolder.Path == null || fdFolder.Path.Trim().Length == 0)
                fdFolder.Path = Path.Combine(exporter.ApplicationRootPath, "Transfer");
            lblEncryption.Visible = false;
            Enabled = true;
        }

        /// <summary>False, with a message, while the chosen folder does not exist.</summary>
        public bool ExistsFolder()
        {
            if (fdFolder.Path != null && fdFolder.Path.Trim().Length > 0 && Directory.Exists(fdFolder.Path))
                return true;
            MessageBox.Show("The transfer folder does not exist:\n\n" + fdFolder.Path, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            return false;
        }

        /// <summary>The export type the current choice stands for, as the history records it.</summary>
        public string SelectedExportType
        {
            get
            {
                if (rdoBirthDate.Checked) return BIRTH_DATE;
                if (rdoChangeDate.Checked) return CHANGE_DATE;
                if (rdoFacility.Checked) return FACILITY;
                return STANDARD;
            }
        }

        /// <summary>Runs the export; returns the files made (empty when nothing was exported).</summary>
        public string ExportData(HTBabyInfoExporter exporter)
        {
            exporter.PlainXMLFormat = chkPlainXML.Checked;
            // the business layer joins the folder and the file name as text
            string folder = fdFolder.Path.TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar;
            DateTime from = dtpFrom.Value.Date;
            DateTime to = dtpTo.Value.Date.AddDays(1).AddSeconds(-1);
            switch (SelectedExportType)
            {
                case BIRTH_DATE: return exporter.ExportBabyInfoBasedOnBirthDate(from, to, folder);
                case CHANGE_DATE: return exporter.ExportBabyInfoBasedOnChangeDate(from, to, folder);
                case FACILITY: return exporter.ExportBabyInfoForWholeFacility(folder);
                default: return exporter.ExportBabyInfoBasedOnStandardDataTransfer(folder);
            }
        }

        /// <summary>Sets the choices of a past export (from the history) so it can be made again.</summary>
        public void Setup_Maitenance_Export(DateTime begin, DateTime end, string type)
        {
            switch (type)
            {
                case BIRTH_DATE: rdoBirthDate.Checked = true; break;
                case CHANGE_DATE: rdoChangeDate.Checked = true; break;
                case FACILITY: rdoFacility.Checked = true; break;
                default:
                    // A standard transfer is remade for its own period, by change date.
                    rdoChangeDate.Checked = true;
                    break;
            }
            if (begin >= dtpFrom.MinDate) dtpFrom.Value = begin;
            if (end >= dtpTo.MinDate) dtpTo.Value = end;
        }

        /// <summary>Tells the user that no state encryption key is installed, so no transfer can be made (false: one is).</summary>
        public void ShowEncryptionNotInstalledInfo(bool show = true)
        {
            lblEncryption.Visible = show;
        }

        private void rdo_CheckedChanged(object sender, EventArgs e)
        {
            dtpFrom.Enabled = dtpTo.Enabled = rdoBirthDate.Checked || rdoChangeDate.Checked;
        }
    }
}

using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.Settings
{
    /// <summary>
    /// Settings' Advanced page (System): every site-level parameter ("S" settings, which
    /// SettingsList stores against the signed-in facility), shown and saved through SettingsList.
    /// </summary>
    public partial class AdvancedSettingsDisplay : UserControl
    {
        public const string SITE_OBJECT_TYPE = "S";
        private StateManager HTStateManager = new StateManager();

        public AdvancedSettingsDisplay()
        {
            InitializeComponent();
            if (MainForm.Session == null || MainForm.Session.Facility == null) return;
            CommonFunctions.ApplyButtonTemplate(ref btnSave);
            HiTrack_4.BusinessLayer.Settings settings = MainForm.Session.Facility.Settings;
            DataTable all = settings.GetSettingsDataSet(MainForm.Session.Facility.Id, SITE_OBJECT_TYPE).Tables["NiceParameters"];
            settingsList1.LoadData(settings.FilterExistingNiceParametersDataTable(ref all, string.Empty, "P"), SITE_OBJECT_TYPE);
            HTStateManager.StoreState(this);
        }

        private bool Save()
        {
            if (!settingsList1.Save())
            {
                MessageBox.Show(settingsList1.ErrorMessages, "HI*TRACK");
                return false;
            }
            HTStateManager.StoreState(this);
            return true;
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            Save();
        }

        /// <summary>Before the page is left: changed settings are saved or dropped as the user says.</summary>
        public bool ValidateSelf()
        {
            if (!HTStateManager.HasAnythingChanged(this)) return true;
            DialogResult dr = CommonFunctions.ValidationPrompt("settings");
            if (dr == DialogResult.Yes) return Save();
            return dr == DialogResult.No;
        }
    }
}

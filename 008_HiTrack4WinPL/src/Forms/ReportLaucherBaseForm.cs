/*
 * Base form for report launchers. It holds the chosen output mode and, on validation, saves
 * settings when the inherited mode asks for it; the empty virtual methods are hooks for
 * subclasses.
 */
using System.Windows.Forms;

using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
    public partial class ReportLaucherBaseForm : TemplateForm
    {
        public enum REPORT_GENERATE_MODE { PAPER = 0, CSV = 1, XML = 2 }
        public REPORT_GENERATE_MODE generate_mode;
        public ReportLaucherBaseForm()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Always returns true. Settings are written only in SAVE mode when a manager is present.
        /// </summary>
        public override bool ValidateForm()
        {
            if (this.mode == SAVE_SETTINGS_MODE.SAVE && this.manager != null)
            {
                manager.StoreSettingsInDatabase();
            }
            return true;
        }
        public virtual void showPanelCriteria() { }
        public virtual void showPanelAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition) { }
        public virtual void refreshAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition) { }
    }
}

using System;
using System.Data;
using System.Windows.Forms;

namespace HiTrack_4_Win_PL.Controls.RiskIndicators
{
    /// <summary>
    /// One risk indicator of a group on RiskIndicatorForm: its label, Yes/No and details, from a
    /// row of RiskIndicators.SetupRiskGroup (indicator_id, label, result, details, modifiable,
    /// is_new). The form writes Result and Details back into the row and saves the group; Commit
    /// and RollBack keep or restore what was last saved.
    /// </summary>
    public partial class RiskIndicatorEntry : UserControl
    {
        /// <summary>Column headings the form shows above the entries, at DISPLAY_CONTROL_LOCATION.</summary>
        public static readonly string[] DISPLAY_COL_NAMES = { "Risk Indicator", "Yes", "No", "Details" };
        public static readonly int[] DISPLAY_CONTROL_LOCATION = { 20, 332, 382, 432 };

        private string savedResult;
        private string savedDetails;

        public RiskIndicatorEntry(DataRow row, string auto_fill, bool editable)
        {
            InitializeComponent();
            lblIndicator.Text = row["label"].ToString();
            savedResult = row["result"].ToString();
            savedDetails = row["details"].ToString();
            RollBack();
            // Results made by the automatic risk indicators stay locked while that setting is on.
            bool auto_generated = row["modifiable"] != DBNull.Value && !(bool)row["modifiable"];
            Enabled = editable && !(auto_generated && auto_fill == "Y");
        }

        /// <summary>"Y" or "N"; the stored value while neither is chosen.</summary>
        public string Result
        {
            get
            {
                if (rdoYes.Checked) return "Y";
                if (rdoNo.Checked) return "N";
                return savedResult;
            }
        }

        public string Details
        {
            get { return txtDetails.Text; }
        }

        public bool IsRiskYes
        {
            get { return rdoYes.Checked; }
        }

        public bool Changed
        {
            get { return Result != savedResult || Details != savedDetails; }
        }

        /// <summary>What is shown now becomes what RollBack returns to.</summary>
        public void Commit()
        {
            savedResult = Result;
            savedDetails = Details;
        }

        public void RollBack()
        {
            rdoYes.Checked = savedResult == "Y";
            rdoNo.Checked = savedResult == "N";
            txtDetails.Text = savedDetails;
        }
    }
}

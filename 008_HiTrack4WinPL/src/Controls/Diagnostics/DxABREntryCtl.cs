using System;
using System.Data;
using System.Windows.Forms;

namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    /// <summary>
    /// One ear of a diagnostic ABR test (DxABRCtl, DiagnosticQuickAdd): stimulus, scale and the
    /// thresholds at 250 Hz to 4 kHz and wave V. FrequencyArray follows the hosts' save order
    /// (250, 500, 1000, 2000, 4000, wave V).
    /// </summary>
    public partial class DxABREntryCtl : FrequencyTestEntryCtl
    {
        private static readonly string[] LABELS = { "250 Hz", "500 Hz", "1 KHz", "2 KHz", "4 KHz", "Wave V" };
        internal static readonly string[] COLUMNS = { "250Hz", "500Hz", "1000Hz", "2000Hz", "4000Hz", "WaveV" };

        public DxABREntryCtl() : this(false) { }

        public DxABREntryCtl(bool quickadd)
        {
            InitializeComponent();
            SetupUI(quickadd, LABELS, new bool[LABELS.Length]);
            SetFixedList(ddlStimulus, new string[] { "C", "T" }, new string[] { "Click", "Tone Burst" }, true);
            // The host stores the first letter of the scale.
            SetFixedList(ddlScale, new string[] { "nHL", "eHL", "SPL" }, new string[] { "dB nHL", "dB eHL", "dB SPL" }, false);
        }

        public override bool IsEmpty()
        {
            return ddlStimulus.SelectedIndex <= 0 && base.IsEmpty();
        }

        public bool IsReadyToSave(out string Message)
        {
            Message = string.Empty;
            bool ready = CheckReady(ref Message);
            if (!IsEmpty() && ddlStimulus.SelectedIndex <= 0)
            {
                Message += "\nStimulus must be selected!";
                ready = false;
            }
            return ready;
        }

        /// <summary>Shows a row of DxABRCtl's grid (with its per-frequency columns).</summary>
        public void Bind(DataRowView row)
        {
            BindCommon(row);
            ddlStimulus.SelectedValue = row["click_vs_tone"].ToString();
            string scale = row["scale"].ToString();
            for (int i = 0; i < ddlScale.Items.Count; i++)
                if (scale.Length > 0 && ((DataRowView)ddlScale.Items[i])["value"].ToString()[0] == scale[0])
                    ddlScale.SelectedIndex = i;
            for (int i = 0; i < COLUMNS.Length; i++)
                BindFrequency(i, row, COLUMNS[i]);
        }
    }
}

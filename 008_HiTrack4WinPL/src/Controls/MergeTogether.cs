using System;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary>
    /// The baby list's "combine two records" launcher. Checking it takes the selected baby as
    /// record 1; the list then reports the next selected baby through UpdateBabyBInfo as record 2.
    /// Combine folds record 1 into record 2 (MedicalPersons.ReplaceItem on the Baby merge view):
    /// record 2 is kept, record 1's data is moved to it and record 1 is deleted.
    /// </summary>
    public partial class MergeTogether : UserControl
    {
        public delegate void Combine_CheckedChanged(bool Checked);
        public event Combine_CheckedChanged CombineCheckedChanged;

        private Guid babyA = Guid.Empty;
        private Guid babyB = Guid.Empty;

        public MergeTogether()
        {
            InitializeComponent();
        }

        /// <summary>True while record 1 is chosen and record 2 is awaited or shown.</summary>
        public bool CombineSelectionInProgress
        {
            get { return chkCombine.Checked && babyA != Guid.Empty; }
        }

        /// <summary>The list's currently selected baby becomes record 2.</summary>
        public void UpdateBabyBInfo(string info)
        {
            if (MainForm.Session.Baby.Id == babyA) return;
            babyB = MainForm.Session.Baby.Id;
            lblBabyB.Text = "2: " + info;
            btnCombine.Enabled = true;
        }

        private void chkCombine_CheckedChanged(object sender, EventArgs e)
        {
            babyA = babyB = Guid.Empty;
            btnCombine.Enabled = false;
            lblBabyB.Text = string.Empty;
            if (chkCombine.Checked && MainForm.Session != null && MainForm.Session.Baby != null && MainForm.Session.Baby.Id != Guid.Empty)
            {
                babyA = MainForm.Session.Baby.Id;
                lblBabyA.Text = "1: " + MainForm.Session.Baby.Name + " " + MainForm.Session.Baby.DOB.ToShortDateString() + " " + MainForm.Session.Baby.MedicalID;
                lblBabyB.Text = "2: select the record to combine with";
            }
            else
                lblBabyA.Text = string.Empty;
            if (CombineCheckedChanged != null) CombineCheckedChanged(chkCombine.Checked);
        }

        private void btnCombine_Click(object sender, EventArgs e)
        {
            if (babyA == Guid.Empty || babyB == Guid.Empty || babyA == babyB) return;
            if (MessageBox.Show("Combine record 1 into record 2?\n\n" + lblBabyA.Text + "\n" + lblBabyB.Text + "\n\nRecord 1 will be removed. This cannot be undone.", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) != DialogResult.Yes)
                return;
            try
            {
                MedicalPersons mp = new MedicalPersons(MainForm.Session.DataConnection.ConnectString, MainForm.Session.DatabaseTimeout);
                long rows = mp.ReplaceItem(babyA, babyB, true, (short)Merger.MergeViews.Baby, string.Empty);
                MessageBox.Show("The records were combined (" + rows.ToString() + " rows changed).", "HI*TRACK");
                MainForm.Session.BabyList.bReloadBabyList = true;
                MainForm.htNav.refreshBabyList();
            }
            catch (Exception ex)
            {
                MessageBox.Show("The records could not be combined:\n" + ex.Message, "HI*TRACK");
            }
            chkCombine.Checked = false;
        }
    }
}

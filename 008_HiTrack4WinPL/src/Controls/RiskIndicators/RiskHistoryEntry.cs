using System.Windows.Forms;

namespace HiTrack_4_Win_PL.Controls.RiskIndicators
{
    /// <summary>
    /// One cell of RiskIndicatorForm's history page: the value of one column of one past
    /// assessment, with the column name as its tip.
    /// </summary>
    public partial class RiskHistoryEntry : UserControl
    {
        public RiskHistoryEntry(string column_name, string value)
        {
            InitializeComponent();
            lblValue.Text = value;
            toolTip1.SetToolTip(lblValue, column_name);
        }
    }
}

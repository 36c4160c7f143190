using System;
using System.Windows.Forms;

namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    /// <summary>
    /// One ear's hearing disposition in DiagnosticQuickAdd: type, degree and configuration of
    /// loss and the date it was confirmed. The host fills the lists and saves through
    /// HearingDisposition; this control says whether anything was entered and whether it can be
    /// saved.
    /// </summary>
    public partial class DispositionCtl : UserControl
    {
        private string ear = string.Empty;
        private bool quick_add_mode = false;

        public DispositionCtl() : this(false) { }

        public DispositionCtl(bool quickadd)
        {
            InitializeComponent();
            quick_add_mode = quickadd;
            calhtDateConfirmed.MustEnterDate = false;
            calhtDateConfirmed.Checked = false;
        }

        /// <summary>Stored ear code, "R" or "L".</summary>
        public string Ear
        {
            get { return ear; }
            set { ear = value; }
        }

        /// <summary>A degree of loss or a confirmed date counts as an entry; the type is preset by the host.</summary>
        public bool CheckForDataEntered()
        {
            return SelectedGuid(ddlDegreeOfLoss.SelectedValue) != Guid.Empty || calhtDateConfirmed.Checked;
        }

        /// <summary>is_empty tells the host that nothing was entered for this ear.</summary>
        public bool IsOkayToSave(out bool is_empty)
        {
            string errors;
            return IsOkayToSave(out is_empty, out errors);
        }

        public bool IsOkayToSave(out bool is_empty, out string errors)
        {
            errors = string.Empty;
            is_empty = !CheckForDataEntered();
            if (is_empty) return true;
            if (SelectedGuid(ddlDegreeOfLoss.SelectedValue) == Guid.Empty)
                errors += "Hearing Disposition " + (ear == "L" ? "Left" : "Right") + " Ear: Degree of Loss must be selected!";
            if (SelectedGuid(ddlTypeOfLoss.SelectedValue) == Guid.Empty)
                errors += (errors.Length > 0 ? "\n" : string.Empty) + "Hearing Disposition " + (ear == "L" ? "Left" : "Right") + " Ear: Type of Loss must be selected!";
            return errors.Length == 0;
        }

        private static Guid SelectedGuid(object value)
        {
            return value is Guid ? (Guid)value : Guid.Empty;
        }
    }
}

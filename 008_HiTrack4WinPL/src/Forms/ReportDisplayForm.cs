/*
 * Shows a Crystal Reports document in a window whose viewer fills the form; callers set the report
 * through the public crystalReportViewer1 field. The designer opens the window maximized.
 */
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;
using CrystalDecisions.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;


namespace HiTrack_4_Win_PL.Forms
{
    public class ReportDisplayForm : System.Windows.Forms.Form
    {
        public CrystalDecisions.Windows.Forms.CrystalReportViewer crystalReportViewer1;
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.Container components = null;

        public ReportDisplayForm()
        {
            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();
        }

        // overload constructor to ensure 
        // report window appears at the same size as the MdiParent
        public ReportDisplayForm(ref System.Windows.Forms.Form launcher)
        {
            InitializeComponent();
            // The window switches to Normal and takes the MDI parent's size only when the launcher
            // has an MDI parent that is itself in Normal state; otherwise it stays maximized.
            if(launcher.MdiParent != null)
            {
                if (launcher.MdiParent.WindowState == System.Windows.Forms.FormWindowState.Normal)
                {
                    this.WindowState = System.Windows.Forms.FormWindowState.Normal;
                    this.Size = launcher.MdiParent.Size;
                }
            }

        }
        public void SetReportWindowTitle(string ReportWindowTitle)
        {
            // The same string becomes both the window's caption and its Name, replacing the
            // designer's "reportDisplayForm".
            this.Name = this.Text = ReportWindowTitle;
        }
        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose( bool disposing )
        {
            if( disposing )
            {
                if(components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose( disposing );
        }

        #region Windows Form Designer generated code
        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.crystalReportViewer1 = new CrystalDecisions.Windows.Forms.CrystalReportViewer();
            this.SuspendLayout();
            // 
            // crystalReportViewer1
            // 
            this.crystalReportViewer1.ActiveViewIndex = -1;
            this.crystalReportViewer1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None;
            this.crystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.crystalReportViewer1.Location = new System.Drawing.Point(0, 0);
            this.crystalReportViewer1.Name = "crystalReportViewer1";
            this.crystalReportViewer1.ReportSource = null;
            this.crystalReportViewer1.Size = new System.Drawing.Size(1028, 673);
            this.crystalReportViewer1.TabIndex = 0;
            // 
            // ReportDisplayForm
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(1028, 673);
            this.Controls.Add(this.crystalReportViewer1);
            this.Name = "reportDisplayForm";
            this.Text = "HI*TRACK Report";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;

            this.ResumeLayout(false);

        }
        #endregion
    }
}

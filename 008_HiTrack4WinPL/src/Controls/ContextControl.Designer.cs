namespace HiTrack_4_Win_PL.Controls
{
    partial class ContextControl
    {
        private System.Windows.Forms.ComboBox ddlFacilityContext;
        private System.Windows.Forms.PictureBox imgLogOut;
        private System.Windows.Forms.PictureBox imgSettings;
        private System.Windows.Forms.PictureBox imgMerge;
        private System.Windows.Forms.PictureBox imgReports;
        private System.Windows.Forms.PictureBox imgLetter;
        private System.Windows.Forms.Label lblFacility;
        private System.Windows.Forms.ToolTip toolTipLogout;
        private System.Windows.Forms.PictureBox imgTools;
        private System.Windows.Forms.Label lblLetters;
        private System.Windows.Forms.Label lblReports;
        private System.Windows.Forms.Label lblMerge;
        private System.Windows.Forms.Label lblTools;
        private System.Windows.Forms.Label lblSetup;
        private System.Windows.Forms.Label lblLogOut;
        private System.Windows.Forms.PictureBox imgLettersGrey;
        private System.Windows.Forms.PictureBox imgReportsGrey;
        private System.Windows.Forms.PictureBox imgMergeGrey;
        private System.Windows.Forms.PictureBox imgToolsGrey;
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components;

        #region Component Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ContextControl));
            this.ddlFacilityContext = new System.Windows.Forms.ComboBox();
            this.imgLogOut = new System.Windows.Forms.PictureBox();
            this.imgSettings = new System.Windows.Forms.PictureBox();
            this.imgMerge = new System.Windows.Forms.PictureBox();
            this.imgReports = new System.Windows.Forms.PictureBox();
            this.imgLetter = new System.Windows.Forms.PictureBox();
            this.lblFacility = new System.Windows.Forms.Label();
            this.toolTipLogout = new System.Windows.Forms.ToolTip(this.components);
            this.lblReports = new System.Windows.Forms.Label();
            this.lblMerge = new System.Windows.Forms.Label();
            this.lblTools = new System.Windows.Forms.Label();
            this.lblSetup = new System.Windows.Forms.Label();
            this.lblLogOut = new System.Windows.Forms.Label();
            this.imgTools = new System.Windows.Forms.PictureBox();
            this.lblLetters = new System.Windows.Forms.Label();
            this.imgLettersGrey = new System.Windows.Forms.PictureBox();
            this.imgReportsGrey = new System.Windows.Forms.PictureBox();
            this.imgMergeGrey = new System.Windows.Forms.PictureBox();
            this.imgToolsGrey = new System.Windows.Forms.PictureBox();
            ((System.ComponentModel.ISupportInitialize)(this.imgLogOut)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgSettings)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgMerge)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgReports)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgLetter)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgTools)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgLettersGrey)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgReportsGrey)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgMergeGrey)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgToolsGrey)).BeginInit();
            this.SuspendLayout();
            // 
            // ddlFacilityContext
            // 
            this.ddlFacilityContext.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlFacilityContext.Location = new System.Drawing.Point(55, 6);
            this.ddlFacilityContext.Name = "ddlFacilityContext";
            this.ddlFacilityContext.Size = new System.Drawing.Size(192, 22);
            this.ddlFacilityContext.Sorted = true;
            this.ddlFacilityContext.TabIndex = 5;
            this.toolTipLogout.SetToolTip(this.ddlFacilityContext, "Current Facility");
            // 
            // imgLogOut
            // 
            this.imgLogOut.BackColor = System.Drawing.Color.Transparent;
            this.imgLogOut.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imgLogOut.Image = ((System.Drawing.Image)(resources.GetObject("imgLogOut.Image")));
            this.imgLogOut.Location = new System.Drawing.Point(619, 7);
            this.imgLogOut.Name = "imgLogOut";
            this.imgLogOut.Size = new System.Drawing.Size(16, 24);
            this.imgLogOut.TabIndex = 11;
            this.imgLogOut.TabStop = false;
            this.toolTipLogout.SetToolTip(this.imgLogOut, "Log Out");
            // 
            // imgSettings
            // 
            this.imgSettings.BackColor = System.Drawing.Color.Transparent;
            this.imgSettings.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imgSettings.Image = ((System.Drawing.Image)(resources.GetObject("imgSettings.Image")));
            this.imgSettings.Location = new System.Drawing.Point(545, 6);
            this.imgSettings.Name = "imgSettings";
            this.imgSettings.Size = new System.Drawing.Size(24, 24);
            this.imgSettings.TabIndex = 12;
            this.imgSettings.TabStop = false;
            this.toolTipLogout.SetToolTip(this.imgSettings, "Settings (F12)");
            // 
            // imgMerge
            // 
            this.imgMerge.BackColor = System.Drawing.Color.Transparent;
            this.imgMerge.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imgMerge.Image = ((System.Drawing.Image)(resources.GetObject("imgMerge.Image")));
            this.imgMerge.Location = new System.Drawing.Point(405, 4);
            this.imgMerge.Name = "imgMerge";
            this.imgMerge.Size = new System.Drawing.Size(27, 28);
            this.imgMerge.TabIndex = 13;
            this.imgMerge.TabStop = false;
            this.toolTipLogout.SetToolTip(this.imgMerge, "Merge (F10)");
            // 
            // imgReports
            // 
            this.imgReports.BackColor = System.Drawing.Color.Transparent;
            this.imgReports.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imgReports.Image = ((System.Drawing.Image)(resources.GetObject("imgReports.Image")));
            this.imgReports.Location = new System.Drawing.Point(330, 6);
            this.imgReports.Name = "imgReports";
            this.imgReports.Size = new System.Drawing.Size(24, 24);
            this.imgReports.TabIndex = 14;
            this.imgReports.TabStop = false;
            this.toolTipLogout.SetToolTip(this.imgReports, "Reports (F9)");
            // 
            // imgLetter
            // 
            this.imgLetter.BackColor = System.Drawing.Color.Transparent;
            this.imgLetter.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imgLetter.Image = ((System.Drawing.Image)(resources.GetObject("imgLetter.Image")));
            this.imgLetter.Location = new System.Drawing.Point(253, 6);
            this.imgLetter.Name = "imgLetter";
            this.imgLetter.Size = new System.Drawing.Size(24, 24);
            this.imgLetter.TabIndex = 15;
            this.imgLetter.TabStop = false;
            this.toolTipLogout.SetToolTip(this.imgLetter, "Facility Letters (F8)");
            // 
            // lblFacility
            // 
            this.lblFacility.BackColor = System.Drawing.Color.Transparent;
            this.lblFacility.ForeColor = System.Drawing.Color.Black;
            this.lblFacility.Location = new System.Drawing.Point(7, 9);
            this.lblFacility.Name = "lblFacility";
            this.lblFacility.Size = new System.Drawing.Size(48, 16);
            this.lblFacility.TabIndex = 16;
            this.lblFacility.Text = "Facility:";
            this.lblFacility.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblReports
            // 
            this.lblReports.BackColor = System.Drawing.Color.Transparent;
            this.lblReports.Cursor = System.Windows.Forms.Cursors.Hand;
            this.lblReports.ForeColor = System.Drawing.Color.Black;
            this.lblReports.Location = new System.Drawing.Point(352, 0);
            this.lblReports.Name = "lblReports";
            this.lblReports.Size = new System.Drawing.Size(71, 36);
            this.lblReports.TabIndex = 19;
            this.lblReports.Text = "Reports";
            this.lblReports.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.toolTipLogout.SetToolTip(this.lblReports, "Reports (F9)");
            // 
            // lblMerge
            // 
            this.lblMerge.BackColor = System.Drawing.Color.Transparent;
            this.lblMerge.Cursor = System.Windows.Forms.Cursors.Hand;
            this.lblMerge.ForeColor = System.Drawing.Color.Black;
            this.lblMerge.Location = new System.Drawing.Point(432, 0);
            this.lblMerge.Name = "lblMerge";
            this.lblMerge.Size = new System.Drawing.Size(71, 36);
            this.lblMerge.TabIndex = 20;
            this.lblMerge.Text = "Merge";
            this.lblMerge.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.toolTipLogout.SetToolTip(this.lblMerge, "Merge (F10)");
            // 
            // lblTools
            // 
            this.lblTools.BackColor = System.Drawing.Color.Transparent;
            this.lblTools.Cursor = System.Windows.Forms.Cursors.Hand;
            this.lblTools.ForeColor = System.Drawing.Color.Black;
            this.lblTools.Location = new System.Drawing.Point(501, 0);
            this.lblTools.Name = "lblTools";
            this.lblTools.Size = new System.Drawing.Size(65, 36);
            this.lblTools.TabIndex = 21;
            this.lblTools.Text = "Tools";
            this.lblTools.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.toolTipLogout.SetToolTip(this.lblTools, "Tools (F11)");
            // 
            // lblSetup
            // 
            this.lblSetup.BackColor = System.Drawing.Color.Transparent;
            this.lblSetup.Cursor = System.Windows.Forms.Cursors.Hand;
            this.lblSetup.ForeColor = System.Drawing.Color.Black;
            this.lblSetup.Location = new System.Drawing.Point(566, 0);
            this.lblSetup.Name = "lblSetup";
            this.lblSetup.Size = new System.Drawing.Size(60, 36);
            this.lblSetup.TabIndex = 22;
            this.lblSetup.Text = "Settings";
            this.lblSetup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.toolTipLogout.SetToolTip(this.lblSetup, "Settings (F12)");
            // 
            // lblLogOut
            // 
            this.lblLogOut.BackColor = System.Drawing.Color.Transparent;
            this.lblLogOut.Cursor = System.Windows.Forms.Cursors.Hand;
            this.lblLogOut.ForeColor = System.Drawing.Color.Black;
            this.lblLogOut.Location = new System.Drawing.Point(636, 0);
            this.lblLogOut.Name = "lblLogOut";
            this.lblLogOut.Size = new System.Drawing.Size(54, 36);
            this.lblLogOut.TabIndex = 23;
            this.lblLogOut.Text = "Log Out";
            this.lblLogOut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.toolTipLogout.SetToolTip(this.lblLogOut, "Log Out");
            // 
            // imgTools
            // 
            this.imgTools.BackColor = System.Drawing.Color.Transparent;
            this.imgTools.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imgTools.Image = ((System.Drawing.Image)(resources.GetObject("imgTools.Image")));
            this.imgTools.Location = new System.Drawing.Point(479, 6);
            this.imgTools.Name = "imgTools";
            this.imgTools.Size = new System.Drawing.Size(24, 24);
            this.imgTools.TabIndex = 17;
            this.imgTools.TabStop = false;
            this.toolTipLogout.SetToolTip(this.imgTools, "Tools (F11)");
            // 
            // lblLetters
            // 
            this.lblLetters.BackColor = System.Drawing.Color.Transparent;
            this.lblLetters.Cursor = System.Windows.Forms.Cursors.Hand;
            this.lblLetters.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLetters.ForeColor = System.Drawing.Color.Black;
            this.lblLetters.Location = new System.Drawing.Point(278, 0);
            this.lblLetters.Name = "lblLetters";
            this.lblLetters.Size = new System.Drawing.Size(54, 36);
            this.lblLetters.TabIndex = 18;
            this.lblLetters.Text = "Letters";
            this.lblLetters.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.toolTipLogout.SetToolTip(this.lblLetters, "Facility Letters (F8)");
            // 
            // imgLettersGrey
            // 
            this.imgLettersGrey.BackColor = System.Drawing.Color.Transparent;
            this.imgLettersGrey.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imgLettersGrey.Image = ((System.Drawing.Image)(resources.GetObject("imgLettersGrey.Image")));
            this.imgLettersGrey.Location = new System.Drawing.Point(253, 6);
            this.imgLettersGrey.Name = "imgLettersGrey";
            this.imgLettersGrey.Size = new System.Drawing.Size(24, 24);
            this.imgLettersGrey.TabIndex = 24;
            this.imgLettersGrey.TabStop = false;
            this.toolTipLogout.SetToolTip(this.imgLettersGrey, "Facility Letters (F8)");
            this.imgLettersGrey.Visible = false;
            // 
            // imgReportsGrey
            // 
            this.imgReportsGrey.BackColor = System.Drawing.Color.Transparent;
            this.imgReportsGrey.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imgReportsGrey.Image = ((System.Drawing.Image)(resources.GetObject("imgReportsGrey.Image")));
            this.imgReportsGrey.Location = new System.Drawing.Point(330, 6);
            this.imgReportsGrey.Name = "imgReportsGrey";
            this.imgReportsGrey.Size = new System.Drawing.Size(24, 24);
            this.imgReportsGrey.TabIndex = 25;
            this.imgReportsGrey.TabStop = false;
            this.toolTipLogout.SetToolTip(this.imgReportsGrey, "Reports (F9)");
            // 
            // imgMergeGrey
            // 
            this.imgMergeGrey.BackColor = System.Drawing.Color.Transparent;
            this.imgMergeGrey.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imgMergeGrey.Image = ((System.Drawing.Image)(resources.GetObject("imgMergeGrey.Image")));
            this.imgMergeGrey.Location = new System.Drawing.Point(405, 4);
            this.imgMergeGrey.Name = "imgMergeGrey";
            this.imgMergeGrey.Size = new System.Drawing.Size(27, 28);
            this.imgMergeGrey.TabIndex = 26;
            this.imgMergeGrey.TabStop = false;
            this.toolTipLogout.SetToolTip(this.imgMergeGrey, "Merge (F10)");
            // 
            // imgToolsGrey
            // 
            this.imgToolsGrey.BackColor = System.Drawing.Color.Transparent;
            this.imgToolsGrey.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imgToolsGrey.Image = ((System.Drawing.Image)(resources.GetObject("imgToolsGrey.Image")));
            this.imgToolsGrey.Location = new System.Drawing.Point(479, 6);
            this.imgToolsGrey.Name = "imgToolsGrey";
            this.imgToolsGrey.Size = new System.Drawing.Size(24, 24);
            this.imgToolsGrey.TabIndex = 27;
            this.imgToolsGrey.TabStop = false;
            this.toolTipLogout.SetToolTip(this.imgToolsGrey, "Tools (F11)");
            // 
            // ContextControl
            // 
            this.BackColor = System.Drawing.Color.Transparent;
            this.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("$this.BackgroundImage")));
            this.Controls.Add(this.imgToolsGrey);
            this.Controls.Add(this.imgMergeGrey);
            this.Controls.Add(this.imgReportsGrey);
            this.Controls.Add(this.imgLettersGrey);
            this.Controls.Add(this.imgLetter);
            this.Controls.Add(this.imgTools);
            this.Controls.Add(this.lblFacility);
            this.Controls.Add(this.imgReports);
            this.Controls.Add(this.imgMerge);
            this.Controls.Add(this.imgSettings);
            this.Controls.Add(this.imgLogOut);
            this.Controls.Add(this.ddlFacilityContext);
            this.Controls.Add(this.lblLetters);
            this.Controls.Add(this.lblReports);
            this.Controls.Add(this.lblMerge);
            this.Controls.Add(this.lblTools);
            this.Controls.Add(this.lblSetup);
            this.Controls.Add(this.lblLogOut);
            this.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Name = "ContextControl";
            this.Size = new System.Drawing.Size(699, 36);
            ((System.ComponentModel.ISupportInitialize)(this.imgLogOut)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgSettings)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgMerge)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgReports)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgLetter)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgTools)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgLettersGrey)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgReportsGrey)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgMergeGrey)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgToolsGrey)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion
    }
}

namespace HiTrack_4_Win_PL.Controls.HTExport
{
    partial class HTExportSelection
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
                components.Dispose();
            base.Dispose(disposing);
        }

        #region Component Designer generated code
        private void InitializeComponent()
        {
            this.rdoStandard = new System.Windows.Forms.RadioButton();
            this.rdoBirthDate = new System.Windows.Forms.RadioButton();
            this.rdoChangeDate = new System.Windows.Forms.RadioButton();
            this.rdoFacility = new System.Windows.Forms.RadioButton();
            this.lblFrom = new System.Windows.Forms.Label();
            this.dtpFrom = new System.Windows.Forms.DateTimePicker();
            this.lblTo = new System.Windows.Forms.Label();
            this.dtpTo = new System.Windows.Forms.DateTimePicker();
            this.lblFolder = new System.Windows.Forms.Label();
            this.fdFolder = new HiTrack_4_Win_PL.Controls.FolderDialog();
            this.chkPlainXML = new System.Windows.Forms.CheckBox();
            this.lblEncryption = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // rdoStandard
            // 
            this.rdoStandard.Location = new System.Drawing.Point(8, 8);
            this.rdoStandard.Name = "rdoStandard";
            this.rdoStandard.Size = new System.Drawing.Size(400, 22);
            this.rdoStandard.TabIndex = 0;
            this.rdoStandard.Text = "Standard transfer (changes since the last standard transfer)";
            this.rdoStandard.CheckedChanged += new System.EventHandler(this.rdo_CheckedChanged);
            // 
            // rdoBirthDate
            // 
            this.rdoBirthDate.Location = new System.Drawing.Point(8, 34);
            this.rdoBirthDate.Name = "rdoBirthDate";
            this.rdoBirthDate.Size = new System.Drawing.Size(400, 22);
            this.rdoBirthDate.TabIndex = 1;
            this.rdoBirthDate.Text = "Babies born in the date range";
            this.rdoBirthDate.CheckedChanged += new System.EventHandler(this.rdo_CheckedChanged);
            // 
            // rdoChangeDate
            // 
            this.rdoChangeDate.Location = new System.Drawing.Point(8, 60);
            this.rdoChangeDate.Name = "rdoChangeDate";
            this.rdoChangeDate.Size = new System.Drawing.Size(400, 22);
            this.rdoChangeDate.TabIndex = 2;
            this.rdoChangeDate.Text = "Babies changed in the date range";
            this.rdoChangeDate.CheckedChanged += new System.EventHandler(this.rdo_CheckedChanged);
            // 
            // rdoFacility
            // 
            this.rdoFacility.Location = new System.Drawing.Point(8, 86);
            this.rdoFacility.Name = "rdoFacility";
            this.rdoFacility.Size = new System.Drawing.Size(400, 22);
            this.rdoFacility.TabIndex = 3;
            this.rdoFacility.Text = "All babies of the facility";
            this.rdoFacility.CheckedChanged += new System.EventHandler(this.rdo_CheckedChanged);
            // 
            // lblFrom
            // 
            this.lblFrom.Location = new System.Drawing.Point(28, 118);
            this.lblFrom.Name = "lblFrom";
            this.lblFrom.Size = new System.Drawing.Size(50, 20);
            this.lblFrom.Text = "From:";
            // 
            // dtpFrom
            // 
            this.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpFrom.Location = new System.Drawing.Point(80, 116);
            this.dtpFrom.Name = "dtpFrom";
            this.dtpFrom.Size = new System.Drawing.Size(110, 20);
            this.dtpFrom.TabIndex = 4;
            // 
            // lblTo
            // 
            this.lblTo.Location = new System.Drawing.Point(200, 118);
            this.lblTo.Name = "lblTo";
            this.lblTo.Size = new System.Drawing.Size(30, 20);
            this.lblTo.Text = "To:";
            // 
            // dtpTo
            // 
            this.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpTo.Location = new System.Drawing.Point(232, 116);
            this.dtpTo.Name = "dtpTo";
            this.dtpTo.Size = new System.Drawing.Size(110, 20);
            this.dtpTo.TabIndex = 5;
            // 
            // lblFolder
            // 
            this.lblFolder.Location = new System.Drawing.Point(8, 152);
            this.lblFolder.Name = "lblFolder";
            this.lblFolder.Size = new System.Drawing.Size(120, 20);
            this.lblFolder.Text = "Transfer folder:";
            // 
            // fdFolder
            // 
            this.fdFolder.Location = new System.Drawing.Point(130, 148);
            this.fdFolder.Name = "fdFolder";
            this.fdFolder.Size = new System.Drawing.Size(420, 26);
            this.fdFolder.TabIndex = 6;
            // 
            // chkPlainXML
            // 
            this.chkPlainXML.Location = new System.Drawing.Point(8, 184);
            this.chkPlainXML.Name = "chkPlainXML";
            this.chkPlainXML.Size = new System.Drawing.Size(400, 22);
            this.chkPlainXML.TabIndex = 7;
            this.chkPlainXML.Text = "Plain XML file (not encrypted)";
            // 
            // lblEncryption
            // 
            this.lblEncryption.ForeColor = System.Drawing.Color.DarkRed;
            this.lblEncryption.Location = new System.Drawing.Point(8, 214);
            this.lblEncryption.Name = "lblEncryption";
            this.lblEncryption.Size = new System.Drawing.Size(540, 40);
            this.lblEncryption.Text = "The state encryption key is not installed, so no transfer file can be made. Install it under Tools, Key Maintenance.";
            this.lblEncryption.Visible = false;
            // 
            // HTExportSelection
            // 
            this.Controls.Add(this.rdoStandard);
            this.Controls.Add(this.rdoBirthDate);
            this.Controls.Add(this.rdoChangeDate);
            this.Controls.Add(this.rdoFacility);
            this.Controls.Add(this.lblFrom);
            this.Controls.Add(this.dtpFrom);
            this.Controls.Add(this.lblTo);
            this.Controls.Add(this.dtpTo);
            this.Controls.Add(this.lblFolder);
            this.Controls.Add(this.fdFolder);
            this.Controls.Add(this.chkPlainXML);
            this.Controls.Add(this.lblEncryption);
            this.Name = "HTExportSelection";
            this.Size = new System.Drawing.Size(560, 260);
            this.ResumeLayout(false);
        }
        #endregion

        private System.Windows.Forms.RadioButton rdoStandard;
        private System.Windows.Forms.RadioButton rdoBirthDate;
        private System.Windows.Forms.RadioButton rdoChangeDate;
        private System.Windows.Forms.RadioButton rdoFacility;
        private System.Windows.Forms.Label lblFrom;
        private System.Windows.Forms.DateTimePicker dtpFrom;
        private System.Windows.Forms.Label lblTo;
        private System.Windows.Forms.DateTimePicker dtpTo;
        private System.Windows.Forms.Label lblFolder;
        private HiTrack_4_Win_PL.Controls.FolderDialog fdFolder;
        private System.Windows.Forms.CheckBox chkPlainXML;
        private System.Windows.Forms.Label lblEncryption;
    }
}

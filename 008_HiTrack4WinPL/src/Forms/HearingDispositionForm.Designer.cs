namespace HiTrack_4_Win_PL.Forms
{
    partial class HearingDispositionForm
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.TabControl tabHearing;
        private System.Windows.Forms.TabPage tabDisposition;
        private System.Windows.Forms.TabPage tabAudiograms;
        private System.Windows.Forms.DataGridView grdHistory;
        private System.Windows.Forms.GroupBox gbxEntry;
        private System.Windows.Forms.Label lblEar;
        private System.Windows.Forms.ComboBox ddlEar;
        private System.Windows.Forms.Label lblTypeOfLoss;
        private System.Windows.Forms.ComboBox ddlTypeOfLoss;
        private System.Windows.Forms.Label lblDegreeOfLoss;
        private System.Windows.Forms.ComboBox ddlDegreeOfLoss;
        private System.Windows.Forms.Label lblConfigurationOfLoss;
        private System.Windows.Forms.ComboBox ddlConfigurationOfLoss;
        private System.Windows.Forms.Label lblAudiologist;
        private HiTrack_4_Win_PL.Controls.LockableDDL lckAudiologist;
        private System.Windows.Forms.Label lblDateEvaluated;
        private System.Windows.Forms.DateTimePicker dtpDateEvaluated;
        private System.Windows.Forms.CheckBox cbConfirmed;
        private System.Windows.Forms.DateTimePicker dtpDateConfirmed;
        private System.Windows.Forms.Button btnNew;
        private System.Windows.Forms.Button btnSave;
        private System.Windows.Forms.Button btnDelete;
        private System.Windows.Forms.GroupBox gbxMostConclusive;
        private System.Windows.Forms.Label lblLeftMC;
        private System.Windows.Forms.ComboBox ddlLeftMC;
        private System.Windows.Forms.Label lblRightMC;
        private System.Windows.Forms.ComboBox ddlRightMC;
        private System.Windows.Forms.Label lblSoundFieldMC;
        private System.Windows.Forms.ComboBox ddlSoundFieldMC;
        private System.Windows.Forms.Button btnSaveMostConclusive;
        private System.Windows.Forms.DataGridView grdAudiograms;
        private System.Windows.Forms.Button btnDeleteAudiogram;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.tabHearing = new System.Windows.Forms.TabControl();
            this.tabDisposition = new System.Windows.Forms.TabPage();
            this.tabAudiograms = new System.Windows.Forms.TabPage();
            this.grdHistory = new System.Windows.Forms.DataGridView();
            this.gbxEntry = new System.Windows.Forms.GroupBox();
            this.lblEar = new System.Windows.Forms.Label();
            this.ddlEar = new System.Windows.Forms.ComboBox();
            this.lblTypeOfLoss = new System.Windows.Forms.Label();
            this.ddlTypeOfLoss = new System.Windows.Forms.ComboBox();
            this.lblDegreeOfLoss = new System.Windows.Forms.Label();
            this.ddlDegreeOfLoss = new System.Windows.Forms.ComboBox();
            this.lblConfigurationOfLoss = new System.Windows.Forms.Label();
            this.ddlConfigurationOfLoss = new System.Windows.Forms.ComboBox();
            this.lblAudiologist = new System.Windows.Forms.Label();
            this.lckAudiologist = new HiTrack_4_Win_PL.Controls.LockableDDL();
            this.lblDateEvaluated = new System.Windows.Forms.Label();
            this.dtpDateEvaluated = new System.Windows.Forms.DateTimePicker();
            this.cbConfirmed = new System.Windows.Forms.CheckBox();
            this.dtpDateConfirmed = new System.Windows.Forms.DateTimePicker();
            this.btnNew = new System.Windows.Forms.Button();
            this.btnSave = new System.Windows.Forms.Button();
            this.btnDelete = new System.Windows.Forms.Button();
            this.gbxMostConclusive = new System.Windows.Forms.GroupBox();
            this.lblLeftMC = new System.Windows.Forms.Label();
            this.ddlLeftMC = new System.Windows.Forms.ComboBox();
            this.lblRightMC = new System.Windows.Forms.Label();
            this.ddlRightMC = new System.Windows.Forms.ComboBox();
            this.lblSoundFieldMC = new System.Windows.Forms.Label();
            this.ddlSoundFieldMC = new System.Windows.Forms.ComboBox();
            this.btnSaveMostConclusive = new System.Windows.Forms.Button();
            this.grdAudiograms = new System.Windows.Forms.DataGridView();
            this.btnDeleteAudiogram = new System.Windows.Forms.Button();
            this.MainPanel.SuspendLayout();
            this.tabHearing.SuspendLayout();
            this.tabDisposition.SuspendLayout();
            this.tabAudiograms.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdHistory)).BeginInit();
            this.gbxEntry.SuspendLayout();
            this.gbxMostConclusive.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdAudiograms)).BeginInit();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.tabHearing);
            this.MainPanel.Size = new System.Drawing.Size(760, 600);
            // 
            // tabHearing
            // 
            this.tabHearing.Controls.Add(this.tabDisposition);
            this.tabHearing.Controls.Add(this.tabAudiograms);
            this.tabHearing.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabHearing.SelectedIndex = 0;
            this.tabHearing.Name = "tabHearing";
            this.tabHearing.TabIndex = 0;
            // 
            // tabDisposition
            // 
            this.tabDisposition.Controls.Add(this.gbxMostConclusive);
            this.tabDisposition.Controls.Add(this.gbxEntry);
            this.tabDisposition.Controls.Add(this.grdHistory);
            this.tabDisposition.Text = "Hearing Disposition";
            this.tabDisposition.UseVisualStyleBackColor = true;
            this.tabDisposition.Name = "tabDisposition";
            this.tabDisposition.TabIndex = 1;
            // 
            // tabAudiograms
            // 
            this.tabAudiograms.Controls.Add(this.btnDeleteAudiogram);
            this.tabAudiograms.Controls.Add(this.grdAudiograms);
            this.tabAudiograms.Text = "Audiograms";
            this.tabAudiograms.UseVisualStyleBackColor = true;
            this.tabAudiograms.Name = "tabAudiograms";
            this.tabAudiograms.TabIndex = 2;
            // 
            // grdHistory
            // 
            this.grdHistory.Location = new System.Drawing.Point(8, 8);
            this.grdHistory.Size = new System.Drawing.Size(736, 180);
            this.grdHistory.AllowUserToAddRows = false;
            this.grdHistory.AllowUserToDeleteRows = false;
            this.grdHistory.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdHistory.MultiSelect = false;
            this.grdHistory.ReadOnly = true;
            this.grdHistory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdHistory.DataBindingComplete += new System.Windows.Forms.DataGridViewBindingCompleteEventHandler(this.grdHistory_DataBindingComplete);
            this.grdHistory.CellDoubleClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.grdHistory_CellDoubleClick);
            this.grdHistory.Name = "grdHistory";
            this.grdHistory.TabIndex = 3;
            // 
            // gbxEntry
            // 
            this.gbxEntry.Controls.Add(this.btnDelete);
            this.gbxEntry.Controls.Add(this.btnSave);
            this.gbxEntry.Controls.Add(this.btnNew);
            this.gbxEntry.Controls.Add(this.dtpDateConfirmed);
            this.gbxEntry.Controls.Add(this.cbConfirmed);
            this.gbxEntry.Controls.Add(this.dtpDateEvaluated);
            this.gbxEntry.Controls.Add(this.lblDateEvaluated);
            this.gbxEntry.Controls.Add(this.lckAudiologist);
            this.gbxEntry.Controls.Add(this.lblAudiologist);
            this.gbxEntry.Controls.Add(this.ddlConfigurationOfLoss);
            this.gbxEntry.Controls.Add(this.lblConfigurationOfLoss);
            this.gbxEntry.Controls.Add(this.ddlDegreeOfLoss);
            this.gbxEntry.Controls.Add(this.lblDegreeOfLoss);
            this.gbxEntry.Controls.Add(this.ddlTypeOfLoss);
            this.gbxEntry.Controls.Add(this.lblTypeOfLoss);
            this.gbxEntry.Controls.Add(this.ddlEar);
            this.gbxEntry.Controls.Add(this.lblEar);
            this.gbxEntry.Location = new System.Drawing.Point(8, 196);
            this.gbxEntry.Size = new System.Drawing.Size(736, 236);
            this.gbxEntry.Text = "Add Hearing Disposition";
            this.gbxEntry.Name = "gbxEntry";
            this.gbxEntry.TabIndex = 4;
            // 
            // lblEar
            // 
            this.lblEar.Location = new System.Drawing.Point(8, 24);
            this.lblEar.Size = new System.Drawing.Size(150, 20);
            this.lblEar.Text = "Ear:";
            this.lblEar.Name = "lblEar";
            this.lblEar.TabIndex = 5;
            // 
            // ddlEar
            // 
            this.ddlEar.Location = new System.Drawing.Point(160, 20);
            this.ddlEar.Size = new System.Drawing.Size(160, 21);
            this.ddlEar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlEar.Name = "ddlEar";
            this.ddlEar.TabIndex = 6;
            // 
            // lblTypeOfLoss
            // 
            this.lblTypeOfLoss.Location = new System.Drawing.Point(8, 52);
            this.lblTypeOfLoss.Size = new System.Drawing.Size(150, 20);
            this.lblTypeOfLoss.Text = "Type of Loss:";
            this.lblTypeOfLoss.Name = "lblTypeOfLoss";
            this.lblTypeOfLoss.TabIndex = 7;
            // 
            // ddlTypeOfLoss
            // 
            this.ddlTypeOfLoss.Location = new System.Drawing.Point(160, 48);
            this.ddlTypeOfLoss.Size = new System.Drawing.Size(320, 21);
            this.ddlTypeOfLoss.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlTypeOfLoss.Name = "ddlTypeOfLoss";
            this.ddlTypeOfLoss.TabIndex = 8;
            // 
            // lblDegreeOfLoss
            // 
            this.lblDegreeOfLoss.Location = new System.Drawing.Point(8, 80);
            this.lblDegreeOfLoss.Size = new System.Drawing.Size(150, 20);
            this.lblDegreeOfLoss.Text = "Degree of Loss:";
            this.lblDegreeOfLoss.Name = "lblDegreeOfLoss";
            this.lblDegreeOfLoss.TabIndex = 9;
            // 
            // ddlDegreeOfLoss
            // 
            this.ddlDegreeOfLoss.Location = new System.Drawing.Point(160, 76);
            this.ddlDegreeOfLoss.Size = new System.Drawing.Size(320, 21);
            this.ddlDegreeOfLoss.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlDegreeOfLoss.Name = "ddlDegreeOfLoss";
            this.ddlDegreeOfLoss.TabIndex = 10;
            // 
            // lblConfigurationOfLoss
            // 
            this.lblConfigurationOfLoss.Location = new System.Drawing.Point(8, 108);
            this.lblConfigurationOfLoss.Size = new System.Drawing.Size(150, 20);
            this.lblConfigurationOfLoss.Text = "Configuration of Loss:";
            this.lblConfigurationOfLoss.Name = "lblConfigurationOfLoss";
            this.lblConfigurationOfLoss.TabIndex = 11;
            // 
            // ddlConfigurationOfLoss
            // 
            this.ddlConfigurationOfLoss.Location = new System.Drawing.Point(160, 104);
            this.ddlConfigurationOfLoss.Size = new System.Drawing.Size(320, 21);
            this.ddlConfigurationOfLoss.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlConfigurationOfLoss.Name = "ddlConfigurationOfLoss";
            this.ddlConfigurationOfLoss.TabIndex = 12;
            // 
            // lblAudiologist
            // 
            this.lblAudiologist.Location = new System.Drawing.Point(8, 136);
            this.lblAudiologist.Size = new System.Drawing.Size(150, 20);
            this.lblAudiologist.Text = "Audiologist:";
            this.lblAudiologist.Name = "lblAudiologist";
            this.lblAudiologist.TabIndex = 13;
            // 
            // lckAudiologist
            // 
            this.lckAudiologist.Location = new System.Drawing.Point(160, 132);
            this.lckAudiologist.Size = new System.Drawing.Size(320, 24);
            this.lckAudiologist.Name = "lckAudiologist";
            this.lckAudiologist.TabIndex = 14;
            // 
            // lblDateEvaluated
            // 
            this.lblDateEvaluated.Location = new System.Drawing.Point(8, 164);
            this.lblDateEvaluated.Size = new System.Drawing.Size(150, 20);
            this.lblDateEvaluated.Text = "Date Evaluated:";
            this.lblDateEvaluated.Name = "lblDateEvaluated";
            this.lblDateEvaluated.TabIndex = 15;
            // 
            // dtpDateEvaluated
            // 
            this.dtpDateEvaluated.Location = new System.Drawing.Point(160, 160);
            this.dtpDateEvaluated.Size = new System.Drawing.Size(120, 21);
            this.dtpDateEvaluated.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpDateEvaluated.Name = "dtpDateEvaluated";
            this.dtpDateEvaluated.TabIndex = 16;
            // 
            // cbConfirmed
            // 
            this.cbConfirmed.Location = new System.Drawing.Point(8, 188);
            this.cbConfirmed.Size = new System.Drawing.Size(150, 20);
            this.cbConfirmed.Text = "Confirmed";
            this.cbConfirmed.CheckedChanged += new System.EventHandler(this.cbConfirmed_CheckedChanged);
            this.cbConfirmed.Name = "cbConfirmed";
            this.cbConfirmed.TabIndex = 17;
            // 
            // dtpDateConfirmed
            // 
            this.dtpDateConfirmed.Location = new System.Drawing.Point(160, 188);
            this.dtpDateConfirmed.Size = new System.Drawing.Size(120, 20);
            this.dtpDateConfirmed.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpDateConfirmed.ShowCheckBox = true;
            this.dtpDateConfirmed.Enabled = false;
            this.dtpDateConfirmed.Name = "dtpDateConfirmed";
            this.dtpDateConfirmed.TabIndex = 18;
            // 
            // btnNew
            // 
            this.btnNew.Location = new System.Drawing.Point(160, 216);
            this.btnNew.Size = new System.Drawing.Size(80, 24);
            this.btnNew.Text = "New";
            this.btnNew.Click += new System.EventHandler(this.btnNew_Click);
            this.btnNew.Name = "btnNew";
            this.btnNew.TabIndex = 19;
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(248, 216);
            this.btnSave.Size = new System.Drawing.Size(80, 24);
            this.btnSave.Text = "Save";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            this.btnSave.Name = "btnSave";
            this.btnSave.TabIndex = 20;
            // 
            // btnDelete
            // 
            this.btnDelete.Location = new System.Drawing.Point(336, 216);
            this.btnDelete.Size = new System.Drawing.Size(80, 24);
            this.btnDelete.Text = "Delete";
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.TabIndex = 21;
            // 
            // gbxMostConclusive
            // 
            this.gbxMostConclusive.Controls.Add(this.btnSaveMostConclusive);
            this.gbxMostConclusive.Controls.Add(this.ddlSoundFieldMC);
            this.gbxMostConclusive.Controls.Add(this.lblSoundFieldMC);
            this.gbxMostConclusive.Controls.Add(this.ddlRightMC);
            this.gbxMostConclusive.Controls.Add(this.lblRightMC);
            this.gbxMostConclusive.Controls.Add(this.ddlLeftMC);
            this.gbxMostConclusive.Controls.Add(this.lblLeftMC);
            this.gbxMostConclusive.Location = new System.Drawing.Point(8, 440);
            this.gbxMostConclusive.Size = new System.Drawing.Size(736, 128);
            this.gbxMostConclusive.Text = "Most Conclusive Hearing Disposition";
            this.gbxMostConclusive.Name = "gbxMostConclusive";
            this.gbxMostConclusive.TabIndex = 22;
            // 
            // lblLeftMC
            // 
            this.lblLeftMC.Location = new System.Drawing.Point(8, 24);
            this.lblLeftMC.Size = new System.Drawing.Size(150, 20);
            this.lblLeftMC.Text = "Left:";
            this.lblLeftMC.Name = "lblLeftMC";
            this.lblLeftMC.TabIndex = 23;
            // 
            // ddlLeftMC
            // 
            this.ddlLeftMC.Location = new System.Drawing.Point(160, 20);
            this.ddlLeftMC.Size = new System.Drawing.Size(400, 21);
            this.ddlLeftMC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlLeftMC.Name = "ddlLeftMC";
            this.ddlLeftMC.TabIndex = 24;
            // 
            // lblRightMC
            // 
            this.lblRightMC.Location = new System.Drawing.Point(8, 52);
            this.lblRightMC.Size = new System.Drawing.Size(150, 20);
            this.lblRightMC.Text = "Right:";
            this.lblRightMC.Name = "lblRightMC";
            this.lblRightMC.TabIndex = 25;
            // 
            // ddlRightMC
            // 
            this.ddlRightMC.Location = new System.Drawing.Point(160, 48);
            this.ddlRightMC.Size = new System.Drawing.Size(400, 21);
            this.ddlRightMC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlRightMC.Name = "ddlRightMC";
            this.ddlRightMC.TabIndex = 26;
            // 
            // lblSoundFieldMC
            // 
            this.lblSoundFieldMC.Location = new System.Drawing.Point(8, 80);
            this.lblSoundFieldMC.Size = new System.Drawing.Size(150, 20);
            this.lblSoundFieldMC.Text = "Sound Field:";
            this.lblSoundFieldMC.Name = "lblSoundFieldMC";
            this.lblSoundFieldMC.TabIndex = 27;
            // 
            // ddlSoundFieldMC
            // 
            this.ddlSoundFieldMC.Location = new System.Drawing.Point(160, 76);
            this.ddlSoundFieldMC.Size = new System.Drawing.Size(400, 21);
            this.ddlSoundFieldMC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlSoundFieldMC.Name = "ddlSoundFieldMC";
            this.ddlSoundFieldMC.TabIndex = 28;
            // 
            // btnSaveMostConclusive
            // 
            this.btnSaveMostConclusive.Location = new System.Drawing.Point(576, 76);
            this.btnSaveMostConclusive.Size = new System.Drawing.Size(80, 24);
            this.btnSaveMostConclusive.Text = "Save";
            this.btnSaveMostConclusive.Click += new System.EventHandler(this.btnSaveMostConclusive_Click);
            this.btnSaveMostConclusive.Name = "btnSaveMostConclusive";
            this.btnSaveMostConclusive.TabIndex = 29;
            // 
            // grdAudiograms
            // 
            this.grdAudiograms.Location = new System.Drawing.Point(8, 8);
            this.grdAudiograms.Size = new System.Drawing.Size(736, 400);
            this.grdAudiograms.AllowUserToAddRows = false;
            this.grdAudiograms.AllowUserToDeleteRows = false;
            this.grdAudiograms.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.grdAudiograms.MultiSelect = false;
            this.grdAudiograms.ReadOnly = true;
            this.grdAudiograms.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.grdAudiograms.DataBindingComplete += new System.Windows.Forms.DataGridViewBindingCompleteEventHandler(this.grdAudiograms_DataBindingComplete);
            this.grdAudiograms.Name = "grdAudiograms";
            this.grdAudiograms.TabIndex = 30;
            // 
            // btnDeleteAudiogram
            // 
            this.btnDeleteAudiogram.Location = new System.Drawing.Point(8, 416);
            this.btnDeleteAudiogram.Size = new System.Drawing.Size(80, 24);
            this.btnDeleteAudiogram.Text = "Delete";
            this.btnDeleteAudiogram.Click += new System.EventHandler(this.btnDeleteAudiogram_Click);
            this.btnDeleteAudiogram.Name = "btnDeleteAudiogram";
            this.btnDeleteAudiogram.TabIndex = 31;
            // 
            // HearingDispositionForm
            // 
            this.ClientSize = new System.Drawing.Size(760, 600);
            this.Name = "HearingDispositionForm";
            this.MainPanel.ResumeLayout(false);
            this.MainPanel.PerformLayout();
            this.tabHearing.ResumeLayout(false);
            this.tabHearing.PerformLayout();
            this.tabDisposition.ResumeLayout(false);
            this.tabDisposition.PerformLayout();
            this.tabAudiograms.ResumeLayout(false);
            this.tabAudiograms.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdHistory)).EndInit();
            this.gbxEntry.ResumeLayout(false);
            this.gbxEntry.PerformLayout();
            this.gbxMostConclusive.ResumeLayout(false);
            this.gbxMostConclusive.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdAudiograms)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}

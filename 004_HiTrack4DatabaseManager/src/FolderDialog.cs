namespace HiTrack_4_Database_Manager
{
	/// --------------------------------------------------------------------------------
	/// <summary>
	/// File dialog control.  This control only traps selection of an existing file,
	///   because the only need for this, at this time, is for selecting file to
	///   restore to the database.
	/// </summary>
	/// --------------------------------------------------------------------------------
	public class FolderDialog : System.Windows.Forms.UserControl
	{
        /// <summary>
        /// Subscribers take no arguments; read File to get the chosen path after the event fires.
        /// </summary>
        public delegate void FileSelectedDelegate();
        private FileSelectedDelegate m_FileSelectedDelegate;

        /// <summary>
        /// Explicit accessors route the event onto m_FileSelectedDelegate, which btnBrowse_Click
        /// invokes directly.
        /// </summary>
        public event FileSelectedDelegate FileSelected
        {
            add 
            {
                m_FileSelectedDelegate += value;
            }
            remove
            {
                m_FileSelectedDelegate -= value;
            }
        }

        #region Windows.Forms Controls
        private System.Windows.Forms.Button btnBrowse;
		private System.Windows.Forms.TextBox txtPath;
		#endregion
		private System.ComponentModel.Container components = null;

		public FolderDialog()
		{
			InitializeComponent();
		}

		public void Clear()
		{
			txtPath.Text = string.Empty;
		}

		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Gets or sets the text for the file name.
		/// </summary>
		/// --------------------------------------------------------------------------------
		public string File
		{
			get {return txtPath.Text;}
			set {txtPath.Text = value;}
		}

		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		/// <param name="disposing"></param>
		/// --------------------------------------------------------------------------------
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

		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Check to see if the selected file exists.
		/// </summary>
		/// <returns>boolean if file exists or not</returns>
		/// --------------------------------------------------------------------------------
		public bool Exists()
		{
			// An empty or directory path fails this check too, so callers get false plus the
			// warning box rather than an exception.
			if(!System.IO.File.Exists(txtPath.Text))
			{
				System.Windows.Forms.MessageBox.Show("Specified file does not exist!", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning);
				// Focus returns to the text box so the user can correct the path straight away.
				txtPath.Select();
				return false;
			}
			else
				return true;
		}
		#region Windows.Forms Control Initialisation
		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Built by Microsoft Visual C#.  Do not touch.
		/// </summary>
		/// --------------------------------------------------------------------------------
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FolderDialog));
			this.txtPath = new System.Windows.Forms.TextBox();
			this.btnBrowse = new System.Windows.Forms.Button();
			this.SuspendLayout();
			// 
			// txtPath
			// 
			this.txtPath.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.txtPath.Location = new System.Drawing.Point(0, 0);
			this.txtPath.Name = "txtPath";
			this.txtPath.Size = new System.Drawing.Size(208, 22);
			this.txtPath.TabIndex = 0;
			// 
			// btnBrowse
			// 
			this.btnBrowse.Image = ((System.Drawing.Image)(resources.GetObject("btnBrowse.Image")));
			this.btnBrowse.Location = new System.Drawing.Point(208, 0);
			this.btnBrowse.Name = "btnBrowse";
			this.btnBrowse.Size = new System.Drawing.Size(24, 22);
			this.btnBrowse.TabIndex = 1;
			this.btnBrowse.Click += new System.EventHandler(this.btnBrowse_Click);
			// 
			// FolderDialog
			// 
			this.BackColor = System.Drawing.Color.FromArgb(255, 241, 225);
			this.Controls.Add(this.btnBrowse);
			this.Controls.Add(this.txtPath);
			this.Name = "FolderDialog";
			this.Size = new System.Drawing.Size(232, 24);
			this.Resize += new System.EventHandler(this.FolderDialog_Resize);
			this.ResumeLayout(false);
			this.PerformLayout();

		}
		#endregion

		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Event handler for the browse button. MUST MATCH SYSTEM.EVENTHANDLER controls.
		/// </summary>
		/// <param name="sender">object raising event (not used)</param>
		/// <param name="e">arguments (not used)</param>
		/// --------------------------------------------------------------------------------
		private void btnBrowse_Click(object sender, System.EventArgs e)
		{
            System.Windows.Forms.OpenFileDialog oFileDialog = new System.Windows.Forms.OpenFileDialog();
            // Only a directory path seeds the dialog; a full file path is not a directory, so it
            // is ignored and the dialog opens in its default folder.
            if (System.IO.Directory.Exists(txtPath.Text))
                oFileDialog.InitialDirectory = txtPath.Text;

			// Only files whose names start with HT and end in .zip are listed.
			oFileDialog.Filter = "HI*TRACK Backup File (HT*.zip)|HT*.zip";
            oFileDialog.Title = "Select a HI*TRACK Backup File";

            if (oFileDialog.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                // The text box is set before subscribers run, so a handler reading File already
                // sees the new path.
                txtPath.Text = oFileDialog.FileName;
                // FileSelected fires only when the user confirms with OK; a cancelled dialog
                // leaves the path and raises nothing.
                if (m_FileSelectedDelegate != null)
                    m_FileSelectedDelegate();
            }
		}

		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Event handler for control resize. MUST MATCH SYSTEM.EVENTHANDLER controls.
		/// </summary>
		/// <param name="sender">object raising event (not used)</param>
		/// <param name="e">arguments (not used)</param>
		/// --------------------------------------------------------------------------------
		private void FolderDialog_Resize(object sender, System.EventArgs e)
		{
			// Keeps the text box and button side by side: width 232 gives a text box of 232 - 24 -
			// 8 = 200 with the button placed 4 pixels after it.
			txtPath.Width = this.Width - btnBrowse.Width - 8;
			btnBrowse.Location = new System.Drawing.Point(txtPath.Location.X + txtPath.Width + 4, btnBrowse.Location.Y);
		}
	}
}

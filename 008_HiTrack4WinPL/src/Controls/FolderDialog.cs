namespace HiTrack_4_Win_PL.Controls
{
	/// --------------------------------------------------------------------------------
	/// <summary>
	/// Folder entry: a text box for the path and a browse button that opens a folder
	///   chooser. PathChanged fires whenever the path changes, typed or chosen.
	/// </summary>
	/// --------------------------------------------------------------------------------
	public class FolderDialog : System.Windows.Forms.UserControl
	{
		/// <summary>
		/// Subscribers take no arguments; read Path to get the new folder.
		/// </summary>
		public delegate void Path_Changed_Delegate();
		public event Path_Changed_Delegate PathChanged;

		#region Windows.Forms Controls
		private System.Windows.Forms.Button btnBrowse;
		private System.Windows.Forms.TextBox txtPath;
		#endregion
		private System.ComponentModel.Container components = null;

		public FolderDialog()
		{
			InitializeComponent();
		}

		/// --------------------------------------------------------------------------------
		/// <summary>
		/// Gets or sets the folder path. A path is given with a trailing separator, as the
		///   callers join it to a file name as text.
		/// </summary>
		/// --------------------------------------------------------------------------------
		public string Path
		{
			get {return txtPath.Text.Length == 0 || txtPath.Text.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) ? txtPath.Text : txtPath.Text + System.IO.Path.DirectorySeparatorChar;}
			set {txtPath.Text = value;}
		}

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

		#region Windows.Forms Control Initialisation
		private void InitializeComponent()
		{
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
			this.txtPath.TextChanged += new System.EventHandler(this.txtPath_TextChanged);
			// 
			// btnBrowse
			// 
			this.btnBrowse.Location = new System.Drawing.Point(208, 0);
			this.btnBrowse.Name = "btnBrowse";
			this.btnBrowse.Size = new System.Drawing.Size(24, 22);
			this.btnBrowse.TabIndex = 1;
			this.btnBrowse.Text = "...";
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

		private void btnBrowse_Click(object sender, System.EventArgs e)
		{
			System.Windows.Forms.FolderBrowserDialog oFolderDialog = new System.Windows.Forms.FolderBrowserDialog();
			if (System.IO.Directory.Exists(txtPath.Text))
				oFolderDialog.SelectedPath = txtPath.Text;
			oFolderDialog.Description = "Select a folder";

			// A cancelled dialog leaves the path as it was.
			if (oFolderDialog.ShowDialog() == System.Windows.Forms.DialogResult.OK)
				txtPath.Text = oFolderDialog.SelectedPath;
		}

		private void txtPath_TextChanged(object sender, System.EventArgs e)
		{
			if (PathChanged != null)
				PathChanged();
		}

		private void FolderDialog_Resize(object sender, System.EventArgs e)
		{
			// Keeps the text box and button side by side.
			txtPath.Width = this.Width - btnBrowse.Width - 8;
			btnBrowse.Location = new System.Drawing.Point(txtPath.Location.X + txtPath.Width + 4, btnBrowse.Location.Y);
		}
	}
}

/*
 * Builds an input panel for one amplification device record: three drop-down lists, text boxes, a
 * lockable audiologist list and four HTCalendar date pickers, all placed inside groupBox1 by
 * InitializeComponent. The constructor then replaces the designer fonts with shared HITRACK fonts,
 * clears every date picker and narrows the date ranges. It reads MainForm.Session.Baby.DOB, so a
 * session holding a baby must exist before this control is created. The input fields are public,
 * so hosting code reads and fills them directly.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;
namespace HiTrack_4_Win_PL.Controls
{
	/// <summary>
	/// Summary description for AddAmplificationControl.
	/// </summary>
	public class AddAmplificationControl : System.Windows.Forms.UserControl
	{
		public System.Windows.Forms.GroupBox groupBox1;
		private System.Windows.Forms.Label PurchaseDateLbl;
		private System.Windows.Forms.Label DateFittedlbl;
		private System.Windows.Forms.Label AmplificationTypeLbl;
		public HiTrack_4_Win_PL.Controls.HTCalendar PurchaseDate;
		public HiTrack_4_Win_PL.Controls.HTCalendar DiscontinuedDate;
		public HiTrack_4_Win_PL.Controls.HTCalendar DateFitted;
		public HiTrack_4_Win_PL.Controls.HTCalendar ExpirationDate;
		private System.Windows.Forms.Label WarrantyExpirationLbl;
		private System.Windows.Forms.Label SerialNumberLbl;
		private System.Windows.Forms.Label ModelNumberLbl;
		private System.Windows.Forms.Label ManufacturerLbl;
		private System.Windows.Forms.Label DiscontinuedLbl;
		private System.Windows.Forms.Label AudiologistLbl;
		private System.Windows.Forms.Label ProcessingTypeLbl;
		private System.Windows.Forms.Label StyleLbl;
		public System.Windows.Forms.ComboBox AmplificationTypeDDL;
		public System.Windows.Forms.ComboBox ProcessTypeDDL;
		public System.Windows.Forms.ComboBox AmpStyleDDL;
		public System.Windows.Forms.TextBox SerialNumber;
		public System.Windows.Forms.TextBox Manufacturer;
		public System.Windows.Forms.TextBox textBox1;
		public System.Windows.Forms.TextBox ModelNumber;
		public LockableDDL lckAudiologist;
		
		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public AddAmplificationControl()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
			// This must run after InitializeComponent, because the designer code sets its own
			// fonts and would overwrite these.
			this.ProcessingTypeLbl.Font = 
				this.AudiologistLbl.Font =
				this.DiscontinuedLbl.Font = 
				this.ManufacturerLbl.Font = 
				this.StyleLbl.Font = 
				this.ModelNumberLbl.Font = 
				this.SerialNumberLbl.Font =
				this.WarrantyExpirationLbl.Font =
				this.PurchaseDateLbl.Font =
				this.AmplificationTypeLbl.Font =
				this.DateFittedlbl.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);

			this.AmplificationTypeDDL.Font =
				this.ProcessTypeDDL.Font =
				this.AmpStyleDDL.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.dropdown_text);

			this.groupBox1.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);

			// The date pickers start unchecked here, the same as in the designer settings.
			this.PurchaseDate.Checked =
			this.DiscontinuedDate.Checked = 
			this.DateFitted.Checked = 
			this.ExpirationDate.Checked = false;

			// The fitting and discontinued dates cannot fall before the birth date. This replaces
			// the designer minimum.
			DateFitted.MinDate = MainForm.Session.Baby.DOB;
			// Setting the time to 23:59:59 admits any time on the current day, so the newest
			// allowed value is the end of today.
			DateFitted.MaxDate = new DateTime( DateTime.Now.Year , DateTime.Now.Month , DateTime.Now.Day , 23 , 59 , 59 );

			DiscontinuedDate.MinDate = MainForm.Session.Baby.DOB;
			DiscontinuedDate.MaxDate = new DateTime( DateTime.Now.Year , DateTime.Now.Month , DateTime.Now.Day , 23 , 59 , 59 );

			// PurchaseDate gets only this upper limit and keeps its designer minimum.
			// ExpirationDate keeps its designer range, so it can lie in the future.
			PurchaseDate.MaxDate = new DateTime( DateTime.Now.Year , DateTime.Now.Month , DateTime.Now.Day , 23 , 59 , 59 );

		}

		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// Owned components are released only on an explicit dispose, but the base class is
			// always called.
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Component Designer generated code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.groupBox1 = new System.Windows.Forms.GroupBox();
			this.lckAudiologist = new HiTrack_4_Win_PL.Controls.LockableDDL();
			this.ModelNumber = new System.Windows.Forms.TextBox();
			this.Manufacturer = new System.Windows.Forms.TextBox();
			this.ExpirationDate = new HiTrack_4_Win_PL.Controls.HTCalendar();
			this.PurchaseDate = new HiTrack_4_Win_PL.Controls.HTCalendar();
			this.SerialNumber = new System.Windows.Forms.TextBox();
			this.DiscontinuedDate = new HiTrack_4_Win_PL.Controls.HTCalendar();
			this.PurchaseDateLbl = new System.Windows.Forms.Label();
			this.WarrantyExpirationLbl = new System.Windows.Forms.Label();
			this.SerialNumberLbl = new System.Windows.Forms.Label();
			this.ModelNumberLbl = new System.Windows.Forms.Label();
			this.ManufacturerLbl = new System.Windows.Forms.Label();
			this.DiscontinuedLbl = new System.Windows.Forms.Label();
			this.AudiologistLbl = new System.Windows.Forms.Label();
			this.ProcessTypeDDL = new System.Windows.Forms.ComboBox();
			this.ProcessingTypeLbl = new System.Windows.Forms.Label();
			this.AmpStyleDDL = new System.Windows.Forms.ComboBox();
			this.StyleLbl = new System.Windows.Forms.Label();
			this.AmplificationTypeDDL = new System.Windows.Forms.ComboBox();
			this.DateFitted = new HiTrack_4_Win_PL.Controls.HTCalendar();
			this.DateFittedlbl = new System.Windows.Forms.Label();
			this.AmplificationTypeLbl = new System.Windows.Forms.Label();
			this.textBox1 = new System.Windows.Forms.TextBox();
			this.groupBox1.SuspendLayout();
			this.SuspendLayout();
			// 
			// groupBox1
			// 
			this.groupBox1.Controls.Add(this.lckAudiologist);
			this.groupBox1.Controls.Add(this.ModelNumber);
			this.groupBox1.Controls.Add(this.Manufacturer);
			this.groupBox1.Controls.Add(this.ExpirationDate);
			this.groupBox1.Controls.Add(this.PurchaseDate);
			this.groupBox1.Controls.Add(this.SerialNumber);
			this.groupBox1.Controls.Add(this.DiscontinuedDate);
			this.groupBox1.Controls.Add(this.PurchaseDateLbl);
			this.groupBox1.Controls.Add(this.WarrantyExpirationLbl);
			this.groupBox1.Controls.Add(this.SerialNumberLbl);
			this.groupBox1.Controls.Add(this.ModelNumberLbl);
			this.groupBox1.Controls.Add(this.ManufacturerLbl);
			this.groupBox1.Controls.Add(this.DiscontinuedLbl);
			this.groupBox1.Controls.Add(this.AudiologistLbl);
			this.groupBox1.Controls.Add(this.ProcessTypeDDL);
			this.groupBox1.Controls.Add(this.ProcessingTypeLbl);
			this.groupBox1.Controls.Add(this.AmpStyleDDL);
			this.groupBox1.Controls.Add(this.StyleLbl);
			this.groupBox1.Controls.Add(this.AmplificationTypeDDL);
			this.groupBox1.Controls.Add(this.DateFitted);
			this.groupBox1.Controls.Add(this.DateFittedlbl);
			this.groupBox1.Controls.Add(this.AmplificationTypeLbl);
			this.groupBox1.ForeColor = System.Drawing.Color.Black;
			this.groupBox1.Location = new System.Drawing.Point(0, 0);
			this.groupBox1.Name = "groupBox1";
			this.groupBox1.Size = new System.Drawing.Size(296, 456);
			this.groupBox1.TabIndex = 0;
			this.groupBox1.TabStop = false;
			this.groupBox1.Text = "GroupBox";
			// 
			// lckAudiologist
			// 
			this.lckAudiologist.DisplayMember = "";
			this.lckAudiologist.Location = new System.Drawing.Point(152, 144);
			this.lckAudiologist.LockedText = "Value Unavailable";
			this.lckAudiologist.LockedValue = null;
			this.lckAudiologist.LockingAvailable = true;
			this.lckAudiologist.LockMessage = "";
			this.lckAudiologist.Name = "lckAudiologist";
			this.lckAudiologist.SelectedIndex = 0;
			this.lckAudiologist.SelectedText = "Value Unavailable";
			this.lckAudiologist.SelectedValue = null;
			this.lckAudiologist.Size = new System.Drawing.Size(136, 24);
			this.lckAudiologist.TabIndex = 27;
			this.lckAudiologist.UnlockMessage = "";
			this.lckAudiologist.ValueMember = "";
			// 
			// ModelNumber
			// 
			this.ModelNumber.Font = new System.Drawing.Font("Arial", 10F);
			this.ModelNumber.Location = new System.Drawing.Point(152, 224);
			this.ModelNumber.MaxLength = 40;
			this.ModelNumber.Name = "ModelNumber";
			this.ModelNumber.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal;
			this.ModelNumber.Size = new System.Drawing.Size(136, 23);
			this.ModelNumber.TabIndex = 26;
			this.ModelNumber.Text = "";
			// 
			// Manufacturer
			// 
			this.Manufacturer.Font = new System.Drawing.Font("Arial", 10F);
			this.Manufacturer.Location = new System.Drawing.Point(152, 184);
			this.Manufacturer.MaxLength = 64;
			this.Manufacturer.Name = "Manufacturer";
			this.Manufacturer.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal;
			this.Manufacturer.Size = new System.Drawing.Size(136, 23);
			this.Manufacturer.TabIndex = 25;
			this.Manufacturer.Text = "";
			// 
			// ExpirationDate
			// 
			this.ExpirationDate.Checked = false;
			this.ExpirationDate.Date = new System.DateTime(1900, 1, 1, 0, 0, 0, 0);
			this.ExpirationDate.Location = new System.Drawing.Point(152, 424);
			this.ExpirationDate.MaxDate = new System.DateTime(2999, 12, 31, 0, 0, 0, 0);
			this.ExpirationDate.MinDate = new System.DateTime(1970, 1, 1, 0, 0, 0, 0);
			this.ExpirationDate.MustEnterDate = false;
			this.ExpirationDate.Name = "ExpirationDate";
			this.ExpirationDate.Size = new System.Drawing.Size(112, 24);
			this.ExpirationDate.TabIndex = 24;
			// 
			// PurchaseDate
			// 
			this.PurchaseDate.Checked = false;
			this.PurchaseDate.Date = new System.DateTime(1900, 1, 1, 0, 0, 0, 0);
			this.PurchaseDate.Location = new System.Drawing.Point(152, 304);
			this.PurchaseDate.MaxDate = new System.DateTime(2999, 12, 31, 0, 0, 0, 0);
			this.PurchaseDate.MinDate = new System.DateTime(1970, 1, 1, 0, 0, 0, 0);
			this.PurchaseDate.MustEnterDate = false;
			this.PurchaseDate.Name = "PurchaseDate";
			this.PurchaseDate.Size = new System.Drawing.Size(112, 24);
			this.PurchaseDate.TabIndex = 23;
			// 
			// SerialNumber
			// 
			this.SerialNumber.Font = new System.Drawing.Font("Arial", 10F);
			this.SerialNumber.Location = new System.Drawing.Point(152, 264);
			this.SerialNumber.MaxLength = 50;
			this.SerialNumber.Name = "SerialNumber";
			this.SerialNumber.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal;
			this.SerialNumber.Size = new System.Drawing.Size(136, 23);
			this.SerialNumber.TabIndex = 21;
			this.SerialNumber.Text = "";
			// 
			// DiscontinuedDate
			// 
			this.DiscontinuedDate.Checked = false;
			this.DiscontinuedDate.Date = new System.DateTime(1900, 1, 1, 0, 0, 0, 0);
			this.DiscontinuedDate.Location = new System.Drawing.Point(152, 384);
			this.DiscontinuedDate.MaxDate = new System.DateTime(2999, 12, 31, 0, 0, 0, 0);
			this.DiscontinuedDate.MinDate = new System.DateTime(1970, 1, 1, 0, 0, 0, 0);
			this.DiscontinuedDate.MustEnterDate = false;
			this.DiscontinuedDate.Name = "Discontinued Date";
			this.DiscontinuedDate.Size = new System.Drawing.Size(112, 24);
			this.DiscontinuedDate.TabIndex = 18;
			// 
			// PurchaseDateLbl
			// 
			this.PurchaseDateLbl.AutoSize = true;
			this.PurchaseDateLbl.Font = new System.Drawing.Font("Arial", 10F, ((System.Drawing.FontStyle)(System.Drawing.FontStyle.Bold)));
			this.PurchaseDateLbl.ForeColor = System.Drawing.Color.Black;
			this.PurchaseDateLbl.Location = new System.Drawing.Point(40, 307);
			this.PurchaseDateLbl.Name = "PurchaseDateLbl";
			this.PurchaseDateLbl.Size = new System.Drawing.Size(105, 19);
			this.PurchaseDateLbl.TabIndex = 16;
			this.PurchaseDateLbl.Text = "Purchase Date:";
			this.PurchaseDateLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
			// 
			// WarrantyExpirationLbl
			// 
			this.WarrantyExpirationLbl.AutoSize = true;
			this.WarrantyExpirationLbl.Font = new System.Drawing.Font("Arial", 10F, ((System.Drawing.FontStyle)(System.Drawing.FontStyle.Bold)));
			this.WarrantyExpirationLbl.ForeColor = System.Drawing.Color.Black;
			this.WarrantyExpirationLbl.Location = new System.Drawing.Point(8, 426);
			this.WarrantyExpirationLbl.Name = "WarrantyExpirationLbl";
			this.WarrantyExpirationLbl.Size = new System.Drawing.Size(140, 19);
			this.WarrantyExpirationLbl.TabIndex = 15;
			this.WarrantyExpirationLbl.Text = "Warranty Expiration:";
			this.WarrantyExpirationLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
			// 
			// SerialNumberLbl
			// 
			this.SerialNumberLbl.AutoSize = true;
			this.SerialNumberLbl.Font = new System.Drawing.Font("Arial", 10F, ((System.Drawing.FontStyle)(System.Drawing.FontStyle.Bold)));
			this.SerialNumberLbl.ForeColor = System.Drawing.Color.Black;
			this.SerialNumberLbl.Location = new System.Drawing.Point(40, 268);
			this.SerialNumberLbl.Name = "SerialNumberLbl";
			this.SerialNumberLbl.Size = new System.Drawing.Size(103, 19);
			this.SerialNumberLbl.TabIndex = 14;
			this.SerialNumberLbl.Text = "Serial Number:";
			this.SerialNumberLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
			// 
			// ModelNumberLbl
			// 
			this.ModelNumberLbl.AutoSize = true;
			this.ModelNumberLbl.Font = new System.Drawing.Font("Arial", 10F, ((System.Drawing.FontStyle)(System.Drawing.FontStyle.Bold)));
			this.ModelNumberLbl.ForeColor = System.Drawing.Color.Black;
			this.ModelNumberLbl.Location = new System.Drawing.Point(40, 228);
			this.ModelNumberLbl.Name = "ModelNumberLbl";
			this.ModelNumberLbl.Size = new System.Drawing.Size(105, 19);
			this.ModelNumberLbl.TabIndex = 13;
			this.ModelNumberLbl.Text = "Model Number:";
			this.ModelNumberLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
			// 
			// ManufacturerLbl
			// 
			this.ManufacturerLbl.AutoSize = true;
			this.ManufacturerLbl.Font = new System.Drawing.Font("Arial", 10F, ((System.Drawing.FontStyle)(System.Drawing.FontStyle.Bold)));
			this.ManufacturerLbl.ForeColor = System.Drawing.Color.Black;
			this.ManufacturerLbl.Location = new System.Drawing.Point(48, 188);
			this.ManufacturerLbl.Name = "ManufacturerLbl";
			this.ManufacturerLbl.Size = new System.Drawing.Size(97, 19);
			this.ManufacturerLbl.TabIndex = 12;
			this.ManufacturerLbl.Text = "Manufacturer:";
			this.ManufacturerLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
			// 
			// DiscontinuedLbl
			// 
			this.DiscontinuedLbl.AutoSize = true;
			this.DiscontinuedLbl.Font = new System.Drawing.Font("Arial", 10F, ((System.Drawing.FontStyle)(System.Drawing.FontStyle.Bold)));
			this.DiscontinuedLbl.ForeColor = System.Drawing.Color.Black;
			this.DiscontinuedLbl.Location = new System.Drawing.Point(16, 387);
			this.DiscontinuedLbl.Name = "DiscontinuedLbl";
			this.DiscontinuedLbl.Size = new System.Drawing.Size(130, 19);
			this.DiscontinuedLbl.TabIndex = 11;
			this.DiscontinuedLbl.Text = "Discontinued Date:";
			this.DiscontinuedLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
			// 
			// AudiologistLbl
			// 
			this.AudiologistLbl.AutoSize = true;
			this.AudiologistLbl.Font = new System.Drawing.Font("Arial", 10F, ((System.Drawing.FontStyle)(System.Drawing.FontStyle.Bold)));
			this.AudiologistLbl.ForeColor = System.Drawing.Color.Black;
			this.AudiologistLbl.Location = new System.Drawing.Point(60, 148);
			this.AudiologistLbl.Name = "AudiologistLbl";
			this.AudiologistLbl.Size = new System.Drawing.Size(85, 19);
			this.AudiologistLbl.TabIndex = 10;
			this.AudiologistLbl.Text = "Audiologist:";
			this.AudiologistLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
			// 
			// ProcessTypeDDL
			// 
			this.ProcessTypeDDL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ProcessTypeDDL.Location = new System.Drawing.Point(152, 104);
			this.ProcessTypeDDL.Name = "ProcessTypeDDL";
			this.ProcessTypeDDL.Size = new System.Drawing.Size(136, 21);
			this.ProcessTypeDDL.TabIndex = 9;
			// 
			// ProcessingTypeLbl
			// 
			this.ProcessingTypeLbl.AutoSize = true;
			this.ProcessingTypeLbl.Font = new System.Drawing.Font("Arial", 10F, ((System.Drawing.FontStyle)(System.Drawing.FontStyle.Bold)));
			this.ProcessingTypeLbl.ForeColor = System.Drawing.Color.Black;
			this.ProcessingTypeLbl.Location = new System.Drawing.Point(26, 107);
			this.ProcessingTypeLbl.Name = "ProcessingTypeLbl";
			this.ProcessingTypeLbl.Size = new System.Drawing.Size(119, 19);
			this.ProcessingTypeLbl.TabIndex = 8;
			this.ProcessingTypeLbl.Text = "Processing Type:";
			this.ProcessingTypeLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
			// 
			// AmpStyleDDL
			// 
			this.AmpStyleDDL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.AmpStyleDDL.Location = new System.Drawing.Point(152, 64);
			this.AmpStyleDDL.Name = "AmpStyleDDL";
			this.AmpStyleDDL.Size = new System.Drawing.Size(136, 21);
			this.AmpStyleDDL.TabIndex = 7;
			// 
			// StyleLbl
			// 
			this.StyleLbl.AutoSize = true;
			this.StyleLbl.Font = new System.Drawing.Font("Arial", 10F, ((System.Drawing.FontStyle)(System.Drawing.FontStyle.Bold)));
			this.StyleLbl.ForeColor = System.Drawing.Color.Black;
			this.StyleLbl.Location = new System.Drawing.Point(104, 67);
			this.StyleLbl.Name = "StyleLbl";
			this.StyleLbl.Size = new System.Drawing.Size(42, 19);
			this.StyleLbl.TabIndex = 6;
			this.StyleLbl.Text = "Style:";
			this.StyleLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
			// 
			// AmplificationTypeDDL
			// 
			this.AmplificationTypeDDL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.AmplificationTypeDDL.Location = new System.Drawing.Point(152, 24);
			this.AmplificationTypeDDL.Name = "AmplificationTypeDDL";
			this.AmplificationTypeDDL.Size = new System.Drawing.Size(136, 21);
			this.AmplificationTypeDDL.TabIndex = 5;
			// 
			// DateFitted
			// 
			this.DateFitted.Checked = false;
			this.DateFitted.Date = new System.DateTime(1900, 1, 1, 0, 0, 0, 0);
			this.DateFitted.Location = new System.Drawing.Point(152, 344);
			this.DateFitted.MaxDate = new System.DateTime(2999, 12, 31, 0, 0, 0, 0);
			this.DateFitted.MinDate = new System.DateTime(1970, 1, 1, 0, 0, 0, 0);
			this.DateFitted.MustEnterDate = false;
			this.DateFitted.Name = "DateFitted";
			this.DateFitted.Size = new System.Drawing.Size(112, 24);
			this.DateFitted.TabIndex = 4;
			// 
			// DateFittedlbl
			// 
			this.DateFittedlbl.AutoSize = true;
			this.DateFittedlbl.Font = new System.Drawing.Font("Arial", 10F, ((System.Drawing.FontStyle)(System.Drawing.FontStyle.Bold)));
			this.DateFittedlbl.ForeColor = System.Drawing.Color.Black;
			this.DateFittedlbl.Location = new System.Drawing.Point(64, 347);
			this.DateFittedlbl.Name = "DateFittedlbl";
			this.DateFittedlbl.Size = new System.Drawing.Size(80, 19);
			this.DateFittedlbl.TabIndex = 3;
			this.DateFittedlbl.Text = "Date Fitted:";
			this.DateFittedlbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
			// 
			// AmplificationTypeLbl
			// 
			this.AmplificationTypeLbl.AutoSize = true;
			this.AmplificationTypeLbl.Font = new System.Drawing.Font("Arial", 10F, ((System.Drawing.FontStyle)(System.Drawing.FontStyle.Bold)));
			this.AmplificationTypeLbl.ForeColor = System.Drawing.Color.Black;
			this.AmplificationTypeLbl.Location = new System.Drawing.Point(16, 27);
			this.AmplificationTypeLbl.Name = "AmplificationTypeLbl";
			this.AmplificationTypeLbl.Size = new System.Drawing.Size(129, 19);
			this.AmplificationTypeLbl.TabIndex = 1;
			this.AmplificationTypeLbl.Text = "AmplificationType:";
			this.AmplificationTypeLbl.TextAlign = System.Drawing.ContentAlignment.TopRight;
			// 
			// textBox1
			// 
			this.textBox1.Location = new System.Drawing.Point(0, 0);
			this.textBox1.Name = "textBox1";
			this.textBox1.TabIndex = 0;
			this.textBox1.Text = "";
			// 
			// AddAmplificationControl
			// 
			this.Controls.Add(this.groupBox1);
			this.Name = "AddAmplificationControl";
			this.Size = new System.Drawing.Size(304, 464);
			this.groupBox1.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion
	}
}

/*
 * A borderless, partly transparent popup that lists external links by name and passes the chosen
 * link back through an event. A caller fills it with SetDataSource, which binds a copy of the link
 * table with its leading rows trimmed. The grid shows only the Name column built in the
 * constructor, while the hidden fields stay in each bound row. Clicking a row records its Id and,
 * if the event has a subscriber, hides the popup, raises the event with the row's URL and baby-ID
 * parameter name, then closes it. The mouse handlers let the user drag the window, and HideButton
 * closes it.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4_BL = HiTrack_4.BusinessLayer;

namespace HiTrack_4_Win_PL.Forms
{
	/// <summary>
	/// Summary description for ExternalLinksPopup.
	/// </summary>
    public class ExternalLinksPopup : System.Windows.Forms.Form
    {
        /// <summary>
        /// Set on MouseDown to the negated click point inside the form, e.g. a click at (12,5)
        /// stores (-12,-5), for MouseMove to use while the left button is held.
        /// </summary>
        public Point mouse_offset;  
        private System.Windows.Forms.BindingSource ELBindingSource;
        private System.Guid selected_link;

        private System.Windows.Forms.LinkLabel HideButton;
        private System.Windows.Forms.DataGridView dgdExternalLinks;
        private System.Windows.Forms.DataGridViewTextBoxColumn ID;
        private System.Windows.Forms.DataGridViewTextBoxColumn Link_Name;
        private System.Windows.Forms.DataGridViewTextBoxColumn Link_URL;
        private System.Windows.Forms.DataGridViewTextBoxColumn Baby_ID_Parameter_Name;
        private System.Windows.Forms.DataGridViewTextBoxColumn Additional_parameters;
        private System.Windows.Forms.DataGridViewTextBoxColumn g_or_f_id;
        private System.Windows.Forms.DataGridViewTextBoxColumn change_datetime;
        private System.Windows.Forms.DataGridViewTextBoxColumn change_user_id;
        private System.Windows.Forms.Label ExternalLinksHdr;

        public delegate void External_Link_Selected_from_Pop_up_Delegate(string link_url, string baby_id_param_name);
        public event External_Link_Selected_from_Pop_up_Delegate External_Link_Selected_from_Pop_up;

		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;

        public ExternalLinksPopup()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
            this.MouseDown +=new MouseEventHandler(ExternalLinksPopup_MouseDown);
            this.MouseMove +=new System.Windows.Forms.MouseEventHandler(ExternalLinksPopup_MouseMove);
            HideButton.LinkClicked += new LinkLabelLinkClickedEventHandler(HideButton_LinkClicked);
            HideButton.Click +=new EventHandler(HideButton_Click);

            // The grid is attached to this source only in SetDataSource; until then Current is
            // null, so a click leaves selected_link empty.
            ELBindingSource = new BindingSource();
            dgdExternalLinks.Click += new EventHandler(dgdExternalLinks_Click);
            this.selected_link = Guid.Empty;

            DataGridViewTextBoxColumn[] dg_ext_lnk_text_cols = new DataGridViewTextBoxColumn[1];
            dg_ext_lnk_text_cols[0] = new System.Windows.Forms.DataGridViewTextBoxColumn();
            dg_ext_lnk_text_cols[0].HeaderText = "Name";
            dg_ext_lnk_text_cols[0].DataPropertyName = "Link_Name";
            dg_ext_lnk_text_cols[0].Name = "Link_Name";
            dg_ext_lnk_text_cols[0].Width = 200;
            // Replaces the designer's columns with the single Name column, bound to Link_Name and
            // 200 px wide.
            this.dgdExternalLinks.Columns.Clear();

            foreach (DataGridViewTextBoxColumn dgc in dg_ext_lnk_text_cols)
                this.dgdExternalLinks.Columns.Add(dgc);

            // Overrides the designer's header colour with the application palette colour.
            this.ExternalLinksHdr.ForeColor =
                HiTrack_4_Win_PL.Common.CommonFunctions.GetHITRACKColor((HiTrack_4_Win_PL.Common.CommonFunctions.HITRACKColors.filefolderheaders));
        }

        void dgdExternalLinks_Click(object sender, EventArgs e)
        {
            // Current is a DataRowView because the bound source is a DataTable; the ID, URL and
            // parameter fields are read from the row, not from grid columns.
            DataRowView drv = (DataRowView)ELBindingSource.Current;
            if (drv == null) this.selected_link = Guid.Empty;
            else
            {
                this.selected_link = (Guid)drv["ID"];
                // With no subscriber, the Id is recorded but the popup stays open.
                if (External_Link_Selected_from_Pop_up != null)
                {
                    // The popup is hidden before the event is raised, so the subscriber's work
                    // happens with it out of view.
                    this.Visible = false;
                    External_Link_Selected_from_Pop_up(
                        (string)drv["Link_URL"],
                        (string)drv["Baby_ID_Parameter_Name"]);
                    this.Close();
                }
            }
        }

        void HideButton_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        public void SetDataSource(HiTrack_4_BL.dsExternalLink.procExternalLinkSelectDataTable el)
        {
            // Rows are removed from a copy, so the caller's table is left unchanged.
            DataTable el2 = el.Copy();
            // Up to two leading rows are dropped, but at least one row is always kept: 3 rows
            // leave 1, 2 leave 1, 1 stays 1, and 0 stays 0.
            if (el2.Rows.Count > 1) el2.Rows.RemoveAt(0);
            if (el2.Rows.Count > 1) el2.Rows.RemoveAt(0);
            ELBindingSource.DataSource = el2;
            // Turning off column generation keeps the hidden data fields out of the grid, leaving
            // only Name.
            this.dgdExternalLinks.AutoGenerateColumns = false;
            this.dgdExternalLinks.DataSource = this.ELBindingSource;
        }

        void HideButton_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            this.Close();
        }

        private void ExternalLinksPopup_MouseMove(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Left)
            {
                Point cp = Control.MousePosition;
                (cp).Offset(mouse_offset.X, mouse_offset.Y);
                this.Location = cp;
            }
        }

        private void ExternalLinksPopup_MouseDown(object sender, MouseEventArgs e)
        {
            mouse_offset = new Point(-e.X, -e.Y);
        }

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
        protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ExternalLinksPopup));
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle1 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle2 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle3 = new System.Windows.Forms.DataGridViewCellStyle();
            this.HideButton = new System.Windows.Forms.LinkLabel();
            this.dgdExternalLinks = new System.Windows.Forms.DataGridView();
            this.ID = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.Link_Name = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.Link_URL = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.Baby_ID_Parameter_Name = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.Additional_parameters = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.g_or_f_id = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.change_datetime = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.change_user_id = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.ExternalLinksHdr = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.dgdExternalLinks)).BeginInit();
            this.SuspendLayout();
            // 
            // HideButton
            // 
            this.HideButton.AccessibleDescription = "";
            this.HideButton.ActiveLinkColor = System.Drawing.Color.Blue;
            this.HideButton.BackColor = System.Drawing.Color.Transparent;
            this.HideButton.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel);
            this.HideButton.Image = ((System.Drawing.Image)(resources.GetObject("HideButton.Image")));
            this.HideButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft;
            this.HideButton.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline;
            this.HideButton.Location = new System.Drawing.Point(268, 9);
            this.HideButton.Name = "HideButton";
            this.HideButton.Size = new System.Drawing.Size(13, 13);
            this.HideButton.TabIndex = 1;
            // 
            // dgdExternalLinks
            // 
            this.dgdExternalLinks.AllowUserToAddRows = false;
            this.dgdExternalLinks.AllowUserToDeleteRows = false;
            this.dgdExternalLinks.BackgroundColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(251)))), ((int)(((byte)(223)))));
            this.dgdExternalLinks.BorderStyle = System.Windows.Forms.BorderStyle.None;
            dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            dataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control;
            dataGridViewCellStyle1.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            dataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText;
            dataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
            this.dgdExternalLinks.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle1;
            this.dgdExternalLinks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dgdExternalLinks.ColumnHeadersVisible = false;
            this.dgdExternalLinks.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
            this.ID,
            this.Link_Name,
            this.Link_URL,
            this.Baby_ID_Parameter_Name,
            this.Additional_parameters,
            this.g_or_f_id,
            this.change_datetime,
            this.change_user_id});
            dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            dataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(251)))), ((int)(((byte)(223)))));
            dataGridViewCellStyle2.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            dataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black;
            dataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(251)))), ((int)(((byte)(223)))));
            dataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black;
            dataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            this.dgdExternalLinks.DefaultCellStyle = dataGridViewCellStyle2;
            this.dgdExternalLinks.GridColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(251)))), ((int)(((byte)(223)))));
            this.dgdExternalLinks.Location = new System.Drawing.Point(31, 25);
            this.dgdExternalLinks.Name = "dgdExternalLinks";
            this.dgdExternalLinks.ReadOnly = true;
            dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            dataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control;
            dataGridViewCellStyle3.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            dataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText;
            dataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
            this.dgdExternalLinks.RowHeadersDefaultCellStyle = dataGridViewCellStyle3;
            this.dgdExternalLinks.RowHeadersVisible = false;
            this.dgdExternalLinks.Size = new System.Drawing.Size(250, 183);
            this.dgdExternalLinks.TabIndex = 2;
            // 
            // ID
            // 
            this.ID.HeaderText = "ID";
            this.ID.Name = "ID";
            this.ID.ReadOnly = true;
            this.ID.Visible = false;
            // 
            // Link_Name
            // 
            this.Link_Name.HeaderText = "Name";
            this.Link_Name.Name = "Link_Name";
            this.Link_Name.ReadOnly = true;
            // 
            // Link_URL
            // 
            this.Link_URL.HeaderText = "Link URL/Path";
            this.Link_URL.Name = "Link_URL";
            this.Link_URL.ReadOnly = true;
            this.Link_URL.Visible = false;
            // 
            // Baby_ID_Parameter_Name
            // 
            this.Baby_ID_Parameter_Name.HeaderText = "Baby ID";
            this.Baby_ID_Parameter_Name.Name = "Baby_ID_Parameter_Name";
            this.Baby_ID_Parameter_Name.ReadOnly = true;
            this.Baby_ID_Parameter_Name.Visible = false;
            // 
            // Additional_parameters
            // 
            this.Additional_parameters.HeaderText = "Parameters";
            this.Additional_parameters.Name = "Additional_parameters";
            this.Additional_parameters.ReadOnly = true;
            this.Additional_parameters.Visible = false;
            // 
            // g_or_f_id
            // 
            this.g_or_f_id.HeaderText = "g_or_f_id";
            this.g_or_f_id.Name = "g_or_f_id";
            this.g_or_f_id.ReadOnly = true;
            this.g_or_f_id.Visible = false;
            // 
            // change_datetime
            // 
            this.change_datetime.HeaderText = "change_datetime";
            this.change_datetime.Name = "change_datetime";
            this.change_datetime.ReadOnly = true;
            this.change_datetime.Visible = false;
            // 
            // change_user_id
            // 
            this.change_user_id.HeaderText = "change_user_id";
            this.change_user_id.Name = "change_user_id";
            this.change_user_id.ReadOnly = true;
            this.change_user_id.Visible = false;
            // 
            // ExternalLinksHdr
            // 
            this.ExternalLinksHdr.AutoSize = true;
            this.ExternalLinksHdr.BackColor = System.Drawing.Color.Transparent;
            this.ExternalLinksHdr.Font = new System.Drawing.Font("Arial", 9.75F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic))), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ExternalLinksHdr.ForeColor = System.Drawing.Color.RoyalBlue;
            this.ExternalLinksHdr.Location = new System.Drawing.Point(28, 6);
            this.ExternalLinksHdr.Name = "ExternalLinksHdr";
            this.ExternalLinksHdr.Size = new System.Drawing.Size(137, 16);
            this.ExternalLinksHdr.TabIndex = 22;
            this.ExternalLinksHdr.Text = "More External Links:";
            // 
            // ExternalLinksPopup
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 14F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.Fuchsia;
            this.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("$this.BackgroundImage")));
            this.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.CancelButton = this.HideButton;
            this.ClientSize = new System.Drawing.Size(293, 220);
            this.Controls.Add(this.ExternalLinksHdr);
            this.Controls.Add(this.dgdExternalLinks);
            this.Controls.Add(this.HideButton);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "ExternalLinksPopup";
            this.Opacity = 0.96;
            this.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide;
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.Text = "External Links";
            this.TransparencyKey = System.Drawing.Color.Fuchsia;
            ((System.ComponentModel.ISupportInitialize)(this.dgdExternalLinks)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion
    }
}

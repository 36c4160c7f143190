/*
 * A user control that draws one row of a navigation list: a folder icon, a description label and a
 * count. After construction, InitializeOverlayRow must be called to set the indent, fonts, icon,
 * text and count; after that, BabyCount can replace the count. Hovering over or focusing any part
 * of the row tints it with the selection colour, and leaving restores transparency. A click, or
 * Return, hides the parent form. It then hands MainForm.htNav.NavigatorEventHandler a LinkLabel
 * that carries the target form name and the help text. F2 sends focus to the main form.
 */
using System;

using System.Drawing;


using System.ComponentModel;

using System.Windows.Forms;

using HiTrack_4_Win_PL.Forms;

using HiTrack_4_Win_PL.Common;

using HiTrack_4_Win_PL.Properties;



namespace HiTrack_4_Win_PL.Controls

{
    public class FileCabinetOverlayRow : System.Windows.Forms.UserControl

    {

        /// <summary>
        /// Pixel offsets added to the designer X positions of the icon and item label. Level3, and
        /// any other indent value, take the 60-pixel offset.
        /// </summary>
        const int LEVEL1OFFSET = 0;  //no indent

        const int LEVEL2OFFSET = 30; //1st level indent

        const int LEVEL3OFFSET = 60; //2nd level indent



        private System.Windows.Forms.ImageList FolderIcons;

        private System.Windows.Forms.PictureBox pictFolderIcon;

        private System.Windows.Forms.Label lblItem;

        private System.Windows.Forms.Label lblCount;

        private FileCabinetOverlayRowIndent fcoRowIndent;

        private FileCabinetOverlayRowIcon fcoRowIcon;

        private string strStateDescription;

        private string strStateHelptext;

        private long lStateCount;

        /// <summary>
        /// Passed to the navigator as the Name of a LinkLabel, so it identifies which form to open.
        /// </summary>
        private string strFormToOpen;



        /// <summary>
        /// Both fonts are created once per row and assigned in InitializeOverlayRow, replacing the
        /// fonts set by the designer.
        /// </summary>
        private readonly System.Drawing.Font BoldFont = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));

        private readonly System.Drawing.Font RegularFont = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));



        #region Component Designer generated code

        protected override void Dispose(bool disposing)

        {

            // Disposes the container and the ImageList created in it.
            if (disposing && (components != null))

            {

                components.Dispose();

            }

            base.Dispose(disposing);

        }



        /// <summary>

        /// Required method for Designer support - do not modify

        /// the contents of this method with the code editor.

        /// </summary>

        private void InitializeComponent()

        {

            this.components = new System.ComponentModel.Container();

            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FileCabinetOverlayRow));

            this.FolderIcons = new System.Windows.Forms.ImageList(this.components);

            this.pictFolderIcon = new System.Windows.Forms.PictureBox();

            this.lblItem = new System.Windows.Forms.Label();

            this.lblCount = new System.Windows.Forms.Label();

            ((System.ComponentModel.ISupportInitialize)(this.pictFolderIcon)).BeginInit();

            this.SuspendLayout();

            // 

            // FolderIcons

            // 

            this.FolderIcons.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("FolderIcons.ImageStream")));

            this.FolderIcons.TransparentColor = System.Drawing.Color.Transparent;

            this.FolderIcons.Images.SetKeyName(0, "Closed-Folder2.png");

            this.FolderIcons.Images.SetKeyName(1, "Open-Folder2.png");

            // 

            // pictFolderIcon

            // 

            this.pictFolderIcon.BackColor = System.Drawing.Color.Transparent;

            this.pictFolderIcon.Location = new System.Drawing.Point(4, 2);

            this.pictFolderIcon.Name = "pictFolderIcon";

            this.pictFolderIcon.Size = new System.Drawing.Size(24, 22);

            this.pictFolderIcon.TabIndex = 0;

            this.pictFolderIcon.TabStop = false;

            this.pictFolderIcon.MouseClick += new System.Windows.Forms.MouseEventHandler(this.pictFolderIcon_MouseClick);

            this.pictFolderIcon.MouseEnter += new System.EventHandler(this.pictFolderIcon_MouseEnter);

            this.pictFolderIcon.MouseLeave += new System.EventHandler(this.pictFolderIcon_MouseLeave);

            // 

            // lblItem

            // 

            this.lblItem.AutoSize = true;

            this.lblItem.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));

            this.lblItem.Location = new System.Drawing.Point(34, 4);

            this.lblItem.Name = "lblItem";

            this.lblItem.Size = new System.Drawing.Size(87, 19);

            this.lblItem.TabIndex = 1;

            this.lblItem.Text = "Item Label";

            this.lblItem.MouseClick += new System.Windows.Forms.MouseEventHandler(this.lblItem_MouseClick);

            this.lblItem.MouseEnter += new System.EventHandler(this.lblItem_MouseEnter);

            this.lblItem.MouseLeave += new System.EventHandler(this.lblItem_MouseLeave);

            // 

            // lblCount

            // 

            this.lblCount.Anchor = System.Windows.Forms.AnchorStyles.Right;

            this.lblCount.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));

            this.lblCount.Location = new System.Drawing.Point(358, 4);

            this.lblCount.Name = "lblCount";

            this.lblCount.Size = new System.Drawing.Size(71, 24);

            this.lblCount.TabIndex = 2;

            this.lblCount.Text = "Count";

            this.lblCount.TextAlign = System.Drawing.ContentAlignment.TopRight;

            this.lblCount.MouseClick += new System.Windows.Forms.MouseEventHandler(this.lblCount_MouseClick);

            this.lblCount.MouseEnter += new System.EventHandler(this.lblCount_MouseEnter);

            this.lblCount.MouseLeave += new System.EventHandler(this.lblCount_MouseLeave);

            // 

            // FileCabinetOverlayRow

            // 

            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);

            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;

            this.BackColor = System.Drawing.SystemColors.Control;

            this.Controls.Add(this.lblCount);

            this.Controls.Add(this.lblItem);

            this.Controls.Add(this.pictFolderIcon);

            this.Name = "FileCabinetOverlayRow";

            this.Size = new System.Drawing.Size(434, 26);

            this.Enter += new System.EventHandler(this.FileCabinetOverlayRow_Enter);

            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.FileCabinetOverlayRow_KeyDown);

            this.Leave += new System.EventHandler(this.FileCabinetOverlayRow_Leave);

            this.MouseClick += new System.Windows.Forms.MouseEventHandler(this.FileCabinetOverlayRow_MouseClick);

            this.MouseEnter += new System.EventHandler(this.FileCabinetOverlayRow_MouseEnter);

            this.MouseLeave += new System.EventHandler(this.FileCabinetOverlayRow_MouseLeave);

            ((System.ComponentModel.ISupportInitialize)(this.pictFolderIcon)).EndInit();

            this.ResumeLayout(false);

            this.PerformLayout();

        }

        private System.ComponentModel.IContainer components = null;

        #endregion



        /// <summary>
        /// Transparent replaces the designer's Control colour, so the parent shows through until
        /// the row is highlighted.
        /// </summary>
        public FileCabinetOverlayRow()

        {

            //This call is required by the Windows.Forms Designer.

            InitializeComponent();

            this.BackColor = System.Drawing.Color.Transparent;

        }



        /// <summary>
        /// The offsets are added to the current positions, so every call shifts the controls again:
        /// two Level2 calls move the icon from X 4 to 64.
        /// </summary>
        public void InitializeOverlayRow(FileCabinetOverlayRowIndent RowIndent, FileCabinetOverlayRowIcon RowIcon, string StateDescription, long StateCount, string FormToOpen, string StateHelptext)

        {

            fcoRowIndent = RowIndent;

            fcoRowIcon = RowIcon;

            strStateDescription = StateDescription;

            lStateCount = StateCount;

            strFormToOpen = FormToOpen;

            strStateHelptext = StateHelptext;



            int i = 0;



            // Level1 and Level2 differ only in offset, and both are bold. Any other value gets the
            // regular font.
            switch (fcoRowIndent)

            {

                case FileCabinetOverlayRowIndent.Level1:

                    i = LEVEL1OFFSET;

                    lblItem.Font = lblCount.Font = BoldFont;

                    break;

                case FileCabinetOverlayRowIndent.Level2:

                    i = LEVEL2OFFSET;

                    lblItem.Font = lblCount.Font = BoldFont;

                    break;

                default:

                    i = LEVEL3OFFSET;

                    lblItem.Font = lblCount.Font = RegularFont;

                    break;

            }



            // Only OpenFolder uses image 1, the open folder; every other value shows image 0.
            switch (fcoRowIcon)

            {

                case FileCabinetOverlayRowIcon.OpenFolder:

                    pictFolderIcon.Image = FolderIcons.Images[1];

                    break;

                default:

                    pictFolderIcon.Image = FolderIcons.Images[0];

                    break;

            }



            // Example for Level2: the icon moves from X 4 to 34 and the label from 34 to 64.
            // lblCount does not move, because it is anchored to the right.
            pictFolderIcon.Location = new System.Drawing.Point(pictFolderIcon.Location.X + i, pictFolderIcon.Location.Y);

            lblItem.Location = new System.Drawing.Point(lblItem.Location.X + i, lblItem.Location.Y);

            lblItem.Text = strStateDescription;

            // The help text is kept in the label's Tag and is also sent to the navigator on click.
            lblItem.Tag = strStateHelptext;

            SetCountText();

        }



        public long BabyCount

        {

            get { return lStateCount; }

            // Setting the count refreshes the label at once, so callers need no separate redraw.
            set { lStateCount = value; SetCountText(); }

        }



        private void SetCountText()

        {

            // Zero shows "0", while any negative value, such as -1, blanks the count.
            if (lStateCount > -1)

                lblCount.Text = lStateCount.ToString();

            else

                lblCount.Text = "";

        }



        private void ctrlMouseEnter()

        {

            this.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.selectioncolor);

        }



        private void ctrlMouseLeave()

        {

            this.BackColor = Color.Transparent;

        }



        /// <summary>
        /// The parent form is hidden before navigating. The temporary LinkLabel lets
        /// NavigatorEventHandler read the form name from Name and the help text from Tag, as it
        /// would from a real link, with null event args.
        /// </summary>
        private void ctrlMouseClick()

        {

            this.ParentForm.Visible = false;



            LinkLabel llSender = new LinkLabel();

            llSender.Name = strFormToOpen;

            llSender.Tag = strStateHelptext;

            MainForm.htNav.NavigatorEventHandler(llSender, null);



        }



        /// <summary>
        /// The icon, both labels and the row itself all forward to the same helpers, so hovering
        /// over or clicking any part behaves alike.
        /// </summary>
        private void pictFolderIcon_MouseEnter(object sender, EventArgs e)

        {

            ctrlMouseEnter();

        }



        private void pictFolderIcon_MouseLeave(object sender, EventArgs e)

        {

            ctrlMouseLeave();

        }



        private void pictFolderIcon_MouseClick(object sender, MouseEventArgs e)

        {

            ctrlMouseClick();

        }



        private void lblItem_MouseEnter(object sender, EventArgs e)

        {

            ctrlMouseEnter();

        }



        private void lblItem_MouseLeave(object sender, EventArgs e)

        {

            ctrlMouseLeave();

        }



        private void lblItem_MouseClick(object sender, MouseEventArgs e)

        {

            ctrlMouseClick();

        }



        private void lblCount_MouseEnter(object sender, EventArgs e)

        {

            ctrlMouseEnter();

        }



        private void lblCount_MouseLeave(object sender, EventArgs e)

        {

            ctrlMouseLeave();

        }



        private void lblCount_MouseClick(object sender, MouseEventArgs e)

        {

            ctrlMouseClick();

        }



        private void FileCabinetOverlayRow_MouseEnter(object sender, EventArgs e)

        {

            ctrlMouseEnter();

        }



        private void FileCabinetOverlayRow_MouseLeave(object sender, EventArgs e)

        {

            ctrlMouseLeave();

        }



        private void FileCabinetOverlayRow_MouseClick(object sender, MouseEventArgs e)

        {

            ctrlMouseClick();

        }

        private void FileCabinetOverlayRow_KeyDown(object sender, KeyEventArgs e)

        {

            // F2 moves focus to the navigator's main form, while Return does the same as a click.
            if (e.KeyCode == Keys.F2)

                MainForm.htNav.MainForm.Focus();

            else if (e.KeyCode == Keys.Return)

                ctrlMouseClick();

        }



        /// <summary>
        /// Focus entering or leaving reuses the hover highlight, so the row reached by keyboard is
        /// marked too.
        /// </summary>
        private void FileCabinetOverlayRow_Enter(object sender, EventArgs e)

        {

            ctrlMouseEnter();

        }



        private void FileCabinetOverlayRow_Leave(object sender, EventArgs e)

        {

            ctrlMouseLeave();

        }

    }

}

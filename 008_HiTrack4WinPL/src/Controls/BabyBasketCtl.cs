/*
 * Shows the current user's baby basket in a read-only grid, lets the user add babies from
 * whichever form the main navigator is showing, and runs one batch action on every baby in the
 * basket. RefreshUI builds a new business-layer BabyBasket and the note-type list, then
 * RefreshDataGrid reloads the basket and rebinds the grid through a new BindingSource.
 * setUpForCurrentAction reads the action drop-down and the session user's access rights to choose
 * which option controls show, how tall the bottom panel is and whether Proceed is enabled.
 * btnProceed_Click branches on the same action index and calls the business layer. The four add
 * and remove button handlers refresh the grid first and then run setUpForCurrentAction, so Proceed
 * follows the new basket size.
 */
using HiTrack_4.BusinessLayer;

namespace HiTrack_4_Win_PL.Controls
{
    public class BabyBasketCtl : System.Windows.Forms.UserControl
    {
	    /// <summary>
	    /// The order here matters. InitializeComponent creates every control; the design-time
	    /// layout is captured before any action resizes it; RefreshUI creates BLBabyBasket, which
	    /// setUpForCurrentAction reads through CurrentBabyBasket. Static members of MainForm
	    /// (htNav, Session) are read during construction, so the main form's navigator and session
	    /// have to be in place before this control is built.
	    /// </summary>
	    public BabyBasketCtl()
	    {
		    InitializeComponent();

		    // The hide link shares the navigator's event handler instead of a handler in this
		    // class. Because htNav is read here, creating the control before the navigator exists
		    // would throw a NullReferenceException.
		    this.BabyBasketHideButton.Click += new System.EventHandler(HiTrack_4_Win_PL.Forms.MainForm.htNav.NavigatorEventHandler);
            HiTrack_4_Win_PL.Common.CommonFunctions.ApplyButtonTemplate(ref this.btnRemoveSelected);
            HiTrack_4_Win_PL.Common.CommonFunctions.ApplyButtonTemplate(ref this.btnAddAll);
            HiTrack_4_Win_PL.Common.CommonFunctions.ApplyButtonTemplate(ref this.btnAddSelected);
            HiTrack_4_Win_PL.Common.CommonFunctions.ApplyButtonTemplate(ref this.btnRemoveAll);
	        HiTrack_4_Win_PL.Common.CommonFunctions.ApplyButtonTemplate(ref this.btnProceed);

            // These two handlers are attached before RefreshUI runs. When RefreshUI sets
            // ddlAction.SelectedIndex from -1 to 0, the change event already runs
            // setUpForCurrentAction once. The explicit call at the end of the constructor then
            // runs it a second time.
            this.dgBabyBasket.CellDoubleClick += new System.Windows.Forms.DataGridViewCellEventHandler(dgBabyBasket_CellDoubleClick);
            this.ddlAction.SelectedIndexChanged += new System.EventHandler(ddlAction_SelectedIndexChanged);

            // PnlBottomS and TxtNoteP keep the designer's panel size and note-box position.
            // setUpForCurrentAction puts both back before it applies any action-specific layout.
            // Without that, the taller panel used by actions 7 and 8, or the moved note box used
            // by action 8, would carry over into the next action the user picks.
            this.PnlBottomS = this.pnlBottom.Size;
            this.PnlBottomP = this.pnlBottom.Location;
		    this.BtnProceedP = this.btnProceed.Location;
		    this.BtnProceedS = this.btnProceed.Size;
		    this.TxtNoteP = this.txtNoteEntry.Location;

            // The embedded recommended-action control is set up with the "BabyBasket" context
            // string here, once. It stays hidden until action 7 is picked.
            this.addRecomActionCtl.SetupUI("BabyBasket");

            RefreshUI();
            setUpForCurrentAction();
        }
        #region UI Stuff

        private System.Windows.Forms.Panel pnlBottom;
        private System.Windows.Forms.Panel pnlGrid;
        private System.Windows.Forms.DataGridView dgBabyBasket;
        private System.Windows.Forms.Panel pnlHeader;
        private System.Windows.Forms.Label lblTitle;
        private System.Windows.Forms.LinkLabel BabyBasketHideButton;
        private System.Windows.Forms.Button btnRemoveSelected;
        private System.Windows.Forms.Button btnAddAll;
        private System.Windows.Forms.Button btnRemoveAll;
        private System.Windows.Forms.Button btnAddSelected;
        private System.Windows.Forms.ComboBox ddlNoteType;
        private System.Windows.Forms.Button btnProceed;
        private System.Windows.Forms.TextBox txtNoteEntry;
        private System.Windows.Forms.Panel pnlCustomFields;
        private System.Windows.Forms.ComboBox ddlCustomFieldValue;
        private System.Windows.Forms.Label lblValue;
        private System.Windows.Forms.ToolTip toolTip1;
        private System.Windows.Forms.ComboBox ddlAction;
        private System.Windows.Forms.Label lblAction;
        private System.Windows.Forms.ComboBox ddlActionSpecificOption;
        private AddRecomActionCtl addRecomActionCtl;
        private System.Windows.Forms.Label lblNote;
        private FolderDialog folderDialog;
        private System.Windows.Forms.Label lblFile;

        /// <summary>
        /// Both sizes keep the control's 212-pixel width and change only the height, 525 or 250,
        /// against the designer's 223. setUpForCurrentAction applies one of them for action 7 or 8
        /// and goes back to PnlBottomS for every other action.
        /// </summary>
        private System.Drawing.Size PNLBOTTOMARAS = new System.Drawing.Size(212, 525); 		//Size of pnlBottom when AddRecomActionCtl is displaying
        private System.Drawing.Size PNLBOTTOMPS = new System.Drawing.Size(212, 250); 		//Size of pnlBottom when ProtocolTransition is displaying
        private System.Drawing.Size PnlBottomS;
        private System.Drawing.Point PnlBottomP;
        private System.Drawing.Size BtnProceedS;
        private System.Drawing.Point BtnProceedP;
        private System.Drawing.Point TxtNoteP;
        /// <summary>
        /// For action 8 the note box moves down to y 135, below the transition drop-down at y 77
        /// and the "Note:" label at y 104. The other actions keep the designer position saved in
        /// TxtNoteP.
        /// </summary>
        private System.Drawing.Point TXTNOTEPROTOCOLPOINT = new System.Drawing.Point(5, 135); //Location of txtNoteEntry when ProtocolTransition is displying.

        /// <summary>
        /// components holds only the tooltip. The child controls are disposed by the base class
        /// through the Controls collection.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer layout: pnlBottom is docked to the bottom and pnlGrid fills the rest, with a
        /// header strip docked to its top. Several option controls share the same coordinates:
        /// ddlActionSpecificOption, ddlNoteType and addRecomActionCtl all sit at y 77. Only the
        /// visibility flags set by setUpForCurrentAction decide which of them shows. The position
        /// of each ddlAction item is the action index used by the switch in setUpForCurrentAction
        /// and by btnProceed_Click, so reordering the items means renumbering both.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(BabyBasketCtl));
            this.pnlBottom = new System.Windows.Forms.Panel();
            this.lblFile = new System.Windows.Forms.Label();
            this.lblNote = new System.Windows.Forms.Label();
            this.txtNoteEntry = new System.Windows.Forms.TextBox();
            this.ddlAction = new System.Windows.Forms.ComboBox();
            this.lblAction = new System.Windows.Forms.Label();
            this.btnAddAll = new System.Windows.Forms.Button();
            this.btnProceed = new System.Windows.Forms.Button();
            this.btnRemoveSelected = new System.Windows.Forms.Button();
            this.ddlNoteType = new System.Windows.Forms.ComboBox();
            this.btnRemoveAll = new System.Windows.Forms.Button();
            this.btnAddSelected = new System.Windows.Forms.Button();
            this.pnlCustomFields = new System.Windows.Forms.Panel();
            this.ddlCustomFieldValue = new System.Windows.Forms.ComboBox();
            this.lblValue = new System.Windows.Forms.Label();
            this.ddlActionSpecificOption = new System.Windows.Forms.ComboBox();
            this.pnlGrid = new System.Windows.Forms.Panel();
            this.dgBabyBasket = new System.Windows.Forms.DataGridView();
            this.pnlHeader = new System.Windows.Forms.Panel();
            this.lblTitle = new System.Windows.Forms.Label();
            this.BabyBasketHideButton = new System.Windows.Forms.LinkLabel();
            this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
            this.folderDialog = new HiTrack_4_Win_PL.Controls.FolderDialog();
            this.addRecomActionCtl = new HiTrack_4_Win_PL.Controls.AddRecomActionCtl();
            this.pnlBottom.SuspendLayout();
            this.pnlCustomFields.SuspendLayout();
            this.pnlGrid.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dgBabyBasket)).BeginInit();
            this.pnlHeader.SuspendLayout();
            this.SuspendLayout();
            //
            // pnlBottom
            //
            this.pnlBottom.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(248)))), ((int)(((byte)(226)))), ((int)(((byte)(210)))));
            this.pnlBottom.Controls.Add(this.lblFile);
            this.pnlBottom.Controls.Add(this.folderDialog);
            this.pnlBottom.Controls.Add(this.lblNote);
            this.pnlBottom.Controls.Add(this.addRecomActionCtl);
            this.pnlBottom.Controls.Add(this.txtNoteEntry);
            this.pnlBottom.Controls.Add(this.ddlAction);
            this.pnlBottom.Controls.Add(this.lblAction);
            this.pnlBottom.Controls.Add(this.btnAddAll);
            this.pnlBottom.Controls.Add(this.btnProceed);
            this.pnlBottom.Controls.Add(this.btnRemoveSelected);
            this.pnlBottom.Controls.Add(this.ddlNoteType);
            this.pnlBottom.Controls.Add(this.btnRemoveAll);
            this.pnlBottom.Controls.Add(this.btnAddSelected);
            this.pnlBottom.Controls.Add(this.pnlCustomFields);
            this.pnlBottom.Controls.Add(this.ddlActionSpecificOption);
            this.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlBottom.Location = new System.Drawing.Point(0, 377);
            this.pnlBottom.Name = "pnlBottom";
            this.pnlBottom.Size = new System.Drawing.Size(212, 223);
            this.pnlBottom.TabIndex = 0;
            //
            // lblFile
            //
            this.lblFile.AutoSize = true;
            this.lblFile.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblFile.Location = new System.Drawing.Point(4, 80);
            this.lblFile.Name = "lblFile";
            this.lblFile.Size = new System.Drawing.Size(92, 16);
            this.lblFile.TabIndex = 16;
            this.lblFile.Text = "Send File To:";
            this.lblFile.Visible = false;
            //
            // lblNote
            //
            this.lblNote.AutoSize = true;
            this.lblNote.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblNote.Location = new System.Drawing.Point(4, 104);
            this.lblNote.Name = "lblNote";
            this.lblNote.Size = new System.Drawing.Size(41, 16);
            this.lblNote.TabIndex = 14;
            this.lblNote.Text = "Note:";
            this.lblNote.Visible = false;
            //
            // txtNoteEntry
            //
            this.txtNoteEntry.Location = new System.Drawing.Point(4, 104);
            this.txtNoteEntry.MaxLength = 1024;
            this.txtNoteEntry.Multiline = true;
            this.txtNoteEntry.Name = "txtNoteEntry";
            this.txtNoteEntry.Size = new System.Drawing.Size(204, 66);
            this.txtNoteEntry.TabIndex = 10;
            //
            // ddlAction
            //
            this.ddlAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlAction.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ddlAction.FormattingEnabled = true;
            this.ddlAction.Items.AddRange(new object[] {
            "Individual Diagnostic Report",
            "Create Data Transfer File",
            "Create Unencrypted XML File",
            "Email Medical IDs",
            "Add Note/Custom Field",
            "Assign Physician",
            "Request Letter",
            "Add Recommended Action",
            "Change Tracking Folder",
            "Delete All"});
            this.ddlAction.Location = new System.Drawing.Point(7, 49);
            this.ddlAction.Name = "ddlAction";
            this.ddlAction.Size = new System.Drawing.Size(200, 24);
            this.ddlAction.TabIndex = 3;
            //
            // lblAction
            //
            this.lblAction.AutoSize = true;
            this.lblAction.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAction.Location = new System.Drawing.Point(4, 32);
            this.lblAction.Name = "lblAction";
            this.lblAction.Size = new System.Drawing.Size(52, 16);
            this.lblAction.TabIndex = 2;
            this.lblAction.Text = "Action:";
            //
            // btnAddAll
            //
            this.btnAddAll.Location = new System.Drawing.Point(159, 5);
            this.btnAddAll.Name = "btnAddAll";
            this.btnAddAll.Size = new System.Drawing.Size(48, 19);
            this.btnAddAll.TabIndex = 4;
            this.btnAddAll.Text = ">>";
            this.toolTip1.SetToolTip(this.btnAddAll, "Add all babies from the current list to the Baby Basket");
            this.btnAddAll.UseVisualStyleBackColor = true;
            this.btnAddAll.Click += new System.EventHandler(this.btnAddAll_Click);
            //
            // btnProceed
            //
            this.btnProceed.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left;
            this.btnProceed.Location = new System.Drawing.Point(78, 193);
            this.btnProceed.Name = "btnProceed";
            this.btnProceed.Size = new System.Drawing.Size(55, 19);
            this.btnProceed.TabIndex = 11;
            this.btnProceed.Text = "Proceed";
            this.toolTip1.SetToolTip(this.btnProceed, "Apply the selected action for all babies in the Baby Basket.");
            this.btnProceed.UseVisualStyleBackColor = true;
            this.btnProceed.Click += new System.EventHandler(this.btnProceed_Click);
            //
            // btnRemoveSelected
            //
            this.btnRemoveSelected.Location = new System.Drawing.Point(72, 5);
            this.btnRemoveSelected.Name = "btnRemoveSelected";
            this.btnRemoveSelected.Size = new System.Drawing.Size(24, 19);
            this.btnRemoveSelected.TabIndex = 3;
            this.btnRemoveSelected.Text = "<";
            this.toolTip1.SetToolTip(this.btnRemoveSelected, "Remove selected Baby (or Babies) from the Baby Basket.");
            this.btnRemoveSelected.UseVisualStyleBackColor = true;
            this.btnRemoveSelected.Click += new System.EventHandler(this.btnRemoveSelected_Click);
            //
            // ddlNoteType
            //
            this.ddlNoteType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlNoteType.FormattingEnabled = true;
            this.ddlNoteType.Location = new System.Drawing.Point(129, 77);
            this.ddlNoteType.Name = "ddlNoteType";
            this.ddlNoteType.Size = new System.Drawing.Size(78, 21);
            this.ddlNoteType.TabIndex = 9;
            this.ddlNoteType.SelectedIndexChanged += new System.EventHandler(this.ddlNoteType_SelectedIndexChanged);
            //
            // btnRemoveAll
            //
            this.btnRemoveAll.Location = new System.Drawing.Point(5, 5);
            this.btnRemoveAll.Name = "btnRemoveAll";
            this.btnRemoveAll.Size = new System.Drawing.Size(48, 19);
            this.btnRemoveAll.TabIndex = 5;
            this.btnRemoveAll.Text = "<<";
            this.toolTip1.SetToolTip(this.btnRemoveAll, "Remove all babies from the Baby Basket.");
            this.btnRemoveAll.UseVisualStyleBackColor = true;
            this.btnRemoveAll.Click += new System.EventHandler(this.btnRemoveAll_Click);
            //
            // btnAddSelected
            //
            this.btnAddSelected.Location = new System.Drawing.Point(111, 5);
            this.btnAddSelected.Name = "btnAddSelected";
            this.btnAddSelected.Size = new System.Drawing.Size(24, 19);
            this.btnAddSelected.TabIndex = 4;
            this.btnAddSelected.Text = ">";
            this.toolTip1.SetToolTip(this.btnAddSelected, "Add selected Baby (or Babies) to the Baby Basket.");
            this.btnAddSelected.UseVisualStyleBackColor = true;
            this.btnAddSelected.Click += new System.EventHandler(this.btnAddSelected_Click);
            //
            // pnlCustomFields
            //
            this.pnlCustomFields.Controls.Add(this.ddlCustomFieldValue);
            this.pnlCustomFields.Controls.Add(this.lblValue);
            this.pnlCustomFields.Location = new System.Drawing.Point(1, 115);
            this.pnlCustomFields.Name = "pnlCustomFields";
            this.pnlCustomFields.Size = new System.Drawing.Size(209, 29);
            this.pnlCustomFields.TabIndex = 12;
            //
            // ddlCustomFieldValue
            //
            this.ddlCustomFieldValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlCustomFieldValue.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ddlCustomFieldValue.FormattingEnabled = true;
            this.ddlCustomFieldValue.Location = new System.Drawing.Point(48, 2);
            this.ddlCustomFieldValue.Name = "ddlCustomFieldValue";
            this.ddlCustomFieldValue.Size = new System.Drawing.Size(161, 24);
            this.ddlCustomFieldValue.TabIndex = 3;
            //
            // lblValue
            //
            this.lblValue.AutoSize = true;
            this.lblValue.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblValue.Location = new System.Drawing.Point(-1, 6);
            this.lblValue.Name = "lblValue";
            this.lblValue.Size = new System.Drawing.Size(48, 16);
            this.lblValue.TabIndex = 2;
            this.lblValue.Text = "Value:";
            //
            // ddlActionSpecificOption
            //
            this.ddlActionSpecificOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlActionSpecificOption.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ddlActionSpecificOption.FormattingEnabled = true;
            this.ddlActionSpecificOption.Location = new System.Drawing.Point(7, 77);
            this.ddlActionSpecificOption.Name = "ddlActionSpecificOption";
            this.ddlActionSpecificOption.Size = new System.Drawing.Size(200, 24);
            this.ddlActionSpecificOption.TabIndex = 13;
            this.ddlActionSpecificOption.Visible = false;
            //
            // pnlGrid
            //
            this.pnlGrid.Controls.Add(this.dgBabyBasket);
            this.pnlGrid.Controls.Add(this.pnlHeader);
            this.pnlGrid.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pnlGrid.Location = new System.Drawing.Point(0, 0);
            this.pnlGrid.Name = "pnlGrid";
            this.pnlGrid.Size = new System.Drawing.Size(212, 377);
            this.pnlGrid.TabIndex = 1;
            //
            // dgBabyBasket
            //
            this.dgBabyBasket.AllowDrop = true;
            this.dgBabyBasket.AllowUserToAddRows = false;
            this.dgBabyBasket.AllowUserToDeleteRows = false;
            this.dgBabyBasket.AllowUserToResizeRows = false;
            this.dgBabyBasket.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells;
            this.dgBabyBasket.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.dgBabyBasket.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dgBabyBasket.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dgBabyBasket.Location = new System.Drawing.Point(0, 23);
            this.dgBabyBasket.Name = "dgBabyBasket";
            this.dgBabyBasket.ReadOnly = true;
            this.dgBabyBasket.RowHeadersVisible = false;
            this.dgBabyBasket.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dgBabyBasket.ShowCellErrors = false;
            this.dgBabyBasket.ShowEditingIcon = false;
            this.dgBabyBasket.ShowRowErrors = false;
            this.dgBabyBasket.Size = new System.Drawing.Size(212, 354);
            this.dgBabyBasket.TabIndex = 0;
            this.dgBabyBasket.DragDrop += new System.Windows.Forms.DragEventHandler(this.dgBabyBasket_DragDrop);
            this.dgBabyBasket.DragEnter += new System.Windows.Forms.DragEventHandler(this.dgBabyBasket_DragEnter);
            this.dgBabyBasket.KeyDown += new System.Windows.Forms.KeyEventHandler(this.dgBabyBasket_KeyDown);
            //
            // pnlHeader
            //
            this.pnlHeader.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(248)))), ((int)(((byte)(226)))), ((int)(((byte)(210)))));
            this.pnlHeader.Controls.Add(this.lblTitle);
            this.pnlHeader.Controls.Add(this.BabyBasketHideButton);
            this.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top;
            this.pnlHeader.Location = new System.Drawing.Point(0, 0);
            this.pnlHeader.Name = "pnlHeader";
            this.pnlHeader.Size = new System.Drawing.Size(212, 23);
            this.pnlHeader.TabIndex = 1;
            //
            // lblTitle
            //
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new System.Drawing.Point(69, 4);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(78, 15);
            this.lblTitle.TabIndex = 2;
            this.lblTitle.Text = CstrTitle;
            //
            // BabyBasketHideButton
            //
            this.BabyBasketHideButton.ActiveLinkColor = System.Drawing.Color.Blue;
            this.BabyBasketHideButton.BackColor = System.Drawing.Color.Transparent;
            this.BabyBasketHideButton.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel);
            this.BabyBasketHideButton.Image = ((System.Drawing.Image)(resources.GetObject("BabyBasketHideButton.Image")));
            this.BabyBasketHideButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft;
            this.BabyBasketHideButton.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline;
            this.BabyBasketHideButton.Location = new System.Drawing.Point(197, 5);
            this.BabyBasketHideButton.Name = "BabyBasketHideButton";
            this.BabyBasketHideButton.Size = new System.Drawing.Size(13, 13);
            this.BabyBasketHideButton.TabIndex = 1;
            //
            // folderDialog
            //
            this.folderDialog.Location = new System.Drawing.Point(7, 99);
            this.folderDialog.Name = "folderDialog";
            this.folderDialog.Path = "";
            this.folderDialog.Size = new System.Drawing.Size(200, 26);
            this.folderDialog.TabIndex = 15;
            this.folderDialog.Visible = false;
            //
            // addRecomActionCtl
            //
            this.addRecomActionCtl.Location = new System.Drawing.Point(0, 77);
            this.addRecomActionCtl.Name = "addRecomActionCtl";
            this.addRecomActionCtl.RecomFindPerson = null;
            this.addRecomActionCtl.RecomPersonGuid = new System.Guid("00000000-0000-0000-0000-000000000000");
            this.addRecomActionCtl.RespFindPerson = null;
            this.addRecomActionCtl.RespPartyGuid = new System.Guid("00000000-0000-0000-0000-000000000000");
            this.addRecomActionCtl.RespPersonGuid = new System.Guid("00000000-0000-0000-0000-000000000000");
            this.addRecomActionCtl.Size = new System.Drawing.Size(395, 601);
            this.addRecomActionCtl.TabIndex = 2;
            //
            // BabyBasketCtl
            //
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.pnlGrid);
            this.Controls.Add(this.pnlBottom);
            this.Name = "BabyBasketCtl";
            this.Size = new System.Drawing.Size(212, 600);
            this.ParentChanged += new System.EventHandler(this.BabyBasketCtl_ParentChanged);
            this.pnlBottom.ResumeLayout(false);
            this.pnlBottom.PerformLayout();
            this.pnlCustomFields.ResumeLayout(false);
            this.pnlCustomFields.PerformLayout();
            this.pnlGrid.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.dgBabyBasket)).EndInit();
            this.pnlHeader.ResumeLayout(false);
            this.pnlHeader.PerformLayout();
            this.ResumeLayout(false);

        }

        /// <summary>
        /// Container that owns toolTip1. Dispose releases it.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        #endregion

		/// <summary>
		/// Raised by the grid's double-click and Enter handlers with the selected row's ID, birth
		/// date and responsible facility name. It is raised only when at least one handler is
		/// attached.
		/// </summary>
		public event Baby_Selected_Delegate BabySelected;
		/// <summary>
		/// The facility name argument is an empty string, not null, when the row has no responsible
		/// facility.
		/// </summary>
		public delegate void Baby_Selected_Delegate(System.Guid id, System.DateTime dob, System.String facility_name);
		private const string CstrTitle = "Baby Basket";
		/// <summary>
		/// Position of "Request Letter" in ddlAction's item list. The property setter, the switch
		/// in setUpForCurrentAction and btnProceed_Click all compare against it, while the other
		/// action indexes are written as literals.
		/// </summary>
		private const int LETTER_REQUEST_INDEX = 6;
		/// <summary>
		/// Set by SetupGridStyle after it has built the columns and applied the template.
		/// RefreshDataGrid then skips the column setup on later refreshes, so the five columns are
		/// created once per control instance.
		/// </summary>
		private bool bGridStyleGenerated = false;
		/// <summary>
		/// Starts as true. Only the AllowLetterRequestFromBasket setter changes it, and
		/// setUpForCurrentAction reads it when action 6 is selected.
		/// </summary>
		private bool bAllowLetters = true;

        /// <summary>
        /// Reads as true only when both the add-all and remove-all buttons are visible. Setting it
        /// shows or hides the add-all button.
        /// </summary>
        public bool AllowAddingAllToBasket
        {
            get
            {
                return this.btnAddAll.Visible && this.btnRemoveAll.Visible;
            }
            set
            {
                this.btnAddAll.Visible = value;
            }
        }

        public bool AllowAddingSingleToBasket
        {
            get
            {
                return this.btnAddSelected.Visible;
            }
            set
            {
                this.btnAddSelected.Visible = value; // ignore removeSelected a single button shows both add and remove
            }
        }

		/// <summary>
		/// A host-side switch for the Request Letter action. It is combined with the user's
		/// "Letters" and "Add New Records" rights before the letter list is shown.
		/// </summary>
		public bool AllowLetterRequestFromBasket
		{
			get
			{
				return this.bAllowLetters;
			}
			set
			{
				// When the letter action is the current selection, it is set up again, so Proceed
				// follows the flag and the user's rights. For any other action, the flag takes effect
				// the next time setUpForCurrentAction reaches case 6.
				if (this.bAllowLetters != value)
				{
					this.bAllowLetters = value;
					if (this.ddlAction.SelectedIndex == LETTER_REQUEST_INDEX)
					{
						this.setUpForCurrentAction();
					}
				}
			}
		}

        /// <summary>
        /// Filled by the action 8 branch of setUpForCurrentAction from GetBabyBasketBabiesStateInfo
        /// and read again by btnProceed_Click for action 8. Proceed therefore works on the rows as
        /// they were the last time the action was set up, not on a new query. The columns used are
        /// id, baby_state, protocol_used and tracking_status.
        /// </summary>
        private System.Data.DataTable dtBabyBasketProtocol = new System.Data.DataTable();

        # region Vars - Objects
        /// <summary>
        /// Replaced with a new instance on every RefreshUI. All add, remove and clear calls go
        /// through it, and both binding sources are built from its CurrentBabyBasket.
        /// </summary>
        private HiTrack_4.BusinessLayer.BabyBasket BLBabyBasket;
		/// <summary>
		/// Rebuilt by setUpForCurrentAction and by RefreshDataGrid. Only the one built in
		/// RefreshDataGrid becomes the grid's DataSource. Its Count decides whether the basket
		/// counts as empty when Proceed is enabled, and its List is cast to DataView when row IDs
		/// are read.
		/// </summary>
		private System.Windows.Forms.BindingSource HTBindingSource;
        /// <summary>
        /// The full category list from ObjectPropertyName, hidden entries included.
        /// ddlNoteType_SelectedIndexChanged looks up possible_values here by code, so a category's
        /// values can be found from the code alone.
        /// </summary>
        private System.Data.DataTable dtFullCustomFieldCategoryList;
        /// <summary>
        /// The five bound columns, created once by SetupColumnParameters and handed to the grid
        /// template helper.
        /// </summary>
        private System.Windows.Forms.DataGridViewTextBoxColumn[] DataGridColumns;
        /// <summary>
        /// Built by setUpForCurrentAction for actions 1 and 2, and built again by btnProceed_Click
        /// for action 1. Action 2's Proceed branch uses the instance setUpForCurrentAction made
        /// with PlainXMLFormat set to true, so the action has to be set up before Proceed is
        /// clicked.
        /// </summary>
        private HiTrack_4.BusinessLayer.HTBabyInfoExporter HTExporter;

        #endregion

        #region BabyBasketCtl - Methods Follow

        /// <summary>
        /// Adds the babies, based on the collection of BabyGuids that this method accepts, to the HiTrack Baby Basket.
        /// This is a public entry point to the BabyBasket object, used by external callers.
        /// </summary>
        /// <param name="babyguids">List of Baby Guids to be added to the Baby Basket.</param>
        public void AddBabiesExternally(System.Collections.ArrayList babyguids)
        {
            // The Guids are added in list order. An exception at any baby ends the loop, clears
            // the wait UI and skips the grid refresh; babies added before it remain in the
            // business object. An element that is not a Guid makes the foreach cast throw, which
            // lands in the same catch. setUpForCurrentAction is not called here, so Proceed's
            // enabled state is updated only by the next action setup.
            try
            {
                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(true);
                foreach (System.Guid newguid in babyguids)
                    BLBabyBasket.AddBabyToBabyBasket(newguid);
                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                this.RefreshDataGrid();
            }
            catch
            {
                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
            }
        }

        /// <summary>
        /// Adds a baby to the HiTrack Baby Basket, based on the baby id being passed in. This is a public entry point 
        /// to the BabyBasket object used by external callers.
        /// </summary>
        /// <param name="baby_id">The baby guid to be added to the Baby Basket object.</param>
        public void AddBabyByIDExternally(System.Guid baby_id)
        {
            // Same pattern as AddBabiesExternally for a single Guid. A failed add clears the wait
            // UI and leaves the grid as it was.
            try
            {
                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(true);
                BLBabyBasket.AddBabyToBabyBasket(baby_id);
                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                this.RefreshDataGrid();
            }
            catch
            {
                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
            }
        }

        /// <summary>
        /// When set, the control will display the custom fields category select box and the text box.
        /// </summary>
        private bool NoteEntryVisible
        {
            // Showing or hiding the note entry also clears the note text, hides the custom-value
            // panel and moves ddlNoteType back to its first row, the "[Baby Note]" row that
            // RefreshUI inserts. Setting SelectedIndex to 0 needs at least one item in the list;
            // RefreshUI provides that by adding the Baby Note row before it binds. The getter
            // reports only the note-type drop-down's visibility.
            set
            {
                this.ddlNoteType.Visible = value;
                this.pnlCustomFields.Visible = false;
                this.txtNoteEntry.Visible = value;
                this.txtNoteEntry.Text = string.Empty;
                this.ddlNoteType.SelectedIndex = 0;
            }
            get
            {
                return this.ddlNoteType.Visible;
            }
        }

        /// <summary>
        /// Clers / inits UI when the selected action changes.
        /// </summary>
        private void setUpForCurrentAction()
        {
            // This binding source is used here only for its Count, so each action's Proceed rule
            // sees the basket's current size.
            this.HTBindingSource = new System.Windows.Forms.BindingSource(this.BLBabyBasket.CurrentBabyBasket, string.Empty);
            // Every action starts from the same state: option controls hidden, panel at its
            // designer height and note box at its designer position. Each case then turns on only
            // what it needs, so switching from action 7 or 8 back to another action undoes their
            // layout.
            this.NoteEntryVisible = false;
            this.ddlActionSpecificOption.Visible = false;
            this.pnlBottom.Size = this.PnlBottomS;
            this.addRecomActionCtl.Visible = false;
            this.txtNoteEntry.Location = this.TxtNoteP;
            this.lblNote.Visible = false;
            this.lblFile.Visible = false;
            this.folderDialog.Visible = false;

            // Rights are matched by name against the session user's AccessRights each time this
            // runs. A change to the user's rights takes effect at the next action change or basket
            // change.
            bool bHasAdd = (HiTrack_4_Win_PL.Forms.MainForm.Session.User.AccessRights.Contains("Add New Records"));
            bool bHasEdit = (HiTrack_4_Win_PL.Forms.MainForm.Session.User.AccessRights.Contains("Edit Existing Records"));
            bool bHasST = (HiTrack_4_Win_PL.Forms.MainForm.Session.User.AccessRights.Contains("State / Regional Transfer"));
            bool bHasLetters = (HiTrack_4_Win_PL.Forms.MainForm.Session.User.AccessRights.Contains("Letters"));
            bool bHasBaby = (HiTrack_4_Win_PL.Forms.MainForm.Session.User.AccessRights.Contains("Baby"));
            bool bHasReports = (HiTrack_4_Win_PL.Forms.MainForm.Session.User.AccessRights.Contains("Reports"));

            // A SelectedIndex of -1, or any value above 9, matches no case and leaves
            // btnProceed.Enabled as it already was.
            switch (this.ddlAction.SelectedIndex)
            {
                case 0: //Individual Diagnostic Report
                    // The report action needs the "Reports" right and at least one baby in the
                    // basket.
                    this.btnProceed.Enabled = (this.HTBindingSource.Count > 0) && bHasReports;
                    break;

        		case 1: //Create Data Transfer File
                    // A session facility that represents a group cannot create a transfer file
                    // here, so Proceed is disabled outright. Otherwise a new exporter is built
                    // from the connection, startup path, facility, user and the facility's
                    // Settings object, which is passed by ref.
                    if (!HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.InstanceRepresentsAGroup())
                    {
                        HiTrack_4.BusinessLayer.Settings st = HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Settings;
                        this.HTExporter = new HiTrack_4.BusinessLayer.HTBabyInfoExporter(HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.ConnectString, System.Windows.Forms.Application.StartupPath, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Name, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name, ref st, HiTrack_4_Win_PL.Forms.MainForm.Session.DatabaseTimeout);

                        this.lblFile.Visible = true;
                        this.folderDialog.Visible = true;
                        bool b = false;
                        // The facility's "Transfer_path" setting for this user is read. When that
                        // folder exists it becomes the folder picker's Path. When it does not,
                        // only the wait UI is cleared and the picker keeps the path it already
                        // had; btnProceed_Click checks the folder again before exporting.
                        string ns = st.RequestSettingValue("Transfer_path", System.Guid.Empty, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, System.Guid.Empty, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id, ref b);
                        if (!System.IO.Directory.Exists(ns)) // HIT: 115, by design
                        {
                            HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                        }
                        else
                            this.folderDialog.Path = ns;

                        // Proceed needs an installed public key for this facility and user, the
                        // "State / Regional Transfer" right and a non-empty basket. The key check
                        // runs again each time this case is set up, which includes after every add
                        // or remove while action 1 is selected.
                        this.btnProceed.Enabled = this.HTExporter.CheckForInstalledPublicKey(HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id) && bHasST && this.HTBindingSource.Count > 0;
                    }
                    else
                        this.btnProceed.Enabled = false;
        			break;
        		case 2: //Create Unencrypted XML File
					// Same folder lookup as action 1, but with no group check and no public-key
					// check. PlainXMLFormat is set on this exporter, and Proceed for action 2
					// reuses it without building a new one.
					this.lblFile.Visible = true;
					this.folderDialog.Visible = true;
					bool bb = false;
					HiTrack_4.BusinessLayer.Settings st1 = HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Settings;
					this.HTExporter = new HiTrack_4.BusinessLayer.HTBabyInfoExporter(HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.ConnectString, System.Windows.Forms.Application.StartupPath, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Name, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name, ref st1, HiTrack_4_Win_PL.Forms.MainForm.Session.DatabaseTimeout);
					string st2 = st1.RequestSettingValue("Transfer_path", System.Guid.Empty, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, System.Guid.Empty, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id, ref bb);
					if (!System.IO.Directory.Exists(st2)) // HIT: 115, by design
					{
						HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
					}
                    else
					    this.folderDialog.Path = st2;

                    this.HTExporter.PlainXMLFormat = true;
                    this.btnProceed.Enabled = bHasST && this.HTBindingSource.Count > 0;
                    break;
        		case 3: //Email Medical IDs
                    // Emailing Medical IDs uses the "State / Regional Transfer" right and a
                    // non-empty basket, the same rights test as the transfer file.
                    this.btnProceed.Enabled = (this.HTBindingSource.Count > 0) && bHasST;
        			break;
        		case 4: //Add Note/Custom Field
					// The note and custom-field controls appear only for users with the "Add New
					// Records" right. For other users they stay hidden and Proceed stays disabled.
					this.NoteEntryVisible = (bHasAdd);
					this.btnProceed.Enabled = bHasAdd && this.HTBindingSource.Count > 0;
                    break;
                case 5: //Assign Physician
                    // The physician list is filled only for users with the Edit right. It comes
                    // from the first table of the facility's doctor data set, showing FullName and
                    // carrying id. Proceed casts SelectedValue to Guid, so the id column has to
                    // hold Guids.
                    this.btnProceed.Enabled = bHasEdit && this.HTBindingSource.Count > 0;

                    if (bHasEdit)
                    {
                        this.ddlActionSpecificOption.Visible = true;
                        System.Data.DataView clinicians = new System.Data.DataView(HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.FacilityDoctors.Tables[0]);
                        HiTrack_4_Win_PL.Common.CommonFunctions.SetupDropDownList(ref this.ddlActionSpecificOption, clinicians, "FullName", "id", "", "");
                    }
                    break;
				case LETTER_REQUEST_INDEX: //Request Letter
					// The property set by the host must allow letters, and the user needs the "Letters"
					// and "Add New Records" rights, as for one baby's letters. Otherwise the option list
					// is hidden and Proceed is disabled.
					if (this.bAllowLetters && bHasLetters && bHasAdd)
					{
						// The letter list for this facility is bound with title as display text
						// and letter_id as value. Proceed casts the selected value to Guid when it
						// requests letters.
						System.Data.DataSet dsLetters = HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.LetterGen.LettersForBabyState(HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, System.Guid.Empty);
						HiTrack_4_Win_PL.Common.CommonFunctions.SetupDropDownList(ref this.ddlActionSpecificOption, ref dsLetters, "Letter_Is_For_State_And_Baby_Role", "title", "letter_id", "", "");
						this.ddlActionSpecificOption.Visible = true;
						this.btnProceed.Enabled = this.HTBindingSource.Count > 0;
					}
					else
					{
                    this.ddlActionSpecificOption.Visible = false;
						this.btnProceed.Enabled = false;
					}
        			break;
        		case 7: //Add Recommended Action
                    // Adding a recommended action needs both the "Baby" and "Add New Records"
                    // rights. The bottom panel grows to PNLBOTTOMARAS so the embedded control has
                    // room.
                    this.btnProceed.Enabled = bHasBaby && bHasAdd && this.HTBindingSource.Count > 0;
                    this.addRecomActionCtl.Visible = true;
                    this.pnlBottom.Size = this.PNLBOTTOMARAS;
        			break;
        		case 8: //Change Tracking Folder
                    // The panel grows to PNLBOTTOMPS, and the note box moves below the transition
                    // list so that list and the note can show together.
                    this.pnlBottom.Size = this.PNLBOTTOMPS;
                    this.lblNote.Visible = true;
                    this.txtNoteEntry.Visible = true;
                    this.txtNoteEntry.Location = this.TXTNOTEPROTOCOLPOINT;
                    // Checked against the grid's row count and the Edit right. An empty grid or a
                    // user without the right gets a disabled Proceed and no transition list.
                    if (this.dgBabyBasket.Rows.Count > 0 && bHasEdit)
                    {
                        bool bProceed = true;
                        // The first basket baby's folder (baby_state plus protocol_used) is the
                        // reference that the loop compares the other rows against. For example,
                        // with three babies where rows 0 and 1 match and row 2 is in a different
                        // folder, the pass at i = 2 shows the message, clears bProceed and ends
                        // the loop, so Proceed stays disabled. These message boxes appear during
                        // setup, which also runs after each add or remove while action 8 is
                        // selected.
                        dtBabyBasketProtocol = this.BLBabyBasket.GetBabyBasketBabiesStateInfo();
                        System.Data.DataRow drWorking = dtBabyBasketProtocol.Rows[0];
                        System.Guid firstgid = (System.Guid)drWorking["baby_state"];
                        System.Guid firstpgid = (System.Guid)drWorking["protocol_used"];
                        // The same fixed tracking-status value that btnProceed_Click labels as
                        // active. A row whose tracking_status differs shows the second message and
                        // disables Proceed.
                        System.Guid selectedgid = new System.Guid("AD105D1A-B10F-ACE0-0000-000000000001");
                        for (int i = 1; i < dtBabyBasketProtocol.Rows.Count && bProceed; i++)
                        {
                            drWorking = dtBabyBasketProtocol.Rows[i];
                            if (!(firstgid.Equals((System.Guid)drWorking["baby_state"])) |
                                !(firstpgid.Equals((System.Guid)drWorking["protocol_used"])))
                            {
                                System.Windows.Forms.MessageBox.Show("All Basket babies must be in the same tracking folder to perform this task.", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                                bProceed = false;
                            }
                            if (!(selectedgid.Equals((System.Guid)drWorking["tracking_status"])))
                            {
                                System.Windows.Forms.MessageBox.Show("All Basket babies must have active records to perform this task.", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                                bProceed = false;
                            }
                        }
                        if (bProceed)
                        {
                            this.btnProceed.Enabled = true;
                            // The transitions offered are those from the first baby's state under
                            // its protocol, shown by explanation with code as value.
                            // btnProceed_Click reads code and change_tstatus_to from the selected
                            // row view, so the returned table must have both columns.
                            System.Data.DataView clinics = new System.Data.DataView(HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.ProtocolEngine.AllTransitionsFromState(firstgid, firstpgid));
                            HiTrack_4_Win_PL.Common.CommonFunctions.SetupDropDownList(ref this.ddlActionSpecificOption, clinics, "explanation", "code", "", "");
                            this.ddlActionSpecificOption.Visible = true;
                        }
                        else
                        {
                            this.btnProceed.Enabled = false;
                        }
                    }
                    else
                        this.btnProceed.Enabled = false;
                    break;
                case 9: //Delete All
                    // Deleting every basket baby uses the Edit right and a non-empty basket.
                    this.btnProceed.Enabled = bHasEdit && this.HTBindingSource.Count > 0;
                    break;
            }
        }
        /// <summary>
        /// Occurs when the action is changed from the drop down box.
        /// </summary>
        private void ddlAction_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // Every change of action rebuilds the option area through setUpForCurrentAction.
            setUpForCurrentAction();
        }

        /// <summary>
        /// Open the selected baby from the baby basket.
        /// </summary>
        private void dgBabyBasket_CellDoubleClick(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
        {
            // The event arguments are never read, so the Enter-key handler can call this method
            // with null arguments. The first selected row's index is used as a position in
            // HTBindingSource.List to read the birth date, facility name and ID. A DBNull facility
            // name is passed on as an empty string.
            if (this.dgBabyBasket.SelectedRows.Count > 0)
            {
                System.Data.DataView dv = (System.Data.DataView)this.HTBindingSource.List;
                System.Windows.Forms.DataGridViewRow dr = this.dgBabyBasket.SelectedRows[0];
                System.DateTime babyDOB;
                System.String FacilityName = "";
                if (this.BabySelected != null)
                {
                    babyDOB = (System.DateTime)dv[dr.Index]["BirthDateTime"];
                    if (!dv[dr.Index].Row.IsNull("ResponsibleFacilityName")) FacilityName = (string)dv[dr.Index]["ResponsibleFacilityName"];
                    // The ID goes through ToString and the Guid constructor, which accepts the
                    // value whether the column holds a Guid or its string form.
                    this.BabySelected(new System.Guid(dv[dr.Index]["ID"].ToString()), babyDOB, FacilityName);
                }
            }
        }

        /// <summary>
        /// Called when anything on the database is changed to refresh the grid.
        /// </summary>
        public void RefreshUI()
        {
            // A new BabyBasket replaces the old one on every call, so any state held in the
            // previous instance is dropped before the grid is reloaded.
            this.BLBabyBasket = new HiTrack_4.BusinessLayer.BabyBasket(HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.ConnectString, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id);

            HiTrack_4.BusinessLayer.ObjectPropertyName objProp = new HiTrack_4.BusinessLayer.ObjectPropertyName(HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.ConnectString, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name, HiTrack_4_Win_PL.Forms.MainForm.Session.DatabaseTimeout);
			this.dtFullCustomFieldCategoryList = objProp.GetObjectPropertyNameList();

			// Clone copies only the schema. The list gets a "[Baby Note]" row first, with a
			// Guid.Empty code and list_order 0, and then the visible categories in list_order
			// order, copied column by column. Example: categories A (list_order 2, visible), B
			// (list_order 1, visible) and C (hidden) give the list [Baby Note], B, A.
			System.Data.DataTable dataTable = this.dtFullCustomFieldCategoryList.Clone();
			System.Data.DataRow dataRow = dataTable.NewRow();

			//Add a [Baby Note] row to the NULL
			dataRow["code"] = dataRow["obj_type_code"] = System.Guid.Empty;
			// The chained assignment puts the same text in both description and alt_code.
			dataRow["description"] = dataRow["alt_code"] = "[Baby Note]";
			dataRow["visibility"] = 1;
			dataRow["list_order"] = 0;
			dataTable.Rows.Add(dataRow);

			System.Data.DataRow[] rows = this.dtFullCustomFieldCategoryList.Select("visibility=1", "list_order ASC");
			for (int i=0; i<rows.Length;i++)
			{
				dataRow = dataTable.NewRow();
				System.Data.DataRow drow = rows[i];
				for (int j=0; j<this.dtFullCustomFieldCategoryList.Columns.Count; j++)
						dataRow[j] = drow[j];
				dataTable.Rows.Add(dataRow);
			}

			// ValueMember and DisplayMember are set before DataSource. Binding raises
			// SelectedIndexChanged, and that handler parses SelectedValue as a Guid, which works
			// only when SelectedValue is already the code column rather than a DataRowView.
			this.ddlNoteType.ValueMember = "code";
			this.ddlNoteType.DisplayMember = "description";
			this.ddlNoteType.DataSource = dataTable;
            this.ddlAction.SelectedIndex = 0;  //Properly sets the pnlBottom on RefreshUI
            this.NoteEntryVisible = false;

			this.RefreshDataGrid();
		}

        /// <summary>
        /// Resfreshes the grid when called.  Fails silently.
        /// </summary>
		private bool RefreshDataGrid()
		{
			// Any exception makes this return false without reporting it. The callers in this file
			// ignore the result, so a failed refresh leaves the grid and title as they were.
			try
			{
                bool succeeded = true;
                // The column setup runs on the first call. If it fails, nothing is bound and false
                // is returned.
                if(!bGridStyleGenerated) succeeded = SetupGridStyle();
				if(!succeeded) return false;

                // =================================
                // preserve these
                System.Windows.Forms.DataGridViewColumn oldCol = this.dgBabyBasket.SortedColumn;
                System.Windows.Forms.SortOrder sortOrder = this.dgBabyBasket.SortOrder;
                // in case anything before the sort stuff meddles with these, use defaults
                if (oldCol == null || sortOrder == System.Windows.Forms.SortOrder.None)
                {
                    // Example: on the first refresh nothing is sorted yet, so the grid is sorted
                    // by column 0, "Baby Name", ascending. Later refreshes keep whatever column
                    // and direction the user last chose.
                    oldCol = this.dgBabyBasket.Columns[0];
                    sortOrder = System.Windows.Forms.SortOrder.Ascending;
                }
                System.ComponentModel.ListSortDirection dirToBe = (sortOrder == System.Windows.Forms.SortOrder.Ascending ? System.ComponentModel.ListSortDirection.Ascending : System.ComponentModel.ListSortDirection.Descending);
                //  end preserve column indicators
                // =================================


                this.BLBabyBasket.RefreshBabyBasketList();
                // The business object reloads first. A new binding source then wraps the fresh
                // list and becomes the grid's DataSource, and the sort saved above is applied
                // again after the rebind.
                this.HTBindingSource = new System.Windows.Forms.BindingSource(this.BLBabyBasket.CurrentBabyBasket, string.Empty);
                this.dgBabyBasket.DataSource = this.HTBindingSource;
                this.dgBabyBasket.AutoResizeColumns(System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells);
                this.dgBabyBasket.Sort(oldCol, dirToBe);

                // The header shows the basket size, for example "Baby Basket (12)" for twelve
                // babies.
                this.lblTitle.Text = "Baby Basket (" + this.HTBindingSource.Count.ToString() + ")";

				return true;
			}
			catch
			{
				return false;
			}

		}

        /// <summary>
        /// One-time grid style. (Called from RefreshDataGrid)
        /// </summary>
	    private bool SetupGridStyle()
	    {
		    // Builds the five columns and applies the shared small-grid template, then sets the
		    // background colour and border. bGridStyleGenerated is set before returning the
		    // template's result, so this setup is not retried on later refreshes. An exception
		    // returns false and leaves the flag unset.
		    try
		    {
			    int columnCount = 5;
			    DataGridColumns = new System.Windows.Forms.DataGridViewTextBoxColumn[columnCount];
			    this.SetupColumnParameters(ref DataGridColumns);
				bool ret = HiTrack_4_Win_PL.Common.CommonFunctions.ApplyDataGridViewTemplateSmall(ref dgBabyBasket, ref DataGridColumns);
				this.dgBabyBasket.BackgroundColor = HiTrack_4_Win_PL.Common.CommonFunctions.GetHITRACKColor(HiTrack_4_Win_PL.Common.CommonFunctions.HITRACKColors.appbackground);
				this.dgBabyBasket.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;

				bGridStyleGenerated = true;
				return ret;
		    }
		    catch
		    {
			    return false;
		    }
	    }

        /// <summary>
        /// Binds the columns to the Datagrid. (Called from SetupGridStyle)
        /// </summary>
        /// <param name="MyColumns" type="out"> MyColumns should be defined with a number of DataGridTextBoxColumns equal to the number of datagrid columns.</param>
        private void SetupColumnParameters(ref System.Windows.Forms.DataGridViewTextBoxColumn[] MyColumns)
        {
            // The name, header and width arrays each hold five entries, so an array longer than
            // five is refused with a message box. SetupGridStyle always passes exactly five.
            if (MyColumns.Length > 5)
            {
                System.Windows.Forms.MessageBox.Show("More columns (" + MyColumns.Length + ") were passed to SetupColumnParameters than were expected", "ScreeningForm.cs");
                return;
            }

            string[] HeaderTexts = { "Baby Name", "Medical ID", "Birth Date", "Responsible Facility", "ID" };
            string[] ColumnNames = { "FullName", "MedID", "BirthDateTime", "ResponsibleFacilityName", "ID" };
            // The ID column has the least width a column takes and is hidden below. It stays bound
            // so code can read "ID" from each row.
            int[] ColumnWidths = { 150, 75, 75, 150, 5 };
            // DataPropertyName binds each column to a field of the basket list by name.
            // DisplayIndex keeps the columns in array order whatever order the template helper
            // uses.
            for (int i = 0; i < MyColumns.Length; i++)
            {
                MyColumns[i] = new System.Windows.Forms.DataGridViewTextBoxColumn();
                MyColumns[i].ReadOnly = true;
                MyColumns[i].HeaderText = HeaderTexts[i];
                MyColumns[i].DisplayIndex = i;
                MyColumns[i].DataPropertyName = ColumnNames[i];
                MyColumns[i].Width = ColumnWidths[i];
                // Only "Birth Date" ends with "Date", so only that column is centred.
                if (HeaderTexts[i].EndsWith("Date")) MyColumns[i].DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter;
            }
            // The ID column is hidden but stays bound. Column 0, the baby name, is frozen so it
            // stays in view when the grid scrolls sideways.
            MyColumns[4].Visible = false;
            MyColumns[0].Frozen = true;
        }

        /// <summary>
        /// Adds a single baby from other forms (BabyListView etc...) to the basket.
        /// </summary>
        private void btnAddSelected_Click(object sender, System.EventArgs e)
        {
            // The source of the selected babies is chosen by the full runtime type name of the
            // navigator's current form. A baby list, CDC report data or a user-defined report
            // supplies its own selection. For the summary report, the IDs come from this control's
            // ParentForm cast to ReportDisplayFlowChart. Any other form falls back to the
            // session's current baby. Drag-and-drop onto the grid uses this same method.
            try
            {
                if (HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent.GetType().ToString() == "HiTrack_4_Win_PL.Forms.BabyListForm")
                {
                    HiTrack_4_Win_PL.Forms.BabyListForm bl = (HiTrack_4_Win_PL.Forms.BabyListForm)HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent;
                    System.Collections.ArrayList IDsToAdd = bl.GetSelectedBabyIDs();
                    foreach (System.Guid babyGuid in IDsToAdd)
                        this.BLBabyBasket.AddBabyToBabyBasket(babyGuid);
                }
                //summaryReport - BabyBasket integration
                else if (HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent.GetType().ToString() == "HiTrack_4_Win_PL.Forms.ReportLauncherSummaryReport") // Summary Report Integration
                { //fixes reloading summary report every time
                    // This branch reads the selection from the form that hosts this control, not
                    // from the navigator's current form.
                    HiTrack_4_Win_PL.Forms.ReportDisplay.ReportDisplayFlowChart bl = (HiTrack_4_Win_PL.Forms.ReportDisplay.ReportDisplayFlowChart)this.ParentForm;
                    System.Collections.ArrayList IDsToAdd = bl.GetSelectedBabyIDs();
                    foreach (System.Guid babyGuid in IDsToAdd)
                        this.BLBabyBasket.AddBabyToBabyBasket(babyGuid);
                }
                else if (HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent.GetType().ToString() == "HiTrack_4_Win_PL.Forms.ReportLauncherCDCReportData")
                {
                    HiTrack_4_Win_PL.Forms.ReportLauncherCDCReportData rlCDCRD = (HiTrack_4_Win_PL.Forms.ReportLauncherCDCReportData)HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent;
                    // Of the branches in this method, only the CDC data branch shows and clears
                    // the wait UI itself.
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(true);
                    System.Collections.ArrayList IDsToAdd = rlCDCRD.GetBabyID();
                    foreach (System.Guid babyGuid in IDsToAdd)
                        this.BLBabyBasket.AddBabyToBabyBasket(babyGuid);
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                }
                else if (HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent.GetType().ToString() == "HiTrack_4_Win_PL.Forms.ReportLauncherUserDefinedReportForm")
                { // user defined report integration
                    HiTrack_4_Win_PL.Forms.ReportLauncherUserDefinedReportForm rlUDF = (HiTrack_4_Win_PL.Forms.ReportLauncherUserDefinedReportForm)HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent;
                    // A user-defined report supplies a single selected baby ID, not a list.
                    this.BLBabyBasket.AddBabyToBabyBasket(rlUDF.GetSelectedBabyIDFromUDR());
                }
                else
                {
                    // The fallback adds nothing when the session has no current baby. The refresh
                    // and setup below still run.
                    if (HiTrack_4_Win_PL.Forms.MainForm.Session.Baby.isset)
                        this.BLBabyBasket.AddBabyToBabyBasket(HiTrack_4_Win_PL.Forms.MainForm.Session.Baby.Id);
                }

                this.RefreshDataGrid();
            }
            catch
            {
                //fail silently
            }

            // setUpForCurrentAction sits outside the try, so it runs even when adding failed and
            // Proceed reflects whatever made it into the basket.
            this.setUpForCurrentAction();
        }
		
		/// <summary>
        /// Adds batches of babies from other forms (BabyListView etc...) to the basket.
        /// </summary>
        private void btnAddAll_Click(object sender, System.EventArgs e)
        {
            // Unlike btnAddSelected_Click, the source form is matched on its Name property, so
            // each string here has to equal the Name value the form carries at run time. A form
            // that matches no branch adds nothing, but the grid is still refreshed.
            try
            {
                string parentForm = HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent.Name;
                if (parentForm == "BabyListForm") //BabyListForm
                {
                    HiTrack_4_Win_PL.Forms.BabyListForm bl = (HiTrack_4_Win_PL.Forms.BabyListForm)HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent;
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(true);
                    System.Collections.ArrayList IDsToAdd = bl.GetAllBabyIDs();
                    foreach (System.Guid babyGuid in IDsToAdd)
                        this.BLBabyBasket.AddBabyToBabyBasket(babyGuid);
                }
                else if (parentForm == "ReportLauncherUserDefinedReportForm")
                {
                    HiTrack_4_Win_PL.Forms.ReportLauncherUserDefinedReportForm rlUDF = (HiTrack_4_Win_PL.Forms.ReportLauncherUserDefinedReportForm)HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent;
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(true);
                    System.Collections.ArrayList IDsToAdd = rlUDF.GetAllBabyIDsFromUDR();
                    foreach (System.Guid babyGuid in IDsToAdd)
                        this.BLBabyBasket.AddBabyToBabyBasket(babyGuid);
                }
                else if (parentForm == "ReportLauncherCDCReportData")
                {
                    HiTrack_4_Win_PL.Forms.ReportLauncherCDCReportData rlCDCRD = (HiTrack_4_Win_PL.Forms.ReportLauncherCDCReportData)HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent;
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(true);
                    System.Collections.ArrayList IDsToAdd = rlCDCRD.GetAllBabyIDs();
                    foreach (System.Guid babyGuid in IDsToAdd)
                        this.BLBabyBasket.AddBabyToBabyBasket(babyGuid);
                }
                else if (parentForm == "ToolsForm")
                {
                    HiTrack_4_Win_PL.Forms.ToolsForm tf = (HiTrack_4_Win_PL.Forms.ToolsForm)HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent;
                    int iError = 0;
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(true);
                    System.Collections.ArrayList IDsToAdd = tf.GetAllBabyIDsFromDataUtility();
                    // Only this branch looks at AddBabyToBabyBasket's result. A null list adds
                    // nothing. Failed adds are counted, and once the count passes ten, for example
                    // at the eleventh failure, the wait UI is cleared, a message is shown and the
                    // loop stops. Babies added before that stay in the basket.
                    if (IDsToAdd != null)
                    {
                        foreach (System.Guid babyGuid in IDsToAdd)
                        {
                            if (!this.BLBabyBasket.AddBabyToBabyBasket(babyGuid))
                                iError++;
                            if (iError > 10)
                            {
                                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                                System.Windows.Forms.MessageBox.Show("HiTrack has encoutered problems while adding these items to the Basket (stopped at 10).  Non-Baby records are not supported.", "HI*TRACK");
                                break;
                            }
                        }
                    }
                }
                else if (parentForm == "MergeData")
                {
                    HiTrack_4_Win_PL.Forms.MergeData md = (HiTrack_4_Win_PL.Forms.MergeData)HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent;
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(true);
                    System.Collections.ArrayList IDsToAdd = md.GetAllBabyIDsMatchedList();
                    // A null matched list from the merge form is skipped, and nothing is added.
                    if (IDsToAdd != null)
                    {
                        foreach (System.Guid babyGuid in IDsToAdd)
                            this.BLBabyBasket.AddBabyToBabyBasket(babyGuid);
                    }
                }
                else if (parentForm == "ReportLauncherDataCleaningReport")
                {
                    HiTrack_4_Win_PL.Forms.ReportLauncherDataCleaningReport rldcp = (HiTrack_4_Win_PL.Forms.ReportLauncherDataCleaningReport)HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent;
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(true);
                    System.Collections.ArrayList IDsToAdd = rldcp.GetAllBabyIDsFromCustomDups();
                    foreach (System.Guid babyGuid in IDsToAdd)
                        this.BLBabyBasket.AddBabyToBabyBasket(babyGuid);
                }
                else if (parentForm == "ReportLauncherSummaryReport")
                { //fixes reloading summary report every time
                    HiTrack_4_Win_PL.Forms.ReportDisplay.ReportDisplayFlowChart bl = (HiTrack_4_Win_PL.Forms.ReportDisplay.ReportDisplayFlowChart)this.ParentForm;
                    System.Collections.ArrayList IDsToAdd = bl.GetAllBabyIDs();
                    foreach (System.Guid babyGuid in IDsToAdd)
                        this.BLBabyBasket.AddBabyToBabyBasket(babyGuid);
                }
                else if (parentForm == "BrowseByClassificationForm") //BrowseByClassificationForm
                {
                    HiTrack_4_Win_PL.Forms.BrowseByClassificationForm bl = (HiTrack_4_Win_PL.Forms.BrowseByClassificationForm)HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmCurrent;
                    System.Collections.ArrayList IDsToAdd = bl.GetAllBabyIDs();
                    foreach (System.Guid babyGuid in IDsToAdd)
                        this.BLBabyBasket.AddBabyToBabyBasket(babyGuid);
                }

                // The wait UI is cleared after every branch, including the summary report and
                // classification branches, which never showed it.
                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                this.RefreshDataGrid();
            }
            catch
            {
                //fail silently
                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
            }
            this.setUpForCurrentAction();
        }

        /// <summary>
        /// Removes one babies from the basket.
        /// </summary>
        private void btnRemoveSelected_Click(object sender, System.EventArgs e)
        {
            // Each selected grid row's index is used as a position in HTBindingSource.List to find
            // that baby's ID, and the babies are removed one by one. The grid is refreshed once,
            // after all removals. With no rows selected, nothing is removed but the refresh and
            // setup still run.
            System.Data.DataView dv = (System.Data.DataView)this.HTBindingSource.List;
            foreach (System.Windows.Forms.DataGridViewRow dr in this.dgBabyBasket.SelectedRows)
            {
                this.BLBabyBasket.RemoveBabyFromBabyBasket(new System.Guid(dv[dr.Index]["ID"].ToString()));
            }
            this.RefreshDataGrid();
            this.setUpForCurrentAction();
        }

        /// <summary>
        /// Removes all babies from the baby basket.
        /// </summary>
        private void btnRemoveAll_Click(object sender, System.EventArgs e)
        {
            // Clears the whole basket in the business object, then reloads the now empty grid.
            // setUpForCurrentAction then disables Proceed for every action whose rule needs a
            // non-empty basket.
            this.BLBabyBasket.ClearBabyBasket();
            this.RefreshDataGrid();
            this.setUpForCurrentAction();
        }

        /// <summary>
        /// Enables / disables send/cancel button depending on the existaince of a custom field category.
        /// </summary>
        private void ddlNoteType_SelectedIndexChanged(object sender, System.EventArgs e)
        {
			// The Baby Note row has a Guid.Empty code and no possible values, so it gets free
			// text. Any other category is found by its code in the full list, and its
			// possible_values string decides between a text box and a value list.
			string possibleValues = string.Empty;
			if (new System.Guid(ddlNoteType.SelectedValue.ToString()) != System.Guid.Empty)
				possibleValues = this.dtFullCustomFieldCategoryList.Select("code='" + this.ddlNoteType.SelectedValue.ToString() + "'")[0]["possible_values"].ToString();

            // The tooltip shows the full category name, since the drop-down is only 78 pixels wide
            // and can cut it off.
            this.toolTip1.SetToolTip(this.ddlNoteType, this.ddlNoteType.Text);

            if (possibleValues == string.Empty)
			{
				this.pnlCustomFields.Visible = false;
                this.ddlCustomFieldValue.Visible = false;
                this.lblValue.Visible = false;
				// The note box overlaps the custom-field panel's area, so it is brought to the
				// front to be drawn above that panel.
				this.txtNoteEntry.Visible = true;
				this.txtNoteEntry.BringToFront();
			}
			else
			{
				this.pnlCustomFields.Visible = true;
                this.ddlCustomFieldValue.Visible = true;
                this.lblValue.Visible = true;
				this.txtNoteEntry.Visible = false;

				System.Data.DataTable dt = new System.Data.DataTable();
				dt.Columns.Add("value");

				// The possible values are a comma-separated list, each entry trimmed. Example:
				// "Left, Right ,Both" gives the three choices "Left", "Right" and "Both".
				string[] values = possibleValues.Split(new char[] {','});
				foreach (string item in values)
				{
					System.Data.DataRow dr = dt.NewRow();
					dr["value"] = item.Trim();
					dt.Rows.Add(dr);
				}

				if (dt.Rows.Count > 0)
				{
					this.ddlCustomFieldValue.ValueMember = "value";
					this.ddlCustomFieldValue.DisplayMember = "value";
					this.ddlCustomFieldValue.DataSource = dt;
				}
				else
				{
					System.Windows.Forms.MessageBox.Show("An error occurred when building a list of values for a Custom Fields category:\n\nThe specified category '" + this.ddlNoteType.Text + "' does not exist in the database.", "HI*TRACK");
				}
			}
		}

        /// <summary>
        /// Processes the basket operation.
        /// </summary>
        private void btnProceed_Click(object sender, System.EventArgs e)
        {
            // The wait UI goes up before the branch for the selected action runs. Each branch
            // clears it on its own paths, and most of them finish by running
            // setUpForCurrentAction. The Add and Edit rights are looked up again here, not taken
            // from the state of the Proceed button.
            HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(true);

            bool bHasAdd = (HiTrack_4_Win_PL.Forms.MainForm.Session.User.AccessRights.Contains("Add New Records"));
            bool bHasEdit = (HiTrack_4_Win_PL.Forms.MainForm.Session.User.AccessRights.Contains("Edit Existing Records"));

            if (this.ddlAction.SelectedIndex == 0) //Individual Diagnostic Report
            {
                try
                {
                    // The report helper receives a new EventTestFreq and a new ReportDisplayForm
                    // by ref, together with the facility, user and connection string. On an
                    // exception the error is shown and the method returns without re-running the
                    // action setup.
                    HiTrack_4.BusinessLayer.EventTestFreq che = new HiTrack_4.BusinessLayer.EventTestFreq(HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.ConnectString, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name, HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.Timeout);
                    HiTrack_4_Win_PL.Forms.ReportDisplayForm rdf = new HiTrack_4_Win_PL.Forms.ReportDisplayForm();
                    HiTrack_4_Win_PL.Common.Letters.LetterUtilities.RequestIndividualDxReportForBabyBasket(HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Name, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id, ref che, ref rdf, HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.ConnectString);
                }
                catch (System.Exception ex)
                {
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                    System.Windows.Forms.MessageBox.Show("An unexpected error occurred when generating the Individual Diagnostic report.\n\nDetails: " + ex.Message, "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                    return;
                }
                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);

                this.setUpForCurrentAction();
            }
            else if (this.ddlAction.SelectedIndex == 1) // Create Data Transfer File 
            {
                try
                {
                    // The wait UI is cleared while the warning dialog is open. Cancel ends the
                    // click with nothing exported.
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                    System.Windows.Forms.DialogResult dr = System.Windows.Forms.MessageBox.Show("Baby Basket Data Transfers should not be used to send data to a State/Regional coordinator on a regular basis.\n\nProceed?", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Warning);
                    if (dr == System.Windows.Forms.DialogResult.Cancel) return;
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(true);

                    HiTrack_4.BusinessLayer.Settings st = HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Settings;
                    // A fresh exporter is built here, so action 1 never uses the plain-XML
                    // instance that setting up action 2 leaves behind.
                    this.HTExporter = new HiTrack_4.BusinessLayer.HTBabyInfoExporter(HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.ConnectString, System.Windows.Forms.Application.StartupPath, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Name, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name, ref st, HiTrack_4_Win_PL.Forms.MainForm.Session.DatabaseTimeout);

                    // The folder is checked again because the user can change the picker's path
                    // after the action was set up.
                    if (!System.IO.Directory.Exists(this.folderDialog.Path))
                    {
                        HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                        System.Windows.Forms.MessageBox.Show("HI*TRACK is unable to generate a Data Transfer File.\n\nThe Transfer Path for the Data Transfer Files is not valid.\n\n" + this.folderDialog.Path + "\n\nPlease change the path in the space provided.", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                        return;
                    }
                    this.HTExporter.SetFacility(HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Name);
                    // The exporter writes the file into the chosen folder and returns its name.
                    // That name is shown to the user and then passed to sendEmail as the
                    // attachment.
                    string sFile = this.HTExporter.ExportBabyInfoBasedBabyBasket(this.folderDialog.Path, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id);

                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                    System.Windows.Forms.MessageBox.Show("HI*TRACK has created your transfer file as:\n\n" + sFile, "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);

                    HiTrack_4.BusinessLayer.Settings st1 = HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Settings;
                    // The transfer contact address comes from the facility settings, trimmed. An
                    // empty address leaves the message without a To recipient in sendEmail.
                    string dataTransferEmail = HiTrack_4.BusinessLayer.Common.GetTransferEmailContactParameter(ref st1).Trim();
                    string SubjectLine = "HI*TRACK 4 Baby Basket Transfer for " + HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Name;
                    string MessageBody = SubjectLine + "." + System.Environment.NewLine + System.Environment.NewLine + "Generated on " + System.DateTime.Now.ToShortDateString() + " at " + System.DateTime.Now.ToShortTimeString() + ".";
                    sendEmail(dataTransferEmail, SubjectLine, MessageBody, sFile);
                }
                catch (System.Exception ex)
                {
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                    System.Windows.Forms.MessageBox.Show("HI*TRACK is unable to generate a Data Transfer File.\n\nThe following error occurred:\n\n" + ex.Message, "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                    return;
                }

                this.setUpForCurrentAction();
            }
            else if (this.ddlAction.SelectedIndex == 2) // Create Unencrypted XML File 
            {
                try
                {
                    // This branch does not build an exporter. It relies on the plain-XML exporter
                    // that setUpForCurrentAction created for action 2.
                    if (!System.IO.Directory.Exists(this.folderDialog.Path))
                    {
                        HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                        System.Windows.Forms.MessageBox.Show("The Transfer Path for the XML File is not valid.\n\n" + this.folderDialog.Path + "\n\nPlease change the path in the space provided.", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                        return;
                    }
                    
                    this.HTExporter.SetFacility(HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Name);
					string sFile = this.HTExporter.ExportBabyInfoBasedBabyBasket(this.folderDialog.Path, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id);

                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                    System.Windows.Forms.MessageBox.Show("HI*TRACK has created your transfer file as:\n\n" + sFile, "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                }
		        catch (System.Exception ex)
		        {
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
			        System.Windows.Forms.MessageBox.Show("HI*TRACK is unable to generate a XML File.\n\nThe following error occurred:\n\n" + ex.Message, "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
			        return;
		        }

                this.setUpForCurrentAction();
            }
            else if (this.ddlAction.SelectedIndex == 3)  //Email Medical IDs
            {
                //Retrieve the transfer email address.
                HiTrack_4.BusinessLayer.Settings st = HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Settings;
                string dataTransferEmail = HiTrack_4.BusinessLayer.Common.GetTransferEmailContactParameter(ref st).Trim();
                string SubjectLine = "HI*TRACK 4 Baby Basket Medical IDs for " + HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Name;
                string MessageBody = SubjectLine + "." + System.Environment.NewLine + System.Environment.NewLine + "Generated on " + System.DateTime.Now.ToShortDateString() + " at " + System.DateTime.Now.ToShortTimeString() + ".";

                //Add Medical IDs to the email message body.
                MessageBody += "\n";

                // Each grid row adds one line holding its MedID, in the grid's current sort order.
                // Example: two babies with Medical IDs M1 and M2 make the body end with a blank
                // line followed by "M1" and "M2" on their own lines.
                for (int i = 0; i < this.dgBabyBasket.Rows.Count; i++)
                {
                    System.Data.DataRowView dr = (System.Data.DataRowView) this.dgBabyBasket.Rows[i].DataBoundItem;
                    MessageBody += "\n" + dr["MedID"];
                }
                // When sendEmail returns false, because the SMTP settings failed to load or
                // neither email method is turned on, the same text is put on the clipboard. The
                // notice is shown before the copy, and a clipboard failure is ignored.
                if (!sendEmail(dataTransferEmail, SubjectLine, MessageBody, "")) 
                {
                    System.Windows.Forms.MessageBox.Show("These IDs have been copied to the clipboard.  Use Edit-Paste or CTRL-v in your email program to email them.");
                    try { System.Windows.Forms.Clipboard.SetText(MessageBody); }
                    catch { }
                }

                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
            }
            else if (this.ddlAction.SelectedIndex == 4) //Add Note/Custom Field
            {
                if (!bHasAdd) return; //No access to this operation.
                bool bReturn = false;
                try
                {
                    HiTrack_4.BusinessLayer.PropertyDataSet pds = new HiTrack_4.BusinessLayer.PropertyDataSet(HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.ConnectString);

                    // Row 0 is the Baby Note row, so it is saved under type "Baby" with
                    // Guid.Empty. Any other category is saved under its name and Guid. A visible
                    // note box means a free-text category; otherwise the chosen value from the
                    // custom-field list is saved. Success means more than zero rows were affected,
                    // and an exception counts as failure.
                    if (this.ddlNoteType.SelectedIndex == 0)
                        bReturn = (pds.PropertyInsertForBabiesInBasket(HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id, "Baby", this.txtNoteEntry.Text, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name, System.Guid.Empty) > 0);
					else
					{
						if (this.txtNoteEntry.Visible)
							bReturn = (pds.PropertyInsertForBabiesInBasket(HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id, this.ddlNoteType.Text, this.txtNoteEntry.Text, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name, new System.Guid(ddlNoteType.SelectedValue.ToString())) > 0);
						else
							bReturn = (pds.PropertyInsertForBabiesInBasket(HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id, this.ddlNoteType.Text, this.ddlCustomFieldValue.Text, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name, new System.Guid(ddlNoteType.SelectedValue.ToString())) > 0);
					}
                }
                catch
                {
                    bReturn = false;
                }

                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                if (bReturn)
                {
                    string msg = "Common Note Entry added for all Basket babies.";
                    // The success message depends only on whether row 0 was selected.
                    if (this.ddlNoteType.SelectedIndex > 0) msg = "Custom Field Entry added for all Basket babies.";
                    System.Windows.Forms.MessageBox.Show(msg, "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                }
                else
                    System.Windows.Forms.MessageBox.Show("HI*TRACK was unable to add your Common Note or Custom Field.\n\nThe error message was 'No rows affected'.", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);

                this.setUpForCurrentAction();
            }
            else if (this.ddlAction.SelectedIndex == 5) //Assign Physician
            {
                if (!bHasEdit)
                {
                    return;
                }
                try
                {
                    // An index of -1 means no physician was chosen. A message is shown and nothing
                    // is written.
                    if (this.ddlActionSpecificOption.SelectedIndex == -1)
                    {
                        HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                        System.Windows.Forms.MessageBox.Show("Please select a Physician to assign.", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                        return;
                    }
                    HiTrack_4.BusinessLayer.Contacts cts = new HiTrack_4.BusinessLayer.Contacts(HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.ConnectString);
                    string physCode = "";

                    physCode = "CAAABBBB-FA1C-4398-9230-045D3CE59645";

					// The chosen physician's Guid and a fixed role code are inserted for every
					// basket baby in one business-layer call.
					cts.Contact_Role_InsertForBabiesInBasket(HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id, (System.Guid)this.ddlActionSpecificOption.SelectedValue, new System.Guid(physCode), HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name);
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                    System.Windows.Forms.MessageBox.Show("Physician assigned successfully for all Basket babies.", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                    cts = null;
                }
                catch (System.Exception ex)
                {
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                    System.Windows.Forms.MessageBox.Show("The following error occurred:\n\n" + ex.Message, "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                }

                this.setUpForCurrentAction();
            }
			else if (this.ddlAction.SelectedIndex == LETTER_REQUEST_INDEX) //Request Letter
			{
				if (!bHasAdd) return;
				try
				{
					if (this.ddlActionSpecificOption.SelectedIndex == -1)
					{
						HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
						System.Windows.Forms.MessageBox.Show("Please select a letter.", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
						return;
					}

                    bool wassomedeceased = false;
					// A false result means the user chose not to continue after a letter error. In
					// that case no success message is shown, and the setup below still runs.
					if (this.RequestLetterForBasketBabies((System.Guid)ddlActionSpecificOption.SelectedValue, out wassomedeceased))
                    {
                        string message = "Letters requested successfully for all Basket babies.";
                        if (wassomedeceased) message = "Letters requested successfully for all Basket babies excluding deceased.";
                        HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
					    System.Windows.Forms.MessageBox.Show(message, "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                    }
				}
				catch (System.Exception ex)
				{
					HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
					System.Windows.Forms.MessageBox.Show("The following error occurred while requesting letters:\n\n" + ex.Message, "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
				}

				this.setUpForCurrentAction();
			}
            //---------------------------------------------------------------------------------------------
            else if (this.ddlAction.SelectedIndex == 7) //Add Recommended Action
            {
                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(true);
                // When "organization" is chosen and one is selected, its Guid becomes the
                // responsible party, and the person name fields and person Guid are cleared. In
                // every other case the party Guid is Guid.Empty and the person fields are kept.
                if (this.addRecomActionCtl.OrganizationRdo.Checked && this.addRecomActionCtl.RespPersonDDL.SelectedValue != null)
                {
                    this.addRecomActionCtl.RespPartyGuid = (System.Guid)this.addRecomActionCtl.RespPersonDDL.SelectedValue;
                    this.addRecomActionCtl.RespPersonLastNameBox.Text = "";
                    this.addRecomActionCtl.RespPersonFirstNameBox.Text = "";
                    this.addRecomActionCtl.RespPersonGuid = System.Guid.Empty;
                }
                else
                    this.addRecomActionCtl.RespPartyGuid = System.Guid.Empty;
                // The checks run in order and the first failure stops the save: a recommended date
                // after today (today passes, tomorrow does not), then a non-numeric target age
                // when its box is ticked, then a non-numeric confirmed age when its box is ticked.
                if (this.addRecomActionCtl.RecommendedDatePck.Value.Date > System.DateTime.Today)
                {
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                    System.Windows.Forms.MessageBox.Show("The Date Recommended on cannot be later than today's date.", "HI*TRACK");
                }
                else if (!HiTrack_4.BusinessLayer.Common.IsNumericString(addRecomActionCtl.cmboAgeTarget.Text) && addRecomActionCtl.chkAgeTarget.Checked)
                {
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                    System.Windows.Forms.MessageBox.Show("Target age must be a number.", "HI*TRACK");
                }
                else if (!HiTrack_4.BusinessLayer.Common.IsNumericString(addRecomActionCtl.cmboAgeConfirmed.Text) && addRecomActionCtl.chkAgeConfirmed.Checked)
                {
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                    System.Windows.Forms.MessageBox.Show("Confirmed age must be a number.", "HI*TRACK");
                }
                else
                {
                    try
                    {
                        HiTrack_4.BusinessLayer.RecomAction recomaction = new HiTrack_4.BusinessLayer.RecomAction(HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.ConnectString, true, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name, HiTrack_4_Win_PL.Forms.MainForm.Session.DatabaseTimeout);
                        // An unticked target or confirmed date picker sends DATE_NULL, and an
                        // unticked age sends -1. The ages were checked to be numeric above, before
                        // Convert.ToInt32 runs here.
                        recomaction.addRecomAction(
                            new System.Guid(HiTrack_4_Win_PL.Forms.MainForm.Session.Baby.Id.ToString()),  //Baby_id,
                            HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id,
                            (System.Guid)this.addRecomActionCtl.ActionDDL.SelectedValue,  //Action_id,
                            this.addRecomActionCtl.ActionDDL.Text,   //Action_code,
                            this.addRecomActionCtl.TargetDatePck.Checked ? this.addRecomActionCtl.TargetDatePck.Date : HiTrack_4.BusinessLayer.Common.DATE_NULL,     //Target_Date,
                            this.addRecomActionCtl.ConfirmedDatePck.Checked ? this.addRecomActionCtl.ConfirmedDatePck.Date : HiTrack_4.BusinessLayer.Common.DATE_NULL,     //Confirmed_Date,
                            (System.Guid)this.addRecomActionCtl.StatusDDL.SelectedValue,   //Status_id,
                            this.addRecomActionCtl.StatusDDL.Text,  //Status_Code,
                            this.addRecomActionCtl.NotesBox.Text,      //Notes,
                            this.addRecomActionCtl.PersonRdo.Checked,     //Responsible_Human,
                            this.addRecomActionCtl.RespPersonLastNameBox.Text,  //Responsible_Human_Last_name,
                            this.addRecomActionCtl.RespPersonFirstNameBox.Text,  //Responsible_Human_First_name,
                            this.addRecomActionCtl.RespPersonGuid,  //Person_id,
                            this.addRecomActionCtl.RecommendedLastNameBox.Text,  //Recommended_Human_Last_name,
                            this.addRecomActionCtl.RecommendedFirstNameBox.Text,  //Recommended_Human_First_name,
                            this.addRecomActionCtl.RecomPersonGuid,  //Recommended_Person_id,
                            this.addRecomActionCtl.RecommendedDatePck.Value, //Recommended_date
                            this.addRecomActionCtl.RespPartyGuid,    //Party_id,
                            HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id,
                            this.addRecomActionCtl.chkAgeTarget.Checked ? System.Convert.ToInt32(this.addRecomActionCtl.cmboAgeTarget.Text) : -1,
                            this.addRecomActionCtl.chkAgeConfirmed.Checked ? System.Convert.ToInt32(this.addRecomActionCtl.cmboAgeConfirmed.Text) : -1
                            , ""
                            );
                        // After saving, the navigator's baby list and the docked basket are
                        // refreshed before the success message.
                        HiTrack_4_Win_PL.Forms.MainForm.htNav.refreshBabyList();
                        HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmRightDocked.RefreshBabyBasketUI();
                        HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                        System.Windows.Forms.MessageBox.Show("A new Recommended Action has been successfully added for all Basket babies.", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                    }
                    catch (System.Exception ex)
                    {
                        HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                        System.Windows.Forms.MessageBox.Show("The following error occurred while adding a new recommended action for Basket babies:\n\n" + ex.Message, "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                    }

                    // Appointments are processed and the header icon refreshed after the try, so
                    // this also happens when the save threw. Both validation failures skip it.
                    string err = "";
                    if (!HiTrack_4_Win_PL.Common.CommonFunctions.ProcessAppointments(ref err)) System.Windows.Forms.MessageBox.Show("Could not process appointments:" + err, "HI*TRACK");
                    HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmHeader.RefreshAppointmentsIcon();
                }
                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                this.setUpForCurrentAction();
            }
            //---------------------------------------------------------------------------------------------
            else if (this.ddlAction.SelectedIndex == 8) //Change Tracking Folder
            {
                bool bSuccessUpdate = true;
                string errorMsg = "";
			    try
			    {
				    HiTrack_4.BusinessLayer.BabyTransitions cBabyTransitions = new HiTrack_4.BusinessLayer.BabyTransitions(HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.ConnectString, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name, HiTrack_4_Win_PL.Forms.MainForm.Session.DatabaseTimeout);
                    // The selected transition row view supplies change_tstatus_to and, through
                    // drvWorking.Row, the whole transition passed to TakeManualTransition.
                    System.Data.DataRowView drvWorking = (System.Data.DataRowView) this.ddlActionSpecificOption.SelectedItem;
                    System.Guid bpeCode = (System.Guid)drvWorking["code"];
                    System.Guid selectedgid = new System.Guid("AD105D1A-B10F-ACE0-0000-000000000001"); // code value for 'active'
                    string changeToTrackingStatus = drvWorking["change_tstatus_to"].ToString();
                    // This works on the rows cached when action 8 was set up. For each active baby
                    // the order is fixed: make it the current baby, record the manual transition
                    // with the stripped note dated today, and then update its classifications
                    // under its protocol.
                    for (int i = 0; i < dtBabyBasketProtocol.Rows.Count; i++)
                    {
                        System.Data.DataRow drWorking = dtBabyBasketProtocol.Rows[i];
                        // only work on babies that are currently at "active" in the bpe
                        if (selectedgid.Equals((System.Guid)drWorking["tracking_status"]))
                        {
                            // set the current baby in the bpe
                            cBabyTransitions.SetCurrentBaby(
                                (System.Guid)drWorking["id"],
                                (System.Guid)drWorking["baby_state"],
                                (System.Guid)drWorking["tracking_status"] // prevents a triggerinput==init transition
                            );
                            // feed in the new transition (not already there since we just above set the
                            // current baby to "active"
                            cBabyTransitions.TakeManualTransition(
                                drvWorking.Row,
                                HiTrack_4_Win_PL.Common.CommonFunctions.Strip(this.txtNoteEntry.Text),
                                false,
                                "", //it_entered,
                                "", //it_explanation,
                                changeToTrackingStatus,
                                System.DateTime.Now.Date
                            );

                            // and effect all changes
                            cBabyTransitions.UpdateBabyClassifications((System.Guid)drWorking["id"], (System.Guid)drWorking["protocol_used"]);
                        }
                    }
                    // Transition errors gathered on the business object are shown in one box after
                    // the loop, not one per baby.
                    if (cBabyTransitions.ErrorsExist)
                    {
                        System.Windows.Forms.MessageBox.Show(cBabyTransitions.Messages);
                    }
			    }
			    catch (System.Exception ex)
			    {
                    bSuccessUpdate = false;
				    errorMsg = "The following error occurred while updating:\n\n" + ex.Message;
			    }
			    finally
			    {
                    // not much load to require both:
				    HiTrack_4_Win_PL.Forms.MainForm.Session.BabyList.bReloadBabyList = true;
				    HiTrack_4_Win_PL.Forms.MainForm.Session.BabyList.ReloadBabyListFacilityCount = true;
				    // The finally block runs whether or not the update threw. It marks the session
				    // baby list and facility count for reload and refreshes the file cabinet, baby
				    // list and docked basket, so the screens show whatever part of the update
				    // completed.
				    HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
				    HiTrack_4_Win_PL.Forms.MainForm.htNav.refreshBabyList();
				    HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmRightDocked.RefreshBabyBasketUI();
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
				    if (bSuccessUpdate) 
					    System.Windows.Forms.MessageBox.Show("All babies were successfully updated.", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
				    else
					    System.Windows.Forms.MessageBox.Show(errorMsg ,"HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
			    }

                this.setUpForCurrentAction();
            }
            else if (this.ddlAction.SelectedIndex == 9) //Delete All
            {
                // The wait UI is cleared before the confirmation dialog. Answering No deletes
                // nothing but still re-runs the action setup.
                HiTrack_4.BusinessLayer.babyList bDeleteBaby = new HiTrack_4.BusinessLayer.babyList(HiTrack_4_Win_PL.Forms.MainForm.Session.DataConnection.ConnectString, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name, HiTrack_4_Win_PL.Forms.MainForm.Session.DatabaseTimeout);
                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                this.btnProceed.Enabled = true;
                if (System.Windows.Forms.MessageBox.Show("This will permanently delete ALL these babies from the database. Are you sure you want to continue? \nThis action can not be undone.", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) == System.Windows.Forms.DialogResult.Yes)
                {
                    HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(true);
                    bool bSuccessUpdate = true;
                    string errorMsg = "";
                    try
                    {
                        // Babies are deleted one by one in grid row order, using the row's id. The
                        // first exception stops the loop, and earlier deletions stay done.
                        // Example: with five babies and a failure on the third, the first two are
                        // deleted and the last three remain.
                        for (int i = 0; i < this.dgBabyBasket.Rows.Count; i++)
                        {
                            System.Data.DataRowView dr = (System.Data.DataRowView)this.dgBabyBasket.Rows[i].DataBoundItem;
                            bDeleteBaby.babyDelete((System.Guid)dr.Row["id"]);
                        }
                    }
                    catch (System.Exception ex)
                    {
                        bSuccessUpdate = false;
                        errorMsg = "The following error occurred while deleting:\n\n" + ex.Message;
                    }
                    finally
                    {
                        // not much load to require both:
                        HiTrack_4_Win_PL.Forms.MainForm.Session.BabyList.bReloadBabyList = true;
                        HiTrack_4_Win_PL.Forms.MainForm.Session.BabyList.ReloadBabyListFacilityCount = true;
                        HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
                        HiTrack_4_Win_PL.Forms.MainForm.htNav.refreshBabyList();
                        HiTrack_4_Win_PL.Forms.MainForm.htNav.MainForm.frmRightDocked.RefreshBabyBasketUI();
                        HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                        if (bSuccessUpdate)
                            System.Windows.Forms.MessageBox.Show("All babies in the basket were successfully deleted.", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                        else
                            System.Windows.Forms.MessageBox.Show(errorMsg, "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                    }
                }
                this.setUpForCurrentAction();
            }
        }

		/// <summary>
		/// Generates a set of letters based on the selected "action pane" value when the basket operation is "request letter".
		/// </summary>
		/// <param name="letter_id">The guid of the letter.</param>
        /// <param name="somedeceased">If out is true deceased babies were skipped</param>
        /// <returns>Returns true if letters were successfully generated for living babies.</returns>
		private bool RequestLetterForBasketBabies(System.Guid letter_id, out bool somedeceased)
		{
            // Rows whose deceased value is "Y" are skipped and reported through somedeceased.
            // Every other row gets a manual letter request. When a row throws, the user is asked
            // whether to continue: No returns false at once, and Yes moves on to the next row. The
            // method still returns true when the user kept going past failures.
            somedeceased = false;
			for (int i = 0; i < this.dgBabyBasket.Rows.Count; i++)
			{
				System.Data.DataRowView dr = (System.Data.DataRowView) this.dgBabyBasket.Rows[i].DataBoundItem;
				
				try
				{
                    if (!(dr["deceased"].ToString() == "Y"))
                    {
                        HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.LetterGen.RequestLetters((System.Guid)dr["ID"], HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, letter_id.ToString(), HiTrack_4.BusinessLayer.LetterGenerator.TransitionType.Manual);
                    } else somedeceased = true;
				}
				catch (System.Exception ex)
				{
					HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
					if (System.Windows.Forms.MessageBox.Show("The following error occurred while requesting letters:\n\n" + ex.Message + "\nContinue?", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Error) != System.Windows.Forms.DialogResult.Yes)
					{
						return false;
					}
				}
			}

			return true;
		}

        /// <summary>
        /// Sends e-mail for the Med ID and data transfer baby basket operations.
        /// </summary>
        /// <param name="emailAddress">E-Mail address.</param>
        /// <param name="Subject">Message Subject.</param>
        /// <param name="Message">Message Body.</param>
        private bool sendEmail(string emailAddress, string Subject, string Message, string FilePath)
        {
            // The SMTP setting is read first, and MAPI is consulted only when SMTP isn't turned
            // on. The result is false when SMTP settings fail to load or when neither method is
            // turned on; otherwise it is true once the preview dialog closes or the MAPI popup has
            // been shown.
            bool SMTPButtonOn = false;
            bool MAPIButtonOn = false;
            HiTrack_4.BusinessLayer.Settings st = HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Settings;

            System.Data.DataTable AutomaticEmailSettings = HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Settings.RequestTaskSettings("Auto_Email_SMTP", HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, System.Guid.Empty, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id).Tables["NiceParameters"];

            // Each option is looked up by a fixed code_id in the "NiceParameters" table and counts
            // as on only when its value is "Y".
            if (AutomaticEmailSettings.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A820'")[0]["NiceValue"].ToString() == "Y")
            { //if SMTP button is selected
                HiTrack_4.BusinessLayer.Email.SMTP.ServerParameters SMTPParameters = new HiTrack_4.BusinessLayer.Email.SMTP.ServerParameters();
                st = HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Settings;

                if (!SMTPParameters.LoadServerParametersFromSettings(ref st, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id))
                {
                    System.Windows.Forms.MessageBox.Show("An error occured when loading SMTP server settings.\n\nCheck your SMTP Server settings in Settings->Automatic Email.", "HI*TRACK 4", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                    return false;
                }
                else
                {
                    HiTrack_4.BusinessLayer.Email.SMTP.MessageParameters msgMailParams = new HiTrack_4.BusinessLayer.Email.SMTP.MessageParameters();

                    // The sender address is another row of the same SMTP settings table. The To
                    // address is set only when a non-blank one was passed in.
                    msgMailParams.strFrom = AutomaticEmailSettings.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A821'")[0]["NiceValue"].ToString();
                    if (emailAddress.Trim() != string.Empty) msgMailParams.strTo = emailAddress;
                    msgMailParams.strSubject = Subject;
                    msgMailParams.strBody = Message;
                    if (!FilePath.Equals(""))
                    {
                        // At most one attachment is added: the trimmed file path when one was
                        // given.
                        msgMailParams.strAttachmentFullPaths = new string[1];
                        msgMailParams.strAttachmentFullPaths[0] = FilePath.Trim();
                    }

                    HiTrack_4_Win_PL.Forms.MailPreview MailPreview = new HiTrack_4_Win_PL.Forms.MailPreview();
                    MailPreview.PrepareForm("E-Mail State Data Transfer", msgMailParams, SMTPParameters);
                    // The preview opens modally, so this method returns only after the user closes
                    // it.
                    MailPreview.ShowDialog();
                    SMTPButtonOn = true;
                }
            }
            else
            {//if SMTP button is not selected, but maybe MAPI button is? Check
                AutomaticEmailSettings = HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Settings.RequestTaskSettings("Auto_Email_MAPI", HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id, System.Guid.Empty, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Id).Tables["NiceParameters"];

                if (AutomaticEmailSettings.Select("code_id='4415242A-BBBB-4398-9230-045D3CE5A829'")[0]["NiceValue"].ToString() == "Y")
                { //if MAPI button is selected
                    HiTrack_4.BusinessLayer.Email.MAPI Mapi = new HiTrack_4.BusinessLayer.Email.MAPI();

                    if (emailAddress.Trim() != string.Empty) Mapi.AddRecipientTo(emailAddress);
                    if (!FilePath.Equals("")) Mapi.AddAttachment(FilePath.Trim());

                    // MAPI gets the same optional recipient and attachment, then shows its own
                    // send popup.
                    Mapi.SendMailPopup(Subject, Message);
                    MAPIButtonOn = true;
                }
            }
            // With neither method turned on, the wait UI is cleared and the user is told which
            // settings to change.
            if (!MAPIButtonOn && !SMTPButtonOn)
            { //if no buttons are on
                HiTrack_4_Win_PL.Forms.MainForm.ShowUserWaitUI(false);
                System.Windows.Forms.MessageBox.Show("HI*TRACK was unable to generate an E-Mail. \n\nPlease go to settings, Automatic Email, and select either the SMTP or MAPI options if you would like to send an email.", "HI*TRACK", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning);                
                return false;
            }
            return true;
        }

		/// <summary>
		/// Add babies to the Baby Basket via drag and drop from babylist or other source
		/// </summary>
		private void dgBabyBasket_DragEnter(object sender, System.Windows.Forms.DragEventArgs e)
		{
			// Any drag over the grid is accepted as a copy. The drop ignores the dragged data and
			// adds the current form's selection through btnAddSelected_Click.
			e.Effect = System.Windows.Forms.DragDropEffects.Copy;
		}

		private void dgBabyBasket_DragDrop(object sender, System.Windows.Forms.DragEventArgs e)
		{
			this.btnAddSelected_Click(sender, e);
		}

        private void BabyBasketCtl_ParentChanged(object sender, System.EventArgs e)
        {
            // Once the control is inside a form, Proceed becomes that form's AcceptButton, so
            // Enter in other controls of the form clicks it. Without a parent form nothing is set.
            if (this.ParentForm != null)
                this.ParentForm.AcceptButton = this.btnProceed;
        }

        private void dgBabyBasket_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            // Enter in the grid opens the selected baby. The double-click handler is called with
            // null arguments, which it tolerates because it reads only the grid's selection.
            if (e.KeyCode == System.Windows.Forms.Keys.Return)
            {
                this.dgBabyBasket_CellDoubleClick(null, null);
                e.Handled = true;
            }
        }
        #endregion


    }
}

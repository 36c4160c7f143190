/*
 * Builds the header strip of the main window: a file cabinet panel with three folder links,
 * navigation icons, a centred title, a legal text label, the user name and a context button
 * control. The constructor sets the session baby list's date window. It routes the icon clicks to
 * the shared navigator. It then loads folder data once, synchronously, to build two overlay popups
 * and the Action Needed caption. Later refreshes reload the counts on a BackgroundWorker, whose
 * completion handler updates the caption and both overlays. One flag, set when a popup opens and
 * cleared when it hides, stops hover highlighting on the links while a popup is up.
 */
using System;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using System.ComponentModel;

using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
    public class HeaderForm : System.Windows.Forms.Form
    {

        #region Windows Form Designer generated code

        /// <summary>
        /// Holds the legal text written by SetLogoText; its width depends on the form's client
        /// width.
        /// </summary>
        internal System.Windows.Forms.Label lblLegalInfo;
        internal System.Windows.Forms.Panel ButtonPanel;
        private PictureBox imgMinFolder;
        private HiTrack_4_Win_PL.Controls.ContextControl contextControl1;
        /// <summary>
        /// Static, so every HeaderForm shares it; each constructor replaces it with a new label,
        /// and the TitleHeader property of any instance writes to the most recently built one.
        /// </summary>
        private static Label m_TitleHeader;
        private ToolTip toolTipCabinet;
        private ToolTip toolTipFolder;
        private PictureBox imgGoBackIcon;
        private Label lblUserName;
        private PictureBox imgBabyBasket;
        private LinkLabel lnkNoAction;
        private LinkLabel lnkAllFolders;
        private Panel pnlFileCabinet;
        private LinkLabel lnkActionNeeded;
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Created in the constructor, not in InitializeComponent; the first load fills both popups
        /// from the same DataSet, each with its own overlay type.
        /// </summary>
        private FileCabinetOverlay frmActionNeededPopup;
        private FileCabinetOverlay frmNoActionPopup;
        private PictureBox imgTodayAppt;
        private LinkLabel lnkHelp;
        private BackgroundWorker bgwFolderCounts;

        /// <summary>
        /// contextControl1 is created near the end of the constructor, so this can only be called
        /// once construction has finished.
        /// </summary>
        public void UpdateContextButtonAccess() {
            contextControl1.UpdateButtonAccess();
        }
        #endregion

        #region Attributes
        /// <summary>
        /// True from the moment a folder link opens its popup until that popup hides; the mouse
        /// handlers check it so the opened link keeps its selection colour.
        /// </summary>
        private bool bPopupShowing = false;
        #endregion

        internal HeaderForm()
        {
            //
            // Required for Windows Form Designer support
            //
            this.InitializeComponent();
            // Must be set before InitializeFileCabinetFolders, because FolderDataSetFromDatabase
            // reads StartDate and EndDate from the session baby list.
            MainForm.Session.BabyList.StartDate = this.GetStartingDOB();
            // The window ends at the end of today, so babies born earlier today fall inside it.
            MainForm.Session.BabyList.EndDate = HiTrack_4.BusinessLayer.Common.EndOfDayForDate(DateTime.Now);
            //
            // setup events
            //
            this.imgMinFolder.Click += new System.EventHandler(MainForm.htNav.NavigatorEventHandler);
            // All of these controls share the navigator's handler, which receives the clicked
            // control as sender.
            this.imgGoBackIcon.Click += new System.EventHandler(MainForm.htNav.NavigatorEventHandler);
            this.imgBabyBasket.Click += new System.EventHandler(MainForm.htNav.NavigatorEventHandler);
            this.lnkAllFolders.Click += new System.EventHandler(MainForm.htNav.NavigatorEventHandler);
            this.imgTodayAppt.Click += new System.EventHandler(MainForm.htNav.NavigatorEventHandler);
            //
            // start init file cabinet and active folder popup panels
            //
            this.frmActionNeededPopup = new FileCabinetOverlay();
            // Both popups must exist before InitializeFileCabinetFolders, which calls
            // InitializeFileCabinetOverlay on each of them.
            this.frmNoActionPopup = new FileCabinetOverlay();
            this.frmActionNeededPopup.VisibleChanged += new System.EventHandler(frmActionNeededPopup_VisibleChanged);
            this.frmNoActionPopup.VisibleChanged += new System.EventHandler(frmNoActionPopup_VisibleChanged);
            // Dropping the designer's worker, which has no DoWork handler, makes the first
            // StartFolderCountsThread call build a new worker with both handlers attached.
            this.bgwFolderCounts = null;
            this.InitializeFileCabinetFolders();
            // The first load has no counts; this call then starts an asynchronous count load if
            // the facility and baby list flags ask for one.
            this.RefereshFileCabinet();
            //
            // setup screen size and paint
            //
            this.BackColor = Common.CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.appbackground);
            imgGoBackIcon.Visible = false;
            // Cleared here and filled at the end of the constructor by SetLogoText.
            lblLegalInfo.Text = "";

            m_TitleHeader = new Label();
            // The X coordinate is only a starting value; setting TitleHeader recomputes Left
            // through TitleHeaderCenter.
            m_TitleHeader.Location = new Point(600, 60);
            m_TitleHeader.Font = new Font("Arial", 14.0f, FontStyle.Regular);
            m_TitleHeader.Name = "TitleHeader";
            m_TitleHeader.TabIndex = 0;
            m_TitleHeader.Text = "";
            m_TitleHeader.AutoSize = true;
            m_TitleHeader.Cursor = Cursors.Hand;
            m_TitleHeader.ForeColor = Common.CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridheadertext);
            this.Controls.Add(m_TitleHeader);
            m_TitleHeader.Click += new System.EventHandler(MainForm.htNav.NavigatorEventHandler);

            //contextControl1
            this.contextControl1 = new HiTrack_4_Win_PL.Controls.ContextControl();
            this.contextControl1.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.contextControl1.Location = new System.Drawing.Point(0, 8);
            this.contextControl1.Name = "contextControl1";
            this.contextControl1.Size = new System.Drawing.Size(700, 36);
            // Anchored only to the right, so the control keeps its distance from the right edge of
            // ButtonPanel when the panel widens.
            this.contextControl1.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Right));
            this.contextControl1.TabIndex = 3;
            //			
            this.ButtonPanel.Controls.Add(this.contextControl1);

            // With the designer client width of 1018, which is below 1100, this leaves the label
            // 140 wide.
            SetLogoText("");

            lblUserName.Text = "User: " + MainForm.Session.User.Name;
            // Session flag: when it is set, the evaluation suffix is added to the user line.
            if (MainForm.Session.Demo_Limit_Reached)
                lblUserName.Text += " (Evaluation Mode)";
            // Clicking the user name shows the user's access rights.
            lblUserName.Click += new EventHandler(lblUserName_Click);
        }
    
        #region Background Worker
        /// <summary>
        /// BackgroundWorker raises this on the thread that started it, so controls can be updated
        /// directly.
        /// </summary>
        private void bgwFolderCounts_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            // Restores the black link colour that StartFolderCountsThread replaced while the load
            // was running.
            lnkActionNeeded.LinkColor = Color.Black;
            //
            if ((!e.Cancelled) && (e.Error == null) && (e.Result != null))
            {
                DataSet ds = (DataSet)e.Result;
                SetActionNeededLabelCount(ref ds);
                this.frmActionNeededPopup.RefreshFileCabinetOverlay(ref ds);
                this.frmNoActionPopup.RefreshFileCabinetOverlay(ref ds);
            }
        }
        /// <summary>
        /// Runs on a pool thread and queries with counts included; the result is handed to the
        /// completed handler through e.Result.
        /// </summary>
        private void bgwFolderCounts_DoWork(object sender, DoWorkEventArgs e)
        {
            BackgroundWorker worker = sender as BackgroundWorker;

            // Do not access the form's BackgroundWorker reference directly.
            // Instead, use the reference provided by the sender parameter.
            DataSet ds = FolderDataSetFromDatabase(true);
            e.Result = ds; // store results

            // Check if the worker has received request to stop
            if (worker.CancellationPending)
                e.Cancel = true;
        }
        #endregion

        #region Accessors
        /// <summary>
        /// Returns the first day of a month that lies N months back. N comes from the
        /// Starting_DOB_Filter setting; the default is 3. For example, with a setting of "6" on 20
        /// August, the date becomes 20 February and then 1 February. An empty setting or "0" gives
        /// the default. Text that is not a number makes Convert throw, and the catch returns the
        /// default as well.
        /// </summary>
        private DateTime GetStartingDOB()
        {
            Settings path_to_info = MainForm.Session.Facility.Settings;
            bool inherited = false;
            DateTime newDate = DateTime.Today.AddMonths(-3);
            // Default example: 15 March minus three months is 15 December, which is then moved to
            // 1 December.
            newDate = new DateTime(newDate.Year, newDate.Month, 1);
            string months_to_search = "";
            try
            {
                // The setting is looked up for the current facility and user; the inherited flag
                // it returns is not read afterwards.
                months_to_search = path_to_info.RequestSettingValue("Starting_DOB_Filter", System.Guid.Empty, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, ref inherited);
                if ((months_to_search != "") && (months_to_search != "0"))
                {
                    newDate = DateTime.Today.AddMonths((-1 * (Convert.ToInt32(months_to_search))));
                    return new DateTime(newDate.Year, newDate.Month, 1);
                }
                else
                    return newDate;
            }
            catch (Exception)
            {
                return newDate;
            }
        }
        /// <summary>
        /// When the popup hides, this clears the flag, removes the selection colour and gives focus
        /// back to the link, so hover highlighting works again.
        /// </summary>
        private void frmNoActionPopup_VisibleChanged(object sender, System.EventArgs e)
        {
            if (!frmNoActionPopup.Visible)
            {
                this.bPopupShowing = false;
                this.lnkNoAction.BackColor = Color.Transparent;
                this.lnkNoAction.Focus();
            }
        }
        private void frmActionNeededPopup_VisibleChanged(object sender, System.EventArgs e)
        {
            if (!frmActionNeededPopup.Visible)
            {
                this.bPopupShowing = false;
                this.lnkActionNeeded.BackColor = Color.Transparent;
                this.lnkActionNeeded.Focus();
            }
        }
        /// <summary>
        /// The same reset as the VisibleChanged handler, but without moving focus.
        /// </summary>
        private void frmNoActionPopup_FormClosed(object sender, System.Windows.Forms.FormClosedEventArgs e)
        {
            this.bPopupShowing = false;
            this.lnkNoAction.BackColor = Color.Transparent;
        }
        private void frmActionNeededPopup_FormClosed(object sender, System.Windows.Forms.FormClosedEventArgs e)
        {
            this.bPopupShowing = false;
            this.lnkActionNeeded.BackColor = Color.Transparent;
        }

        /// <summary>
        /// Lists the name of each access right held by the session user, one per line, in an
        /// information box.
        /// </summary>
        private void lblUserName_Click(object sender, EventArgs e)
        {
            StringBuilder access_rights = new StringBuilder();
            foreach (HiTrack_4_Win_PL.Context.AccessRight a in HiTrack_4_Win_PL.Forms.MainForm.Session.User.AccessRights)
            {
                access_rights.Append(a.Name + Environment.NewLine);
            }
            MessageBox.Show("You have the following access rights:" + Environment.NewLine + access_rights.ToString(), "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Information);
            access_rights = null;
        }

        #endregion

        #region MainForm.Access
        internal void BindFacilityList() {
            this.contextControl1.BindFacilityList();
        }
        public void FocusOnFacilityDDl() {
            this.contextControl1.FocusOnFacilityDDl();
        }
        public bool FileFolderIconVisible
        {
            get { return this.imgMinFolder.Visible; }
            set { this.imgMinFolder.Visible = value; }
        }
        public bool GoBackIconVisible
        {
            get { return this.imgGoBackIcon.Visible; }
            set { this.imgGoBackIcon.Visible = value; }
        }
        public bool BabyBasketIconVisible
        {
            get { return this.imgBabyBasket.Visible; }
            set { this.imgBabyBasket.Visible = value; }
        }
        /// <summary>
        /// The setter recentres the label for its new width and brings it to the top of the z-order
        /// so it draws above overlapping controls.
        /// </summary>
        public string TitleHeader
        {
            get { return m_TitleHeader.Text; }
            set
            {
                m_TitleHeader.Text = value;
                TitleHeaderCenter();
                m_TitleHeader.BringToFront();
            }
        }
        public void SetLogoText(string extra_info)
        {
            // An empty extra_info gives a single line; any other text is added on a new line.
            lblLegalInfo.Text = "Version 4.6.4 (C) 2004 - 2017 HI*TRACK" + (extra_info != "" ? Environment.NewLine + extra_info : "");
            if (this.ClientSize.Width < 1100)
                lblLegalInfo.Width = 140;
            else
                lblLegalInfo.Width = 236;
        }

        /// <summary>
        /// The MdiParent must be a MainForm; the cast throws if it is not. Worked example: a parent
        /// 1200 wide, frmAction 200, frmRightDocked 300 and a label 100 wide give a Left of
        /// (1200+200-300-100)/2 = 500.
        /// </summary>
        public void TitleHeaderCenter()
        {
            MainForm mdiParent = (MainForm)this.MdiParent;
            m_TitleHeader.Left = (mdiParent.Width + mdiParent.frmAction.Width - mdiParent.frmRightDocked.Width - m_TitleHeader.Width) / 2;
        }
        
        #endregion

        #region File Cabinet / Folders

        /// <summary>
        /// Counts reload only when the facility allows counts and the baby list asks for a reload.
        /// The reload flag is cleared once the worker has started, so repeated calls do not restart
        /// it. The appointments icon is refreshed in every case.
        /// </summary>
        public void RefereshFileCabinet()
        {
            if (MainForm.Session.Facility.LoadFolderCounts == true)
            {
                if (MainForm.Session.BabyList.ReloadFolderCounts)
                {
                    this.StartFolderCountsThread();
                    MainForm.Session.BabyList.ReloadFolderCounts = false;
                }
            }
            RefreshAppointmentsIcon();
        }
        /// <summary>
        /// A busy worker is asked to cancel and is then released, and a new worker is built in its
        /// place; a worker that is not busy is reused as it is.
        /// </summary>
        private void StartFolderCountsThread()
        {
            //
            // deactivate the current thread
            //
            try
            {
                if ((this.bgwFolderCounts != null) && (bgwFolderCounts.IsBusy))
                {
                    this.bgwFolderCounts.CancelAsync();
                    this.bgwFolderCounts.Dispose();
                    this.bgwFolderCounts = null;
                }
                //
                // initialize a new one
                //
                if (this.bgwFolderCounts == null)
                {
                    this.bgwFolderCounts = new BackgroundWorker();
                    this.bgwFolderCounts.WorkerSupportsCancellation = true;
                    this.bgwFolderCounts.DoWork += new DoWorkEventHandler(bgwFolderCounts_DoWork);
                    this.bgwFolderCounts.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgwFolderCounts_RunWorkerCompleted);
                }
            }
            catch (System.Exception err)
            {
                MessageBox.Show("Could not start counts load:" + err.Message);
            }
            //
            // start the thead
            //
            this.lnkActionNeeded.LinkColor = Common.CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.filefolderheaders);
            this.bgwFolderCounts.RunWorkerAsync();

        }
        /// <summary>
        /// Load File Folder Information
        /// </summary>
        public void InitializeFileCabinetFolders()
        {
            // A synchronous first load without counts; it builds both overlays and the caption
            // from one DataSet. Any failure is reported in a message box, and the appointments
            // icon is refreshed afterwards in either case.
            try
            {
                DataSet ds = FolderDataSetFromDatabase(false);
                this.frmActionNeededPopup.InitializeFileCabinetOverlay(FileCabinetOverlayTypes.ActionNeeded, ref ds);
                this.frmNoActionPopup.InitializeFileCabinetOverlay(FileCabinetOverlayTypes.NoAction, ref ds);
                SetActionNeededLabelCount(ref ds);
            }
            catch (System.Exception err)
            {
                MessageBox.Show("Folder counts could not be loaded: " + err.Message);
            }
            RefreshAppointmentsIcon();
        }
        public void RefreshAppointmentsIcon()
        {
            // The icon is shown only when the facility has at least one appointment today.
            if (MainForm.Session.Facility.AppointmentsToday > 0)
                this.imgTodayAppt.Visible = true;
            else
                this.imgTodayAppt.Visible = false;
        }
        private DataSet FolderDataSetFromDatabase(bool include_counts)
        {
            // The end date is pushed to the end of its day before the query, whatever time EndDate
            // holds.
            DateTime newEndDate = HiTrack_4.BusinessLayer.Common.EndOfDayForDate(MainForm.Session.BabyList.EndDate);
            StateTreeView stv = new StateTreeView(MainForm.Session.DataConnection.ConnectString);
            DataSet ds = stv.getTreeViewDataSet(MainForm.Session.Facility.Id, MainForm.Session.BabyList.StartDate, newEndDate, include_counts);
            return ds;
        }
        /// <summary>
        /// Leaves the caption unchanged when the DataSet is null, has no tables or has no rows in
        /// its first table. Otherwise it looks up the row with the fixed state code: a BabyCount of
        /// 12 gives "Action Needed (12)", while -1 or no matching row gives the bare caption.
        /// </summary>
        private void SetActionNeededLabelCount(ref DataSet StateTreeViewDataSet)
        {
            if ((StateTreeViewDataSet != null) && (StateTreeViewDataSet.Tables.Count > 0))
                if (StateTreeViewDataSet.Tables[0].Rows.Count > 0)
                {
                    DataRow[] foundrows = StateTreeViewDataSet.Tables["procStateSelect"].Select("str_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59641'");
                    if ((foundrows.Length > 0) && ((int)foundrows[0]["BabyCount"] > -1))
                        this.lnkActionNeeded.Text = "Action Needed (" + foundrows[0]["BabyCount"].ToString() + ")";
                    else
                        this.lnkActionNeeded.Text = "Action Needed";
                }
        }
        #endregion

        /// <summary>
        /// components holds the designer tooltips, so disposing it releases them along with the
        /// form.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }


        /// <summary>
        /// Designer layout. The BackgroundWorker created here is replaced by null in the
        /// constructor, and the title label and context control are added after this method
        /// returns.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(HeaderForm));
            this.lblLegalInfo = new System.Windows.Forms.Label();
            this.ButtonPanel = new System.Windows.Forms.Panel();
            this.lblUserName = new System.Windows.Forms.Label();
            this.pnlFileCabinet = new System.Windows.Forms.Panel();
            this.lnkActionNeeded = new System.Windows.Forms.LinkLabel();
            this.lnkAllFolders = new System.Windows.Forms.LinkLabel();
            this.lnkNoAction = new System.Windows.Forms.LinkLabel();
            this.imgBabyBasket = new System.Windows.Forms.PictureBox();
            this.imgGoBackIcon = new System.Windows.Forms.PictureBox();
            this.imgMinFolder = new System.Windows.Forms.PictureBox();
            this.toolTipCabinet = new System.Windows.Forms.ToolTip(this.components);
            this.imgTodayAppt = new System.Windows.Forms.PictureBox();
            this.toolTipFolder = new System.Windows.Forms.ToolTip(this.components);
            this.bgwFolderCounts = new System.ComponentModel.BackgroundWorker();
            this.lnkHelp = new System.Windows.Forms.LinkLabel();
            this.ButtonPanel.SuspendLayout();
            this.pnlFileCabinet.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.imgBabyBasket)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgGoBackIcon)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgMinFolder)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgTodayAppt)).BeginInit();
            this.SuspendLayout();
            // 
            // lblLegalInfo
            // 
            this.lblLegalInfo.Font = new System.Drawing.Font("Arial", 7F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLegalInfo.ForeColor = System.Drawing.Color.Gray;
            this.lblLegalInfo.Location = new System.Drawing.Point(7, 40);
            this.lblLegalInfo.Name = "lblLegalInfo";
            this.lblLegalInfo.Size = new System.Drawing.Size(236, 28);
            this.lblLegalInfo.TabIndex = 7;
            // 
            // ButtonPanel
            // 
            this.ButtonPanel.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right)));
            this.ButtonPanel.Controls.Add(this.lnkHelp);
            this.ButtonPanel.Controls.Add(this.lblUserName);
            this.ButtonPanel.Location = new System.Drawing.Point(315, 2);
            this.ButtonPanel.Name = "ButtonPanel";
            this.ButtonPanel.Size = new System.Drawing.Size(699, 85);
            this.ButtonPanel.TabIndex = 5;
            // 
            // lblUserName
            // 
            this.lblUserName.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblUserName.BackColor = System.Drawing.Color.Transparent;
            this.lblUserName.Font = new System.Drawing.Font("Arial", 7F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblUserName.ForeColor = System.Drawing.Color.Gray;
            this.lblUserName.Location = new System.Drawing.Point(417, 45);
            this.lblUserName.Name = "lblUserName";
            this.lblUserName.Size = new System.Drawing.Size(244, 13);
            this.lblUserName.TabIndex = 4;
            this.lblUserName.Text = "label1";
            this.lblUserName.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // pnlFileCabinet
            // 
            this.pnlFileCabinet.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("pnlFileCabinet.BackgroundImage")));
            this.pnlFileCabinet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.pnlFileCabinet.Controls.Add(this.lnkActionNeeded);
            this.pnlFileCabinet.Controls.Add(this.lnkAllFolders);
            this.pnlFileCabinet.Controls.Add(this.lnkNoAction);
            this.pnlFileCabinet.Location = new System.Drawing.Point(1, 10);
            this.pnlFileCabinet.Name = "pnlFileCabinet";
            this.pnlFileCabinet.Size = new System.Drawing.Size(248, 70);
            this.pnlFileCabinet.TabIndex = 9;
            // 
            // lnkActionNeeded
            // 
            this.lnkActionNeeded.ActiveLinkColor = System.Drawing.Color.Black;
            this.lnkActionNeeded.BackColor = System.Drawing.Color.Transparent;
            this.lnkActionNeeded.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lnkActionNeeded.Cursor = System.Windows.Forms.Cursors.Default;
            this.lnkActionNeeded.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lnkActionNeeded.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline;
            this.lnkActionNeeded.LinkColor = System.Drawing.Color.Black;
            this.lnkActionNeeded.Location = new System.Drawing.Point(9, 37);
            this.lnkActionNeeded.Name = "lnkActionNeeded";
            this.lnkActionNeeded.Size = new System.Drawing.Size(226, 25);
            this.lnkActionNeeded.TabIndex = 9;
            this.lnkActionNeeded.TabStop = true;
            this.lnkActionNeeded.Text = "Action Needed";
            this.lnkActionNeeded.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            this.lnkActionNeeded.UseMnemonic = false;
            this.lnkActionNeeded.VisitedLinkColor = System.Drawing.Color.Black;
            this.lnkActionNeeded.Click += new System.EventHandler(this.lnkActionNeeded_Click);
            this.lnkActionNeeded.MouseEnter += new System.EventHandler(this.lnkActionNeeded_MouseEnter);
            this.lnkActionNeeded.MouseLeave += new System.EventHandler(this.lnkActionNeeded_MouseLeave);
            // 
            // lnkAllFolders
            // 
            this.lnkAllFolders.ActiveLinkColor = System.Drawing.Color.Black;
            this.lnkAllFolders.BackColor = System.Drawing.Color.Transparent;
            this.lnkAllFolders.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lnkAllFolders.Cursor = System.Windows.Forms.Cursors.Default;
            this.lnkAllFolders.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lnkAllFolders.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline;
            this.lnkAllFolders.LinkColor = System.Drawing.Color.Black;
            this.lnkAllFolders.Location = new System.Drawing.Point(9, 9);
            this.lnkAllFolders.Name = "lnkAllFolders";
            this.lnkAllFolders.Size = new System.Drawing.Size(110, 21);
            this.lnkAllFolders.TabIndex = 7;
            this.lnkAllFolders.TabStop = true;
            this.lnkAllFolders.Text = "All Folders";
            this.lnkAllFolders.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            this.lnkAllFolders.UseMnemonic = false;
            this.lnkAllFolders.VisitedLinkColor = System.Drawing.Color.Black;
            this.lnkAllFolders.MouseDown += new System.Windows.Forms.MouseEventHandler(this.lnkAllFolders_MouseDown);
            this.lnkAllFolders.MouseEnter += new System.EventHandler(this.lnkAllFolders_MouseEnter);
            this.lnkAllFolders.MouseLeave += new System.EventHandler(this.lnkAllFolders_MouseLeave);
            this.lnkAllFolders.MouseUp += new System.Windows.Forms.MouseEventHandler(this.lnkAllFolders_MouseUp);
            // 
            // lnkNoAction
            // 
            this.lnkNoAction.ActiveLinkColor = System.Drawing.Color.Black;
            this.lnkNoAction.BackColor = System.Drawing.Color.Transparent;
            this.lnkNoAction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lnkNoAction.Cursor = System.Windows.Forms.Cursors.Default;
            this.lnkNoAction.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lnkNoAction.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline;
            this.lnkNoAction.LinkColor = System.Drawing.Color.Black;
            this.lnkNoAction.Location = new System.Drawing.Point(125, 9);
            this.lnkNoAction.Name = "lnkNoAction";
            this.lnkNoAction.Size = new System.Drawing.Size(110, 21);
            this.lnkNoAction.TabIndex = 8;
            this.lnkNoAction.TabStop = true;
            this.lnkNoAction.Text = "No Action";
            this.lnkNoAction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            this.lnkNoAction.UseMnemonic = false;
            this.lnkNoAction.VisitedLinkColor = System.Drawing.Color.Black;
            this.lnkNoAction.Click += new System.EventHandler(this.lnkNoAction_Click);
            this.lnkNoAction.MouseEnter += new System.EventHandler(this.lnkNoAction_MouseEnter);
            this.lnkNoAction.MouseLeave += new System.EventHandler(this.lnkNoAction_MouseLeave);
            // 
            // imgBabyBasket
            // 
            this.imgBabyBasket.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imgBabyBasket.Image = ((System.Drawing.Image)(resources.GetObject("imgBabyBasket.Image")));
            this.imgBabyBasket.Location = new System.Drawing.Point(251, 12);
            this.imgBabyBasket.Name = "imgBabyBasket";
            this.imgBabyBasket.Size = new System.Drawing.Size(32, 32);
            this.imgBabyBasket.TabIndex = 5;
            this.imgBabyBasket.TabStop = false;
            this.toolTipCabinet.SetToolTip(this.imgBabyBasket, "Show Baby Basket");
            // 
            // imgGoBackIcon
            // 
            this.imgGoBackIcon.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imgGoBackIcon.Image = ((System.Drawing.Image)(resources.GetObject("imgGoBackIcon.Image")));
            this.imgGoBackIcon.Location = new System.Drawing.Point(253, 48);
            this.imgGoBackIcon.Name = "imgGoBackIcon";
            this.imgGoBackIcon.Size = new System.Drawing.Size(32, 24);
            this.imgGoBackIcon.TabIndex = 3;
            this.imgGoBackIcon.TabStop = false;
            this.toolTipCabinet.SetToolTip(this.imgGoBackIcon, "Go Back To Previous Baby List");
            // 
            // imgMinFolder
            // 
            this.imgMinFolder.BackColor = System.Drawing.Color.Transparent;
            this.imgMinFolder.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imgMinFolder.Image = ((System.Drawing.Image)(resources.GetObject("imgMinFolder.Image")));
            this.imgMinFolder.Location = new System.Drawing.Point(285, 7);
            this.imgMinFolder.Name = "imgMinFolder";
            this.imgMinFolder.Size = new System.Drawing.Size(32, 40);
            this.imgMinFolder.TabIndex = 1;
            this.imgMinFolder.TabStop = false;
            this.toolTipFolder.SetToolTip(this.imgMinFolder, "Show File Card");
            // 
            // imgTodayAppt
            // 
            this.imgTodayAppt.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imgTodayAppt.Image = ((System.Drawing.Image)(resources.GetObject("imgTodayAppt.Image")));
            this.imgTodayAppt.Location = new System.Drawing.Point(287, 45);
            this.imgTodayAppt.Name = "imgTodayAppt";
            this.imgTodayAppt.Size = new System.Drawing.Size(32, 32);
            this.imgTodayAppt.TabIndex = 10;
            this.imgTodayAppt.TabStop = false;
            this.toolTipCabinet.SetToolTip(this.imgTodayAppt, "See a list of appointments happening today.");
            // 
            // bgwFolderCounts
            // 
            this.bgwFolderCounts.WorkerSupportsCancellation = true;
            // 
            // lnkHelp
            // 
            this.lnkHelp.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lnkHelp.AutoSize = true;
            this.lnkHelp.Font = new System.Drawing.Font("Arial", 7F);
            this.lnkHelp.ForeColor = System.Drawing.Color.Gray;
            this.lnkHelp.LinkColor = System.Drawing.Color.Gray;
            this.lnkHelp.Location = new System.Drawing.Point(667, 45);
            this.lnkHelp.Name = "lnkHelp";
            this.lnkHelp.Size = new System.Drawing.Size(29, 13);
            this.lnkHelp.TabIndex = 6;
            this.lnkHelp.TabStop = true;
            this.lnkHelp.Text = "Help";
            this.lnkHelp.VisitedLinkColor = System.Drawing.Color.Gray;
            this.lnkHelp.Click += new System.EventHandler(this.lnkHelp_Click);
            // 
            // HeaderForm
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(6, 13);
            this.ClientSize = new System.Drawing.Size(1018, 85);
            this.ControlBox = false;
            this.Controls.Add(this.imgBabyBasket);
            this.Controls.Add(this.pnlFileCabinet);
            this.Controls.Add(this.ButtonPanel);
            this.Controls.Add(this.imgGoBackIcon);
            this.Controls.Add(this.lblLegalInfo);
            this.Controls.Add(this.imgMinFolder);
            this.Controls.Add(this.imgTodayAppt);
            this.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = "HeaderForm";
            this.ButtonPanel.ResumeLayout(false);
            this.ButtonPanel.PerformLayout();
            this.pnlFileCabinet.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.imgBabyBasket)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgGoBackIcon)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgMinFolder)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgTodayAppt)).EndInit();
            this.ResumeLayout(false);

        }


        /// <summary>
        /// Highlights and focuses the link only while no popup is open, so the selection colour set
        /// on click survives until the popup hides.
        /// </summary>
        private void lnkActionNeeded_MouseEnter(object sender, EventArgs e)
        {
            if (!this.bPopupShowing)
            {
                this.lnkActionNeeded.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridhovercolor);
                this.lnkActionNeeded.Focus();
            }
        }

        /// <summary>
        /// Does nothing while a popup is open, which keeps the selection colour on the opened link.
        /// </summary>
        private void lnkActionNeeded_MouseLeave(object sender, EventArgs e)
        {
            if (!this.bPopupShowing)
                this.lnkActionNeeded.BackColor = Color.Transparent;
        }

        /// <summary>
        /// All Folders opens no popup of its own; its click goes to the navigator, and these
        /// handlers only manage its colours.
        /// </summary>
        private void lnkAllFolders_MouseEnter(object sender, EventArgs e)
        {
            if (!this.bPopupShowing)
            {
                this.lnkAllFolders.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridhovercolor);
                this.lnkAllFolders.Focus();
            }
        }

        private void lnkAllFolders_MouseLeave(object sender, EventArgs e)
        {
            if (!this.bPopupShowing)
                this.lnkAllFolders.BackColor = Color.Transparent;
        }

        private void lnkNoAction_MouseEnter(object sender, EventArgs e)
        {
            if (!this.bPopupShowing)
            {
                this.lnkNoAction.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridhovercolor);
                this.lnkNoAction.Focus();
            }
        }

        private void lnkNoAction_MouseLeave(object sender, EventArgs e)
        {
            if (!this.bPopupShowing)
                this.lnkNoAction.BackColor = Color.Transparent;
        }

        /// <summary>
        /// Releasing the button returns from the pressed selection colour to the hover colour,
        /// because the pointer is still over the link.
        /// </summary>
        private void lnkAllFolders_MouseUp(object sender, MouseEventArgs e)
        {
            if (!this.bPopupShowing)
                this.lnkAllFolders.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridhovercolor);
        }

        /// <summary>
        /// Shows the pressed state with the selection colour, but only while no popup is open.
        /// </summary>
        private void lnkAllFolders_MouseDown(object sender, MouseEventArgs e)
        {
            if (!this.bPopupShowing)
                this.lnkAllFolders.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.selectioncolor);
        }


        /// <summary>
        /// Marks the link as selected and sets the flag that blocks hover changes. It then opens
        /// the popup just below the link. Example: with the form's client origin at screen (0,0),
        /// the link's location (125,9) and height 21 place the popup at (125, 9+21+11) = (125,41).
        /// Show(this) makes the header the popup's owner.
        /// </summary>
        private void NoActionClicked()
        {
            this.lnkNoAction.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.selectioncolor);
            this.bPopupShowing = true;
            //
            // set location
            //
            this.lnkNoAction.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.selectioncolor);
            Point screenLocation = this.PointToScreen(lnkNoAction.Location);
            this.frmNoActionPopup.Location = new Point(screenLocation.X, screenLocation.Y + this.lnkNoAction.Height + 11);
            this.frmNoActionPopup.Show(this);
        }

        /// <summary>
        /// Public, so the same popup can also be opened from outside the form; otherwise it works
        /// exactly like NoActionClicked.
        /// </summary>
        public void ActionClicked()
        {
            this.lnkActionNeeded.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.selectioncolor);
            this.bPopupShowing = true;
            //
            // set location
            //
            this.lnkActionNeeded.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.selectioncolor);
            Point screenLocation = this.PointToScreen(lnkActionNeeded.Location);
            this.frmActionNeededPopup.Location = new Point(screenLocation.X, screenLocation.Y + this.lnkActionNeeded.Height + 11);
            this.frmActionNeededPopup.Show(this);
        }
        
        private void lnkNoAction_Click(object sender, EventArgs e)
        {
            this.NoActionClicked();
        }

        private void lnkActionNeeded_Click(object sender, EventArgs e)
        {
            this.ActionClicked();
        }

        /// <summary>
        /// Shows a fixed help message in an information box owned by this form.
        /// </summary>
        private void lnkHelp_Click(object sender, EventArgs e)
        {
            MessageBox.Show(this, "Our Help Desk will happily assist you with any questions or technical issues.\n\nThey can be phoned at (555)010-0100 or emailed at helpdesk@support.example .\n\nOur website has video tours, quick start guides, and a detailed manual available, all at http://www.support.example .", "Hi*Track Help", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }
    }
}

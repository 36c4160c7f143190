/*
 * Builds the application's top navigation strip: a facility picker plus Letters, Reports, Merge,
 * Tools, Settings and Log Out buttons, each drawn as an icon and a label. Clicks on icons and
 * labels, and facility selection changes, all go to one shared handler on Forms.MainForm.htNav, so
 * this control only lays out and styles the buttons. The constructor fills the facility list
 * before wiring SelectedValueChanged, then calls UpdateButtonAccess, which swaps each restricted
 * icon for its grey twin according to the navigator's authorization check. Hover handlers make the
 * matching label bold italic and restore it to bold on leave.
 */
#region Using

using System;  
using System.Drawing; 
using System.Windows.Forms;

using CommonFunction = HiTrack_4_Win_PL.Common.CommonFunctions;

#endregion

namespace HiTrack_4_Win_PL.Controls
{    
    public partial class ContextControl : System.Windows.Forms.UserControl
    {
        /// <summary>
        /// FocusOnFacilityDDl
        /// </summary>
        public void FocusOnFacilityDDl()
        {
            // Lets a caller move keyboard focus straight to the facility picker.
            this.ddlFacilityContext.Focus(); 
        }

        /// <summary>
        /// ContextControl
        /// </summary>
        public ContextControl()
        {  
            InitializeComponent();
            // Runs before the SelectedValueChanged subscription below, so selecting the session's
            // facility during this first bind does not reach the navigator handler.
            BindFacilityList();

            // The single navigator handler receives every click, so the sender object is the only
            // thing that tells it which button or label was used.
            imgLogOut.Click += new EventHandler(Forms.MainForm.htNav.NavigatorEventHandler);
            imgMerge.Click += new EventHandler(Forms.MainForm.htNav.NavigatorEventHandler);
            imgReports.Click += new EventHandler(Forms.MainForm.htNav.NavigatorEventHandler);
            imgSettings.Click += new EventHandler(Forms.MainForm.htNav.NavigatorEventHandler);
            imgLetter.Click += new EventHandler(Forms.MainForm.htNav.NavigatorEventHandler);
            imgTools.Click += new EventHandler(Forms.MainForm.htNav.NavigatorEventHandler);
            ddlFacilityContext.SelectedValueChanged += new EventHandler(Forms.MainForm.htNav.NavigatorEventHandler);

            // Log Out and Settings labels get hover styling here permanently, since
            // UpdateButtonAccess never restricts them; the other four labels are hooked there
            // depending on access.
            lblLogOut.MouseEnter += new EventHandler(Label_MouseEnter);
            lblLogOut.MouseLeave += new EventHandler(Label_MouseLeave);

            lblSetup.MouseEnter += new EventHandler(Label_MouseEnter);
            lblSetup.MouseLeave += new EventHandler(Label_MouseLeave);

            // Hovering an icon styles its neighbouring label, so icon and label behave as one
            // button.
            imgLetter.MouseEnter += new EventHandler(imgLetter_MouseEnter);
            imgLogOut.MouseEnter += new EventHandler(imgLogOut_MouseEnter);
            imgMerge.MouseEnter += new EventHandler(imgMerge_MouseEnter);
            imgReports.MouseEnter += new EventHandler(imgReports_MouseEnter);
            imgSettings.MouseEnter += new EventHandler(imgSettings_MouseEnter);
            imgTools.MouseEnter += new EventHandler(imgTools_MouseEnter);

            imgLetter.MouseLeave += new EventHandler(imgLetter_MouseLeave);
            imgLogOut.MouseLeave += new EventHandler(imgLogOut_MouseLeave);
            imgMerge.MouseLeave += new EventHandler(imgMerge_MouseLeave);
            imgReports.MouseLeave += new EventHandler(imgReports_MouseLeave);
            imgSettings.MouseLeave += new EventHandler(imgSettings_MouseLeave);
            imgTools.MouseLeave += new EventHandler(imgTools_MouseLeave);

            // Label clicks are attached once here and stay attached whichever branch
            // UpdateButtonAccess takes; only icons, cursors, colours and hover styling change with
            // access.
            lblLetters.Click += new EventHandler(Forms.MainForm.htNav.NavigatorEventHandler);
            lblLogOut.Click += new EventHandler(Forms.MainForm.htNav.NavigatorEventHandler);
            lblMerge.Click += new EventHandler(Forms.MainForm.htNav.NavigatorEventHandler);
            lblReports.Click += new EventHandler(Forms.MainForm.htNav.NavigatorEventHandler);
            lblSetup.Click += new EventHandler(Forms.MainForm.htNav.NavigatorEventHandler);
            lblTools.Click += new EventHandler(Forms.MainForm.htNav.NavigatorEventHandler);

            // Sets the initial icon, colour and hover state from the current user's rights.
            UpdateButtonAccess();
        }

        /// <summary>
        /// UpdateButtonAccess
        /// </summary>
        public void UpdateButtonAccess()
        {
            //Settings button always has access
            imgSettings.Enabled = true;
            lblSetup.ForeColor = Color.Black; 

            // Enabled stores the authorization result and then picks the branch. The grey twin
            // sits at the same location and size (253,6 and 24x24), so toggling Visible on the
            // pair shows one icon in place of the other.
            imgLetter.Enabled = Forms.MainForm.htNav.UserAuthorizedForNavigation(Navigator.NavigationAction.FacilityLetters);
            if (imgLetter.Enabled)
            {
                imgLetter.Visible = true;
                imgLettersGrey.Visible = false;
               
                lblLetters.ForeColor = Color.Black;
                // A fresh delegate is created on every call; += appends a subscription without
                // checking for an existing one.
                lblLetters.MouseEnter += new EventHandler(Label_MouseEnter);
                lblLetters.MouseLeave += new EventHandler(Label_MouseLeave);
                imgLetter.Cursor = Cursors.Hand;
                lblLetters.Cursor = Cursors.Hand;
            }
            else
            {
                // The grey icon has no Click handler in this control, so clicking it does nothing
                // here, and its Arrow cursor matches that.
                imgLettersGrey.Visible = true;
                imgLetter.Visible = false;
                imgLettersGrey.Cursor = Cursors.Arrow;
                lblLetters.Cursor = Cursors.Arrow;
                lblLetters.ForeColor = Color.Gray;
                
                // Removing with a new delegate works because delegates compare equal by target and
                // method; if none is attached, -= leaves the list unchanged.
                lblLetters.MouseEnter -= new EventHandler(Label_MouseEnter);
                lblLetters.MouseLeave -= new EventHandler(Label_MouseLeave);
            }

            // Same pattern as Letters: check authorization, then swap the visible icon, label
            // colour, cursors and hover hooks; both Reports icons sit at 330,6.
            imgReports.Enabled = Forms.MainForm.htNav.UserAuthorizedForNavigation(Navigator.NavigationAction.Reports);
            if (imgReports.Enabled)
            {
                imgReports.Visible = true;
                imgReportsGrey.Visible = false;
                
                lblReports.ForeColor = Color.Black;
                lblReports.MouseEnter += new EventHandler(Label_MouseEnter);
                lblReports.MouseLeave += new EventHandler(Label_MouseLeave);
                imgReports.Cursor = Cursors.Hand;
                lblReports.Cursor = Cursors.Hand;
            }
            else
            {
                imgReports.Visible = false;
                imgReportsGrey.Visible = true;
                imgReportsGrey.Cursor = Cursors.Arrow;
                lblReports.Cursor = Cursors.Arrow;
                
                lblReports.ForeColor = Color.Gray;
                lblReports.MouseEnter -= new EventHandler(Label_MouseEnter);
                lblReports.MouseLeave -= new EventHandler(Label_MouseLeave);
            }

            // Both Merge icons are 27x28 at 405,4, so the swap keeps them aligned.
            imgMerge.Enabled = Forms.MainForm.htNav.UserAuthorizedForNavigation(Navigator.NavigationAction.Merge);
            if (imgMerge.Enabled)
            {
                imgMerge.Visible = true;
                imgMergeGrey.Visible = false;    
            
                lblMerge.ForeColor = Color.Black;
                lblMerge.MouseEnter +=new EventHandler(Label_MouseEnter);
                lblMerge.MouseLeave +=new EventHandler(Label_MouseLeave);
                imgMerge.Cursor = Cursors.Hand;
                lblMerge.Cursor = Cursors.Hand;
            }
            else
            {
                imgMerge.Visible = false;
                imgMergeGrey.Visible = true;
                lblMerge.ForeColor = Color.Gray;
                imgMergeGrey.Cursor = Cursors.Arrow;
                lblMerge.Cursor = Cursors.Arrow;

                lblMerge.MouseEnter -= new EventHandler(Label_MouseEnter);
                lblMerge.MouseLeave -= new EventHandler(Label_MouseLeave);
            }

            // Tools follows the same pattern with both icons at 479,6.
            imgTools.Enabled = Forms.MainForm.htNav.UserAuthorizedForNavigation(Navigator.NavigationAction.Tools);
            if (imgTools.Enabled)
            {
                imgTools.Visible = true;
                imgToolsGrey.Visible = false;
                
                lblTools.ForeColor = Color.Black;
                lblTools.MouseEnter += new EventHandler(Label_MouseEnter);
                lblTools.MouseLeave += new EventHandler(Label_MouseLeave);
                imgTools.Cursor = Cursors.Hand;
                lblTools.Cursor = Cursors.Hand;
            }
            else
            {
                imgTools.Visible = false;
                imgToolsGrey.Visible = true;
                lblTools.ForeColor = Color.Gray;
                imgToolsGrey.Cursor = Cursors.Arrow;
                lblTools.Cursor = Cursors.Arrow;
                lblTools.MouseEnter -= new EventHandler(Label_MouseEnter);
                lblTools.MouseLeave -= new EventHandler(Label_MouseLeave);
            }

            // Settings and Log Out are never greyed, so they are forced visible at the end of
            // every call.
            imgSettings.Visible = true;
            imgLogOut.Visible = true;
        }

        #region Mouse Events
        
        /// <summary>
        /// Each icon handler maps the hovered icon to its label without checking access; a denied
        /// icon is hidden and so receives no mouse events.
        /// </summary>
        void imgTools_MouseEnter(object sender, EventArgs e)
        {
            HighlightLabel(this.lblTools);
        }

        void imgSettings_MouseEnter(object sender, EventArgs e)
        {
            HighlightLabel(this.lblSetup);
        }

        void imgReports_MouseEnter(object sender, EventArgs e)
        {
            HighlightLabel(this.lblReports);
        }

        void imgMerge_MouseEnter(object sender, EventArgs e)
        {
            HighlightLabel(this.lblMerge);
        }

        void imgLogOut_MouseEnter(object sender, EventArgs e)
        {
            HighlightLabel(this.lblLogOut);
        }

        void imgLetter_MouseEnter(object sender, EventArgs e)
        {
            HighlightLabel(this.lblLetters);
        }

        void imgTools_MouseLeave(object sender, EventArgs e)
        {
            UnHighlightLabel(this.lblTools);
        }

        void imgSettings_MouseLeave(object sender, EventArgs e)
        {
            UnHighlightLabel(this.lblSetup);
        }

        void imgReports_MouseLeave(object sender, EventArgs e)
        {
            UnHighlightLabel(this.lblReports);
        }

        void imgMerge_MouseLeave(object sender, EventArgs e)
        {
            UnHighlightLabel(this.lblMerge);
        }

        void imgLogOut_MouseLeave(object sender, EventArgs e)
        {
            UnHighlightLabel(this.lblLogOut);
        }

        void imgLetter_MouseLeave(object sender, EventArgs e)
        {
            UnHighlightLabel(this.lblLetters);
        }

        /// <summary>
        /// The cast to Label holds because only labels are subscribed to this handler and
        /// Label_MouseEnter in this file.
        /// </summary>
        void Label_MouseLeave(object sender, EventArgs e)
        {
            UnHighlightLabel((Label)sender);
        }

        void Label_MouseEnter(object sender, EventArgs e)
        {
            HighlightLabel((Label)sender);
        }

        void HighlightLabel(Label l)
        {
            // Builds a new Font from the label's own family and size, keeping the designer's 8.25
            // pt Arial Bold and adding Italic.
            l.Font = new Font(l.Font.FontFamily, l.Font.Size, FontStyle.Bold | FontStyle.Italic);        
        }

        void UnHighlightLabel(Label l)
        {
            // Returns to Bold, the control's designer font style, rather than Regular.
            l.Font = new Font(l.Font.FontFamily, l.Font.Size, FontStyle.Bold);
        }

        #endregion

        #region Private Helper Methods
        /// <summary>
        /// BindFacilityList
        /// </summary>
        internal bool BindFacilityList()
        {
            // An empty list means the first bind, so display member, value member and font are set
            // once; later binds only clear the old entries.
            if (ddlFacilityContext.Items.Count == 0)
            {
                ddlFacilityContext.DisplayMember = "Name";
                ddlFacilityContext.ValueMember = "Id";
                ddlFacilityContext.Font = CommonFunction.GetHITRACKFont(CommonFunction.HITRACKFonts.dropdown_text);
            }
            else
            {
                ddlFacilityContext.Items.Clear();
            }
            
            //Add the facilities to the list.
            ddlFacilityContext.Sorted = false;
            // Sorting is turned off (the designer turns it on) so item index i stays equal to
            // Facilities[i]. With sorting on, facilities [Beta, Alpha] with session facility Alpha
            // would set SelectedIndex 1, which after sorting points at Beta.
            for (int i = 0; i < Forms.MainForm.Session.User.Facilities.Count; i++)
            {
                // When a facility's Id equals the session facility's Id its index is selected;
                // setting SelectedIndex raises SelectedValueChanged, which reaches the navigator
                // on any rebind after construction. If none matches, the selection stays empty.
                ddlFacilityContext.Items.Add(Forms.MainForm.Session.User.Facilities[i]);
                
                //Select facility currently in use for this user session
                if (Forms.MainForm.Session.User.Facilities[i].Id == Forms.MainForm.Session.Facility.Id)
                    ddlFacilityContext.SelectedIndex = i;                        
            }
            
            // Always returns true, so an empty facility list only leaves the picker empty.
            return true;
        }

        /// <summary>
        /// Dispose
        /// </summary>
        /// <param name="disposing"></param>
        protected override void Dispose(bool disposing)
        {
            // The designer container owns the tooltip, which was created with it, so disposing the
            // container releases it; this happens only on explicit disposal, not from a finalizer.
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }
        #endregion
    }
}

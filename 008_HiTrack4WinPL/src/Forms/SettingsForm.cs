/*
 * Builds the settings screen: a tree on the left lists system, facility and user settings pages,
 * filtered by the session user's access rights, and the right panel of the split container shows
 * the page for the selected node. Node names of the form Group_Page drive two matching switches:
 * one validates the page being left and one creates and loads the page being entered. A failed
 * validation puts the selection back on the previous node, so the user stays on the page that did
 * not validate. Change events from the facility, nursery, pick list and medical person pages set a
 * flag. A later successful validation of the Pick Lists, Facilities, Nurseries or Medical People
 * page then exports program information to a folder beside the executable.
 */
using System;
using System.Collections.Generic;

using System.Data;
using System.Drawing;
using System.Windows.Forms;
using System.Reflection;

using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Controls.Settings;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Controls.Setup;
using System.IO;

namespace HiTrack_4_Win_PL.Forms
{
    public partial class SettingsForm : TemplateForm
    {
        /// <summary>
        /// Starts as an empty placeholder that SetupUI adds to the right panel, so the panel holds
        /// a control before any node is chosen; ChangeSettingsPage later replaces it with each page
        /// shown.
        /// </summary>
        private UserControl CurrentControl = new UserControl();
        /// <summary>
        /// Node whose page is currently shown and is validated when the selection moves. The
        /// initial node has no name with a '_' in it, so the first selection always passes
        /// validation.
        /// </summary>
        private TreeNode tnPreviouslySelectedTreeNode = new TreeNode();
        /// <summary>
        /// Set by the change event handlers from the Auto_Export_PI setting and cleared by
        /// ExportProgInfoIfNeeded after it tries an export.
        /// </summary>
        private bool bNeedToExportProgInfo = false;

        /// <summary>
        /// Creates the form and builds the settings tree for the current session.
        /// </summary>
        public SettingsForm()
        {
            // Must run before SetupUI, which uses treeView1 and splitContainer1 created here.
            InitializeComponent();

            // Builds the tree and wires the resize handlers; no page is loaded until the user
            // selects a node.
            SetupUI();
        }

        /// <summary>
        /// Adds the three roots in a fixed order (system at index 0, facility at 1, user at 2), so
        /// the children can be added by index. It then prunes any root left without children, hooks
        /// the resize events and sets the navigator title.
        /// </summary>
        private void SetupUI()
        {
            // Keeps the split container sized to the main panel whenever the form is resized.
            this.Resize += new EventHandler(SettingsForm_Resize);

            // Rescales the tree's background image each time the left panel changes size.
            splitContainer1.Panel1.Resize += new EventHandler(Panel1_Resize);

            // Build Settings tree
            treeView1.BeginUpdate();

            // Admin Nodes
            treeView1.Nodes.Add("SystemSettings_Root", "HI*TRACK System Settings");

            // Facility Nodes
            treeView1.Nodes.Add("FacilitySettings_Root", MainForm.Session.Facility.Name.Trim() + " Settings");

            // User Nodes
            treeView1.Nodes.Add("UserSettings_Root", MainForm.Session.User.Name + " User Settings");

            // Only a System Administrator gets the full list of eight system pages.
            if (MainForm.Session.User.AccessRights.Contains("System Administrator"))
            {
                // The name after '_' selects the case in both ValidateSettingsPage and
                // treeView1_AfterSelect, so any new node needs a matching case in both switches.
                treeView1.Nodes[0].Nodes.Add("SystemSettings_Users", "Users");

                treeView1.Nodes[0].Nodes.Add("SystemSettings_UserGroups", "User Groups");
                treeView1.Nodes[0].Nodes.Add("SystemSettings_Facilities", "Facilities");
                treeView1.Nodes[0].Nodes.Add("SystemSettings_FacilityGroups", "Facility Groups");
                treeView1.Nodes[0].Nodes.Add("SystemSettings_Nurseries", "Nurseries");
                treeView1.Nodes[0].Nodes.Add("SystemSettings_NurseryGroups", "Nursery Groups");
                treeView1.Nodes[0].Nodes.Add("SystemSettings_PickLists", "Pick Lists");
                treeView1.Nodes[0].Nodes.Add("SystemSettings_Advanced", "Advanced");
            }

            // A Facility Administrator who is not also a System Administrator gets only the Users
            // page under the system root. The second test keeps Users from being added twice for a
            // user who holds both rights.
            if (MainForm.Session.User.AccessRights.Contains("Facility Administrator")
                && !MainForm.Session.User.AccessRights.Contains("System Administrator"))
                treeView1.Nodes[0].Nodes.Add("SystemSettings_Users", "Users");

            // Set up Facility Settings nodes
            if (MainForm.Session.User.AccessRights.ListContains("Medical People Settings"))
                treeView1.Nodes[1].Nodes.Add("FacilitySettings_MedicalPeople", "Medical People");

            // Facility configuration pages are given to either administrator right.
            if (MainForm.Session.User.AccessRights.Contains("Facility Administrator")
                || MainForm.Session.User.AccessRights.Contains("System Administrator"))
            {
                // Merge Sources is left out when the session facility is a group; this changes the
                // positions of the later facility children, which the Letters redirect in
                // treeView1_AfterSelect selects by index.
                if (!MainForm.Session.Facility.InstanceRepresentsAGroup()) treeView1.Nodes[1].Nodes.Add("FacilitySettings_MergeSources", "Merge Sources");
                treeView1.Nodes[1].Nodes.Add("FacilitySettings_ContactInfo", "Contact Info");
                treeView1.Nodes[1].Nodes.Add("FacilitySettings_Letters", "Letters");

                // Required Fields is likewise offered only for a single facility, not for a group.
                if (!MainForm.Session.Facility.InstanceRepresentsAGroup()) treeView1.Nodes[1].Nodes.Add("FacilitySettings_RequiredFields", "Required Fields");
                treeView1.Nodes[1].Nodes.Add("FacilitySettings_AutoFills", "Auto Fills");
                treeView1.Nodes[1].Nodes.Add("FacilitySettings_Milestones", "Milestones");
                treeView1.Nodes[1].Nodes.Add("FacilitySettings_DefaultPaths", "Default Paths");
                treeView1.Nodes[1].Nodes.Add("FacilitySettings_ExternalLinks", "External Links");
                treeView1.Nodes[1].Nodes.Add("FacilitySettings_Other", "Other");
            }

            // Set up User Settings nodes
            treeView1.Nodes[2].Nodes.Add("UserSettings_AutoFills", "Auto Fills");
            // User pages are added for every user, whatever their rights.
            treeView1.Nodes[2].Nodes.Add("UserSettings_SMTPEmail", "Automatic Email");
            treeView1.Nodes[2].Nodes.Add("UserSettings_DefaultPaths", "Default Paths");
            treeView1.Nodes[2].Nodes.Add("UserSettings_Password", "Password");
            treeView1.Nodes[2].Nodes.Add("UserSettings_Other", "Other");

            // Roots are removed from the highest index down, so each removal does not shift the
            // indexes still to be checked. The user root gets five children above, so it stays.
            if (treeView1.Nodes[2].Nodes.Count == 0) treeView1.Nodes.RemoveAt(2);
            if (treeView1.Nodes[1].Nodes.Count == 0) treeView1.Nodes.RemoveAt(1);
            if (treeView1.Nodes[0].Nodes.Count == 0) treeView1.Nodes.RemoveAt(0);
            treeView1.EndUpdate();

            // Puts the placeholder control in the right panel until a node is selected.
            splitContainer1.Panel2.Controls.Add(CurrentControl);

            // Sets the navigator title for the whole screen; treeView1_AfterSelect replaces it
            // with the selected page's name.
            MainForm.htNav.TitleHeader = "HI*TRACK Settings";
            MainForm.htNav.TitleHeaderCount = 0;
        }

        /// <summary>
        /// Reloads the embedded background image and scales it to the left panel's current size, so
        /// the tree background fills the panel exactly.
        /// </summary>
        void Panel1_Resize(object sender, EventArgs e)
        {
            // Skips a zero width or height, which occurs when the panel is collapsed or minimized
            // and which Bitmap would reject.
            if( splitContainer1.Panel1.Width > 0 && splitContainer1.Panel1.Height > 0 )
            {
                Assembly assembly = Assembly.GetExecutingAssembly();
                // Reads the image from the assembly's embedded resources under this fixed resource
                // name.
                Bitmap ContextImage = new Bitmap(assembly.GetManifestResourceStream("HiTrack_4_Win_PL.Images.TreeViewBackground.jpg"));
                // The Bitmap(image, width, height) constructor returns a scaled copy, e.g. a 258 x
                // 743 panel gets a 258 x 743 image.
                ContextImage = new Bitmap( ContextImage, splitContainer1.Panel1.Width, splitContainer1.Panel1.Height );
                treeView1.BackgroundImage = ContextImage;
            }
        }

        #region SettingsPage support code...

        /// <summary>
        /// Swaps the right panel to a new page. Afterwards the panel holds only that page, so
        /// ValidateSettingsPage can reach it as Controls[0].
        /// </summary>
        private void ChangeSettingsPage(ref UserControl NewControl)
        {
            // Clearing first keeps exactly one page in the panel.
            this.splitContainer1.Panel2.Controls.Clear();
            this.CurrentControl = NewControl;
            // Fill docking sizes the page to the panel, which scrolls when the page is larger.
            this.CurrentControl.Dock = DockStyle.Fill;

            this.splitContainer1.Panel2.Controls.Add(CurrentControl);
        }

        /// <summary>
        /// This method will validate the current page of the settings form based on the tree node that was selected. 
        /// Root nodes and nodes outside the known settings groups return true.
        /// </summary>
        /// <returns>False if the page doesn't validate itself or has no validation handler. True otherwise.</returns>
        private bool ValidateSettingsPage()
        {
            // Look at tree node's name (that's the only info we have on it) and split into pieces using the _ separator between pieces.
            string TreeNodeName = this.tnPreviouslySelectedTreeNode.Name;

            // Splits the node name into group and page, e.g. "FacilitySettings_AutoFills" gives
            // "FacilitySettings" and "AutoFills".
            string[] TreeNodeNameSplit = TreeNodeName.Split('_');

            // Might be root of the sub tree...
            if (TreeNodeNameSplit.Length < 2) return true;

            // Holds the result for pages that must trigger the program information export after a
            // successful validation.
            bool validateSucceeded = false;

            // Any exception inside, including an InvalidCastException when Controls[0] is not the
            // expected page type, is swallowed, and the method then returns true.
            try
            {
                // Each group block returns from its switch except on a break; a break leaves the
                // later group tests unmatched, so the method ends in true.
                if (TreeNodeNameSplit[0] == "SystemSettings")
                {
                    switch (TreeNodeNameSplit[1])
                    {
                        // Admin settings folder
                        case "Root":
                            // A root node has no page of its own, so nothing is validated.
                            break;

                        // Admin setting nodes working directly with data...
                        case "Users":
                            // Casts the shown page to the type that treeView1_AfterSelect created
                            // for this node name.
                            UsersCtl Users = (UsersCtl)splitContainer1.Panel2.Controls[0];
                            return Users.ValidateSelf();
                        case "UserGroups":
                            GroupsCtl Groups = (GroupsCtl)splitContainer1.Panel2.Controls[0];
                            return Groups.ValidateSelf();
                        case "PickLists":
                            CodeTableMaint CodeTableMaintAIMS = (CodeTableMaint)splitContainer1.Panel2.Controls[0];
                            // Pick Lists and Nurseries both use CodeTableMaint, loaded with
                            // different InitControl flags.
                            validateSucceeded = CodeTableMaintAIMS.ValidateSelf();
                            // Exports only after the page validates, and only if a pick list
                            // change set the flag.
                            if(validateSucceeded ) ExportProgInfoIfNeeded();
                            return validateSucceeded;
                        case "Facilities":
                            FacilityMaint FacilityMaint = (FacilityMaint)splitContainer1.Panel2.Controls[0];
                            validateSucceeded = FacilityMaint.ValidateSelf();
                            // Facilities validation also exports when a facility change set the
                            // flag.
                            if (validateSucceeded) ExportProgInfoIfNeeded();
                            return validateSucceeded;
                        case "FacilityGroups":
                            FacilityGroupsCtl FacilityGroups = (FacilityGroupsCtl)splitContainer1.Panel2.Controls[0];
                            return FacilityGroups.ValidateSelf();
                        case "Nurseries":
                            CodeTableMaint CodeTableMaintAOS = (CodeTableMaint)splitContainer1.Panel2.Controls[0];
                            validateSucceeded = CodeTableMaintAOS.ValidateSelf();
                            // Nurseries shares the pick list export path.
                            if (validateSucceeded) ExportProgInfoIfNeeded();
                            return validateSucceeded;
                        case "NurseryGroups":
                            NurseryGroupsCtl NurseryGroups = (NurseryGroupsCtl)splitContainer1.Panel2.Controls[0];
                            return NurseryGroups.ValidateSelf();
                        case "Advanced":
                            AdvancedSettingsDisplay AdvancedSettings = (AdvancedSettingsDisplay)splitContainer1.Panel2.Controls[0];
                            return AdvancedSettings.ValidateSelf();
                        default:
                            // Reached only for a system node name with no case here, which makes
                            // the selection revert.
                            MessageBox.Show("Selected Admin Setting node does not have a validation handler: " + this.treeView1.SelectedNode.Name + "\n\nThis is a programming bug!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                            return false;
                    }
                }

                // Facility pages are validated in the same way as the system ones.
                if (TreeNodeNameSplit[0] == "FacilitySettings")
                {
                    switch (TreeNodeNameSplit[1])
                    {
                        // Facility settings folder
                        case "Root":
                            break;

                        // Facility setting nodes
                        case "MedicalPeople":
                            MedicalPerson MedicalPersonControlFS = (MedicalPerson)splitContainer1.Panel2.Controls[0];
                            validateSucceeded = MedicalPersonControlFS.ValidateSelf();
                            // Exports when a medical person change set the flag.
                            if (validateSucceeded) ExportProgInfoIfNeeded();
                            return validateSucceeded;
                        case "Letters":
                            // The Letters node may be selected while the previous page is still
                            // shown, as when the missing primary contact redirect in
                            // treeView1_AfterSelect skips loading the page. Testing the type name
                            // keeps the cast from running on another page; in that case validation
                            // simply succeeds.
                            if (splitContainer1.Panel2.Controls[0].GetType().ToString().IndexOf("Letter") > -1)
                            {
                                LetterSettingsDisplay LetterSettings = (LetterSettingsDisplay)splitContainer1.Panel2.Controls[0];
                                bool bValidated = LetterSettings.ValidateSelf();
                                // Saved letter settings cause the protocol engine and letters to
                                // be reinitialized so they use the new values.
                                if (bValidated) MainForm.htNav.InitializeProtocolEngineAndLetters();
                                return bValidated;
                            }
                            return true;
                        case "RequiredFields":
                            // Only the two part name "FacilitySettings_RequiredFields" is
                            // validated here; a name with a third part breaks out and ends in
                            // true.
                            if (TreeNodeNameSplit.Length < 3)
                            {
                                GenericSettingsListDisplay RequiredFieldSettings = (GenericSettingsListDisplay)splitContainer1.Panel2.Controls[0];
                                return RequiredFieldSettings.ValidateSelf();
                            }
                            break;
                        case "MergeSources":
                        case "ContactInfo":
                            // Merge Sources and Contact Info are both FacilityMaint pages and are
                            // validated the same way, without the export step.
                            FacilityMaint FacilityMaintControl = (FacilityMaint)splitContainer1.Panel2.Controls[0];
                            validateSucceeded = FacilityMaintControl.ValidateSelf();
                            return validateSucceeded;
                        case "AutoFills":
                        case "Milestones":
                        case "DefaultPaths":
                        case "Other":
                            GenericSettingsListDisplay GenericDisplaySettingsControl = (GenericSettingsListDisplay)splitContainer1.Panel2.Controls[0];
                            bool bSettingsValidated = GenericDisplaySettingsControl.ValidateSelf();
                            // These facility pages also reinitialize the protocol engine and
                            // letters after a save; the user level pages below do not.
                            if( bSettingsValidated ) MainForm.htNav.InitializeProtocolEngineAndLetters();
                            return bSettingsValidated;
                        case "ExternalLinks":
                            ExternalLinksConfig ExternalLinksDisplay = (ExternalLinksConfig)splitContainer1.Panel2.Controls[0];
                            validateSucceeded = ExternalLinksDisplay.ValidateSelf();
                            return validateSucceeded;
                        default:
                            MessageBox.Show("Selected Facility Setting node does not have a validation handler: " + this.treeView1.SelectedNode.Name + "\n\nThis is a programming bug!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                            return false;
                    }
                }

                // User pages validate against the user's own settings.
                if (TreeNodeNameSplit[0] == "UserSettings")
                {
                    switch (TreeNodeNameSplit[1])
                    {
                        // User settings folder
                        case "Root":
                        // The password page has no validation of its own here and always lets the
                        // selection move.
                        case "Password":        // Can always change own password
                            break;

                        // User setting nodes
                        case "AutoFills":
                        case "DefaultPaths":
                        case "Other":
                             // Facility and user pages share GenericSettingsListDisplay; only the
                             // data loaded into it differs.
                             GenericSettingsListDisplay GenericDisplaySettingsControl = (GenericSettingsListDisplay)splitContainer1.Panel2.Controls[0];
                            return GenericDisplaySettingsControl.ValidateSelf();
                        case "SMTPEmail":
                            AutomaticEmailSettings AutomaticEmailSettings = (AutomaticEmailSettings)splitContainer1.Panel2.Controls[0];
                            return AutomaticEmailSettings.ValidateSelf();
                        default:
                            MessageBox.Show("Selected User setting node does not have a validation handler: " + this.treeView1.SelectedNode.Name + "\n\nThis is a programming bug!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                            return false;
                    }
                }
            }
            catch
            { }

            // Reached on root nodes, breaks, unknown group prefixes and swallowed exceptions.
            return true;
        }

        #endregion

        #region Form Events

        /// <summary>
        /// Keeps the split container inside the main panel with fixed margins. It starts at (16,
        /// 16), so subtracting 28 and 32 leaves 12 pixels at the right and 16 at the bottom; for
        /// example, a client width of 1032 gives 1004.
        /// </summary>
        private void SettingsForm_Resize(object sender, EventArgs e)
        {
            this.splitContainer1.Width = this.MainPanel.ClientSize.Width - ((28));
            this.splitContainer1.Height = this.MainPanel.ClientSize.Height - ((32));
        }
        #endregion

        /// <summary>
        /// Validates the page being left before loading the new one; the selection event argument
        /// is not used, since the handler reads treeView1.SelectedNode directly.
        /// </summary>
        private void treeView1_AfterSelect(object sender, TreeViewEventArgs e)
        {
            // If the Settings page on the left side was previously changed (selected node) to some other node, we have to push it back 
            // to be able to do validation.
            if (!ValidateSettingsPage())
            {
                // Turn off the AfterSelect event, or we'll have infinite loop
                this.treeView1.AfterSelect -= new TreeViewEventHandler(this.treeView1_AfterSelect);
                // The previously selected node is left unchanged, so the page that failed stays
                // shown and is validated again on the next change.
                this.treeView1.SelectedNode = this.tnPreviouslySelectedTreeNode;
                this.treeView1.AfterSelect += new TreeViewEventHandler(this.treeView1_AfterSelect);
            }
            // Else, load settings page based on selected node, making sure we keep the passed in session open across pages.
            else
            {
                // Every case that shows a page assigns this before passing it by reference to
                // ChangeSettingsPage.
                UserControl ControlToShow;
                // Empty page shown for root nodes.
                UserControl UC_None = new UserControl();

                // Remember the newly selected node so it is the one validated when the selection changes again
                this.tnPreviouslySelectedTreeNode = this.treeView1.SelectedNode;
                // Uses the same Group_Page split as validation, so both switches must agree on
                // node names.
                string[] TreeNodeNameSplit = this.treeView1.SelectedNode.Name.Split('_');

                if (TreeNodeNameSplit[0] == "SystemSettings")
                {
                    switch (TreeNodeNameSplit[1])
                    {
                        // Admin settings folder
                        case "Root":
                            // Selecting a root clears the right panel.
                            ControlToShow = UC_None;
                            ChangeSettingsPage(ref ControlToShow);
                            break;

                        // Admin setting nodes working directly with data...
                        case "Users":
                            UsersCtl UC_Users = new UsersCtl();
                            // Each page loads its data before ChangeSettingsPage puts it on
                            // screen, except where the order is reversed for Medical People and
                            // Letters.
                            UC_Users.LoadData();
                            ControlToShow = UC_Users;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "UserGroups":
                            GroupsCtl UC_Groups = new GroupsCtl();
                            UC_Groups.LoadGroupsCtl();
                            ControlToShow = UC_Groups;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "PickLists":
                            CodeTableMaint UC_CodeTableMaintAIMS = new CodeTableMaint();
                            // The change event is subscribed before InitControl, so later edits
                            // set the export flag through PickListsControl_Pick_List_Changed.
                            UC_CodeTableMaintAIMS.Pick_List_Changed += new CodeTableMaint.Change_Made_to_Pick_List(this.PickListsControl_Pick_List_Changed);
                            // The false flag loads the pick list tables; Nurseries passes true to
                            // the same control.
                            UC_CodeTableMaintAIMS.InitControl(false);
                            ControlToShow = UC_CodeTableMaintAIMS;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "Facilities":
                            FacilityMaint FMAIMS = new FacilityMaint();
                            // Facility changes recompute the export flag, which is checked when
                            // this page validates.
                            FMAIMS.Facility_Changed += new FacilityMaint.Change_Made_to_Facility_List(this.FacilitiesControl_Facility_Changed);
                            FMAIMS.InitControl();
                            ControlToShow = FMAIMS;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "FacilityGroups":
                            FacilityGroupsCtl UC_FacilityGroupsCtl = new FacilityGroupsCtl();
                            UC_FacilityGroupsCtl.LoadFacilityGroupsCtl();
                            ControlToShow = UC_FacilityGroupsCtl;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "Nurseries":
                            CodeTableMaint UC_CodeTableMaintAOS = new CodeTableMaint();
                            UC_CodeTableMaintAOS.Pick_List_Changed += new CodeTableMaint.Change_Made_to_Pick_List(this.PickListsControl_Pick_List_Changed);
                            UC_CodeTableMaintAOS.InitControl(true);
                            ControlToShow = UC_CodeTableMaintAOS;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "NurseryGroups":
                            NurseryGroupsCtl UC_NurseryGroupsCtl = new NurseryGroupsCtl();
                            UC_NurseryGroupsCtl.LoadNurseryGroupsCtl();
                            ControlToShow = UC_NurseryGroupsCtl;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "Advanced":
                            AdvancedSettingsDisplay ASD = new AdvancedSettingsDisplay();
                            ControlToShow = ASD;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        default:
                            MessageBox.Show("Selected Admin setting node does not have a handler: " + this.treeView1.SelectedNode.Name + "\n\nThis is a programming bug!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                            break;
                    }
                }

                if (TreeNodeNameSplit[0] == "FacilitySettings")
                {
                    // Facility pages read and save settings with the "F" type, keyed by the
                    // session facility id.
                    string SettingType = "F";
                    // Subject for every facility setting query in this block.
                    Guid SubjectID = MainForm.Session.Facility.Id;
                    switch (TreeNodeNameSplit[1])
                    {
                        // Facility settings folder
                        case "Root":
                            ControlToShow = UC_None;
                            ChangeSettingsPage(ref ControlToShow);
                            break;

                        // Facility setting nodes
                        case "MedicalPeople":
                            MedicalPerson UC_MedicalPerson = new MedicalPerson();
                            UC_MedicalPerson.SetupUI();
                            // The page is shown before LoadData: its grid takes the first person as
                            // current row, which Mono's DataGrid refuses before the grid has a handle.
                            ControlToShow = UC_MedicalPerson;
                            // Shown before loading, per the comment above.
                            ChangeSettingsPage(ref ControlToShow);
                            UC_MedicalPerson.LoadData();
                            // Subscribed only after LoadData, so only edits made after the page
                            // has loaded reach the handler.
                            UC_MedicalPerson.System_Person_Changed += new MedicalPerson.Change_Made_to_System_Person(this.MedicalPersonControl_System_Person_Changed);
                            break;
                        case "Letters":
                            // Looks up the facility's primary contact before allowing the Letters
                            // page.
                            Contacts contacts = new Contacts(MainForm.Session.DataConnection.ConnectString);
                            bool bNone = false;
                            Guid g = contacts.getPrimaryContact(MainForm.Session.Facility.Id, ref bNone);
                            // The page opens only when a non empty id comes back and the flag set
                            // by getPrimaryContact is true.
                            if (g != Guid.Empty && bNone)
                            {
                                LetterSettingsDisplay UC_LetterSettingsDisplay = new LetterSettingsDisplay();
                                ControlToShow = UC_LetterSettingsDisplay;
                                ChangeSettingsPage(ref ControlToShow);
                                // Like Medical People, the page is put on screen before its data
                                // is loaded.
                                UC_LetterSettingsDisplay.LoadData();
                            }
                            else
                            {
                                // Otherwise the user is sent to another facility page by position;
                                // with the Medical People node present, position 1 (a group, which
                                // has no Merge Sources node) or 2 is Contact Info.
                                MessageBox.Show("You cannot use Letters features until you enter a Primary Contact for the current Facility or Facility Group.", "HI*TRACK");
                                if (MainForm.Session.Facility.InstanceRepresentsAGroup())  
                                    this.treeView1.SelectedNode = this.treeView1.Nodes[1].Nodes[1];
                                else
                                    this.treeView1.SelectedNode = this.treeView1.Nodes[1].Nodes[2]; 
                                // Setting SelectedNode above fires this handler again with Letters
                                // as the node to validate, which passes, so the target page loads
                                // and sets the title; returning here skips the title update for
                                // Letters.
                                return;
                            }
                            break;
                        case "RequiredFields":
                            if (TreeNodeNameSplit.Length < 3)
                            {
                                GenericSettingsListDisplay UC_GenericSettingsListDisplayRF = new GenericSettingsListDisplay(TreeNodeNameSplit[1]);
                                // Settings come from LoadFilteredSettingsDataSet, limited to the
                                // '|' separated task areas and the entry type given; the entry
                                // type code is passed through unchanged.
                                UC_GenericSettingsListDisplayRF.LoadData(LoadFilteredSettingsDataSet(SubjectID, "Baby Contact|Baby Demographics|Screening Test", "R", SettingType), SettingType);
                                ControlToShow = UC_GenericSettingsListDisplayRF;
                                ChangeSettingsPage(ref ControlToShow);
                            }
                            break;
                        case "AutoFills":
                            GenericSettingsListDisplay UC_GenericSettingsListDisplayAF = new GenericSettingsListDisplay(TreeNodeNameSplit[1]);
                            UC_GenericSettingsListDisplayAF.LoadData(LoadFilteredSettingsDataSet(SubjectID, "Baby Demographics|Screening Test", "A", SettingType), SettingType);
                            ControlToShow = UC_GenericSettingsListDisplayAF;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "Milestones":
                            GenericSettingsListDisplay UC_GenericSettingsListDisplayMS = new GenericSettingsListDisplay(TreeNodeNameSplit[1]);
                            UC_GenericSettingsListDisplayMS.LoadData(LoadFilteredSettingsDataSet(SubjectID, "Milestone Settings", "P", SettingType), SettingType);
                            ControlToShow = UC_GenericSettingsListDisplayMS;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "DefaultPaths":
                            GenericSettingsListDisplay UC_GenericSettingsListDisplayDP = new GenericSettingsListDisplay(TreeNodeNameSplit[1]);
                            UC_GenericSettingsListDisplayDP.LoadData(LoadFilteredSettingsDataSet(SubjectID, "Tools", "P", SettingType), SettingType);
                            ControlToShow = UC_GenericSettingsListDisplayDP;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "ContactInfo":
                            FacilityMaint UC_FacilityInfoSettingsDisplay = new FacilityMaint();
                            UC_FacilityInfoSettingsDisplay.Facility_Changed += new FacilityMaint.Change_Made_to_Facility_List(this.FacilitiesControl_Facility_Changed);
                            // Contact Info and Merge Sources share one FacilityMaint control and
                            // differ only in the Show...External call that picks the view for the
                            // session facility.
                            UC_FacilityInfoSettingsDisplay.InitControl(true);
                            UC_FacilityInfoSettingsDisplay.ShowFacilityContactForFacilityExternal(MainForm.Session.Facility.Id, MainForm.Session.Facility.Name);
                            ControlToShow = UC_FacilityInfoSettingsDisplay;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "MergeSources":
                            FacilityMaint UC_FacilityMergeSourcesDisplay = new FacilityMaint();
                            UC_FacilityMergeSourcesDisplay.Facility_Changed += new FacilityMaint.Change_Made_to_Facility_List(this.FacilitiesControl_Facility_Changed);
                            UC_FacilityMergeSourcesDisplay.InitControl(true);
                            UC_FacilityMergeSourcesDisplay.ShowMergeSourcesForFacilityExternal(MainForm.Session.Facility.Id, MainForm.Session.Facility.Name);
                            ControlToShow = UC_FacilityMergeSourcesDisplay;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "Other":
                            GenericSettingsListDisplay UC_GenericSettingsListDisplayO = new GenericSettingsListDisplay(TreeNodeNameSplit[1]);
                            UC_GenericSettingsListDisplayO.LoadData(LoadFilteredSettingsDataSet(SubjectID, "Advanced Settings|Baby Demographics|Baby List", "P", SettingType), SettingType);
                            ControlToShow = UC_GenericSettingsListDisplayO;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "ExternalLinks":
                            // Kept in the exlinksConfig field as well as shown as the current
                            // page.
                            exlinksConfig = new ExternalLinksConfig();
                            // Loads the stored links before the page is displayed.
                            exlinksConfig.LoadLinks();
                            ControlToShow = exlinksConfig;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        default:
                            MessageBox.Show("Selected Facility setting node does not have a handler: " + this.treeView1.SelectedNode.Name + "\n\nThis is a programming bug!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                            break;
                    }
                }

                if (TreeNodeNameSplit[0] == "UserSettings")
                {
                    // User pages use the "U" type keyed by the session user's id, so the same page
                    // types hold per user values.
                    string SettingType = "U";
                    Guid SubjectID = MainForm.Session.User.Id;
                    switch (TreeNodeNameSplit[1])
                    {
                        // User settings folder
                        case "Root":
                            ControlToShow = UC_None;
                            ChangeSettingsPage(ref ControlToShow);
                            break;

                        // User setting nodes
                        case "AutoFills":
                            GenericSettingsListDisplay UC_GenericSettingsListDisplayAF = new GenericSettingsListDisplay(TreeNodeNameSplit[1]);
                            UC_GenericSettingsListDisplayAF.LoadData(LoadFilteredSettingsDataSet(SubjectID, "Baby Demographics|Screening Test", "A", SettingType), SettingType);
                            ControlToShow = UC_GenericSettingsListDisplayAF;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "DefaultPaths":
                            GenericSettingsListDisplay UC_GenericSettingsListDisplayDP = new GenericSettingsListDisplay(TreeNodeNameSplit[1]);
                            UC_GenericSettingsListDisplayDP.LoadData(LoadFilteredSettingsDataSet(SubjectID, "Tools", "P", SettingType), SettingType);
                            ControlToShow = UC_GenericSettingsListDisplayDP;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        // Password and email pages load nothing here before being shown.
                        case "Password":
                            UserPassword UC_UserPassword = new UserPassword();
                           ControlToShow = UC_UserPassword;
                           ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "SMTPEmail":
                            AutomaticEmailSettings UC_AutomaticEmailSettings = new AutomaticEmailSettings();
                            ControlToShow = UC_AutomaticEmailSettings;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        case "Other":
                            GenericSettingsListDisplay UC_GenericSettingsListDisplayO = new GenericSettingsListDisplay(TreeNodeNameSplit[1]);
                            // The user level "Other" list includes one more task area than the
                            // facility one.
                            UC_GenericSettingsListDisplayO.LoadData(LoadFilteredSettingsDataSet(SubjectID, "Advanced Settings|Baby Demographics|Baby Folder|Baby List", "P", SettingType), SettingType);
                            ControlToShow = UC_GenericSettingsListDisplayO;
                            ChangeSettingsPage(ref ControlToShow);
                            break;
                        default:
                            MessageBox.Show("Selected User setting node does not have a handler: " + this.treeView1.SelectedNode.Name + "\n\nThis is a programming bug!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                            break;
                    }
                }
                // Reached for every node that passed validation; the title shows the selected
                // node's text.
                MainForm.htNav.TitleHeader = this.treeView1.SelectedNode.Text;
                MainForm.htNav.TitleHeaderCount = -1;
            }
        }

        /// <summary>
        /// The three change handlers ignore their arguments and only recompute the export flag from
        /// the current Auto_Export_PI setting.
        /// </summary>
        private void FacilitiesControl_Facility_Changed()
        {
            this.bNeedToExportProgInfo = this.ShouldAutoExportProgInfo();
        }
        /// <summary>
        /// Set up only on the Medical People page.
        /// </summary>
        private void MedicalPersonControl_System_Person_Changed(Guid sut)
        {
            this.bNeedToExportProgInfo = this.ShouldAutoExportProgInfo();
        }
        /// <summary>
        /// Shared by the Pick Lists and Nurseries pages.
        /// </summary>
        private void PickListsControl_Pick_List_Changed(string table_name)
        {
            this.bNeedToExportProgInfo = this.ShouldAutoExportProgInfo();
        }

        /// <summary>
        /// Returns true only when the Auto_Export_PI setting, requested for the session facility
        /// and user, is exactly "Y".
        /// </summary>
        private bool ShouldAutoExportProgInfo()
        {
            bool b = false;
            // The flag passed by reference is not read afterwards.
            return (MainForm.Session.Facility.Settings.RequestSettingValue("Auto_Export_PI", Guid.Empty, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref b)=="Y") ? true : false;
        }
        /// <summary>
        /// Runs only after a page that calls it validates successfully.
        /// </summary>
        private void ExportProgInfoIfNeeded()
        {
            // Shows the wait UI and progress text, creates a ProgInfo folder under the
            // application's startup path if needed, and exports there with the session's
            // connection, facility, user and timeout. The path handed to Export ends with a
            // directory separator. A failure is reported in a message box instead of being thrown.
            if (this.bNeedToExportProgInfo)
            {
            // Show the wait UI
            MainForm.ShowUserWaitUI(true);
            // Set progress bar info to something
            MainForm.htNav.HTProgBar.SetProgressBarInfo("Exporting Program Information");

            // Try exporting it.
            try
            {
                // Make sure the ProgInfo path exists
                if (!System.IO.Directory.Exists(System.IO.Path.Combine(Application.StartupPath, "ProgInfo")))
                    System.IO.Directory.CreateDirectory(System.IO.Path.Combine(Application.StartupPath, "ProgInfo"));

                // Make a exporter
                HTProgramInfoExporter exp = new HTProgramInfoExporter(
                                                            MainForm.Session.DataConnection.ConnectString,
                                                            MainForm.Session.Facility.Id,
                                                            MainForm.Session.Facility.Name,
                                                            MainForm.Session.User.Id,
                                                            MainForm.Session.DatabaseTimeout);

                // run the exporter
                exp.Export(System.IO.Path.Combine(Application.StartupPath, "ProgInfo") + System.IO.Path.DirectorySeparatorChar, true);
            }
            // if a problem, tell what happened.
            catch (Exception ex)
            {
                // Hidden here before the message box is shown; the call after the catch hides it
                // again on both paths.
                MainForm.ShowUserWaitUI(false);
                // Tell the user to perform the export manually in case it fails.
                MessageBox.Show("Could not export Program Information!" + Environment.NewLine + ex.Message + Environment.NewLine + "Please use the Tools feature to do this manually.");
                }
                // quiet the wait UI
                MainForm.ShowUserWaitUI(false);
                // Cleared whether the export worked or failed, so a failed export is not retried
                // automatically; the message points the user to the manual Tools export.
                this.bNeedToExportProgInfo = false;
            }
        }

        #region GenericSettingsListDisplay support code...

        /// <summary>
        /// Returns the settings that apply to one subject, narrowed to the given task areas and
        /// entry type. ObjectType is "F" or "U", matching the facility or user id passed as
        /// SubjectID.
        /// </summary>
        private DataTable LoadFilteredSettingsDataSet(Guid SubjectID, string TaskArea, string EntryType, string ObjectType)
        {
            DataTable FilteredDataTable;
            // Settings are always taken from the session facility's Settings object, even for user
            // level pages.
            Settings MainSettings = MainForm.Session.Facility.Settings;

            // Get all usable settings...
            DataSet s = MainSettings.GetSettingsDataSet(SubjectID, ObjectType);

            // Only the "NiceParameters" table of the returned set is used.
            FilteredDataTable = s.Tables["NiceParameters"];

            // Filter them for specified Task Area and Entry Type
            FilteredDataTable = MainSettings.FilterExistingNiceParametersDataTable(ref FilteredDataTable, TaskArea, EntryType);

            return FilteredDataTable;
        }

        #endregion

        #region HTPanelBar Support Methods

        /// <summary>
        /// Leaves settings by sending the navigator to the baby list.
        /// </summary>
        private void btnCloseSetup_Click(object sender, EventArgs e)
        {
            MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.BabyList);
        }

        /// <summary>
        /// Allows external call to verify if a form has been filled out correctly and can be allowed to close
        /// </summary>
        /// <returns>Boolean - wether the form is valid or not</returns>
        public override bool ValidateForm()
        {
            // Applies the same check as a tree selection change to the page currently shown, so
            // the form can be left only when that page validates.
            return ValidateSettingsPage();
        }

        #endregion
    }
}

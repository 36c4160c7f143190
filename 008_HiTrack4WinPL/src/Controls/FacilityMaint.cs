/*
 * Maintains facilities in a WinForms user control that swaps four overlapping panels: a facility
 * grid, an edit form, a contact list and a merge-source list. InitControl must run first. It
 * builds the business-layer Facility object, fills the grid and drop-downs, and creates the
 * settings manager that later load and save steps use. Choosing a grid row and pressing Edit,
 * Merge Sources or Contact Info copies that row's id into m_FacilityId, which the edit,
 * merge-source and contact panels all read; the two External methods set that id directly for a
 * host that skips the grid. Saves go through the business layer, then the list is reloaded and the
 * Facility_Changed and Request_LogOff events tell the host.
 */
using System;
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data;
using System.Data.SqlClient;
using HiTrack_4.BusinessLayer.DataAccess;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls
{
	public class FacilityMaint : System.Windows.Forms.UserControl
	{
		private const int Show_Column_index =3;

		#region Private Variables

		private System.Windows.Forms.Panel pnlFacilityList;
		private System.Windows.Forms.DataGrid dgdFacilities;
		private System.Windows.Forms.Button btnAddF;
		/// <summary>
		/// Add or Edit for the facility form. SaveEdit uses it to choose between AddFacility and
		/// ModifyFacility, and runs the baby re-protocol offer only in Edit.
		/// </summary>
		private SAVE_MODE mode;
		private System.Windows.Forms.Button btnMergeSources;
		private System.Windows.Forms.Button btnContactInfo;
		private System.Windows.Forms.Panel pnlFacilityEdit;
		private System.Windows.Forms.TextBox txtFacilityName;
		private System.Windows.Forms.TextBox txtAltID;
		private System.Windows.Forms.CheckBox chkShowInList;
		private System.Windows.Forms.ComboBox ddlFType;
		private System.Windows.Forms.ComboBox ddlProtocolUsed;
		private System.Windows.Forms.Button btnSaveEdit;
		private System.Windows.Forms.Button btnCancelEdit;
		private HiTrack_4.BusinessLayer.Facility fac=null;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.Label label3;
		private System.Windows.Forms.Label label4;
		/// <summary>
		/// Facility the open panel works on. It is set from the selected grid row, by the External
		/// methods, or from AddFacility's result after a new facility is saved.
		/// </summary>
		private Guid m_FacilityId;
		private System.Windows.Forms.Button btnEdit;
		private System.Windows.Forms.Button btnCancelContact;
		private System.Windows.Forms.Panel pnlContactInfo;
		/// <summary>
		/// Protocol id loaded for the facility. It is Guid.Empty when no protocol row was found or
		/// a new facility is being added. SaveEdit compares it with the drop-down to decide whether
		/// to swap protocols.
		/// </summary>
		private Guid m_DFProtocol;
		private System.Windows.Forms.Panel pnlMergeSources;
		private System.Windows.Forms.ComboBox ddlEquipType;
		private System.Windows.Forms.Button btnCloseEquip;
		private System.Windows.Forms.Label lblMergeSourceTitle;
		private System.Windows.Forms.Button btnSaveMS;
		private System.Windows.Forms.TextBox txtSourceName;
		private System.Windows.Forms.Label lblContactTitle;
		private System.Windows.Forms.Label lblEditTitle;
		private HiTrack_4.BusinessLayer.Equipment msources=null;
		private System.Windows.Forms.Label label5;
		private System.Windows.Forms.Label label6;
		private System.Windows.Forms.Label label7;
		private System.Windows.Forms.Panel panel1;
		private System.Windows.Forms.DataGrid dgdMergeSources;
		private System.Windows.Forms.Button btnCancelMS;
		private System.Windows.Forms.GroupBox gbxAddEditMS;
		/// <summary>
		/// Dataset from the last merge-source load. The grid shows a copy of its Equipment table,
		/// and grid row indexes are looked up here; this lines up because the copy keeps row order
		/// and grid sorting is off.
		/// </summary>
		private EquipmentDataSet dsequip;
		private SAVE_MODE merge_source_mode=SAVE_MODE.Add;
		
		//mergesource specific
		private System.Windows.Forms.Button btnAdd;
		/// <summary>
		/// Id of the merge source being edited: -1 before any load, and 0 when FillMergeSourceEntry
		/// finds no current row.
		/// </summary>
		private int m_merge_source_id=0;
		private bool isFacilityLoaded=false;
		private System.Windows.Forms.Label lblProtocolInfo;
		private System.Windows.Forms.Button btnMergeSourceDelete;
		private FolderDialog fdMergeSourcePath;
		private HiTrack_4.BusinessLayer.Settings HTBLSettings;
		private CheckBox chkAdvancedF;
		private GroupBox gbxAdvancedF;
		private Label label8;
		private Panel pnlFMaintButtons;
		/// <summary>
		/// Set by the External methods so the contact Close button stays hidden for a host. It is
		/// cleared when a facility is picked from the grid.
		/// </summary>
		private bool ExternalControl=false;
		private TextBox txtID;
		private Label label9;
		/// <summary>
		/// Dirty flag for the merge-source form. Name, type and path edits set it; loads, fills,
		/// setup and closing clear it. ValidateSelf offers a save prompt while it is set.
		/// </summary>
		private bool bMergeSourceEntryChanged=false;
		/// <summary>
		/// While true, choosing a data type rewrites the source name from the type text and the
		/// year.
		/// </summary>
		private bool generate_new_merge_source_name=false;
		private Button btnShowHelp;
		public delegate void Change_Made_to_Facility_List();
		public event Change_Made_to_Facility_List Facility_Changed;
		public delegate void LogOff_Requested();
		public event LogOff_Requested Request_LogOff;
		private SettingsManager manager;
		private Label lblMergeSourceID;
		private HiTrack_4_Win_PL.Controls.Contact.ContactControl contactControl1;
		private Label label10;
		private GroupBox groupBox1;
		private FixSystemPersonCtl fixSystemPersonCtl1;
		private PictureBox pictAdvancedDetails;	
		#endregion

		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public FacilityMaint()
		{
			InitializeComponent();
			mode=SAVE_MODE.Add;
			merge_source_mode=SAVE_MODE.Add;
			m_merge_source_id=-1;
			// Click goes to the same handler, so a click on the row that is already current still
			// re-enables the edit buttons.
			dgdFacilities.CurrentCellChanged+=new EventHandler(dgdFacilities_CurrentCellChanged);
			dgdFacilities.Click+=new EventHandler(dgdFacilities_CurrentCellChanged);
			dgdFacilities.DoubleClick+=new EventHandler(dgdFacilities_DoubleClick);
			// Hooked on the control itself rather than on the panel, so the list is resized
			// whenever the host resizes this control.
			this.Resize+=new EventHandler(pnlFacilityList_Resize);

			//Mergesource events
			dgdMergeSources.CurrentCellChanged+=new EventHandler(dgdMergeSources_CurrentCellChanged);
			dgdMergeSources.Click+=new EventHandler(dgdMergeSources_CurrentCellChanged);
			ddlEquipType.SelectedIndexChanged+=new EventHandler(ddlEquipType_SelectedIndexChanged);
			txtSourceName.LostFocus+=new EventHandler(txtSourceName_LostFocus);
			txtSourceName.TextChanged+=new EventHandler(MergeSourceEntryChanged);
			
			fdMergeSourcePath.PathChanged+=new FolderDialog.Path_Changed_Delegate(fdMergeSourcePath_PathChanged);

			// Hides the contact Close button while a contact is being edited inside the contact
			// control. Closing that editor reloads the grid when data changed.
			contactControl1.AddEditContactClosed+=new Contact.AddEditClosed(contactControl1_AddEditContactClosed);
			contactControl1.AddEditContactOpened+=new Contact.AddEditOpened(contactControl1_AddEditContactOpened);
			fixSystemPersonCtl1.Change_Made+=new FixSystemPersonCtl.Change_MadeDelg(fixSystemPersonCtl1_Change_Made);


			isFacilityLoaded=false;

			// Paints the help button's text and hover colour in the background colour, so only its
			// icon shows.
			btnShowHelp.ForeColor=this.BackColor;
			btnShowHelp.FlatAppearance.MouseOverBackColor=this.BackColor;
		}

		/// <summary>
		/// Runs the same post-save steps as SaveEdit. It reloads the session's facility list,
		/// returns to the grid, reloads it and notifies the host. It asks for log-off when the
		/// changed facility is the one the session is working in.
		/// </summary>
		private void fixSystemPersonCtl1_Change_Made(string change_info)
		{
			MainForm.Session.LoadFacilityList();
			ShowFacilityEntryUI(false);
			ShowFacilityContactList(false);
			RefreshFacilityList();
			if(Facility_Changed!=null)
				Facility_Changed();
			if(m_FacilityId.Equals(MainForm.Session.Facility.Id))
				if(Request_LogOff!=null)
					Request_LogOff();
		}

		private void contactControl1_AddEditContactClosed(bool changes_were_made)
		{
			// Brings the Close button back only when the panel was opened from the grid, since
			// external hosts keep it hidden.
			if(!ExternalControl)
				btnCancelContact.Visible=true;
			if(changes_were_made)
				RefreshFacilityList();
		}

		private void contactControl1_AddEditContactOpened()
		{
			if(!ExternalControl)
				btnCancelContact.Visible=false;
		}

		private void fdMergeSourcePath_PathChanged()
		{
			bMergeSourceEntryChanged=true;
		}

		private void MergeSourceEntryChanged(object sender, EventArgs e)
		{
			bMergeSourceEntryChanged=true;
		}

		public void InitControl()
		{InitControl(false);}

		/// <summary>
		/// Order matters. fac must exist before SetupFacilityListGrid and SetupDDLs query it.
		/// manager is created last, so FillFacilityEntryFromSelectedGridItem and ValidateSelf,
		/// which use it, work only after this has run. With WillControlExternally the facility grid
		/// is never styled or filled.
		/// </summary>
		public void InitControl(bool WillControlExternally)
		{
			fac=new HiTrack_4.BusinessLayer.Facility(MainForm.Session.DataConnection.ConnectString, 
				MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

			HTBLSettings=new HiTrack_4.BusinessLayer.Settings(MainForm.Session.DataConnection.ConnectString, 
				MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

			// Edit buttons start disabled; RefreshFacilityList enables them once a row exists.
			EnableFacilityEditButtons(false);
			if(!WillControlExternally)
				SetupFacilityListGrid();
			SetupDDLs();
			
			ApplyTemplates();

			isFacilityLoaded=true;

			Control[] ControlsToSync=new Control[]{dgdFacilities,dgdMergeSources,chkAdvancedF,contactControl1,fixSystemPersonCtl1};
			manager=SettingsManagerFactory.CreateSettingsManager(120,this,ControlsToSync);
			manager.LoadNewSettings();
		}

		/// <summary>
		/// Opens the merge-source panel for a given facility without going through the grid. With
		/// Close hidden, Add moves to the grid's right edge: at designer sizes Left = 24 + 616 - 96
		/// = 544.
		/// </summary>
		public void ShowMergeSourcesForFacilityExternal(Guid facility_id, string facility_name)
		{
			ExternalControl=true;
			m_FacilityId=facility_id;
			ShowFacilityMergeSourcesUI(true);
			btnAdd.Left=dgdMergeSources.Location.X+dgdMergeSources.Width-btnAdd.Width;
			btnCloseEquip.Visible=false;
			lblMergeSourceTitle.Text="Merge Sources for "+facility_name;
		}

		public void ShowFacilityContactForFacilityExternal(Guid facility_id, string facility_name)
		{
			ExternalControl=true;
			m_FacilityId=facility_id;
			ShowFacilityContactList(true);
			btnCancelContact.Visible=false;
			lblContactTitle.Text="Contacts for "+facility_name;
		}

		public bool FacilityLoaded
		{
			get{
				return isFacilityLoaded;
			}
		}

		/// <summary>
		/// Restyles buttons and labels through the shared templates. It runs after
		/// InitializeComponent, so these colours and fonts replace the designer's.
		/// </summary>
		private void ApplyTemplates()
		{
			CommonFunctions.ApplyButtonTemplate(ref btnAddF);
			CommonFunctions.ApplyButtonTemplate(ref btnSaveMS);
			CommonFunctions.ApplyButtonTemplate(ref btnCancelContact);
			CommonFunctions.ApplyButtonTemplate(ref btnCancelEdit);
			CommonFunctions.ApplyButtonTemplate(ref btnCloseEquip);
			CommonFunctions.ApplyButtonTemplate(ref btnContactInfo);
			CommonFunctions.ApplyButtonTemplate(ref btnEdit);
			CommonFunctions.ApplyButtonTemplate(ref btnMergeSources);
			CommonFunctions.ApplyButtonTemplate(ref btnSaveEdit);
			CommonFunctions.ApplyButtonTemplate(ref btnCancelMS);
			CommonFunctions.ApplyButtonTemplate(ref btnAdd);
			CommonFunctions.ApplyButtonTemplate(ref btnMergeSourceDelete);

			this.BackColor=CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
			
			CommonFunctions.ApplyHeaderLabelTemplate(ref lblContactTitle);
			CommonFunctions.ApplyHeaderLabelTemplate(ref lblEditTitle);
			CommonFunctions.ApplyHeaderLabelTemplate(ref lblMergeSourceTitle);
			
			CommonFunctions.ApplyLabelTemplate(ref label1);
			CommonFunctions.ApplyLabelTemplate(ref label2);
			CommonFunctions.ApplyLabelTemplate(ref label3);
			CommonFunctions.ApplyLabelTemplate(ref label4);
			CommonFunctions.ApplyLabelTemplate(ref label5);
			CommonFunctions.ApplyLabelTemplate(ref label6);
			CommonFunctions.ApplyLabelTemplate(ref label7);
		}

		/// <summary>
		/// Binds five columns by mapping name. NiceVisibility does not come from the database;
		/// RefreshFacilityList adds it as an expression column, and that method is called at the
		/// end here.
		/// </summary>
		private void SetupFacilityListGrid()
		{
			DataGridNoActiveCellColumn[] colsDate = new DataGridNoActiveCellColumn[]{
																						new DataGridNoActiveCellColumn(),
																						new DataGridNoActiveCellColumn(),
																						new DataGridNoActiveCellColumn(),
																						new DataGridNoActiveCellColumn(),
																						new DataGridNoActiveCellColumn()};
			colsDate[0].HeaderText="Facility Name";
			colsDate[0].MappingName="party_name";
			colsDate[0].Width=300;
			colsDate[1].HeaderText="Contact";
			colsDate[1].MappingName="contact";
			colsDate[1].Width=120;
			colsDate[2].HeaderText="Code";
			colsDate[2].MappingName="alt_id";
			colsDate[2].Width=70;
			colsDate[2].NullText="";
			colsDate[3].HeaderText="Show";
			colsDate[3].MappingName="NiceVisibility";
			colsDate[3].Width=70;
			colsDate[4].HeaderText="Protocol";
			colsDate[4].MappingName="Protocol_Used_name";
			colsDate[4].Width=200;

			CommonFunctions.ApplyDataGridTemplate(ref dgdFacilities,colsDate,"Facility");
			// Sorting stays off because handlers read dt.Rows[CurrentRowIndex], and a sorted view
			// would put a different row at that index.
			dgdFacilities.AllowSorting=false;
			dgdFacilities.TableStyles[0].AllowSorting=false;
			RefreshFacilityList();
		}

		private void SetupMergeSourceGrid()
		{
			DataGridNoActiveCellColumn[] colsDate = new DataGridNoActiveCellColumn[]{new DataGridNoActiveCellColumn(),new DataGridNoActiveCellColumn()};
			colsDate[0].HeaderText="Name/Type";
			colsDate[0].MappingName="NiceEquipName";
			colsDate[0].Width=350;
			colsDate[1].HeaderText="Source Path";
			colsDate[1].MappingName="File_Location";
			colsDate[1].Width=170;

			CommonFunctions.ApplyDataGridTemplate(ref dgdMergeSources,colsDate,"Equipment");
			dgdMergeSources.AllowSorting=false;
			dgdMergeSources.TableStyles[0].AllowSorting=false;
		}

		/// <summary>
		/// ValueMember and DisplayMember are set before DataSource, so each combo binds to the
		/// intended columns as soon as its data arrives.
		/// </summary>
		private void SetupDDLs()
		{
			ddlProtocolUsed.ValueMember="id";
			ddlProtocolUsed.DisplayMember="protocol_name";
			ddlFType.ValueMember="code";
			ddlFType.DisplayMember="description";
			ddlFType.DataSource=fac.GetFacilityTypes().Tables[0];
			ddlProtocolUsed.DataSource=fac.GetProtocolDDL().Tables[0];
		}

		/// <summary>
		/// Reloads the facility table, shows a copy of it in the grid and selects the first row.
		/// The edit buttons are enabled only when at least one row came back.
		/// </summary>
		private void RefreshFacilityList()
		{
			//show the wait cursor
			MainForm.ShowUserWaitUI(true);

			DataSet ds=fac.FacilityList();

			DataTable dtCheck;
			dtCheck=ds.Tables["Facility"];

			// Expression column that maps a null or zero visibility to 'No' and any other value to
			// 'Yes'; for example, 1 gives 'Yes'. The Contains check stops it being added twice to
			// the same table.
			if(!dtCheck.Columns.Contains("NiceVisibility"))
				dtCheck.Columns.Add("NiceVisibility",System.Type.GetType("System.String"),"iif(isnull(visibility,0)=0,'No','Yes')");

			dgdFacilities.DataSource=null;

			// Mono's DataGrid does not follow the refill of the table it shows (its current cell
			// stays on the first row): it shows a copy of each load.
			dgdFacilities.DataSource=dtCheck.Copy();
			if(dtCheck.Rows.Count>0)
			{
				// Any failure while moving the selection is ignored. The grid still shows the
				// rows, and the edit buttons keep their previous state.
				try
				{
					dgdFacilities.UnSelect(dgdFacilities.CurrentRowIndex);
					dgdFacilities.CurrentRowIndex=0;
					dgdFacilities.Select(0);
					EnableFacilityEditButtons(true);
				}
				catch{}
			}
			else
			{
				EnableFacilityEditButtons(false);
			}

			dgdFacilities.Refresh();
			MainForm.ShowUserWaitUI(false);
		}
		#region Component Designer generated code

		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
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

		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FacilityMaint));
			this.pnlFacilityList = new System.Windows.Forms.Panel();
			this.panel1 = new System.Windows.Forms.Panel();
			this.btnEdit = new System.Windows.Forms.Button();
			this.btnAddF = new System.Windows.Forms.Button();
			this.btnMergeSources = new System.Windows.Forms.Button();
			this.btnContactInfo = new System.Windows.Forms.Button();
			this.dgdFacilities = new System.Windows.Forms.DataGrid();
			this.pnlContactInfo = new System.Windows.Forms.Panel();
			this.label10 = new System.Windows.Forms.Label();
			this.btnCancelContact = new System.Windows.Forms.Button();
			this.lblContactTitle = new System.Windows.Forms.Label();
			this.pnlMergeSources = new System.Windows.Forms.Panel();
			this.gbxAddEditMS = new System.Windows.Forms.GroupBox();
			this.lblMergeSourceID = new System.Windows.Forms.Label();
			this.btnMergeSourceDelete = new System.Windows.Forms.Button();
			this.txtSourceName = new System.Windows.Forms.TextBox();
			this.label6 = new System.Windows.Forms.Label();
			this.label7 = new System.Windows.Forms.Label();
			this.label5 = new System.Windows.Forms.Label();
			this.ddlEquipType = new System.Windows.Forms.ComboBox();
			this.btnSaveMS = new System.Windows.Forms.Button();
			this.btnCancelMS = new System.Windows.Forms.Button();
			this.lblMergeSourceTitle = new System.Windows.Forms.Label();
			this.btnCloseEquip = new System.Windows.Forms.Button();
			this.dgdMergeSources = new System.Windows.Forms.DataGrid();
			this.btnAdd = new System.Windows.Forms.Button();
			this.pnlFacilityEdit = new System.Windows.Forms.Panel();
			this.groupBox1 = new System.Windows.Forms.GroupBox();
			this.pictAdvancedDetails = new System.Windows.Forms.PictureBox();
			this.lblEditTitle = new System.Windows.Forms.Label();
			this.btnShowHelp = new System.Windows.Forms.Button();
			this.pnlFMaintButtons = new System.Windows.Forms.Panel();
			this.btnCancelEdit = new System.Windows.Forms.Button();
			this.btnSaveEdit = new System.Windows.Forms.Button();
			this.label4 = new System.Windows.Forms.Label();
			this.chkAdvancedF = new System.Windows.Forms.CheckBox();
			this.label3 = new System.Windows.Forms.Label();
			this.gbxAdvancedF = new System.Windows.Forms.GroupBox();
			this.txtID = new System.Windows.Forms.TextBox();
			this.label9 = new System.Windows.Forms.Label();
			this.label2 = new System.Windows.Forms.Label();
			this.lblProtocolInfo = new System.Windows.Forms.Label();
			this.txtFacilityName = new System.Windows.Forms.TextBox();
			this.label1 = new System.Windows.Forms.Label();
			this.txtAltID = new System.Windows.Forms.TextBox();
			this.ddlProtocolUsed = new System.Windows.Forms.ComboBox();
			this.chkShowInList = new System.Windows.Forms.CheckBox();
			this.ddlFType = new System.Windows.Forms.ComboBox();
			this.label8 = new System.Windows.Forms.Label();
			this.fixSystemPersonCtl1 = new FixSystemPersonCtl();
			this.contactControl1 = new HiTrack_4_Win_PL.Controls.Contact.ContactControl();
			this.fdMergeSourcePath = new FolderDialog();
			this.pnlFacilityList.SuspendLayout();
			this.panel1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.dgdFacilities)).BeginInit();
			this.pnlContactInfo.SuspendLayout();
			this.pnlMergeSources.SuspendLayout();
			this.gbxAddEditMS.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.dgdMergeSources)).BeginInit();
			this.pnlFacilityEdit.SuspendLayout();
			this.groupBox1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.pictAdvancedDetails)).BeginInit();
			this.pnlFMaintButtons.SuspendLayout();
			this.gbxAdvancedF.SuspendLayout();
			this.SuspendLayout();
			// 
			// pnlFacilityList
			// 
			this.pnlFacilityList.Controls.Add(this.panel1);
			this.pnlFacilityList.Controls.Add(this.dgdFacilities);
			this.pnlFacilityList.Location = new System.Drawing.Point(0, 0);
			this.pnlFacilityList.Name = "pnlFacilityList";
			this.pnlFacilityList.Size = new System.Drawing.Size(710, 750);
			this.pnlFacilityList.TabIndex = 0;
			// 
			// panel1
			// 
			this.panel1.Controls.Add(this.btnEdit);
			this.panel1.Controls.Add(this.btnAddF);
			this.panel1.Controls.Add(this.btnMergeSources);
			this.panel1.Controls.Add(this.btnContactInfo);
			this.panel1.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.panel1.Location = new System.Drawing.Point(0, 726);
			this.panel1.Name = "panel1";
			this.panel1.Size = new System.Drawing.Size(710, 24);
			this.panel1.TabIndex = 5;
			// 
			// btnEdit
			// 
			this.btnEdit.Location = new System.Drawing.Point(104, 0);
			this.btnEdit.Name = "btnEdit";
			this.btnEdit.Size = new System.Drawing.Size(88, 24);
			this.btnEdit.TabIndex = 2;
			this.btnEdit.Text = "Edit";
			this.btnEdit.Click += new System.EventHandler(this.btnEdit_Click);
			// 
			// btnAddF
			// 
			this.btnAddF.Location = new System.Drawing.Point(8, 0);
			this.btnAddF.Name = "btnAddF";
			this.btnAddF.Size = new System.Drawing.Size(80, 24);
			this.btnAddF.TabIndex = 1;
			this.btnAddF.Text = "Add";
			this.btnAddF.Click += new System.EventHandler(this.btnAddF_Click);
			// 
			// btnMergeSources
			// 
			this.btnMergeSources.Location = new System.Drawing.Point(216, 0);
			this.btnMergeSources.Name = "btnMergeSources";
			this.btnMergeSources.Size = new System.Drawing.Size(96, 24);
			this.btnMergeSources.TabIndex = 3;
			this.btnMergeSources.Text = "Merge Sources";
			this.btnMergeSources.Click += new System.EventHandler(this.btnMergeSources_Click);
			// 
			// btnContactInfo
			// 
			this.btnContactInfo.Location = new System.Drawing.Point(336, 0);
			this.btnContactInfo.Name = "btnContactInfo";
			this.btnContactInfo.Size = new System.Drawing.Size(88, 24);
			this.btnContactInfo.TabIndex = 4;
			this.btnContactInfo.Text = "Contact Info";
			this.btnContactInfo.Click += new System.EventHandler(this.btnContactInfo_Click);
			// 
			// dgdFacilities
			// 
			this.dgdFacilities.DataMember = "";
			this.dgdFacilities.HeaderForeColor = System.Drawing.SystemColors.ControlText;
			this.dgdFacilities.Location = new System.Drawing.Point(8, 8);
			this.dgdFacilities.Name = "dgdFacilities";
			this.dgdFacilities.Size = new System.Drawing.Size(700, 312);
			this.dgdFacilities.TabIndex = 0;
			this.dgdFacilities.KeyDown += new System.Windows.Forms.KeyEventHandler(this.dgdFacilities_KeyDown);
			// 
			// pnlContactInfo
			// 
			this.pnlContactInfo.Controls.Add(this.label10);
			this.pnlContactInfo.Controls.Add(this.btnCancelContact);
			this.pnlContactInfo.Controls.Add(this.lblContactTitle);
			this.pnlContactInfo.Controls.Add(this.contactControl1);
			this.pnlContactInfo.Location = new System.Drawing.Point(680, 8);
			this.pnlContactInfo.Name = "pnlContactInfo";
			this.pnlContactInfo.Size = new System.Drawing.Size(806, 579);
			this.pnlContactInfo.TabIndex = 2;
			this.pnlContactInfo.Visible = false;
			// 
			// label10
			// 
			this.label10.Font = new System.Drawing.Font("Arial", 10F);
			this.label10.ForeColor = System.Drawing.Color.Black;
			this.label10.Location = new System.Drawing.Point(52, 32);
			this.label10.Name = "label10";
			this.label10.Size = new System.Drawing.Size(620, 24);
			this.label10.TabIndex = 12;
			this.label10.Text = "Primary Contact will be used as the default Letter signature for this Facility.";
			// 
			// btnCancelContact
			// 
			this.btnCancelContact.Location = new System.Drawing.Point(632, 537);
			this.btnCancelContact.Name = "btnCancelContact";
			this.btnCancelContact.Size = new System.Drawing.Size(96, 24);
			this.btnCancelContact.TabIndex = 8;
			this.btnCancelContact.Text = "Close";
			this.btnCancelContact.VisibleChanged += new System.EventHandler(this.btnCancelContact_VisibleChanged);
			this.btnCancelContact.Click += new System.EventHandler(this.btnCancelContact_Click);
			// 
			// lblContactTitle
			// 
			this.lblContactTitle.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.lblContactTitle.ForeColor = System.Drawing.Color.Black;
			this.lblContactTitle.Location = new System.Drawing.Point(160, 8);
			this.lblContactTitle.Name = "lblContactTitle";
			this.lblContactTitle.Size = new System.Drawing.Size(456, 24);
			this.lblContactTitle.TabIndex = 10;
			this.lblContactTitle.Text = "Contact For ";
			this.lblContactTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			// 
			// pnlMergeSources
			// 
			this.pnlMergeSources.Controls.Add(this.gbxAddEditMS);
			this.pnlMergeSources.Controls.Add(this.lblMergeSourceTitle);
			this.pnlMergeSources.Controls.Add(this.btnCloseEquip);
			this.pnlMergeSources.Controls.Add(this.dgdMergeSources);
			this.pnlMergeSources.Controls.Add(this.btnAdd);
			this.pnlMergeSources.Location = new System.Drawing.Point(680, 336);
			this.pnlMergeSources.Name = "pnlMergeSources";
			this.pnlMergeSources.Size = new System.Drawing.Size(672, 376);
			this.pnlMergeSources.TabIndex = 3;
			this.pnlMergeSources.Visible = false;
			// 
			// gbxAddEditMS
			// 
			this.gbxAddEditMS.Controls.Add(this.lblMergeSourceID);
			this.gbxAddEditMS.Controls.Add(this.btnMergeSourceDelete);
			this.gbxAddEditMS.Controls.Add(this.txtSourceName);
			this.gbxAddEditMS.Controls.Add(this.label6);
			this.gbxAddEditMS.Controls.Add(this.label7);
			this.gbxAddEditMS.Controls.Add(this.label5);
			this.gbxAddEditMS.Controls.Add(this.ddlEquipType);
			this.gbxAddEditMS.Controls.Add(this.btnSaveMS);
			this.gbxAddEditMS.Controls.Add(this.btnCancelMS);
			this.gbxAddEditMS.Controls.Add(this.fdMergeSourcePath);
			this.gbxAddEditMS.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.gbxAddEditMS.ForeColor = System.Drawing.Color.Black;
			this.gbxAddEditMS.Location = new System.Drawing.Point(24, 232);
			this.gbxAddEditMS.Name = "gbxAddEditMS";
			this.gbxAddEditMS.Size = new System.Drawing.Size(616, 136);
			this.gbxAddEditMS.TabIndex = 12;
			this.gbxAddEditMS.TabStop = false;
			this.gbxAddEditMS.Text = "Add a Merge Source";
			this.gbxAddEditMS.Visible = false;
			// 
			// lblMergeSourceID
			// 
			this.lblMergeSourceID.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.lblMergeSourceID.ForeColor = System.Drawing.Color.Black;
			this.lblMergeSourceID.Location = new System.Drawing.Point(526, 16);
			this.lblMergeSourceID.Name = "lblMergeSourceID";
			this.lblMergeSourceID.Size = new System.Drawing.Size(79, 46);
			this.lblMergeSourceID.TabIndex = 8;
			this.lblMergeSourceID.Text = "ID:";
			this.lblMergeSourceID.TextAlign = System.Drawing.ContentAlignment.TopRight;
			this.lblMergeSourceID.Visible = false;
			// 
			// btnMergeSourceDelete
			// 
			this.btnMergeSourceDelete.Location = new System.Drawing.Point(28, 103);
			this.btnMergeSourceDelete.Name = "btnMergeSourceDelete";
			this.btnMergeSourceDelete.Size = new System.Drawing.Size(72, 24);
			this.btnMergeSourceDelete.TabIndex = 6;
			this.btnMergeSourceDelete.Text = "Delete";
			this.btnMergeSourceDelete.Click += new System.EventHandler(this.btnMergeSourceDelete_Click);
			// 
			// txtSourceName
			// 
			this.txtSourceName.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.txtSourceName.Location = new System.Drawing.Point(138, 44);
			this.txtSourceName.MaxLength = 50;
			this.txtSourceName.Name = "txtSourceName";
			this.txtSourceName.Size = new System.Drawing.Size(256, 22);
			this.txtSourceName.TabIndex = 2;
			// 
			// label6
			// 
			this.label6.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label6.ForeColor = System.Drawing.Color.Black;
			this.label6.Location = new System.Drawing.Point(43, 22);
			this.label6.Name = "label6";
			this.label6.Size = new System.Drawing.Size(92, 16);
			this.label6.TabIndex = 7;
			this.label6.Text = "Type of Data:";
			// 
			// label7
			// 
			this.label7.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label7.ForeColor = System.Drawing.Color.Black;
			this.label7.Location = new System.Drawing.Point(18, 72);
			this.label7.Name = "label7";
			this.label7.Size = new System.Drawing.Size(120, 16);
			this.label7.TabIndex = 7;
			this.label7.Text = "Source File Path:";
			// 
			// label5
			// 
			this.label5.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label5.ForeColor = System.Drawing.Color.Black;
			this.label5.Location = new System.Drawing.Point(37, 46);
			this.label5.Name = "label5";
			this.label5.Size = new System.Drawing.Size(104, 16);
			this.label5.TabIndex = 7;
			this.label5.Text = "Source Name:";
			// 
			// ddlEquipType
			// 
			this.ddlEquipType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ddlEquipType.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.ddlEquipType.Location = new System.Drawing.Point(138, 16);
			this.ddlEquipType.Name = "ddlEquipType";
			this.ddlEquipType.Size = new System.Drawing.Size(382, 24);
			this.ddlEquipType.TabIndex = 1;
			// 
			// btnSaveMS
			// 
			this.btnSaveMS.Location = new System.Drawing.Point(333, 103);
			this.btnSaveMS.Name = "btnSaveMS";
			this.btnSaveMS.Size = new System.Drawing.Size(96, 24);
			this.btnSaveMS.TabIndex = 4;
			this.btnSaveMS.Text = "&Save";
			this.btnSaveMS.Click += new System.EventHandler(this.btnSaveMS_Click);
			// 
			// btnCancelMS
			// 
			this.btnCancelMS.Location = new System.Drawing.Point(445, 103);
			this.btnCancelMS.Name = "btnCancelMS";
			this.btnCancelMS.Size = new System.Drawing.Size(96, 24);
			this.btnCancelMS.TabIndex = 5;
			this.btnCancelMS.Text = "&Cancel";
			this.btnCancelMS.Click += new System.EventHandler(this.btnCancelMS_Click);
			// 
			// lblMergeSourceTitle
			// 
			this.lblMergeSourceTitle.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.lblMergeSourceTitle.ForeColor = System.Drawing.Color.Black;
			this.lblMergeSourceTitle.Location = new System.Drawing.Point(16, 8);
			this.lblMergeSourceTitle.Name = "lblMergeSourceTitle";
			this.lblMergeSourceTitle.Size = new System.Drawing.Size(632, 24);
			this.lblMergeSourceTitle.TabIndex = 10;
			this.lblMergeSourceTitle.Text = "Merge Sources for ";
			this.lblMergeSourceTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			// 
			// btnCloseEquip
			// 
			this.btnCloseEquip.Location = new System.Drawing.Point(456, 328);
			this.btnCloseEquip.Name = "btnCloseEquip";
			this.btnCloseEquip.Size = new System.Drawing.Size(96, 24);
			this.btnCloseEquip.TabIndex = 9;
			this.btnCloseEquip.Text = "Cl&ose";
			this.btnCloseEquip.Click += new System.EventHandler(this.btnCloseEquip_Click);
			// 
			// dgdMergeSources
			// 
			this.dgdMergeSources.DataMember = "";
			this.dgdMergeSources.HeaderForeColor = System.Drawing.SystemColors.ControlText;
			this.dgdMergeSources.Location = new System.Drawing.Point(24, 40);
			this.dgdMergeSources.Name = "dgdMergeSources";
			this.dgdMergeSources.Size = new System.Drawing.Size(616, 176);
			this.dgdMergeSources.TabIndex = 0;
			// 
			// btnAdd
			// 
			this.btnAdd.Location = new System.Drawing.Point(352, 328);
			this.btnAdd.Name = "btnAdd";
			this.btnAdd.Size = new System.Drawing.Size(96, 24);
			this.btnAdd.TabIndex = 9;
			this.btnAdd.Text = "&Add";
			this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
			// 
			// pnlFacilityEdit
			// 
			this.pnlFacilityEdit.Controls.Add(this.fixSystemPersonCtl1);
			this.pnlFacilityEdit.Controls.Add(this.groupBox1);
			this.pnlFacilityEdit.Location = new System.Drawing.Point(8, 196);
			this.pnlFacilityEdit.Name = "pnlFacilityEdit";
			this.pnlFacilityEdit.Size = new System.Drawing.Size(808, 474);
			this.pnlFacilityEdit.TabIndex = 1;
			this.pnlFacilityEdit.Visible = false;
			// 
			// groupBox1
			// 
			this.groupBox1.Controls.Add(this.pictAdvancedDetails);
			this.groupBox1.Controls.Add(this.lblEditTitle);
			this.groupBox1.Controls.Add(this.btnShowHelp);
			this.groupBox1.Controls.Add(this.pnlFMaintButtons);
			this.groupBox1.Controls.Add(this.label4);
			this.groupBox1.Controls.Add(this.chkAdvancedF);
			this.groupBox1.Controls.Add(this.label3);
			this.groupBox1.Controls.Add(this.gbxAdvancedF);
			this.groupBox1.Controls.Add(this.label2);
			this.groupBox1.Controls.Add(this.lblProtocolInfo);
			this.groupBox1.Controls.Add(this.txtFacilityName);
			this.groupBox1.Controls.Add(this.label1);
			this.groupBox1.Controls.Add(this.txtAltID);
			this.groupBox1.Controls.Add(this.ddlProtocolUsed);
			this.groupBox1.Controls.Add(this.chkShowInList);
			this.groupBox1.Controls.Add(this.ddlFType);
			this.groupBox1.Controls.Add(this.label8);
			this.groupBox1.Location = new System.Drawing.Point(4, 8);
			this.groupBox1.Name = "groupBox1";
			this.groupBox1.Size = new System.Drawing.Size(710, 244);
			this.groupBox1.TabIndex = 17;
			this.groupBox1.TabStop = false;
			this.groupBox1.Text = "Facility Details";
			this.groupBox1.Enter += new System.EventHandler(this.groupBox1_Enter);
			this.groupBox1.Leave += new System.EventHandler(this.groupBox1_Leave);
			// 
			// pictAdvancedDetails
			// 
			this.pictAdvancedDetails.Image = ((System.Drawing.Image)(resources.GetObject("pictAdvancedDetails.Image")));
			this.pictAdvancedDetails.Location = new System.Drawing.Point(6, 220);
			this.pictAdvancedDetails.Name = "pictAdvancedDetails";
			this.pictAdvancedDetails.Size = new System.Drawing.Size(18, 18);
			this.pictAdvancedDetails.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage;
			this.pictAdvancedDetails.TabIndex = 17;
			this.pictAdvancedDetails.TabStop = false;
			this.pictAdvancedDetails.Click += new System.EventHandler(this.pictAdvancedDetails_Click);
			// 
			// lblEditTitle
			// 
			this.lblEditTitle.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.lblEditTitle.ForeColor = System.Drawing.Color.Black;
			this.lblEditTitle.Location = new System.Drawing.Point(13, 20);
			this.lblEditTitle.Name = "lblEditTitle";
			this.lblEditTitle.Size = new System.Drawing.Size(689, 24);
			this.lblEditTitle.TabIndex = 10;
			this.lblEditTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			// 
			// btnShowHelp
			// 
			this.btnShowHelp.BackgroundImage = global::HiTrack_4_Win_PL.Properties.Resources.HelpIcon;
			this.btnShowHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center;
			this.btnShowHelp.Cursor = System.Windows.Forms.Cursors.Hand;
			this.btnShowHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.btnShowHelp.Location = new System.Drawing.Point(418, 111);
			this.btnShowHelp.Name = "btnShowHelp";
			this.btnShowHelp.Size = new System.Drawing.Size(22, 22);
			this.btnShowHelp.TabIndex = 16;
			this.btnShowHelp.UseVisualStyleBackColor = true;
			this.btnShowHelp.Click += new System.EventHandler(this.btnShowHelp_Click);
			// 
			// pnlFMaintButtons
			// 
			this.pnlFMaintButtons.Controls.Add(this.btnCancelEdit);
			this.pnlFMaintButtons.Controls.Add(this.btnSaveEdit);
			this.pnlFMaintButtons.Location = new System.Drawing.Point(457, 201);
			this.pnlFMaintButtons.Name = "pnlFMaintButtons";
			this.pnlFMaintButtons.Size = new System.Drawing.Size(212, 37);
			this.pnlFMaintButtons.TabIndex = 15;
			// 
			// btnCancelEdit
			// 
			this.btnCancelEdit.Location = new System.Drawing.Point(104, 5);
			this.btnCancelEdit.Name = "btnCancelEdit";
			this.btnCancelEdit.Size = new System.Drawing.Size(86, 24);
			this.btnCancelEdit.TabIndex = 6;
			this.btnCancelEdit.Text = "Cancel";
			this.btnCancelEdit.Click += new System.EventHandler(this.btnCancelEdit_Click);
			// 
			// btnSaveEdit
			// 
			this.btnSaveEdit.Location = new System.Drawing.Point(10, 5);
			this.btnSaveEdit.Name = "btnSaveEdit";
			this.btnSaveEdit.Size = new System.Drawing.Size(86, 24);
			this.btnSaveEdit.TabIndex = 5;
			this.btnSaveEdit.Text = "Save";
			this.btnSaveEdit.Click += new System.EventHandler(this.btnSaveEdit_Click);
			// 
			// label4
			// 
			this.label4.AutoSize = true;
			this.label4.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label4.ForeColor = System.Drawing.Color.Black;
			this.label4.Location = new System.Drawing.Point(54, 145);
			this.label4.Name = "label4";
			this.label4.Size = new System.Drawing.Size(71, 16);
			this.label4.TabIndex = 7;
			this.label4.Text = "Protocol:";
			// 
			// chkAdvancedF
			// 
			this.chkAdvancedF.BackColor = System.Drawing.Color.Transparent;
			this.chkAdvancedF.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.chkAdvancedF.ForeColor = System.Drawing.Color.Black;
			this.chkAdvancedF.Location = new System.Drawing.Point(466, 46);
			this.chkAdvancedF.Name = "chkAdvancedF";
			this.chkAdvancedF.Size = new System.Drawing.Size(108, 22);
			this.chkAdvancedF.TabIndex = 2;
			this.chkAdvancedF.Text = "Advanced:";
			this.chkAdvancedF.UseVisualStyleBackColor = false;
			this.chkAdvancedF.CheckedChanged += new System.EventHandler(this.chkAdvancedF_CheckedChanged);
			// 
			// label3
			// 
			this.label3.AutoSize = true;
			this.label3.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label3.ForeColor = System.Drawing.Color.Black;
			this.label3.Location = new System.Drawing.Point(81, 114);
			this.label3.Name = "label3";
			this.label3.Size = new System.Drawing.Size(44, 16);
			this.label3.TabIndex = 7;
			this.label3.Text = "Type:";
			// 
			// gbxAdvancedF
			// 
			this.gbxAdvancedF.Controls.Add(this.txtID);
			this.gbxAdvancedF.Controls.Add(this.label9);
			this.gbxAdvancedF.Location = new System.Drawing.Point(466, 74);
			this.gbxAdvancedF.Name = "gbxAdvancedF";
			this.gbxAdvancedF.Size = new System.Drawing.Size(212, 100);
			this.gbxAdvancedF.TabIndex = 14;
			this.gbxAdvancedF.TabStop = false;
			// 
			// txtID
			// 
			this.txtID.Location = new System.Drawing.Point(30, 13);
			this.txtID.Multiline = true;
			this.txtID.Name = "txtID";
			this.txtID.Size = new System.Drawing.Size(173, 74);
			this.txtID.TabIndex = 0;
			// 
			// label9
			// 
			this.label9.AutoSize = true;
			this.label9.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label9.ForeColor = System.Drawing.Color.Black;
			this.label9.Location = new System.Drawing.Point(6, 15);
			this.label9.Name = "label9";
			this.label9.Size = new System.Drawing.Size(26, 16);
			this.label9.TabIndex = 7;
			this.label9.Text = "ID:";
			// 
			// label2
			// 
			this.label2.AutoSize = true;
			this.label2.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label2.ForeColor = System.Drawing.Color.Black;
			this.label2.Location = new System.Drawing.Point(71, 83);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(54, 16);
			this.label2.TabIndex = 7;
			this.label2.Text = "Code*:";
			// 
			// lblProtocolInfo
			// 
			this.lblProtocolInfo.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblProtocolInfo.ForeColor = System.Drawing.Color.Black;
			this.lblProtocolInfo.Location = new System.Drawing.Point(123, 176);
			this.lblProtocolInfo.Name = "lblProtocolInfo";
			this.lblProtocolInfo.Size = new System.Drawing.Size(314, 65);
			this.lblProtocolInfo.TabIndex = 11;
			this.lblProtocolInfo.Text = "label8";
			// 
			// txtFacilityName
			// 
			this.txtFacilityName.Font = new System.Drawing.Font("Arial", 10F);
			this.txtFacilityName.Location = new System.Drawing.Point(125, 47);
			this.txtFacilityName.MaxLength = 100;
			this.txtFacilityName.Name = "txtFacilityName";
			this.txtFacilityName.Size = new System.Drawing.Size(312, 23);
			this.txtFacilityName.TabIndex = 0;
			// 
			// label1
			// 
			this.label1.AutoSize = true;
			this.label1.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label1.ForeColor = System.Drawing.Color.Black;
			this.label1.Location = new System.Drawing.Point(21, 52);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(104, 16);
			this.label1.TabIndex = 7;
			this.label1.Text = "Facility Name:";
			// 
			// txtAltID
			// 
			this.txtAltID.Font = new System.Drawing.Font("Arial", 10F);
			this.txtAltID.Location = new System.Drawing.Point(125, 80);
			this.txtAltID.MaxLength = 3;
			this.txtAltID.Name = "txtAltID";
			this.txtAltID.Size = new System.Drawing.Size(40, 23);
			this.txtAltID.TabIndex = 1;
			// 
			// ddlProtocolUsed
			// 
			this.ddlProtocolUsed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ddlProtocolUsed.Font = new System.Drawing.Font("Arial", 10F);
			this.ddlProtocolUsed.Location = new System.Drawing.Point(125, 140);
			this.ddlProtocolUsed.Name = "ddlProtocolUsed";
			this.ddlProtocolUsed.Size = new System.Drawing.Size(312, 24);
			this.ddlProtocolUsed.TabIndex = 4;
			this.ddlProtocolUsed.SelectedIndexChanged += new System.EventHandler(this.ddlProtocolUsed_SelectedIndexChanged);
			// 
			// chkShowInList
			// 
			this.chkShowInList.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.chkShowInList.ForeColor = System.Drawing.Color.Black;
			this.chkShowInList.Location = new System.Drawing.Point(356, 110);
			this.chkShowInList.Name = "chkShowInList";
			this.chkShowInList.Size = new System.Drawing.Size(69, 24);
			this.chkShowInList.TabIndex = 2;
			this.chkShowInList.Text = "Show";
			// 
			// ddlFType
			// 
			this.ddlFType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ddlFType.Font = new System.Drawing.Font("Arial", 10F);
			this.ddlFType.Location = new System.Drawing.Point(125, 110);
			this.ddlFType.Name = "ddlFType";
			this.ddlFType.Size = new System.Drawing.Size(201, 24);
			this.ddlFType.TabIndex = 3;
			// 
			// label8
			// 
			this.label8.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.label8.ForeColor = System.Drawing.Color.Black;
			this.label8.Location = new System.Drawing.Point(172, 84);
			this.label8.Name = "label8";
			this.label8.Size = new System.Drawing.Size(289, 33);
			this.label8.TabIndex = 11;
			this.label8.Text = "*Used to match Screening Equipment and version 3.5 data.";
			// 
			// fixSystemPersonCtl1
			// 
			this.fixSystemPersonCtl1.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(241)), ((System.Byte)(225)));
			this.fixSystemPersonCtl1.ForeColor = System.Drawing.Color.Black;
			this.fixSystemPersonCtl1.Location = new System.Drawing.Point(4, 268);
			this.fixSystemPersonCtl1.Margin = new System.Windows.Forms.Padding(0);
			this.fixSystemPersonCtl1.Name = "fixSystemPersonCtl1";
			this.fixSystemPersonCtl1.Size = new System.Drawing.Size(710, 171);
			this.fixSystemPersonCtl1.TabIndex = 18;
			// 
			// contactControl1
			// 
			this.contactControl1.Location = new System.Drawing.Point(40, 52);
			this.contactControl1.Name = "contactControl1";
			this.contactControl1.Size = new System.Drawing.Size(741, 560);
			this.contactControl1.TabIndex = 4;
			// 
			// fdMergeSourcePath
			// 
			this.fdMergeSourcePath.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(241)), ((System.Byte)(225)));
			this.fdMergeSourcePath.Location = new System.Drawing.Point(137, 70);
			this.fdMergeSourcePath.Name = "fdMergeSourcePath";
			this.fdMergeSourcePath.Path = "";
			this.fdMergeSourcePath.Size = new System.Drawing.Size(404, 26);
			this.fdMergeSourcePath.TabIndex = 3;
			// 
			// FacilityMaint
			// 
			this.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(241)), ((System.Byte)(225)));
			this.Controls.Add(this.pnlFacilityEdit);
			this.Controls.Add(this.pnlFacilityList);
			this.Controls.Add(this.pnlContactInfo);
			this.Controls.Add(this.pnlMergeSources);
			this.Name = "FacilityMaint";
			this.Size = new System.Drawing.Size(1420, 750);
			this.pnlFacilityList.ResumeLayout(false);
			this.panel1.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.dgdFacilities)).EndInit();
			this.pnlContactInfo.ResumeLayout(false);
			this.pnlMergeSources.ResumeLayout(false);
			this.gbxAddEditMS.ResumeLayout(false);
			this.gbxAddEditMS.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.dgdMergeSources)).EndInit();
			this.pnlFacilityEdit.ResumeLayout(false);
			this.groupBox1.ResumeLayout(false);
			this.groupBox1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.pictAdvancedDetails)).EndInit();
			this.pnlFMaintButtons.ResumeLayout(false);
			this.gbxAdvancedF.ResumeLayout(false);
			this.gbxAdvancedF.PerformLayout();
			this.ResumeLayout(false);

		}
		#endregion

		/// <summary>
		/// Opens an empty form in Add mode. The ID box becomes editable so the Advanced section can
		/// supply a Guid, and the system-person control is hidden.
		/// </summary>
		private void btnAddF_Click(object sender, System.EventArgs e)
		{
			mode=SAVE_MODE.Add;
			ShowFacilityEntryUI(true);
			lblEditTitle.Text="Add a new Facility";
			
			txtID.ReadOnly=false;
			txtFacilityName.Focus();
			fixSystemPersonCtl1.Visible=false;

			txtFacilityName.Focus();
		}

		/// <summary>
		/// Swaps between the grid and the facility form. On show, the form is moved onto the list's
		/// position and cleared, so callers that load a row must do so afterwards. In both cases
		/// the Advanced box is unticked and hidden.
		/// </summary>
		private void ShowFacilityEntryUI(bool show)
		{
			ShowBrowseUI(!show);
			pnlFacilityEdit.Visible=show;
			if(show)
			{
				pnlFacilityEdit.Top=pnlFacilityList.Top;
				pnlFacilityEdit.Left=pnlFacilityList.Left;
				ClearFacilityEntryUI();
			}
			pnlFacilityEdit.Refresh();
			chkAdvancedF.Checked=false;
			pnlContactInfo.Visible=!show;
			ShowAdvancedFacilityDetails(false);
		}

		/// <summary>
		/// Merge sources are reloaded for m_FacilityId each time the panel opens, so that id must
		/// be set first.
		/// </summary>
		private void ShowFacilityMergeSourcesUI(bool show)
		{
			ShowBrowseUI(!show);
			if(show)
			{
				pnlMergeSources.Top=pnlFacilityList.Top;
				pnlMergeSources.Left=pnlFacilityList.Left;
				FillMergeSourcesForfacility();
			}
			pnlMergeSources.Visible=show;
			pnlContactInfo.Visible=!show;
			
			pnlMergeSources.Refresh();
		}

		/// <summary>
		/// On show, contacts for m_FacilityId are loaded and checked for exactly one primary
		/// contact. A failed check only warns; the panel still opens.
		/// </summary>
		private void ShowFacilityContactList(bool show)
		{
			ShowBrowseUI(!show);
			if(show)
			{
				pnlContactInfo.Top=pnlFacilityList.Top;
				pnlContactInfo.Left=pnlFacilityList.Left;
			}
			pnlContactInfo.Visible=show;
			if(show)
			{
				contactControl1.LoadData(Contact.RELATION_MODE.FACILITY,m_FacilityId);
				if(!contactControl1.JustOnePCsSelected())
					MessageBox.Show("Warning: Each Facility should have one Primary Contact.");
				pnlContactInfo.Focus();
			}
		}

		/// <summary>
		/// The Equipment object and grid columns are created on first use only. Every call then
		/// reloads the rows for m_FacilityId and rebinds the type drop-down.
		/// </summary>
		private void FillMergeSourcesForfacility()
		{
			if(msources==null)
			{
				msources=new Equipment(MainForm.Session.DataConnection.ConnectString,
					MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
				SetupMergeSourceGrid();
			}

			msources.LoadData(m_FacilityId);
			dsequip=(EquipmentDataSet)msources.MyDataSet();
			// Mono's DataGrid follows neither the refill of the table it shows nor a row a save adds
			// to it (no rows shown, a click that fails or stays on the first row), and on a click
			// into an empty list edits a new row: it shows a copy of each load, with no new row.
			DataView sources=new DataView(dsequip.Equipment.Copy());
			sources.AllowNew=false;
			dgdMergeSources.DataSource=sources;
			ddlEquipType.ValueMember="id";
			ddlEquipType.DisplayMember="Equip_Type_Name";
			ddlEquipType.DataSource=dsequip.Equipment_Type;
			// Reset last, because rebinding the type list can raise SelectedIndexChanged, which
			// marks the form dirty.
			bMergeSourceEntryChanged=false;
		}

		/// <summary>
		/// Copies the current grid row into the form. The row is read from dsequip rather than from
		/// the grid's copy. A null path shows as an empty path.
		/// </summary>
		private void FillMergeSourceEntry()
		{
			m_merge_source_id=0;
			if(dgdMergeSources.CurrentRowIndex>-1)
			{
				DataRow row=dsequip.Equipment.Rows[dgdMergeSources.CurrentRowIndex];
				if(row!=null)
				{
					if(!row.IsNull("File_Location"))
					{
						fdMergeSourcePath.Path=(string)row["File_Location"];
					}
					else
					{
						fdMergeSourcePath.Path="";
					}
					txtSourceName.Text=(string)row["EquipmentName"];
					m_merge_source_id=(int)row["ID"];
					ddlEquipType.SelectedValue= row["Equipment_Type"];
					lblMergeSourceID.Text="ID:"+m_merge_source_id.ToString();
				}
				// Cleared after filling, since setting the name and type fires the change handlers
				// that set it.
				bMergeSourceEntryChanged=false;
			}

		}

		/// <summary>
		/// Shows or hides the grid and sets the contact panel to the opposite state; callers then
		/// set the contact panel again as needed.
		/// </summary>
		private void ShowBrowseUI(bool show)
		{
			pnlFacilityList.Visible=show;
			pnlContactInfo.Visible=!show;

		}

		/// <summary>
		/// Returns whether the host may move away. A failed contact validation blocks first. Next,
		/// either unsaved facility edits (form shown and manager reports pending changes) or an
		/// unsaved merge-source form raise a prompt. Yes saves and returns the save's result, No
		/// discards and returns true, and any other answer returns false. At most one of the two
		/// prompts is shown.
		/// </summary>
		internal bool ValidateSelf()
		{
			if(pnlContactInfo.Visible)
			{
				if(! contactControl1.Validation())
				{
					return false;
				}
			}

			if(btnSaveEdit.Visible && manager.PendingChanges)
			{
				DialogResult dr=CommonFunctions.ValidationPrompt("facility");

				if(dr==DialogResult.Yes)
					return SaveEdit();
				else
					return dr==DialogResult.No;
			}
			else if(bMergeSourceEntryChanged)
			{
				DialogResult dr=CommonFunctions.ValidationPrompt("merge source");

				if(dr==DialogResult.Yes)
					return SaveMS();
				else
					return dr==DialogResult.No;
			}
			else
				return true;
		}

		private void btnMergeSources_Click(object sender, System.EventArgs e)
		{
			// Loads the selected row first, so m_FacilityId and the panel title refer to it.
			FillFacilityEntryFromSelectedGridItem();
			ShowFacilityMergeSourcesUI(true);
		}

		private void btnContactInfo_Click(object sender, System.EventArgs e)
		{
			FillFacilityEntryFromSelectedGridItem();
			ShowFacilityContactList(true);
		}

		private void btnSaveEdit_Click(object sender, System.EventArgs e)
		{
			SaveEdit();
		}

		/// <summary>
		/// Validates the form and builds a column-to-value table, then adds or modifies the
		/// facility. It swaps protocols if the drop-down changed, reloads everything and notifies
		/// the host. Returns false on a missing name, an invalid advanced ID or any exception.
		/// Settings are stored only after a successful save.
		/// </summary>
		private bool SaveEdit()
		{
			if(txtFacilityName.Text.Trim()== "")
			{
				MessageBox.Show("Facility name is required.");
				return false;
			}

			try
			{
				MainForm.Session.BabyList.bReloadBabyList=true;
				MainForm.ShowUserWaitUI(true);

				string strBadCharPattern;
				string strCharsAllowed = "";
				
				System.Collections.Hashtable htbl = new System.Collections.Hashtable();

				// Characters matched by this negated class are removed from the name and code
				// rather than rejected.
				strBadCharPattern = @"[^\s\w\.@-_,&'~-]";
				strCharsAllowed = "";

				htbl.Add("party_name",System.Text.RegularExpressions.Regex.Replace(txtFacilityName.Text.Trim(), strBadCharPattern, ""));

				strCharsAllowed = System.Text.RegularExpressions.Regex.Replace(txtAltID.Text, strBadCharPattern, "");
				// A code that is empty after filtering is stored as DBNull.
				if(strCharsAllowed != string.Empty)
					htbl.Add("alt_id", strCharsAllowed);
				else
					htbl.Add("alt_id", DBNull.Value);

				htbl.Add("change_user_id",MainForm.Session.User.Name);
				if(chkShowInList.Checked)
					htbl.Add("visibility",1);
				else
					htbl.Add("visibility",0);
				htbl.Add("facility_type",ddlFType.SelectedValue);

				htbl.Add("aggregate_site_id",DBNull.Value);

				if(mode==SAVE_MODE.Add)
				{
					// With no previous protocol, the check below treats any chosen protocol as a
					// change. A new facility therefore has its protocol added with Guid.Empty
					// passed as the old one.
					m_DFProtocol=Guid.Empty;

					if(chkAdvancedF.Checked)
					{
						// A Guid typed in the Advanced box becomes the new facility's id. Text
						// that does not parse as a Guid ends the save with the parse error
						// message.
						if(txtID.Text.Trim()!="")
						{
							try
							{
								htbl.Add("id",new Guid(txtID.Text.Trim()));
							}
							catch(Exception ex)
							{
								MainForm.ShowUserWaitUI(false);
								MessageBox.Show("Invalid ID specified!:"+ ex.Message);
								return false;
							}
						}
					}
			
					m_FacilityId=fac.AddFacility(htbl);

					HiTrack_4.BusinessLayer.UserMaintainence umb=new HiTrack_4.BusinessLayer.UserMaintainence(MainForm.Session.DataConnection.ConnectString, 
						MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
					// Gives the current user rights to the newly created facility.
					umb.AddFacilityRightForUser(MainForm.Session.User.Id,m_FacilityId,MainForm.Session.User.Name);

                    // The wait cursor is turned off while the reminder is shown and turned back on
                    // after it.
                    MainForm.ShowUserWaitUI(false);

                    if (MainForm.Session.Centralized_Database)
                    {
                        MessageBox.Show("Remember to: \n       1.  Associate at least one User with this facility (see 'Users' Tab).\n       2.  Log out and then log back in (with this user) to begin working with this facility.");
                    }

                    MainForm.ShowUserWaitUI(true);
				}
				else
				{
					htbl.Add("id",m_FacilityId);
					fac.ModifyFacility(htbl);
				}
			
				MainForm.ShowUserWaitUI(false);

				// SelectedValue is a boxed Guid, so Guid.Equals(object) compares the values. Any
				// difference removes the old protocol and adds the new one.
				if(!m_DFProtocol.Equals(ddlProtocolUsed.SelectedValue))
				{
					DataRowView drv=(DataRowView)this.ddlProtocolUsed.SelectedItem;
					if(!ChangeDefaultProtocolForFacility(m_FacilityId,m_DFProtocol,(Guid)this.ddlProtocolUsed.SelectedValue,(string)drv["protocol_name"]))
						MessageBox.Show("Could not change protocols!");
					else
						if(mode==SAVE_MODE.Edit)
					{
						m_DFProtocol=(Guid)this.ddlProtocolUsed.SelectedValue;
						HandleProtocolChange(m_FacilityId,m_DFProtocol);
					}
				}

				MainForm.Session.LoadFacilityList();
				ShowFacilityEntryUI(false);
				ShowFacilityContactList(false);
				RefreshFacilityList();

				if(Facility_Changed!=null)
					Facility_Changed();
				// Changing the facility the session is logged into asks the host to log off.
				if(m_FacilityId.Equals(MainForm.Session.Facility.Id))
					if(Request_LogOff!=null)
						Request_LogOff();
				
			}
			catch(Exception ex)
			{
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show(ex.Message);
				return false;
			}

			// Reached only after a successful save, because the exception path returns before
			// this.
			manager.StoreSettings();
			fixSystemPersonCtl1.ForceReloadOfAvailbleItems();
			return true;
		}

		/// <summary>
		/// Asks the user, then moves babies at the facility born on or after a cutoff to the new
		/// protocol, takes autos and updates classifications, reporting progress on the shared bar.
		/// The cutoff is January 1 five years before the current year: in year Y it is January 1 of
		/// Y-5. Declining the prompt leaves existing babies unchanged.
		/// </summary>
		private void HandleProtocolChange(Guid facility_id, Guid new_protocol)
		{
			DateTime tstdt=new DateTime(DateTime.Today.Year-5,1,1);
			if(MessageBox.Show(MainForm.htNav.MainForm,"IMPORTANT!\nWould you like to change the protocol for existing babies known to this facility born since "+tstdt.ToShortDateString()+"?\n(If not, this protocol change will only affect newly merged or added infants.)","HI*TRACK",MessageBoxButtons.YesNo,MessageBoxIcon.Exclamation)!=DialogResult.Yes)
				return;

			HiTrack_4.BusinessLayer.BabyTransitions btold=new HiTrack_4.BusinessLayer.BabyTransitions(MainForm.Session.DataConnection.ConnectString, 
				MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

			MainForm.htNav.HTProgBar.SetProgressBarInfo("Changing protocol...",0,2);

			MainForm.ShowUserWaitUI(true);
			// The bulk change gets ten times the normal database timeout.
			if(btold.ChangeProtocolUsedForBabiesAtFacility(facility_id,new_protocol,tstdt,true,MainForm.Session.DatabaseTimeout*10))
			{
				MainForm.ShowUserWaitUI(true);
				// The filter is a SQL fragment built from the cutoff date. The
				// same cutoff is used for the classification update below.
				if(!btold.TakeAutosForMultiBaby(" baby.birth_datetime >='"+tstdt.ToString("yyyyMMdd",System.Globalization.CultureInfo.InvariantCulture)+"'",true,facility_id))
				{
					MainForm.ShowUserWaitUI(false);
					MessageBox.Show("Could not TakeAutosForMultiBaby:"+btold.Messages,"HI*TRACK");
				}
				else
				{
					// The progress handler is hooked before the classification pass, so
					// x_MultiBabyProcessedCount updates the bar as that pass reports counts.
					btold.MultiBabyProcessedCount+=new HiTrack_4.BusinessLayer.BabyTransitions.MultiBabyProcessedCountEventHandler(x_MultiBabyProcessedCount);
					btold.UpdateClassificationsMultiBaby(" baby.birth_datetime >='"+tstdt.ToString("yyyyMMdd",System.Globalization.CultureInfo.InvariantCulture)+"'",facility_id,true);
				}

				MainForm.ShowUserWaitUI(false);
				MessageBox.Show("Protocol Changed!");
			}
			else
			{
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show("An error occurred while changing protocol, please try again.");
			}
		}

		private void x_MultiBabyProcessedCount(long Current, long Total)
		{
			MainForm.htNav.HTProgBar.SetProgressBarInfo("Updating Baby Classifications: ",Current,Total);
		}

		/// <summary>
		/// Removes the old protocol, then adds the new one. It returns false at the first step that
		/// fails, so a failed add comes after the old protocol has already been removed.
		/// </summary>
		public bool ChangeDefaultProtocolForFacility(Guid gidfacility,Guid gidOldProtocol,Guid gidNewProtocol,string strNewProtocolName)
		{
			if(fac.RemoveProtocolForFacility(gidfacility,gidOldProtocol))
			{
				if(fac.AddProtocolUsedForFacility(gidfacility,gidNewProtocol,strNewProtocolName))
					return true;
				else
					return false;
			}
			else
				return false;
		}

		#region Private methods

		/// <summary>
		/// Resets the form. Show defaults to ticked, and only FillFacilityEntryFromSelectedGridItem
		/// unticks it.
		/// </summary>
		private void ClearFacilityEntryUI()
		{
			txtAltID.Text="";
			txtFacilityName.Text="";
			txtID.Text="";
			chkShowInList.Checked=true;
		}

		/// <summary>
		/// Reads the current grid row into m_FacilityId, the form and all three panel titles, and
		/// loads the default protocol. It sets fields but never clears them, so code and Show
		/// depend on ClearFacilityEntryUI having run first. A null or zero visibility unticks Show.
		/// </summary>
		private void FillFacilityEntryFromSelectedGridItem()
		{
			ExternalControl=false;
			DataTable dt=(DataTable)dgdFacilities.DataSource;
			DataRow dr=dt.Rows[dgdFacilities.CurrentRowIndex];
			m_FacilityId=(Guid)dr["id"];
			txtID.Text=m_FacilityId.ToString();
			txtID.ReadOnly=true;
			txtFacilityName.Text=(string)dr["party_name"];
			lblEditTitle.Text="Edit "+(string)dr["party_name"];
			lblContactTitle.Text="Contact for "+(string)dr["party_name"];
			lblMergeSourceTitle.Text="Merge Sources for "+(string)dr["party_name"];
			if(!dr.IsNull("alt_id"))
			{
				txtAltID.Text=(string)dr["alt_id"];
			}
			if(dr.IsNull("visibility") || (short)dr["visibility"]==0)
			{
				chkShowInList.Checked=false;
			}
			ddlFType.SelectedValue= dr["facility_type"];
			// If the facility has no protocol row, the lookup throws. m_DFProtocol then stays
			// Guid.Empty and the drop-down keeps its previous value.
			m_DFProtocol=new Guid();
			DataSet ds=fac.GetProtocolsForFacility(m_FacilityId,true);
			try
			{
				m_DFProtocol=(Guid)ds.Tables["Protocol_used_by_Facility"].Rows[0]["protocol_id"];
				ddlProtocolUsed.SelectedValue=m_DFProtocol;
			}
			catch(Exception){}

			// The person-fix control is shown only to users with the Advanced Tools right.
			if(MainForm.Session.User.AccessRights.Contains("Advanced Tools"))
			{
				fixSystemPersonCtl1.Visible=true;
				fixSystemPersonCtl1.LoadDataForControl((Guid)dr["id"],txtFacilityName.Text,txtAltID.Text,Guid.Empty,5);
			}
			else
				fixSystemPersonCtl1.Visible=false;

			dt=null;
			dr=null;
			// Records the just-loaded values in the settings manager, whose PendingChanges
			// ValidateSelf consults.
			manager.StoreSettings();
		}

		#endregion

		private void btnCancelEdit_Click(object sender, System.EventArgs e)
		{
			ShowFacilityEntryUI(false);
			// Clears the Escape binding that groupBox1_Enter set, so Escape no longer triggers the
			// hidden form's Cancel.
			if(this.ParentForm!=null)
				this.ParentForm.CancelButton=null;
			ShowBrowseUI(true);
		}


		private void EnableFacilityEditButtons(bool enabled)
		{
			btnMergeSources.Enabled=enabled;
			btnContactInfo.Enabled=enabled;
			btnEdit.Enabled=enabled;
		}

		private void dgdFacilities_CurrentCellChanged(object sender, System.EventArgs e)
		{
			EnableFacilityEditButtons(true);
		}

		/// <summary>
		/// Order matters: ShowFacilityEntryUI clears the form, and then the selected row is loaded
		/// over it.
		/// </summary>
		private void EditButtonClicked()
		{
			mode=SAVE_MODE.Edit;
			ShowFacilityContactList(false);
			ShowFacilityEntryUI(true);
			FillFacilityEntryFromSelectedGridItem();
			txtFacilityName.Focus();
		}

		private void btnEdit_Click(object sender, System.EventArgs e)
		{
			EditButtonClicked();
		}

		private void btnCancelContact_Click(object sender, System.EventArgs e)
		{
			ShowFacilityContactList(false);
			if(this.ParentForm!=null)
				this.ParentForm.CancelButton=null;
			ShowBrowseUI(true);
		}

		private void btnCloseEquip_Click(object sender, System.EventArgs e)
		{
			ShowFacilityMergeSourcesUI(false);
			ShowBrowseUI(true);
		}

		/// <summary>
		/// Fits the list panel to the control and leaves a 15-pixel gap above the button strip.
		/// With a 750-pixel client area and a 24-pixel strip, the grid is 711 high.
		/// </summary>
		private void pnlFacilityList_Resize(object sender, System.EventArgs e)
		{
			try
			{
				pnlFacilityList.Height=this.ClientRectangle.Height;
				dgdFacilities.Height=pnlFacilityList.Height-panel1.Height-15;
			}
			catch{}
		}

		/// <summary>
		/// A click or move on a real row opens the form in Edit mode and fills it. The row-count
		/// check stops an empty list from opening it.
		/// </summary>
		private void dgdMergeSources_CurrentCellChanged(object sender, System.EventArgs e)
		{
			// Mono's DataGrid gives row 0 as current on an empty list too.
			if(dgdMergeSources.CurrentRowIndex>-1 && dsequip.Equipment.Rows.Count>0)
			{
				ShowMergeSourceEntryUI(true);
				SetupMergeSourceEntryUI(SAVE_MODE.Edit);
				FillMergeSourceEntry();
			}
			bMergeSourceEntryChanged=false;
		}

		/// <summary>
		/// Add mode clears the form, preselects the type whose value is 80 if present, and turns
		/// name generation on; Edit mode turns generation off. In both modes the dirty flag is
		/// cleared last, so these programmatic changes do not count as user edits.
		/// </summary>
		private void SetupMergeSourceEntryUI(SAVE_MODE s)
		{
			if(s==SAVE_MODE.Edit)
			{
				gbxAddEditMS.Text="Edit a merge source";
				btnMergeSourceDelete.Enabled=true;
				lblMergeSourceID.Visible=true;
				try{txtSourceName.Focus();}catch{}
				generate_new_merge_source_name=false;
				ShowUICuesForAutoGenMergeSourceName(false);
			}
			else
			{
				btnMergeSourceDelete.Enabled=false;
				lblMergeSourceID.Visible=false;
				gbxAddEditMS.Text="Add a new merge source";
				txtSourceName.Text="";
				fdMergeSourcePath.Path="";
				// Setting a value that is not in the list, or focusing, may throw; either failure
				// is ignored.
				try{ddlEquipType.SelectedValue=80;}catch{}
				try{ddlEquipType.Focus();}catch{}
				generate_new_merge_source_name=true;
			}
			merge_source_mode=s;
			bMergeSourceEntryChanged=false;
		}

		private void btnCancelMS_Click(object sender, System.EventArgs e)
		{
			ShowMergeSourceEntryUI(false);
		}

		private void btnSaveMS_Click(object sender, System.EventArgs e)
		{
			SaveMS();
		}

		/// <summary>
		/// Requires a name, and asks for confirmation when the path is not a reachable directory.
		/// It then adds or modifies according to merge_source_mode. Errors returned in strErrs are
		/// shown but the save still counts as done: the form closes and the list reloads. Returns
		/// false only on a missing name, a declined path prompt or an exception.
		/// </summary>
		private bool SaveMS()
		{
			try
			{

				if(txtSourceName.Text.Trim()=="")
				{
					MessageBox.Show("Please give a name for this equipment.");
					return false;
				}

				string errorm="";

				DialogResult dr;

				if(!CheckFileSourcePath(fdMergeSourcePath.Path, ref errorm))
				{
					dr= MessageBox.Show(this,"The source path is not accessable at this time.\n " +errorm+ "\n" + 
						"Use this path anyway?","Confirmation",
						MessageBoxButtons.YesNo);
					if(dr!=DialogResult.Yes)
					{
						return false;
					}
				}

				string strErrs="";
				if(merge_source_mode == SAVE_MODE.Add)
				{
					msources.AddEquipment(0,
						(int)ddlEquipType.SelectedValue,
						txtSourceName.Text, "", 
						"",
						"",
						fdMergeSourcePath.Path,
						m_FacilityId,
						MainForm.Session.User.Name, 
						ref strErrs);
				}
				else
				{
					msources.ModifyEquipment(m_merge_source_id,
						(int)ddlEquipType.SelectedValue, 
						txtSourceName.Text, "", 
						"",
						"",
						fdMergeSourcePath.Path,
						m_FacilityId,
						MainForm.Session.User.Name, 
						ref strErrs);
				}
				
				if(strErrs!="")
				{
					MessageBox.Show(strErrs);
				}
			}
			catch(Exception ex)
			{
				MessageBox.Show(ex.Message);
				return false;
			}

			ShowMergeSourceEntryUI(false);
			FillMergeSourcesForfacility();
			return true;
		}

		/// <summary>
		/// After confirmation, deletes the merge source at the current grid row, taking its id from
		/// dsequip at that index. Any error message is shown, and the list reloads in either case.
		/// </summary>
		private void btnMergeSourceDelete_Click(object sender, System.EventArgs e)
		{
			string strErrorMessage=string.Empty;
			int rowindex=System.Convert.ToInt32(dgdMergeSources.CurrentRowIndex);

			if(rowindex<0)
				return;

			if(!HiTrack_4_Win_PL.Common.CommonUtilityMethods.GetConfirmationFromUser("HI*TRACK will now delete this merge source for this facility.\n\n This operation cannot be undone. Do you still want to continue?"))
				return;

			int m_SourceID=System.Convert.ToInt32(dsequip.Equipment.Rows[rowindex]["id"]);

			msources.DeleteEquipment(m_SourceID,ref strErrorMessage);

			HiTrack_4_Win_PL.Common.CommonUtilityMethods.DisplayMessageOnError(strErrorMessage);

			ShowMergeSourceEntryUI(false);
			FillMergeSourcesForfacility();
			bMergeSourceEntryChanged=false;
		}

		/// <summary>
		/// An empty path fails Directory.Exists, so saving without a path also asks for
		/// confirmation.
		/// </summary>
		private bool CheckFileSourcePath(string filepath, ref string errorm)
		{
			try
			{
				if(!System.IO.Directory.Exists(filepath))
				{
					errorm=filepath + " does not exist.";
					return false;
				}
				else
					return true;
			}
			catch(Exception ex)
			{
				errorm=ex.Message;
				return false;
			}
		}

		/// <summary>
		/// The grid is disabled while the form is open, so the current row that Delete reads cannot
		/// change underneath it.
		/// </summary>
		private void ShowMergeSourceEntryUI(bool show)
		{
			gbxAddEditMS.Visible=show;
			dgdMergeSources.Enabled=!show;
			if(!show)
				bMergeSourceEntryChanged=false;
		}

		private void btnAdd_Click(object sender, System.EventArgs e)
		{
			ShowMergeSourceEntryUI(true);
			SetupMergeSourceEntryUI(SAVE_MODE.Add);
		}

		private void dgdFacilities_DoubleClick(object sender, System.EventArgs e)
		{
			EditButtonClicked();
		}

		/// <summary>
		/// Shows the chosen protocol's description, taken from the row at the same index in the
		/// bound table.
		/// </summary>
		private void ddlProtocolUsed_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			DataTable dt=(DataTable)ddlProtocolUsed.DataSource;
			lblProtocolInfo.Text=(string)dt.Rows[ddlProtocolUsed.SelectedIndex]["description"];
		}

		/// <summary>
		/// While generation is on, the name becomes the type's text followed by the current year;
		/// type 'X' in year Y gives 'X Y'. The box turns grey to mark the name as generated. Any
		/// type change marks the form dirty.
		/// </summary>
		private void ddlEquipType_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			if(generate_new_merge_source_name)
			{
				txtSourceName.Text=ddlEquipType.Text + " " + System.DateTime.Today.Year.ToString();
				ShowUICuesForAutoGenMergeSourceName(true);
			}
			bMergeSourceEntryChanged=true;
		}


		/// <summary>
		/// A name left in the box is kept. Emptying the box turns generation back on for the next
		/// type change.
		/// </summary>
		private void txtSourceName_LostFocus(object sender, System.EventArgs e)
		{
			if(txtSourceName.Text!="")
			{
				generate_new_merge_source_name=false;
				ShowUICuesForAutoGenMergeSourceName(false);
			}
			else
			{
				generate_new_merge_source_name=true;
			}
		}

		private void ShowUICuesForAutoGenMergeSourceName(bool show)
		{
			if(show)
			{
				txtSourceName.BackColor=System.Drawing.Color.LightGray;
				txtSourceName.ForeColor=System.Drawing.Color.Black;
			}
			else
			{
				txtSourceName.BackColor=System.Drawing.SystemColors.Window;
				txtSourceName.ForeColor=System.Drawing.SystemColors.WindowText;
			}
		}

		private void chkAdvancedF_CheckedChanged(object sender, System.EventArgs e)
		{
			ShowAdvancedFacilityDetails(chkAdvancedF.Checked);
		}

		private void ShowAdvancedFacilityDetails(bool show)
		{
			gbxAdvancedF.Visible=show;
		}

		private void btnShowHelp_Click(object sender, System.EventArgs e)
		{
			MessageBox.Show("If this entry is shown it will be included in drop-downs for new data entry.  Turning off the [Show] feature allows you to retire unused medical people and pick lists.  Unshown entires will retain their association with baby records.  A locked drop-down is shown within a baby record when an unshown entry is being used.","HI*TRACK",MessageBoxButtons.OK);
		}

		/// <summary>
		/// Opens the advanced-details form for the selected facility. A Guid.Empty id skips it, and
		/// any error is shown in a message.
		/// </summary>
		private void pictAdvancedDetails_Click(object sender, System.EventArgs e)
		{
			try
			{
				DataTable dt=(DataTable)dgdFacilities.DataSource;
				DataRow dr=dt.Rows[dgdFacilities.CurrentRowIndex];
				Guid facility_id=(Guid)dr["id"];

				if(!facility_id.Equals(Guid.Empty))
					CommonFunctions.ShowAdvancedDetailsForm(facility_id, "Facility",MainForm.Session.DataConnection.ConnectString,MainForm.Session.User.Name,MainForm.Session.DatabaseTimeout);
			}
			catch(Exception ex)
			{
				MessageBox.Show("Could not show advanced details:"+ex.Message);
			}
		}

		private void dgdFacilities_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			// Enter in the grid acts as the Edit button.
			if(e.KeyCode==Keys.Return)
				btnEdit.PerformClick();
		}

		/// <summary>
		/// While focus is in the details box, Enter saves and Escape cancels on the parent form;
		/// leaving the box removes both bindings.
		/// </summary>
		private void groupBox1_Enter(object sender, System.EventArgs e)
		{
			if(this.ParentForm!=null)
			{
				this.ParentForm.AcceptButton=btnSaveEdit;
				this.ParentForm.CancelButton=btnCancelEdit;
			}
		}

		private void groupBox1_Leave(object sender, System.EventArgs e)
		{
			if(this.ParentForm!=null)
			{
				this.ParentForm.AcceptButton=null;
				this.ParentForm.CancelButton=null;
			}
		}

		/// <summary>
		/// Whenever the contact Close button becomes visible, it also becomes the parent form's
		/// Escape button.
		/// </summary>
		private void btnCancelContact_VisibleChanged(object sender, System.EventArgs e)
		{
			if(this.btnCancelContact.Visible)
			{
				if(this.ParentForm!=null)
					this.ParentForm.CancelButton=this.btnCancelContact;
			}
		}

	}
}

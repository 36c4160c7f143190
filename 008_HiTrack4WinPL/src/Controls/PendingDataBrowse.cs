using System;
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data;
using Microsoft.VisualBasic;

using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.Exceptions;
using HiTrack_4.BusinessLayer.DataAccess;
using HTKeySet = HiTrack_4.BusinessLayer.Common.HTKeySet;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls
{
	//*************************************************************************
	//
	// PendingDataBrowse
	//
	// This class provides UI for browsing and managing pending 
	// (Merge) data.  Its main client is the data conversion 
	// (data load) UI.
	// But may be used by other areas of the application in the future.
	//
	//*************************************************************************

	public class PendingDataBrowse : System.Windows.Forms.UserControl
	{
		// note that IMPORTANT! This value must align with the default
		// ordinal posiiton of the "overwrite" column in the MFV data set
		// within the PendingDataBrowse object!
		private const short USER_OVERWRITE_COL_INDEX = 4;
		private const short HT_OVERWRITE_COL_INDEX = 3;
		private const int OVERWRITE_COL_WIDTH = 90;

		// MAGIC STRINGS
		private const string mstrUnknownCodeFlag = "*";
		/// <summary>
		/// Written into original_value when a field that was null gets an edited value, so a prior
		/// null can be told apart from a prior empty string.
		/// </summary>
		private const string PreviouslyNullFlag  = "~!&!~!~!$";
		private const string mstrMergeTogetherInstructions = "Use the checkboxes to specify which fields from Baby 1 will overwrite Baby 2's fields."; 

		// cell positions in the advanced overwrites grid
		private const int INCOMING_CELL_INDEX = 2;
		private const int CANDIDATE_CELL_INDEX = 1;
		private const int CHECKBOX_CELL_INDEX = 3;
		private const int OUTPUT_CELL_INDEX = 4;

		private System.Windows.Forms.Label lblClues;
		private System.Windows.Forms.Button btnSaveManual;
		private System.Windows.Forms.Button btnCancel;
		private System.Windows.Forms.Panel panel3;
		private System.Windows.Forms.Panel pnlResolveData;
		private System.Windows.Forms.Panel pnlBrowsePending;
		private System.Windows.Forms.Label label4;
		private System.Windows.Forms.DataGrid dgPreviewPending;
		private System.Windows.Forms.TreeView tvwPending;
		private System.Windows.Forms.Label lblPreviewGrid;
		private System.Windows.Forms.Label lblPreviewTree;
		private System.Windows.Forms.CheckBox chkDependantDataView;
		private System.Windows.Forms.Panel pnlPendingButtons;
		private System.Windows.Forms.Button btnCancelPendingBrowse;
		private System.Windows.Forms.Button btnMergePending;
		private System.Windows.Forms.Button btnDeletePending;
		private System.Windows.Forms.Label label7;
		private System.Windows.Forms.Label lblPendingTitle;
		private System.Windows.Forms.ToolTip ttRow;
		private System.Windows.Forms.TabControl tbPending;
		private System.Windows.Forms.TabPage tabPage1;
		private System.Windows.Forms.TabPage tabPage2;
		private System.Windows.Forms.Label lblSelectPendingDataFirstMessage;
		private System.Windows.Forms.Button btnAdd2BB;
		private System.Windows.Forms.ComboBox ddlCandidates;
		private System.Windows.Forms.Label lblRowEditInfo;
		private System.Windows.Forms.GroupBox gbxImported;
		private System.Windows.Forms.Panel panel2;
		private System.Windows.Forms.Button btnForceNew;
		private System.Windows.Forms.Button btnDeleteRow;
		private System.Windows.Forms.DataGrid dgdImportedRow;
		private System.Windows.Forms.GroupBox gbxAdvCombinedView;
		private System.Windows.Forms.Panel panel6;
		
		// VARIABLES
		private int MaxPreviewCols;
		private DataGridNoActiveCellColumn [] previewcols;

		private TreeNode SelectedTreeNode ;
		private Merger m;

		private int  intCandidateCount;

		private TreeNode BabyLeaf;
		private TreeNode OtherLeaf;

		// these should be used to cache values from the tree selection
		private DataRow MergeView;
		private Guid current_batch_id;
		private int current_merge_level;

		// these should be set for the current CANDIDATE ROW only!
		private DataRow MergeRow;
		private DataSet dsCandidates;
		private int   CandidateRowIndex;
		private Merger.MergeRowStatus MergeStatus;

		private int  hitPreviewRow;

		//
		// Adv. Overwrites UI Stack
		//

		//
		// FieldValues is used to bind the imported/incoming subject data
		// to the DataGrid UI for normal merging.
		//
		DataSet   FieldValues;

		//
		// RealFieldValues is used to bind the current candidate subject 
		// data to the DataGrid UI for normal merging.
		//
		DataSet   RealFieldValues;

		//
		// ObjectPreview is used to bind the "Pending Merge by Object" 
		// display grid to candidate summary
		//
		DataSet   ObjectPreview;

		//
		// Once DB init has been called, the following values
		// should be populated
		//
		HT4MergeDataSet   dsMergeData;
		MergeViewsDataSet   dsMergeViews;
		
		// for use by AdvOverwrite during merge together (combine) mode only
		System.Windows.Forms.BindingSource bsAdvCombineBindingSource = new BindingSource();
		private System.Windows.Forms.Button btnUseThisCand2;
		private System.Windows.Forms.Panel panel4;
		private System.Windows.Forms.Panel panel7;
		private System.Windows.Forms.DataGridView dgvAdvancedCombine;
		private System.Windows.Forms.Button btnResetAdvOverwrite;
		private System.Windows.Forms.Label lblCandidateCount;
		private Guid facilityforBatch;
		private Guid protocolforBatch;
		private Button btnDiscardIncAvd;
		Color incomingcolor =  Color.FromArgb(255, 255, 155);
		Color candidatecolor = Color.FromArgb(176, 255, 155);
		// for use by AdvOverwrite during merge together (combine) mode only
		
		public bool MergeTogetherMode = false;

		private System.ComponentModel.IContainer components = null;
		private bool BatchDataIsFresh = false;
		private bool AlreadyInitManualMerge = false;

		// EVENTS
		public delegate void CancelBrowse_Clicked_Delegate();
		public delegate void DeleteBatch_Clicked_Delegate();
		public delegate void DeleteRow_Clicked_Delegate(DataRow SubjectRow, int MergeViewID);
		public delegate void ForceNew_Clicked_Delegate(DataRow SubjectRow, Guid SubjectPK, int MergeViewID);
		public delegate void MergePending_Clicked_Delegate();
		public delegate void SaveManual_Clicked_Delegate(DataRow mergerow, DataTable t, int MergeViewID);
		public delegate void UseThisCandidate_Clicked_Delegate(DataRow SubjectRow, DataRow CandidateRow, Guid SubjectPK, Guid CandidatePK, int MergeViewID, Hashtable UserSpecifiedOverwriteFields);

		public event MergePending_Clicked_Delegate MergePending_Clicked;
		public event CancelBrowse_Clicked_Delegate CancelBrowse_Clicked;
		public event ForceNew_Clicked_Delegate ForceNew_Clicked;
		public event DeleteRow_Clicked_Delegate DeleteRow_Clicked;
		public event UseThisCandidate_Clicked_Delegate UseThisCandidate_Clicked;
		public event SaveManual_Clicked_Delegate SaveManual_Clicked;
		public event DeleteBatch_Clicked_Delegate DeleteBatch_Clicked;


		//CONSTRUCTOR
		public PendingDataBrowse()
		{
			InitializeComponent();

			MaxPreviewCols = 6;
			hitPreviewRow = -1;

			// setup event handling
			dgPreviewPending.MouseMove += new MouseEventHandler(this.dgPreviewPending_MouseMove);
			dgdImportedRow.MouseUp+=new MouseEventHandler(dgdImportedRow_MouseUp);	
			ddlCandidates.SelectedIndexChanged +=new System.EventHandler(ddlCandidates_SelectedIndexChanged);
			
			BabyLeaf = new TreeNode("Babies");
			OtherLeaf = new TreeNode("Other Data");
			
			tvwPending.AfterSelect += new TreeViewEventHandler(this.tvwPending_AfterSelect);
			tvwPending.DoubleClick += new EventHandler(tvwPending_DoubleClick);

			dgPreviewPending.Click += new EventHandler(dgPreviewPending_Click);
			dgPreviewPending.CurrentCellChanged += new EventHandler(dgPreviewPending_Click);

			dgdImportedRow.Click += new EventHandler(dgdImportedRow_Click);
			dgdImportedRow.CurrentCellChanged +=new EventHandler(dgdImportedRow_Click);

			dgdImportedRow.KeyDown+=new KeyEventHandler(dgdImportedRow_KeyDown);

			tvwPending.ContextMenu = new System.Windows.Forms.ContextMenu();

			ttRow.SetToolTip(this.tvwPending,"Select a type of data and status to work on");
			ttRow.SetToolTip(this.chkDependantDataView, "Uncheck to see data by underlying table");

			tvwPending.KeyDown+=new KeyEventHandler(tvwPending_KeyDown);
			dgPreviewPending.MouseEnter +=new EventHandler(dgPreviewPending_MouseEnter);
			dgPreviewPending.MouseLeave +=new EventHandler(dgPreviewPending_MouseLeave);
			btnCancel.Click +=new EventHandler(btnCancel_Click);
			tbPending.SelectedIndexChanged+=new EventHandler(tbPending_SelectedIndexChanged);

			lblClues.Cursor = Cursors.Hand;
			lblClues.Click+=new EventHandler(lblClues_Click);

			//
			// custom code for advanced overwrite processing
			//
			btnAdd2BB.Click+=new EventHandler(btnAdd2BB_Click);
			btnUseThisCand2.Click+=new EventHandler(btnUseThisCand2_Click);
			btnResetAdvOverwrite.Click+=new EventHandler(btnResetAdvOverwrite_Click);
			dgvAdvancedCombine.CellClick +=new DataGridViewCellEventHandler(dgvAdvancedCombine_CellClick);
			btnDiscardIncAvd.Click +=new EventHandler(btnDiscardIncAvd_Click);

			// create the per-column read -only obj preview columnn styles
			previewcols =  new DataGridNoActiveCellColumn[MaxPreviewCols];
			for(int i=0;i<MaxPreviewCols;i++)
			{
				previewcols[i] = new DataGridNoActiveCellColumn();
				// note that the mapping name for this list does NOT match the mapping names
				// in the PD dataset to which it is bound.  Assigment of column width order 
				// must be handled in the SetObjectPreviewColumnVisibility method.
				previewcols[i].MappingName = "pd" + i.ToString();
				previewcols[i].ReadOnly = true;
			}

			// ...and assign them to the grid (with the grid template)
			CommonFunctions.ApplyDataGridTemplate(ref dgPreviewPending, previewcols, "OP");
			dgPreviewPending.AllowSorting = false;
			dgPreviewPending.TableStyles[0].AllowSorting = false;

			// create colunn styles for the Imported/FV data grid
			DataGridColumnStyle [] stys = new DataGridColumnStyle [5];
			stys[0] = new DataGridTextBoxColumn();
			stys[1] = new DataGridTextBoxColumn();
			stys[2] = new DataGridTextBoxColumn();
			stys[3] = new DataGridTextBoxColumn();

			// assign mapping names, headertext and width for first 2 columns
			stys[0].MappingName = "field_name";
			stys[0].HeaderText = "Item";
			stys[0].Width = 150;

			// Define column with values associated with the target data set.
			stys[1].MappingName = "field_value";
			stys[1].HeaderText= "Value";
			stys[1].Width = 170;

			stys[2].MappingName = "flag";
			stys[2].HeaderText = "Attention";
			stys[2].Width = 68;
			stys[2].Alignment = HorizontalAlignment.Left;

			// Add an interface-specific textbox column to track
			// HiTrack algorithic overwrite toggling
			stys[3].MappingName = "merge_action";
			stys[3].HeaderText = "Overwrite    ";
			stys[3].Width = OVERWRITE_COL_WIDTH;
			stys[3].Alignment = HorizontalAlignment.Left;

			// Add an interface-specific checkbox button control to 
			// track user Y/N overwrite toggling
			DataGridBoolColumn c = new DataGridBoolColumn();
			c = new DataGridBoolColumn();
			
			c.HeaderText = "Overwrite    ";
			c.MappingName = "user_ow";
			// Width 0 keeps the user_ow checkbox hidden in the imported grid;
			// dgdImportedRow_MouseUp still flips the value when a hit lands in column 4.
			c.Width = 0;
			c.AllowNull  = false;
			c.Alignment = HorizontalAlignment.Left;
			stys[4] = c;
			
			// apply the styles to the imported/FV grid 
			CommonFunctions.ApplyDataGridTemplate(ref dgdImportedRow, stys, "FV");
			dgdImportedRow.AllowSorting = false;
			dgdImportedRow.TableStyles[0].AllowSorting = false;
			
			// Set read only bits to reflect the column usage
			dgdImportedRow.TableStyles[0].GridColumnStyles[0].ReadOnly = true;
			dgdImportedRow.TableStyles[0].GridColumnStyles[1].NullText = "";
			dgdImportedRow.TableStyles[0].GridColumnStyles[1].ReadOnly = true;
			dgdImportedRow.TableStyles[0].GridColumnStyles[2].NullText = "";
			dgdImportedRow.TableStyles[0].GridColumnStyles[2].ReadOnly = true;
			dgdImportedRow.TableStyles[0].GridColumnStyles[3].NullText = "";
			dgdImportedRow.TableStyles[0].GridColumnStyles[3].ReadOnly = true;
			dgdImportedRow.TableStyles[0].GridColumnStyles[4].ReadOnly = false;

			// create the datagrid column styles for the candidate data grid
			DataGridNoActiveCellColumn [] cands = new DataGridNoActiveCellColumn [2];
			cands[0] = new DataGridNoActiveCellColumn();
			cands[1] = new DataGridNoActiveCellColumn();; 
			

			// set the mapping name for each col in the grid
			cands[0].MappingName = "field_name"; 
			cands[0].HeaderText = "Item";
			cands[0].Width = 170;

			cands[1].MappingName = "field_value";
			cands[1].HeaderText = "Value";
			cands[1].NullText = "";
			cands[1].Width = 200;

			CommonFunctions.ApplyButtonTemplate(ref btnCancel);
			CommonFunctions.ApplyButtonTemplate(ref btnDeletePending);
			CommonFunctions.ApplyButtonTemplate(ref btnDeleteRow);
			CommonFunctions.ApplyButtonTemplate(ref btnDiscardIncAvd);
			CommonFunctions.ApplyButtonTemplate(ref btnForceNew);
			CommonFunctions.ApplyButtonTemplate(ref btnMergePending);
			CommonFunctions.ApplyButtonTemplate(ref btnSaveManual);
			CommonFunctions.ApplyButtonTemplate(ref btnCancelPendingBrowse);
			CommonFunctions.ApplyButtonTemplate(ref btnAdd2BB);
			CommonFunctions.ApplyButtonTemplate(ref btnUseThisCand2);
			CommonFunctions.ApplyButtonTemplate(ref btnResetAdvOverwrite);

			gbxAdvCombinedView.SendToBack();
			gbxAdvCombinedView.Visible= false;
			
			
			// handle tasks when the size of the parent control, if applicable changes
			this.Resize += new EventHandler(PendingDataBrowse_Resize);
			this.chkDependantDataView.CheckedChanged+=new EventHandler(chkDependantDataView_CheckedChanged);

			CommonFunctions.ApplyTabControlTemplate(ref tbPending);

			// setup the empty/blank preview data structures
			SetupPreviewStructures();
		}

		protected override void Dispose(bool disposing)
		{
			if(disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			this.lblClues = new System.Windows.Forms.Label();
			this.btnAdd2BB = new System.Windows.Forms.Button();
			this.ddlCandidates = new System.Windows.Forms.ComboBox();
			this.lblCandidateCount = new System.Windows.Forms.Label();
			this.pnlBrowsePending = new System.Windows.Forms.Panel();
			this.label4 = new System.Windows.Forms.Label();
			this.dgPreviewPending = new System.Windows.Forms.DataGrid();
			this.tvwPending = new System.Windows.Forms.TreeView();
			this.lblPreviewGrid = new System.Windows.Forms.Label();
			this.lblPendingTitle = new System.Windows.Forms.Label();
			this.lblPreviewTree = new System.Windows.Forms.Label();
			this.chkDependantDataView = new System.Windows.Forms.CheckBox();
			this.pnlPendingButtons = new System.Windows.Forms.Panel();
			this.btnCancelPendingBrowse = new System.Windows.Forms.Button();
			this.btnMergePending = new System.Windows.Forms.Button();
			this.btnDeletePending = new System.Windows.Forms.Button();
			this.label7 = new System.Windows.Forms.Label();
			this.btnSaveManual = new System.Windows.Forms.Button();
			this.btnCancel = new System.Windows.Forms.Button();
			this.panel3 = new System.Windows.Forms.Panel();
			this.pnlResolveData = new System.Windows.Forms.Panel();
			this.gbxAdvCombinedView = new System.Windows.Forms.GroupBox();
			this.panel7 = new System.Windows.Forms.Panel();
			this.dgvAdvancedCombine = new System.Windows.Forms.DataGridView();
			this.panel6 = new System.Windows.Forms.Panel();
			this.btnUseThisCand2 = new System.Windows.Forms.Button();
			this.panel4 = new System.Windows.Forms.Panel();
			this.btnDiscardIncAvd = new System.Windows.Forms.Button();
			this.btnForceNew = new System.Windows.Forms.Button();
			this.btnResetAdvOverwrite = new System.Windows.Forms.Button();
			this.gbxImported = new System.Windows.Forms.GroupBox();
			this.dgdImportedRow = new System.Windows.Forms.DataGrid();
			this.lblRowEditInfo = new System.Windows.Forms.Label();
			this.panel2 = new System.Windows.Forms.Panel();
			this.btnDeleteRow = new System.Windows.Forms.Button();
			this.ttRow = new System.Windows.Forms.ToolTip(this.components);
			this.tbPending = new System.Windows.Forms.TabControl();
			this.tabPage1 = new System.Windows.Forms.TabPage();
			this.tabPage2 = new System.Windows.Forms.TabPage();
			this.lblSelectPendingDataFirstMessage = new System.Windows.Forms.Label();
			this.pnlBrowsePending.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.dgPreviewPending)).BeginInit();
			this.pnlPendingButtons.SuspendLayout();
			this.panel3.SuspendLayout();
			this.pnlResolveData.SuspendLayout();
			this.gbxAdvCombinedView.SuspendLayout();
			this.panel7.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.dgvAdvancedCombine)).BeginInit();
			this.panel6.SuspendLayout();
			this.panel4.SuspendLayout();
			this.gbxImported.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.dgdImportedRow)).BeginInit();
			this.panel2.SuspendLayout();
			this.tbPending.SuspendLayout();
			this.tabPage1.SuspendLayout();
			this.tabPage2.SuspendLayout();
			this.SuspendLayout();
			// 
			// lblClues
			// 
			this.lblClues.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right)));
			this.lblClues.Font = new System.Drawing.Font("Arial", 9F);
			this.lblClues.Location = new System.Drawing.Point(261, 33);
			this.lblClues.Name = "lblClues";
			this.lblClues.Size = new System.Drawing.Size(230, 22);
			this.lblClues.TabIndex = 4;
			this.lblClues.Text = "0 of 0";
			this.lblClues.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// btnAdd2BB
			// 
			this.btnAdd2BB.ForeColor = System.Drawing.Color.Black;
			this.btnAdd2BB.Location = new System.Drawing.Point(7, 10);
			this.btnAdd2BB.Name = "btnAdd2BB";
			this.btnAdd2BB.Size = new System.Drawing.Size(117, 22);
			this.btnAdd2BB.TabIndex = 6;
			this.btnAdd2BB.Text = "Add to Baby Basket";
			this.ttRow.SetToolTip(this.btnAdd2BB, "Add this candidate to the Baby Basket for future reference.");
			// 
			// ddlCandidates
			// 
			this.ddlCandidates.DisplayMember = "description";
			this.ddlCandidates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ddlCandidates.FormattingEnabled = true;
			this.ddlCandidates.Location = new System.Drawing.Point(6, 6);
			this.ddlCandidates.Name = "ddlCandidates";
			this.ddlCandidates.Size = new System.Drawing.Size(357, 21);
			this.ddlCandidates.TabIndex = 7;
			this.ddlCandidates.ValueMember = "ID";
			// 
			// lblCandidateCount
			// 
			this.lblCandidateCount.AutoSize = true;
			this.lblCandidateCount.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblCandidateCount.Location = new System.Drawing.Point(6, 36);
			this.lblCandidateCount.Name = "lblCandidateCount";
			this.lblCandidateCount.Size = new System.Drawing.Size(114, 16);
			this.lblCandidateCount.TabIndex = 8;
			this.lblCandidateCount.Text = "Candidate Count";
			// 
			// pnlBrowsePending
			// 
			this.pnlBrowsePending.Controls.Add(this.label4);
			this.pnlBrowsePending.Controls.Add(this.dgPreviewPending);
			this.pnlBrowsePending.Controls.Add(this.tvwPending);
			this.pnlBrowsePending.Controls.Add(this.lblPreviewGrid);
			this.pnlBrowsePending.Controls.Add(this.lblPendingTitle);
			this.pnlBrowsePending.Controls.Add(this.lblPreviewTree);
			this.pnlBrowsePending.Controls.Add(this.chkDependantDataView);
			this.pnlBrowsePending.Controls.Add(this.pnlPendingButtons);
			this.pnlBrowsePending.Location = new System.Drawing.Point(3, 3);
			this.pnlBrowsePending.Name = "pnlBrowsePending";
			this.pnlBrowsePending.Size = new System.Drawing.Size(828, 542);
			this.pnlBrowsePending.TabIndex = 4;
			// 
			// label4
			// 
			this.label4.AutoSize = true;
			this.label4.Font = new System.Drawing.Font("Arial", 10F);
			this.label4.ForeColor = System.Drawing.Color.Black;
			this.label4.Location = new System.Drawing.Point(8, 7);
			this.label4.Name = "label4";
			this.label4.Size = new System.Drawing.Size(0, 16);
			this.label4.TabIndex = 4;
			// 
			// dgPreviewPending
			// 
			this.dgPreviewPending.DataMember = "";
			this.dgPreviewPending.HeaderForeColor = System.Drawing.SystemColors.ControlText;
			this.dgPreviewPending.Location = new System.Drawing.Point(424, 52);
			this.dgPreviewPending.Name = "dgPreviewPending";
			this.dgPreviewPending.Size = new System.Drawing.Size(335, 364);
			this.dgPreviewPending.TabIndex = 1;
			// 
			// tvwPending
			// 
			this.tvwPending.BackColor = System.Drawing.Color.White;
			this.tvwPending.Cursor = System.Windows.Forms.Cursors.Hand;
			this.tvwPending.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.tvwPending.ForeColor = System.Drawing.Color.Black;
			this.tvwPending.Location = new System.Drawing.Point(8, 52);
			this.tvwPending.Name = "tvwPending";
			this.tvwPending.Size = new System.Drawing.Size(335, 342);
			this.tvwPending.TabIndex = 0;
			// 
			// lblPreviewGrid
			// 
			this.lblPreviewGrid.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
			this.lblPreviewGrid.AutoSize = true;
			this.lblPreviewGrid.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.lblPreviewGrid.Location = new System.Drawing.Point(460, 30);
			this.lblPreviewGrid.Name = "lblPreviewGrid";
			this.lblPreviewGrid.Size = new System.Drawing.Size(320, 16);
			this.lblPreviewGrid.TabIndex = 2;
			this.lblPreviewGrid.Text = "2.  Select an item below to make resolutions.";
			this.lblPreviewGrid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// lblPendingTitle
			// 
			this.lblPendingTitle.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Left)));
			this.lblPendingTitle.AutoSize = true;
			this.lblPendingTitle.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.lblPendingTitle.Location = new System.Drawing.Point(0, 7);
			this.lblPendingTitle.Name = "lblPendingTitle";
			this.lblPendingTitle.Size = new System.Drawing.Size(66, 16);
			this.lblPendingTitle.TabIndex = 2;
			this.lblPendingTitle.Text = "Pending";
			this.lblPendingTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// lblPreviewTree
			// 
			this.lblPreviewTree.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Left)));
			this.lblPreviewTree.AutoSize = true;
			this.lblPreviewTree.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.lblPreviewTree.Location = new System.Drawing.Point(0, 30);
			this.lblPreviewTree.Name = "lblPreviewTree";
			this.lblPreviewTree.Size = new System.Drawing.Size(201, 16);
			this.lblPreviewTree.TabIndex = 2;
			this.lblPreviewTree.Text = "1.  Select a pending record.";
			this.lblPreviewTree.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// chkDependantDataView
			// 
			this.chkDependantDataView.Checked = true;
			this.chkDependantDataView.CheckState = System.Windows.Forms.CheckState.Checked;
			this.chkDependantDataView.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.chkDependantDataView.Location = new System.Drawing.Point(8, 394);
			this.chkDependantDataView.Name = "chkDependantDataView";
			this.chkDependantDataView.Size = new System.Drawing.Size(300, 22);
			this.chkDependantDataView.TabIndex = 6;
			this.chkDependantDataView.Text = "Organize Pending Records by Baby";
			// 
			// pnlPendingButtons
			// 
			this.pnlPendingButtons.Controls.Add(this.btnCancelPendingBrowse);
			this.pnlPendingButtons.Controls.Add(this.btnMergePending);
			this.pnlPendingButtons.Controls.Add(this.btnDeletePending);
			this.pnlPendingButtons.Controls.Add(this.label7);
			this.pnlPendingButtons.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.pnlPendingButtons.Location = new System.Drawing.Point(0, 490);
			this.pnlPendingButtons.Name = "pnlPendingButtons";
			this.pnlPendingButtons.Size = new System.Drawing.Size(828, 52);
			this.pnlPendingButtons.TabIndex = 6;
			// 
			// btnCancelPendingBrowse
			// 
			this.btnCancelPendingBrowse.Anchor = System.Windows.Forms.AnchorStyles.Right;
			this.btnCancelPendingBrowse.ForeColor = System.Drawing.Color.Black;
			this.btnCancelPendingBrowse.Location = new System.Drawing.Point(724, 30);
			this.btnCancelPendingBrowse.Name = "btnCancelPendingBrowse";
			this.btnCancelPendingBrowse.Size = new System.Drawing.Size(96, 22);
			this.btnCancelPendingBrowse.TabIndex = 5;
			this.btnCancelPendingBrowse.Text = "Back";
			this.btnCancelPendingBrowse.Click += new System.EventHandler(this.btnCancelPendingBrowse_Click);
			// 
			// btnMergePending
			// 
			this.btnMergePending.Anchor = System.Windows.Forms.AnchorStyles.Right;
			this.btnMergePending.ForeColor = System.Drawing.Color.Black;
			this.btnMergePending.Location = new System.Drawing.Point(516, 30);
			this.btnMergePending.Name = "btnMergePending";
			this.btnMergePending.Size = new System.Drawing.Size(96, 22);
			this.btnMergePending.TabIndex = 2;
			this.btnMergePending.Text = "Resume &Merge";
			this.btnMergePending.Click += new System.EventHandler(this.btnMergePending_Click);
			// 
			// btnDeletePending
			// 
			this.btnDeletePending.Anchor = System.Windows.Forms.AnchorStyles.Left;
			this.btnDeletePending.ForeColor = System.Drawing.Color.Black;
			this.btnDeletePending.Location = new System.Drawing.Point(8, 30);
			this.btnDeletePending.Name = "btnDeletePending";
			this.btnDeletePending.Size = new System.Drawing.Size(96, 22);
			this.btnDeletePending.TabIndex = 2;
			this.btnDeletePending.Text = "Delete Batch";
			this.btnDeletePending.Click += new System.EventHandler(this.btnDeletePending_Click);
			// 
			// label7
			// 
			this.label7.AutoSize = true;
			this.label7.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label7.Location = new System.Drawing.Point(232, 7);
			this.label7.Name = "label7";
			this.label7.Size = new System.Drawing.Size(359, 16);
			this.label7.TabIndex = 2;
			this.label7.Text = "3.  Click Resume Merge  to process your changes.";
			this.label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// btnSaveManual
			// 
			this.btnSaveManual.Anchor = System.Windows.Forms.AnchorStyles.Right;
			this.btnSaveManual.ForeColor = System.Drawing.Color.Black;
			this.btnSaveManual.Location = new System.Drawing.Point(620, 7);
			this.btnSaveManual.Name = "btnSaveManual";
			this.btnSaveManual.Size = new System.Drawing.Size(100, 22);
			this.btnSaveManual.TabIndex = 2;
			this.btnSaveManual.Text = "&Save";
			this.btnSaveManual.Click += new System.EventHandler(this.btnSaveManual_Click);
			// 
			// btnCancel
			// 
			this.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right;
			this.btnCancel.ForeColor = System.Drawing.Color.Black;
			this.btnCancel.Location = new System.Drawing.Point(724, 7);
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.Size = new System.Drawing.Size(96, 22);
			this.btnCancel.TabIndex = 2;
			this.btnCancel.Text = "Cancel";
			// 
			// panel3
			// 
			this.panel3.Controls.Add(this.btnSaveManual);
			this.panel3.Controls.Add(this.btnCancel);
			this.panel3.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.panel3.Location = new System.Drawing.Point(0, 512);
			this.panel3.Name = "panel3";
			this.panel3.Size = new System.Drawing.Size(828, 30);
			this.panel3.TabIndex = 5;
			// 
			// pnlResolveData
			// 
			this.pnlResolveData.Controls.Add(this.gbxAdvCombinedView);
			this.pnlResolveData.Controls.Add(this.gbxImported);
			this.pnlResolveData.Controls.Add(this.panel3);
			this.pnlResolveData.Location = new System.Drawing.Point(0, 0);
			this.pnlResolveData.Name = "pnlResolveData";
			this.pnlResolveData.Size = new System.Drawing.Size(828, 542);
			this.pnlResolveData.TabIndex = 3;
			// 
			// gbxAdvCombinedView
			// 
			this.gbxAdvCombinedView.Controls.Add(this.panel7);
			this.gbxAdvCombinedView.Controls.Add(this.panel6);
			this.gbxAdvCombinedView.Controls.Add(this.panel4);
			this.gbxAdvCombinedView.Location = new System.Drawing.Point(100, 100);
			this.gbxAdvCombinedView.Name = "gbxAdvCombinedView";
			this.gbxAdvCombinedView.Padding = new System.Windows.Forms.Padding(5);
			this.gbxAdvCombinedView.Size = new System.Drawing.Size(727, 334);
			this.gbxAdvCombinedView.TabIndex = 6;
			this.gbxAdvCombinedView.TabStop = false;
			this.gbxAdvCombinedView.Text = "Advanced Overwrites";
			// 
			// panel7
			// 
			this.panel7.Controls.Add(this.dgvAdvancedCombine);
			this.panel7.Dock = System.Windows.Forms.DockStyle.Fill;
			this.panel7.Location = new System.Drawing.Point(5, 82);
			this.panel7.Name = "panel7";
			this.panel7.Padding = new System.Windows.Forms.Padding(2);
			this.panel7.Size = new System.Drawing.Size(717, 209);
			this.panel7.TabIndex = 5;
			// 
			// dgvAdvancedCombine
			// 
			this.dgvAdvancedCombine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
			this.dgvAdvancedCombine.Dock = System.Windows.Forms.DockStyle.Fill;
			this.dgvAdvancedCombine.Location = new System.Drawing.Point(2, 2);
			this.dgvAdvancedCombine.Margin = new System.Windows.Forms.Padding(5);
			this.dgvAdvancedCombine.Name = "dgvAdvancedCombine";
			this.dgvAdvancedCombine.Size = new System.Drawing.Size(713, 205);
			this.dgvAdvancedCombine.TabIndex = 0;
			// 
			// panel6
			// 
			this.panel6.Controls.Add(this.lblClues);
			this.panel6.Controls.Add(this.lblCandidateCount);
			this.panel6.Controls.Add(this.ddlCandidates);
			this.panel6.Controls.Add(this.btnUseThisCand2);
			this.panel6.Dock = System.Windows.Forms.DockStyle.Top;
			this.panel6.Location = new System.Drawing.Point(5, 18);
			this.panel6.Name = "panel6";
			this.panel6.Padding = new System.Windows.Forms.Padding(3);
			this.panel6.Size = new System.Drawing.Size(717, 64);
			this.panel6.TabIndex = 4;
			// 
			// btnUseThisCand2
			// 
			this.btnUseThisCand2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.btnUseThisCand2.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel);
			this.btnUseThisCand2.ForeColor = System.Drawing.Color.Black;
			this.btnUseThisCand2.Location = new System.Drawing.Point(535, 6);
			this.btnUseThisCand2.Name = "btnUseThisCand2";
			this.btnUseThisCand2.Size = new System.Drawing.Size(176, 22);
			this.btnUseThisCand2.TabIndex = 2;
			this.btnUseThisCand2.Text = "Merge with this Candidate";
			// 
			// panel4
			// 
			this.panel4.Controls.Add(this.btnAdd2BB);
			this.panel4.Controls.Add(this.btnDiscardIncAvd);
			this.panel4.Controls.Add(this.btnForceNew);
			this.panel4.Controls.Add(this.btnResetAdvOverwrite);
			this.panel4.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.panel4.Location = new System.Drawing.Point(5, 291);
			this.panel4.Name = "panel4";
			this.panel4.Padding = new System.Windows.Forms.Padding(3);
			this.panel4.Size = new System.Drawing.Size(717, 38);
			this.panel4.TabIndex = 3;
			// 
			// btnDiscardIncAvd
			// 
			this.btnDiscardIncAvd.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel);
			this.btnDiscardIncAvd.ForeColor = System.Drawing.Color.Black;
			this.btnDiscardIncAvd.Location = new System.Drawing.Point(279, 10);
			this.btnDiscardIncAvd.Name = "btnDiscardIncAvd";
			this.btnDiscardIncAvd.Size = new System.Drawing.Size(158, 22);
			this.btnDiscardIncAvd.TabIndex = 7;
			this.btnDiscardIncAvd.Text = "Discard Incoming Record";
			// 
			// btnForceNew
			// 
			this.btnForceNew.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel);
			this.btnForceNew.ForeColor = System.Drawing.Color.Black;
			this.btnForceNew.Location = new System.Drawing.Point(137, 10);
			this.btnForceNew.Name = "btnForceNew";
			this.btnForceNew.Size = new System.Drawing.Size(136, 22);
			this.btnForceNew.TabIndex = 2;
			this.btnForceNew.Text = "Add as a New Record";
			this.btnForceNew.Click += new System.EventHandler(this.btnForceNew_Click);
			// 
			// btnResetAdvOverwrite
			// 
			this.btnResetAdvOverwrite.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.btnResetAdvOverwrite.ForeColor = System.Drawing.Color.Black;
			this.btnResetAdvOverwrite.Location = new System.Drawing.Point(642, 9);
			this.btnResetAdvOverwrite.Name = "btnResetAdvOverwrite";
			this.btnResetAdvOverwrite.Size = new System.Drawing.Size(69, 22);
			this.btnResetAdvOverwrite.TabIndex = 4;
			this.btnResetAdvOverwrite.Text = "Reset";
			// 
			// gbxImported
			// 
			this.gbxImported.Controls.Add(this.dgdImportedRow);
			this.gbxImported.Controls.Add(this.lblRowEditInfo);
			this.gbxImported.Controls.Add(this.panel2);
			this.gbxImported.Dock = System.Windows.Forms.DockStyle.Left;
			this.gbxImported.ForeColor = System.Drawing.Color.Black;
			this.gbxImported.Location = new System.Drawing.Point(0, 0);
			this.gbxImported.Name = "gbxImported";
			this.gbxImported.Padding = new System.Windows.Forms.Padding(5);
			this.gbxImported.Size = new System.Drawing.Size(404, 512);
			this.gbxImported.TabIndex = 0;
			this.gbxImported.TabStop = false;
			this.gbxImported.Text = "Incoming Record";
			// 
			// dgdImportedRow
			// 
			this.dgdImportedRow.DataMember = "";
			this.dgdImportedRow.Dock = System.Windows.Forms.DockStyle.Fill;
			this.dgdImportedRow.HeaderForeColor = System.Drawing.SystemColors.ControlText;
			this.dgdImportedRow.Location = new System.Drawing.Point(5, 72);
			this.dgdImportedRow.Name = "dgdImportedRow";
			this.dgdImportedRow.Size = new System.Drawing.Size(394, 411);
			this.dgdImportedRow.TabIndex = 0;
			// 
			// lblRowEditInfo
			// 
			this.lblRowEditInfo.Dock = System.Windows.Forms.DockStyle.Top;
			this.lblRowEditInfo.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
			this.lblRowEditInfo.Location = new System.Drawing.Point(5, 18);
			this.lblRowEditInfo.Name = "lblRowEditInfo";
			this.lblRowEditInfo.Size = new System.Drawing.Size(394, 54);
			this.lblRowEditInfo.TabIndex = 6;
			this.lblRowEditInfo.Text = "Record Data";
			// 
			// panel2
			// 
			this.panel2.Controls.Add(this.btnDeleteRow);
			this.panel2.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.panel2.Location = new System.Drawing.Point(5, 483);
			this.panel2.Name = "panel2";
			this.panel2.Size = new System.Drawing.Size(394, 24);
			this.panel2.TabIndex = 6;
			// 
			// btnDeleteRow
			// 
			this.btnDeleteRow.Anchor = System.Windows.Forms.AnchorStyles.Left;
			this.btnDeleteRow.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel);
			this.btnDeleteRow.ForeColor = System.Drawing.Color.Black;
			this.btnDeleteRow.Location = new System.Drawing.Point(0, 0);
			this.btnDeleteRow.Name = "btnDeleteRow";
			this.btnDeleteRow.Size = new System.Drawing.Size(177, 20);
			this.btnDeleteRow.TabIndex = 2;
			this.btnDeleteRow.Text = "Discard Incoming Record";
			this.btnDeleteRow.Click += new System.EventHandler(this.btnDeleteRow_Click);
			// 
			// tbPending
			// 
			this.tbPending.Controls.Add(this.tabPage1);
			this.tbPending.Controls.Add(this.tabPage2);
			this.tbPending.Dock = System.Windows.Forms.DockStyle.Fill;
			this.tbPending.Location = new System.Drawing.Point(0, 0);
			this.tbPending.Name = "tbPending";
			this.tbPending.SelectedIndex = 0;
			this.tbPending.Size = new System.Drawing.Size(842, 573);
			this.tbPending.TabIndex = 5;
			// 
			// tabPage1
			// 
			this.tabPage1.Controls.Add(this.pnlBrowsePending);
			this.tabPage1.Location = new System.Drawing.Point(4, 22);
			this.tabPage1.Name = "tabPage1";
			this.tabPage1.Padding = new System.Windows.Forms.Padding(3);
			this.tabPage1.Size = new System.Drawing.Size(834, 547);
			this.tabPage1.TabIndex = 0;
			this.tabPage1.Text = "Browse Pending Records";
			this.tabPage1.UseVisualStyleBackColor = true;
			// 
			// tabPage2
			// 
			this.tabPage2.Controls.Add(this.pnlResolveData);
			this.tabPage2.Controls.Add(this.lblSelectPendingDataFirstMessage);
			this.tabPage2.Location = new System.Drawing.Point(4, 22);
			this.tabPage2.Name = "tabPage2";
			this.tabPage2.Padding = new System.Windows.Forms.Padding(3);
			this.tabPage2.Size = new System.Drawing.Size(834, 547);
			this.tabPage2.TabIndex = 1;
			this.tabPage2.Text = "Resolve Pending Record";
			this.tabPage2.UseVisualStyleBackColor = true;
			// 
			// lblSelectPendingDataFirstMessage
			// 
			this.lblSelectPendingDataFirstMessage.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Left)));
			this.lblSelectPendingDataFirstMessage.AutoSize = true;
			this.lblSelectPendingDataFirstMessage.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.lblSelectPendingDataFirstMessage.Location = new System.Drawing.Point(20, 54);
			this.lblSelectPendingDataFirstMessage.Name = "lblSelectPendingDataFirstMessage";
			this.lblSelectPendingDataFirstMessage.Size = new System.Drawing.Size(458, 16);
			this.lblSelectPendingDataFirstMessage.TabIndex = 4;
			this.lblSelectPendingDataFirstMessage.Text = "Please make a selection from the 'Browse Pending Records' tab.";
			this.lblSelectPendingDataFirstMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// PendingDataBrowse
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.Controls.Add(this.tbPending);
			this.Name = "PendingDataBrowse";
			this.Size = new System.Drawing.Size(842, 573);
			this.pnlBrowsePending.ResumeLayout(false);
			this.pnlBrowsePending.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.dgPreviewPending)).EndInit();
			this.pnlPendingButtons.ResumeLayout(false);
			this.pnlPendingButtons.PerformLayout();
			this.panel3.ResumeLayout(false);
			this.pnlResolveData.ResumeLayout(false);
			this.gbxAdvCombinedView.ResumeLayout(false);
			this.panel7.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.dgvAdvancedCombine)).EndInit();
			this.panel6.ResumeLayout(false);
			this.panel6.PerformLayout();
			this.panel4.ResumeLayout(false);
			this.gbxImported.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.dgdImportedRow)).EndInit();
			this.panel2.ResumeLayout(false);
			this.tbPending.ResumeLayout(false);
			this.tabPage1.ResumeLayout(false);
			this.tabPage2.ResumeLayout(false);
			this.tabPage2.PerformLayout();
			this.ResumeLayout(false);
		}

	
		//***********************************************************
		//
		// btnDiscardIncAvd_Click
		//
		// Respond to the user clicking the "don't import btn" on
		// the adv. overwrites interface
		//
		//***********************************************************
		private void btnDiscardIncAvd_Click(object sender, EventArgs e)
		{
			if (this.DeleteRow_Clicked != null)
			{
				this.ResetMemberVariables();
				this.DeleteRow_Clicked(MergeRow, (int) MergeView["ID"]);
				ShowRowUITab(false);
			}
		}

		//***********************************************************
		//
		// btnResetAdvOverwrite_Click
		//
		// Respond to the user's reset action, if visible.
		//
		//***********************************************************
		private void btnResetAdvOverwrite_Click(object sender, EventArgs e)
		{
			ShowAdvOverwriteUI();
		}

		//***********************************************************
		//
		// dgvAdvancedCombine_CellClick
		//
		// For the advanced (now default) overwrites ui.
		// If user clicks "Use Incoming' when active, make sure
		// that the result column reflects the actual instead
		// of the orriginal. 
		//
		//***********************************************************
		private void  dgvAdvancedCombine_CellClick(object sender, DataGridViewCellEventArgs e)
		{
			UpdateFinalOverwriteResult(e.RowIndex);
		}

		//***********************************************************
		//
		// UpdateFinalOverwriteResult
		//
		// For the advanced (now default) overwrites ui.
		// If user clicks "Use Incoming' when active, make sure
		// that the result column reflects the actual instead
		// of the orriginal. 
		// Alterately, if user is editing the actual/result col
		// directly, make sure that the overwrite checkbox is 
		// set properly to match
		//
		//***********************************************************
		private void UpdateFinalOverwriteResult(int ri)
		{
			if(ri<0) return;		

			// make sure that the cell prefix is a valid one
			if(dgvAdvancedCombine.Rows[ri].Cells[0].Value!=null)
			{
				string s  =  dgvAdvancedCombine.Rows[ri].Cells[0].Value.ToString();
				if(s.IndexOf("IP ")>-1 || s.IndexOf("OP ") <-1) return;
			}
						
			// Each click toggles the row: unchecked becomes checked with the incoming value copied
			// to the output cell, and checked becomes unchecked with the candidate value restored,
			// each shown in that side's color.
			if(dgvAdvancedCombine.Rows[ri].Cells[CHECKBOX_CELL_INDEX].Value!=null)
			{
				if(!(bool)dgvAdvancedCombine.Rows[ri].Cells[CHECKBOX_CELL_INDEX].Value)
				{
					dgvAdvancedCombine.Rows[ri].Cells[OUTPUT_CELL_INDEX].Value = dgvAdvancedCombine.Rows[ri].Cells[INCOMING_CELL_INDEX].Value;
					dgvAdvancedCombine.Rows[ri].Cells[OUTPUT_CELL_INDEX].Style.BackColor = incomingcolor;
					dgvAdvancedCombine.Rows[ri].Cells[CHECKBOX_CELL_INDEX].Value = true;
				}
				else
				{
					dgvAdvancedCombine.Rows[ri].Cells[OUTPUT_CELL_INDEX].Value = dgvAdvancedCombine.Rows[ri].Cells[CANDIDATE_CELL_INDEX].Value;
					dgvAdvancedCombine.Rows[ri].Cells[OUTPUT_CELL_INDEX].Style.BackColor = candidatecolor;
					dgvAdvancedCombine.Rows[ri].Cells[CHECKBOX_CELL_INDEX].Value = false;
				}

				// Moving the current cell to row 0 and clearing the selection keeps the clicked
				// row from staying highlighted over its color. A row index of zero or more means
				// at least one row exists, so Rows[0] is there.
				dgvAdvancedCombine.CurrentCell = dgvAdvancedCombine.Rows[0].Cells[0];
				dgvAdvancedCombine.ClearSelection();
			}
		}

		//***********************************************************
		//
		// btnUseThisCand2_Click
		//
		// Respond to user in advanced overwrites selecting
		// a candidate to import into (for virtually or
		// actually merge) in unknown code mode
		//
		//***********************************************************
		private void btnUseThisCand2_Click(object sender, EventArgs e)
		{
			DataRow CandidateRow;
			Guid  CandidatePK;
			Guid  SubjectPK;
			int MergeViewID;

			// CandidateRowIndex must be a valid row in the Merge table; it comes from the combo
			// box selection or is reset to 0 when candidates are loaded.
			CandidateRow = this.dsCandidates.Tables["Merge"].Rows[this.CandidateRowIndex];
			// primary_keys is used as a single column name here, so this view's key must be one
			// Guid column; the same column is read from the incoming row and the candidate row.
			CandidatePK = (System.Guid)CandidateRow[MergeView["primary_keys"].ToString()];
			SubjectPK = (System.Guid)this.MergeRow[MergeView["primary_keys"].ToString()];
			MergeViewID = (int) MergeView["ID"];

			if (this.UseThisCandidate_Clicked != null)
			{
				// Clearing the state first marks the batch as stale, so the handler's changes are
				// reloaded the next time the browse view is shown.
				ResetMemberVariables();
				this.UseThisCandidate_Clicked(MergeRow, CandidateRow,
					SubjectPK, CandidatePK, MergeViewID, this.GetSelectedOverwriteFields());
				this.gbxAdvCombinedView.Visible = false;
				this.gbxImported.Visible = true;
				this.gbxImported.Refresh();
				ShowRowUITab(false);
			}
		}

		//***********************************************************
		//
		// ShowAdvOverwriteUI
		//
		// Configure and display the screens that manage the new
		// advanced overwrites
		//
		//***********************************************************
		private void ShowAdvOverwriteUI()
		{
			this.gbxImported.Visible = false;
			this.gbxAdvCombinedView.Dock = DockStyle.Fill;
			this.gbxAdvCombinedView.Visible = true;

			// Both FieldValues and RealFieldValues must be filled for the current row and
			// candidate before this call; the combined table is built from the two.
			System.Data.DataTable t = this.dsMergeViews.AdvancedCombineDataTableStructure(FieldValues.Tables[0] , this.RealFieldValues.Tables[0]);

			DataGridViewTextBoxColumn [] f = new DataGridViewTextBoxColumn[1];
			f[0] = new DataGridViewTextBoxColumn();
			CommonFunctions.ApplyDataGridViewTemplate(ref this.dgvAdvancedCombine, ref f);
			dgvAdvancedCombine.Columns.Clear();

			DataGridViewTextBoxColumn [] DisplayColumns = new DataGridViewTextBoxColumn[4];
			int ColumnSpan =180;
			DataGridViewCheckBoxColumn checkColumn = new DataGridViewCheckBoxColumn(false);
		
			DisplayColumns[0] = new DataGridViewTextBoxColumn();
			DisplayColumns[0].ReadOnly  = true;
			DisplayColumns[0].HeaderText = "Field";
			DisplayColumns[0].DataPropertyName = "field_name";
			DisplayColumns[0].Visible = true;
			dgvAdvancedCombine.Columns.Add(DisplayColumns[0]);
						
			DisplayColumns[1] = new DataGridViewTextBoxColumn();
			DisplayColumns[1].ReadOnly  = true;
			DisplayColumns[1].HeaderText  = "Existing";
			DisplayColumns[1].DataPropertyName = "candidate_value";
			DisplayColumns[1].Visible = true;
			DisplayColumns[1].DefaultCellStyle.BackColor = candidatecolor;
			dgvAdvancedCombine.Columns.Add( DisplayColumns[1]);
			

			DisplayColumns[2] = new DataGridViewTextBoxColumn();
			DisplayColumns[2].ReadOnly  = true;
			DisplayColumns[2].HeaderText = "Incoming";
			DisplayColumns[2].DataPropertyName = "incoming_value";
			DisplayColumns[2].Visible = true;
			DisplayColumns[2].DefaultCellStyle.BackColor = incomingcolor;
			dgvAdvancedCombine.Columns.Add(DisplayColumns[2]);

			checkColumn.HeaderText = "Use Incoming";
			checkColumn.DataPropertyName = "user_ow";
			checkColumn.Visible = true;
			checkColumn.ReadOnly = true;

			dgvAdvancedCombine.Columns.Add(checkColumn);

			DisplayColumns[3] = new DataGridViewTextBoxColumn();
			DisplayColumns[3].ReadOnly  = true;
			DisplayColumns[3].HeaderText  = "Merged Record";
			DisplayColumns[3].DataPropertyName = "output";
			DisplayColumns[3].Visible = true;
			DisplayColumns[3].DefaultCellStyle.BackColor = candidatecolor;
			
			dgvAdvancedCombine.Columns.Add(DisplayColumns[3]);

			if (this.MergeTogetherMode)
			{
				DisplayColumns[1].HeaderText = "Baby 1";
				DisplayColumns[2].HeaderText = "Baby 2";
				DisplayColumns[3].HeaderText = "Combined Record";
				checkColumn.HeaderText = "Use Baby 2";
			}

			dgvAdvancedCombine.AllowUserToAddRows = false;
			dgvAdvancedCombine.AllowUserToDeleteRows = false;
			dgvAdvancedCombine.AllowUserToOrderColumns = false;
			dgvAdvancedCombine.AllowUserToResizeRows = false;

			// set readonly, non sortable. specific col widths
			foreach(DataGridViewColumn c in dgvAdvancedCombine.Columns)
			{
				c.SortMode = DataGridViewColumnSortMode.NotSortable;
				c.Width = ColumnSpan;
			}
			checkColumn.Width = 120;
			dgvAdvancedCombine.ContextMenu = new ContextMenu();

			bsAdvCombineBindingSource.DataSource = t;
			dgvAdvancedCombine.DataSource = bsAdvCombineBindingSource;

			gbxAdvCombinedView.Visible = true;
			gbxAdvCombinedView.BringToFront();
			gbxAdvCombinedView.Refresh();
			pnlResolveData.Visible =true;
			
			// Cell colors are set one row at a time after binding. Rows that start with user_ow
			// checked show the incoming value and color in the output column. The cast expects
			// user_ow to hold a bool in every row.
			for(int i =0 ; i < dgvAdvancedCombine.Rows.Count; i++)
			{
				dgvAdvancedCombine.Rows[i].Cells[CANDIDATE_CELL_INDEX].Style.BackColor = candidatecolor;
				dgvAdvancedCombine.Rows[i].Cells[INCOMING_CELL_INDEX].Style.BackColor =incomingcolor;
				dgvAdvancedCombine.Rows[i].Cells[OUTPUT_CELL_INDEX].Style.BackColor =candidatecolor;
				if((bool)dgvAdvancedCombine.Rows[i].Cells[CHECKBOX_CELL_INDEX].Value)
				{
					dgvAdvancedCombine.Rows[i].Cells[OUTPUT_CELL_INDEX].Style.BackColor = incomingcolor;
					dgvAdvancedCombine.Rows[i].Cells[OUTPUT_CELL_INDEX].Value = dgvAdvancedCombine.Rows[i].Cells[INCOMING_CELL_INDEX].Value;
				}
			}
		}


		//***********************************************************
		//
		// ddlCandidates_SelectedIndexChanged
		//
		// Respond to the user changing selections in a
		// pending merge set to handle the selection of a new
		// candidate within a row in bookmark mode for resolution
		//
		//***********************************************************
		private void ddlCandidates_SelectedIndexChanged(object sender, EventArgs e)
		{
			// set candidaterowindex and repopulate the current list screen
			// if the data has been set...
			CandidateRowIndex = this.ddlCandidates.SelectedIndex;		
			// SelectedIndex is -1 while the combo box is empty or being rebound, and that must not
			// rebuild the panel.
			if(this.dsCandidates!=null && CandidateRowIndex > -1)
			{
				setUpCurPageInfoForCandidates();
				// use the adv panel...
				ShowAdvOverwriteUI();
			}
		}

		//***********************************************************
		//
		// btnAdd2BB_Click
		//
		// Respond to the user's request to add to the BB 
		//
		//***********************************************************
		private void btnAdd2BB_Click(object sender, EventArgs e)
		{
			// Returns when no view or candidate set is loaded, because the candidate key below
			// comes from both.
			if(this.MergeView==null || this.dsCandidates==null) return;

			// sets the value to be checked when an action we specify is taken...
			MainForm.htNav.MainForm.frmRightDocked.BabyBasketAllowAddingSingle = false;
			MainForm.htNav.MainForm.RightDockedFormVisible = true;
			DataRow CandidateRow = this.dsCandidates.Tables["Merge"].Rows[this.CandidateRowIndex];
			Guid CandidatePK = (System.Guid)CandidateRow[MergeView["primary_keys"].ToString()];
			MainForm.htNav.MainForm.frmRightDocked.AddBabyByIDExternally(CandidatePK);
		}

		//***********************************************************
		//
		// lblClues_Click
		//
		// Respond to the user clicking on a label within HiTrack
		//
		//***********************************************************
		private void lblClues_Click(object sender, EventArgs e)
		{
			MessageBox.Show(this.lblClues.Text);
		}

		//***********************************************************
		//
		// tvwPending_DoubleClick
		//
		// Respond to the user clicking on aa item in the pedn. tree.
		// This is supposed to just move them to the next logical step
		//
		//***********************************************************
		private void tvwPending_DoubleClick(object sender, EventArgs e)
		{
			if(this.tvwPending.SelectedNode == null)
			{
			}
			else
			{
				tvwPending_AfterSelect(null,null);
			}
		}

		//***********************************************************
		//
		// tbPending_SelectedIndexChanged
		//
		// Respond to the user clicking the tab that sorts your
		// interface options
		//
		//***********************************************************
		private void tbPending_SelectedIndexChanged(object sender,EventArgs e)
		{
			// Tab 1 is the resolve tab. Its panel is shown only in dependency mode with a
			// non-empty preview and a current row; otherwise the tab shows its "select first"
			// message.
			if(tbPending.SelectedIndex == 1)
			{
				if(dgPreviewPending.DataSource != null && chkDependantDataView.Checked)
				{
					DataTable t = (DataTable)this.dgPreviewPending.DataSource;
					if(t.Rows.Count>0 && dgPreviewPending.CurrentRowIndex >-1)
						pnlResolveData.Visible = true;
					else pnlResolveData.Visible = false;
				}
				else pnlResolveData.Visible = false;
			}
		}


		//***********************************************************
		//
		// btnCancel_Click
		//
		// Respond to the user clicking on the bkround of the
		// device to stop anythign it is doing.
		//
		//***********************************************************
		private void btnCancel_Click(object sender, EventArgs e)
		{
			if(!MergeTogetherMode)
				ShowRowUITab(false);
			else
			{
				if(CancelBrowse_Clicked!=null)
				{
					CancelBrowse_Clicked();
				}
			}
		}


		// PROPERTIES

		public string Title
		{
			get
			{
				return this.lblPendingTitle.Text;
			}
		}
		
		//***********************************************************
		//
		// PendingDataBrowse_Resize
		//
		// Respond to control container resize event.  Adjust
		// controls display size appropriately
		//
		//***********************************************************
		private void PendingDataBrowse_Resize(object sender, EventArgs e)
		{
			pnlBrowsePending.Width = this.Width -10;
			pnlBrowsePending.Height = this.Height -50;
			
			pnlResolveData.Width = this.Width -10;
			pnlResolveData.Height = this.Height -50;
			
			// The tree gets a third of the panel width and the preview grid takes the rest beside
			// it, with both heights leaving room for the button panel.
			tvwPending.Width = pnlBrowsePending.Width/3 - tvwPending.Location.X - 10;
			tvwPending.Height = pnlBrowsePending.Height - tvwPending.Location.Y - pnlPendingButtons.Height - this.chkDependantDataView.Height-5;
			
			dgPreviewPending.Height = pnlBrowsePending.Height - dgPreviewPending.Location.Y - pnlPendingButtons.Height-5;
			dgPreviewPending.Location = new Point(tvwPending.Location.X + tvwPending.Width + 18 , dgPreviewPending.Location.Y);
			dgPreviewPending.Width = pnlBrowsePending.Width - tvwPending.Width  -40;
			
			lblPreviewGrid.Location = new Point(dgPreviewPending.Location.X , lblPreviewGrid.Location.Y);
			chkDependantDataView.Location = new Point(tvwPending.Location.X+2,tvwPending.Location.Y + tvwPending.Height+3);
			lblPreviewGrid.Location = new Point((pnlBrowsePending.Width-lblPreviewGrid.Width-16)/2,  8);
			
			gbxImported.Width = pnlResolveData.Width / 2 - 5;
		}
		
		//***********************************************************
		//
		// chkDependantDataView_CheckedChanged
		//
		// The user changed the tree view mode from dependant to/from
		// flat mode. obviously, we should reload data in this case.
		//
		//***********************************************************
		private void chkDependantDataView_CheckedChanged(object sender, EventArgs e)
		{
			BatchDataIsFresh = false;
			if(!MergeTogetherMode)
			{
				if(m!=null)
				{
					// RE-DISPLAY EITHER WAY
					ShowPendingDataBrowse(true,"");
				}
				if(chkDependantDataView.Checked )
					lblPreviewTree.Text = "1.  Use the list below to locate a pending record and use the [+] icons to review related data.         2.  Click on the colored pending row to make nessesary changes.";
				else
					lblPreviewTree.Text = "1.  Select a category of pending records below."; 
			}
			// Lets the tree and grid repaint before control returns, since the reload above can
			// take a long time.
			Application.DoEvents();
		}
			

		//***********************************************************
		//
		// ShowMergeTogetherUI
		//
		// Display the merge together version of the merge UI.
		//
		//***********************************************************
		public void ShowMergeTogetherUI()
		{
			// Combine mode must be turned on by the caller before this is called.
			if(!this.MergeTogetherMode) throw new HiTrackException("Merge Data is not configured to work in  Merge together mode");

			// Combine mode always uses the flat tree; unchecking the box also fires
			// CheckedChanged, which skips its reload in this mode.
			this.chkDependantDataView.Checked = false;
			ShowPendingDataBrowse(true,"");
			// After a flat load, node 0 is the Babies node; its first status child is picked when
			// one exists.
			if(tvwPending.Nodes[0].Nodes.Count>0) 
			{
				tvwPending.SelectedNode = tvwPending.Nodes[0].Nodes[0];
			}
			else 
			{
				tvwPending.SelectedNode = tvwPending.Nodes[0];
			}
			
			this.SelectedTreeNode = tvwPending.SelectedNode;
			this.UpdateObjectPreviewGridForSelectedNode(false);
			// A value other than -1 lets dgPreviewPending_Click get past its guard without a mouse
			// move over the grid.
			this.hitPreviewRow = 1;
			this.dgPreviewPending_Click(null, null);
			this.StartCandidateSelectUI();

			// re-label controls
			this.lblClues.Visible = false;
			this.lblRowEditInfo.Text = mstrMergeTogetherInstructions;
			this.tbPending.TabPages.Remove(this.tabPage1);
			this.tabPage2.Text = "Combine";
			this.ShowAdvOverwriteUI();
			this.btnForceNew.Visible = false;
			this.btnDeleteRow.Visible = false;
			this.ddlCandidates.Visible = false;
			this.btnUseThisCand2.Text = "Combine";
			MainForm.htNav.TitleHeader = "Combine Records";
		}

		// moved to merge together mode so we can
		// manage advanced overwrites in that window with
		// one button set.
		private void btnUseThisCandidate_VisibleChanged(object sender, EventArgs e)
		{
		
		}

		//***********************************************************
		//
		// SetupControlObjects
		//
		// prepare this control for use
		//
		//***********************************************************
		public void SetupControlObjects(ref HiTrack_4.BusinessLayer.Merger merger_reference, Guid batch_id, int merge_level,  Guid facility, Guid protocol)
		{
			m = merger_reference;
			m.BatchID = batch_id;
			m.MergingLevel = (Merger.MergeLevel)merge_level;
			
			// set current values for QA
			current_batch_id = batch_id;
			current_merge_level = merge_level;
			this.facilityforBatch = facility;
			this.protocolforBatch = protocol;
			
			this.dsMergeViews = (MergeViewsDataSet)m.GetMergeViewsDataSet();

			// Avoid destroying MVF + pending data sets
			// if we don't have to.  helps with smart caching
			BatchDataIsFresh = false;
		}

		//***********************************************************
		//
		// ClearControlObjects
		//
		// Get this object ready to be disposed.  Remove nodes and other
		// UI items from the object if posible.
		//
		//***********************************************************
		public void ClearControlObjects()
		{
			// clear candidate data first
			this.tvwPending.Nodes.Clear();

			// set batch data to reload the next time link is clicked
			BatchDataIsFresh = false;
		}

		//***********************************************************
		//
		// SetupFonts
		//
		// Assign specific fonts to typearea in this control, useing
		// HiTrack's standard font lib
		//
		//***********************************************************
		private void SetupFonts()
		{
			// Font: "Dropdown Text"
			lblClues.Font=CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.dropdown_text);

			lblClues.Font=CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.dropdown_text);

			// Font: "Prompt Text"
			lblRowEditInfo.Font=CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
			lblPreviewGrid.Font=CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
			lblPendingTitle.Font=CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
			tvwPending.Font=CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
			lblPreviewGrid.Font=CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
			chkDependantDataView.Font=CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
		}

		//***********************************************************
		//
		// DependantDataViewMode
		//
		// Gets/Sets the flag that determines if the hierarchal organizational
		// view is being used to display the pending information
		// or the "flat" view is used
		//
		//***********************************************************
		public bool DependantDataViewMode
		{
			get
			{
				return chkDependantDataView.Checked;
			}
			set
			{
				chkDependantDataView.Checked = value;
			}
		}

		//***********************************************************
		//
		// ShowResolveData
		//
		// show/hide resolution ui
		//
		//***********************************************************
		private void ShowResolveData(bool show)
		{
			ShowRowUITab(!show);
		}

		//***********************************************************
		//
		// ShowPendingDataBrowse
		//
		// Show/Hide pending data lookup and browse UI
		//
		//***********************************************************
		public void ShowPendingDataBrowse(bool show,string title)
		{
			ShowRowUITab(!show);
			if(title!="") lblPendingTitle.Text = title;

			if(show)
			{
				string strErrMsg ="";
			
				// Setup runs until one call succeeds. Either a successful init or a successful
				// code table load sets the flag, so a failed step is not retried once the other
				// has worked.
				if(!AlreadyInitManualMerge) 
				{
					this.m.SetFacility(this.facilityforBatch,
						HiTrack_4_Win_PL.Forms.MainForm.Session.Facility.Id,
						this.protocolforBatch,
						true,
						HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name);


					if(m.InitDBObjects(ref strErrMsg)) AlreadyInitManualMerge = true;
					else MessageBox.Show("Could not init merger object!" + strErrMsg);

					if(m.LoadCodeTableValues(true, true)) AlreadyInitManualMerge = true;
					else MessageBox.Show("could not load code table values!");
				}

				// only set the dataset if it hasn't be reused or taken off-line yet
				// this limits database i/o and prevents endless loops

				if(!BatchDataIsFresh)
				{
					if(dsMergeData!=null)
					{
						dsMergeData.Tables["Baby"].Clear();
						dsMergeData.Tables["Person"].Clear();
						dsMergeData.Tables["System_Person"].Clear();
						dsMergeData.Tables["Facility"].Clear();
					}

					// moved outside node Expanded event due to strange behavior,
					// preferance/search lag
					// MUST BE AFTER RESET PARAMTERS
					if(current_merge_level == (int)Merger.MergeLevel.Conversion_into_Blank_HT4_DB)
					{
						// Conversion batches always use the flat view. Unchecking the box fires
						// CheckedChanged, which reloads through this method with the flag cleared,
						// so LoadTreeFlatMode is called directly only when the box is already
						// unchecked.
						if(chkDependantDataView.Checked) 
						{
							chkDependantDataView.Checked = false;
							chkDependantDataView.Enabled = false;
						}
						else  this.LoadTreeFlatMode();
						this.btnMergePending.Text = "Resu&me Conv.";
					}
					else
					{
						if(!chkDependantDataView.Checked)
							LoadTreeFlatMode();
						else LoadTreeDependencyMode();
					}
				
					// mark the disp as fresh
					BatchDataIsFresh = true;
				}

				bool clear_merge_data_ok = false;
				// Discard and delete-batch buttons are shown only to users with the "Clear Merge
				// Data" right.
				clear_merge_data_ok = HiTrack_4_Win_PL.Forms.MainForm.Session.User.AccessRights.ListContains("Clear Merge Data");

				btnDeleteRow.Visible = clear_merge_data_ok;
				btnDeletePending.Visible = clear_merge_data_ok;
				lblPreviewGrid.Visible = !chkDependantDataView.Checked;
			}
			else 
			{
				lblPendingTitle.Text = "Pending Merge Data";
				// hide it...
				this.Visible = false;
			}
		}

		//***********************************************************
		//
		// UpdateObjectPreviewGridForSelectedNode
		//
		// Updates the preview grid to reflect candidate summary values
		// for the selected node in the pending/merge data tree.
		//
		//***********************************************************
		private void UpdateObjectPreviewGridForSelectedNode(bool returning_to_object_list_from_side_by_side_list)
		{
			// Have to update...
			byte merge_status = 0;
			string view_name = "";

			if(SelectedTreeNode == null || SelectedTreeNode.Tag == null) 
			{
			}
			else
			{
				// show wait...
				MainForm.ShowUserWaitUI(true);

				// collect merge keys on dep filters
				String strFilterPKs = "";
				HTKeySet pkeys = null;
				pkeys = new HTKeySet();

				if(chkDependantDataView.Checked) 
					DecodeViewStatusTagWithFilter(SelectedTreeNode.Tag.ToString(),ref view_name,ref merge_status , ref strFilterPKs);
				else DecodeViewStatusTag(SelectedTreeNode.Tag.ToString(),ref view_name , ref merge_status);
				
				UpdateCurrentMergeViewRow(view_name,merge_status);
						
				// In dependency mode the node tag carries the row's key values as CSV; they are
				// paired here with the view's key column names to select just that row.
				if(chkDependantDataView.Checked) pkeys.AddKeySetCSV((string)MergeView["primary_keys"], strFilterPKs);

				// KRAZY!  In the "flat" view, we want to load the whole table...
				// not the subset that is currently referenced in our UI
				bool all_status_for_folder_override = false;
				String strErrMsg = "";

				// while loading candidates, be really UGLY
				UnbindPreviewGrid();

				// In flat mode the whole status set for the view, up to 1000 rows, is fetched
				// again; in dependency mode the data loaded while the tree was built is reused.
				if(!chkDependantDataView.Checked)
				{
					dsMergeData = this.m.GetMergeDataSetByStatus(current_batch_id,(Merger.MergeRowStatus)merge_status,1000,
						ref strErrMsg, true ,view_name);

					if(strErrMsg!="") MessageBox.Show(strErrMsg);
				}

				all_status_for_folder_override = FillObjectPreviewDataSet(pkeys);

				// reload grid, btw, since we now have some data...
				// The grid is read-only: with no new row Mono's grid edits no row of a list left empty.
				ObjectPreview.Tables[0].DefaultView.AllowNew = false;
				dgPreviewPending.DataSource = ObjectPreview.Tables[0];

				MainForm.ShowUserWaitUI(false);
				MainForm.htNav.TitleHeader = "Pending Record Browse (" + SelectedTreeNode.Text + ")";
			
				// end show wait ...
				if(!chkDependantDataView.Checked) 
				{
					dgPreviewPending.Visible = true;
				}
				else 
				{
					GotoIndividualRowRecord();					
				}
			}
		}

		//***********************************************************
		//
		// tvwPending_AfterSelect
		//
		// Respond to the user selecting a new Node in the TreeView
		//
		//***********************************************************
		private void	 tvwPending_AfterSelect(object sender, TreeViewEventArgs e)
		{
			// Expand and collapse do not change the working row. The double-click handler passes
			// null, which always goes on to reload.
			if(e!=null) if(e.Action == TreeViewAction.Collapse || e.Action == TreeViewAction.Expand) return;

			// Get the curret attached data - MVFID and status
			// and reference the merge_view values for the result
			// only if they have been provited..
			if(tvwPending.SelectedNode!=null)
			{
				if(tvwPending.SelectedNode.Tag!=null)
				{
					SelectedTreeNode = tvwPending.SelectedNode;
					UpdateObjectPreviewGridForSelectedNode(false);
					this.EnablePruneContentMenu(true);
				}
				else
				{
					dgPreviewPending.Visible = false;
					UnbindPreviewGrid();
				}
			}
			if(!chkDependantDataView.Checked)
				pnlResolveData.Visible = false;
			else dgPreviewPending.Visible = false;
		}

		//***********************************************************
		//
		// UpdateCurrentMergeViewRow
		//
		// Uodate member variable buffers by copying the selelcted
		// row from the database schema tables
		//
		//***********************************************************
		private void UpdateCurrentMergeViewRow(string view_name , byte merge_status)
		{
			// Takes the first view with this name. If none matches, indexing [0] throws.
			MergeView = dsMergeViews.Merge_View.Select("view_name='" + view_name + "'")[0];
			MergeStatus = (Merger.MergeRowStatus)merge_status;

			// Animal-Specific UI
			btnAdd2BB.Visible = view_name=="Baby";
		}

		//***********************************************************
		//
		// EncodeViewStatusTag
		//
		// Convert merging data into a encoded string tag for 
		// tree node management
		//
		//***********************************************************
		private string  EncodeViewStatusTag(string view_name, byte merge_status)
		{
			// Tag format is view~status, for example "Baby~3". The filtered form adds the key CSV
			// as a third part, for example "Baby~3~<key csv>".
			return view_name + "~" + merge_status.ToString();
		}
		private string  EncodeViewStatusTagWithFilter(string view_name, byte merge_status, string filter_sql)
		{
			return view_name + "~" + merge_status.ToString() + "~" + filter_sql;
		}

		//***********************************************************
		//
		// DecodeViewStatusTag
		//
		// Reverses the action of EncodeViewStatus tag by assigning
		// the correct lexical values to the passed variables
		//
		//***********************************************************
		private void DecodeViewStatusTag(string tag , ref string view_name, ref byte merge_status)
		{
			string [] q = tag.Split('~');
			int c;			
			// Tags with fewer than two parts leave the caller's values unchanged.
			if(q.Length<2) return;
			
			view_name = q[0];
			try
			{
				// A status that does not parse leaves merge_status as the caller set it.
				c = Convert.ToInt32(q[1]);
				merge_status = (byte)c;
			}
			catch (Exception){}
		}
		private void DecodeViewStatusTagWithFilter(string tag , 
			ref string view_name, ref byte merge_status, ref string filter_sql)
		{
			string [] q = tag.Split('~');
			int c;			
			// This needs exactly three parts, so a key value that itself contains '~' leaves the
			// caller's values unchanged.
			if(q.Length != 3) return;
			
			view_name = q[0];
			try
			{
				c = Convert.ToInt32(q[1]);
				merge_status = (byte)c;

				filter_sql = q[2];
			}
			catch (Exception){}
		}

		//***********************************************************
		//
		// SetObjectPreviewColumnVisibility
		//
		// Configure how many column grids are visible in the object Preview
		// grid (the pdx vars...) by setting the header and .width 
		// properties of the cell to 0 to hide and non zero to show
		//
		// This method also sets an adjused column widths for the 
		// remaining columns, if applicible
		//
		//***********************************************************
		private void SetObjectPreviewColumnVisibility(ref DataRow [] cols)
		{

			// Example: 8 preview fields with a maximum of 6 give 6 visible columns; 0 fields still
			// size one column so the width computation gets a count of at least 1.
			int i = 0;
			int total  = cols.Length;
			if(total > MaxPreviewCols) 
			{
				total = MaxPreviewCols;
			}
			
			if(total==0) total = 1;

			// Calc adjusted widths for the used columns if any
			int [] colWidth = CommonFunctions.ComputeDefaultColumnSizeForGrid(total,dgPreviewPending.Width);
			
			// iterate through preview cols, handling
			// them approapriately depending upon if they area
			// used or not...
			for(i = MaxPreviewCols-1; i>total-1; i--)
			{
				previewcols[i].Width = 0;
				previewcols[i].HeaderText ="";
			}

			// Now add set headers to visable and set
			// adjusted size
			for(i = total-1 ; i > -1; i--)
			{
				// Each visible column is made 10 pixels narrower than its computed share;
				// underscores in field names become spaces in the header.
				previewcols[i].Width = colWidth[i]-10;
				previewcols[i].HeaderText =(string)cols[i]["merge_field"];
				
				// Fix headers for Baby ID / Baby name....
				previewcols[i].HeaderText  = previewcols[i].HeaderText.Replace("_"," ");
			}
		}

		//***********************************************************
		//
		// IndependentParent
		//
		// Return the 'independant' merge view (i.e. an unsubordibated one)
		// starting a the branch currently passed.  For example:
		// if a PMH is passed, Baby will be returned if its status exists
		//
		//***********************************************************
		//
		private TreeNode IndependantParent(ref TreeNode t)
		{
			string n = "";
			byte m = 0;
			string f = "";
			
			// Walks up the tree, skipping nodes without a tag and nodes whose view has
			// dependencies, and returns the nearest ancestor whose view has MVDeps=0, or null at
			// the root.
			if(t.Parent!=null)
			{
				TreeNode parent = t.Parent;

				// Probe for an mv...
				if(t.Parent.Tag!=null)
				{
					DecodeViewStatusTagWithFilter(t.Parent.Tag.ToString(),ref n , ref m, ref f);

					if(IsIndependantView(n)) return t.Parent;
					else return IndependantParent(ref parent);
				}
				else return IndependantParent(ref parent);
			}
			else
			{
				return null;
			}
		}

		//***********************************************************
		//
		// View_Name
		//
		// Returns the underlying BABY/PMH shorthand value from the
		// current merge view.
		//
		//***********************************************************
		private string View_Name()
		{
			if(MergeView != null)
			{
				DsMergeViews.Merge_ViewRow mvrow =(DsMergeViews.Merge_ViewRow)MergeView;

				return m.GetBaseDataBaseTableName(ref mvrow,true);
			}
			else return "";
		}

		//***********************************************************
		//
		// SelectBatchDataTableRows
		//
		// Given the current node in the pending data tree as indicated
		// by the merge_view and set of selected primary keys for the 
		// node, select appropriate rows from the underlying database table
		// and set the current MergeRow to the first one found.
		//
		// guard against TSQL timeouts
		//
		//***********************************************************
		private DataRow [] SelectBatchRowsAndSetCurrentRow(HTKeySet pk)
		{
			DataRow [] Results;

			// For a dependent view, the parent record's dependencies are loaded first so that the
			// dependent rows are in dsMergeData before the select below.
			if(!IsIndependantView(MergeView["view_name"].ToString()))
			{
				TreeNode independant_parent;
				independant_parent = IndependantParent(ref this.SelectedTreeNode);
			
				if(independant_parent!=null)
				{
					// make the correct merge view/tree assocaition
					string vw="";
					byte stat =0;
					string strPKs = "";
				
				
					DecodeViewStatusTagWithFilter(independant_parent.Tag.ToString(),ref vw,ref stat , ref strPKs);

					DataRow  currView = this.dsMergeViews.Merge_View.Select("view_name = '" + vw + "'")[0];
					
					if(currView!=null)
						{
							// use the rowset and dependant keyset to make a scratch set...
							HTKeySet DepPK  = new HTKeySet();
							DepPK.AddKeySetCSV(currView["primary_keys"].ToString(),strPKs);

							m.FillMergeDataSetDependencies(DepPK,(DsMergeViews.Merge_ViewRow)currView,"");

							dsMergeData = m.GetMergeDataSet;
							
						}
				
				}
			}

			string vn = View_Name();

			string filter_append = "";
			int this_view_id = (int)MergeView["id"];
			// " and " is added only when a key query will come before the view condition; without
			// keys the condition is used alone as the filter.
			if(pk != null && pk.KeyCount >0 && (this_view_id == (int)Merger.MergeViews.Person || this_view_id ==(int)Merger.MergeViews.System_Person))
			{
				filter_append = " and ";
			}

			// The System_Person view reads from the System_Person table and keeps rows with a system_use_type;
			// the Person view keeps the rows without one.
			if(this_view_id==(int)Merger.MergeViews.System_Person)
			{
				filter_append += " system_use_type is not null";
				vn = "System_Person";
			}
			if(this_view_id==(int)Merger.MergeViews.Person)
				filter_append += " system_use_type is null"; 

			// select the applicable data and set current...
			if(pk!=null && pk.KeyCount>0) 
			{
				Results = this.dsMergeData.Tables[vn].Select(pk.GetQueryString(true,"") +filter_append);
			}
			else 
				Results = this.dsMergeData.Tables[vn].Select(filter_append);

			// Eventually, we will have multiple candidates for each row?
			// what to do then?
			if(Results.Length == 0) this.MergeRow  =null;
			else this.MergeRow  = Results[0];

			return Results;
		}

		//***********************************************************
		//
		// FillObjectPreviewDataSet
		//
		// Iterate through the currently highlighted biew and mv/mvf structures
		// to populate the obj preview data set for UI assignment. 
		//
		//***********************************************************
		private bool FillObjectPreviewDataSet(HTKeySet dep_mode_pk_filter)
		{
			// start with a clean slate
			ObjectPreview.Tables[0].Clear();

			// For structure selection...
			DataRow [] Cols = this.dsMergeViews.Merge_View_Field.Select(
				"view_id = " + MergeView["id"].ToString() + " and ui_usage in ('P','U')", "UI_sequence");

			if(Cols.Length!=0)
			{
				SetObjectPreviewColumnVisibility(ref Cols);;
			}
			else
			{
				MessageBox.Show("could not load field data for view #" + MergeView["id"].ToString());
				MessageBox.Show("total MVF:" + this.dsMergeViews.Merge_View_Field.Rows.Count);
				MessageBox.Show("total MV:" + this.dsMergeViews.Merge_View.Rows.Count);
			}
			
			// Now that the UI structure is correctly displaying the underlying rows
			// we will probe the cached data and populate the object preview ds

			// First we should ferret out the underlying data rows
			short FieldIndex;
			string buff;
			string decode;
			DataRow newrow;

			string merge_field;
			DataRow [] batchdata = SelectBatchRowsAndSetCurrentRow(dep_mode_pk_filter);
			
			HTKeySet batch_keys = new HTKeySet((string)MergeView["primary_keys"]);

			for(int i = 0 ; i < batchdata.Length ; i++ )
			{
				// initialize as a cleanslate
				newrow =ObjectPreview.Tables[0].NewRow();

				// Set the keyset in the selected grid row so we can select on it 
				// later - if/when we need it
				batch_keys.GetValuesFromRow(batchdata[i]);
				
				for(FieldIndex = 0; FieldIndex < Cols.Length && FieldIndex < MaxPreviewCols; FieldIndex++)
				{
					// now set the UI value to the underlyng field value - 
					// translatong control codes as 
					// required on-the-fly
					
					decode = "";
					buff = "";
					merge_field = (string)Cols[FieldIndex]["merge_field"];
					// Null fields leave their pd cell empty. Values that decode cleanly show the
					// decoded text, plain values show with a midnight time removed, and anything
					// else gets a trailing "?" to ask for action.
					if(!batchdata[i].IsNull(merge_field))
					{

						switch(m.TranslateCodeValuesForField(merge_field , batchdata[i][merge_field] ,ref buff ,(int)MergeView["id"],true,true))
						{
							case Merger.MergeRowStatus.Matched:
								// good value...
								decode += buff;
								break;
							case Merger.MergeRowStatus.Imported:
								// use the item in the row...
								decode += batchdata[i][merge_field].ToString().Replace("12:00:00 AM","");
								break;
							default:
								// bad value that cannot be updated automagically..
								// mark it for user action
								decode = decode + batchdata[i][merge_field].ToString() + "?";
								break;
						}

						newrow["pd" + FieldIndex.ToString()] = decode;
					}
				}
				
				// Append the set of primary keys to the row - not in the grid,
				// but to be accessed if needs be when acting on the
				// selected object etc.
				newrow["pk"] = batch_keys.KeyValuesCSV();
				ObjectPreview.Tables[0].Rows.Add(newrow);
			}
			
			// ALWAYS RETURN true...
			return true;
		}

		//***********************************************************
		//
		// GetFlatMergeViewCounts
		//
		// Retreive the global summaries from MVFC and display on the
		// passed node...
		//
		//***********************************************************
		private DataRow [] GetFlatMergeViewCounts(ref DataSet dsFlatViewCounts , bool baby)
		{
			// Babies go under the Babies node and every other view under Other Data, sorted by
			// view name.
			string oper = "=";
			if(!baby) oper = "<>";

			DataRow [] r = dsFlatViewCounts.Tables["View_Status_Counts"].Select("view_name" + oper + "'Baby' ", "view_name" , DataViewRowState.CurrentRows);
			
			return r;
		}

		//***********************************************************
		//
		// LoadTreeFlatMode
		//
		// Display the tree with two main nodes: babies and other
		// data.  The trimmed down MVKV data set is displayed...
		//
		//***********************************************************
		private void LoadTreeFlatMode()
		{
			DataSet dsFlatViewCounts = null;

			dsFlatViewCounts = m.GetMergeStatusCountsDataSet(current_batch_id , (short)current_merge_level , false);

			// Cleared so that the next preview fetches data for the chosen status instead of using
			// rows from an earlier view.
			dsMergeData = null;

			if(dsFlatViewCounts != null) // we have pendings, lets display them!
			{

				SetupTree();

				// Baby node - custom
				DataRow [] q = GetFlatMergeViewCounts(ref dsFlatViewCounts,true);
				for(int i = 0 ; i < q.Length; i++)
				{
					AddPendingStatusNode(ref BabyLeaf, q[i]);
				}

				// Other node - custom
				q =  null;
				q = GetFlatMergeViewCounts(ref dsFlatViewCounts,false);
				for(int i = 0 ; i < q.Length; i++)
				{
					AddPendingStatusNode(ref OtherLeaf, q[i]);
				}
				
				// restore selected node
				if(this.SelectedTreeNode!=null)
				{
					object tag = this.SelectedTreeNode.Tag;
					CommonFunctions.SetSelectedTreeNodeForTag(ref tvwPending, tag);
				}
			}
			else MessageBox.Show("dsPending is null");
		}


		//***********************************************************
		//
		// ColorNodeForMergeStatus
		//
		// Wrapper for code to set a tree node's color based on the merge status 
		// of the data being pointed to... NeedsAttention indicates 
		// that the node's parental node should be expanded to 
		// bring it into view...
		//
		//***********************************************************
		private void  ColorNodeForMergeStatus(Merger.MergeRowStatus ms, ref TreeNode q ,ref bool NodeNeedsAttention)
		{
			switch(ms)
			{
				case Merger.MergeRowStatus.Imported:
					q.ForeColor = Color.Black;
					break;
				case Merger.MergeRowStatus.Matched:
					q.ForeColor = Color.Green;
					break;
				case Merger.MergeRowStatus.WaitingForManualResolution :
					q.ForeColor = Color.Red;
					NodeNeedsAttention = true;
					break;
				case Merger.MergeRowStatus.NoMatchFoundAdded:
					q.ForeColor = Color.Green;
					break;

				case Merger.MergeRowStatus.UnknownCodes:
					// Unknown-code rows are colored and expanded for attention only outside manual
					// merge level.
					if(current_merge_level != (int)Merger.MergeLevel.ManualMatching)
					{
						q.ForeColor = Color.Chocolate;
						NodeNeedsAttention = true;
					}
					break;
			}
		}

		//***********************************************************
		//
		// AddPendinngStatusNode
		//
		// Create the node under the passed parent + data row, assuming
		// the passed data row is a summary count of the passed mv type 
		//
		//***********************************************************
		private void AddPendingStatusNode(ref TreeNode parent , DataRow dr)
		{
			string nd = "";
			nd = CommonFunctions.NullValueString(ref dr, "view_name");

			// EPIC HACK - just don't display it if its a known value view...
			if(nd.Contains("Known")) return;

			nd = nd.Replace("_", " ") + ": ";
			nd +=CommonFunctions.NullValueString(ref dr, "ms");
			nd = nd + " (" + CommonFunctions.NullValueString(ref dr, "c")  + ")";

			TreeNode q = new TreeNode(nd);
			// Node text is "View name: status (count)", for example "Baby: Pending (12)"; the tag
			// keeps the raw name and status byte for decoding.
			q.Tag = EncodeViewStatusTag((string)dr["view_name"],(byte)dr["merge_status"]);

			bool NodeNeedsAttention;
			NodeNeedsAttention = false;
			 
			Merger.MergeRowStatus ms = (Merger.MergeRowStatus)((byte)dr["merge_status"]);
			ColorNodeForMergeStatus(ms , ref q , ref NodeNeedsAttention);

			parent.Nodes.Add(q);
			
			// XP Method
			if(NodeNeedsAttention && !parent.IsExpanded) parent.Expand();
		}

		//***********************************************************
		//
		// AddPendingDataRowNode
		//
		// Add a node representing the actual underlying data row,
		// which does not represent a summary count,
		// under the passed node, which is assigned based on the passed
		// mv id.
		//
		//***********************************************************
		private TreeNode AddPendingDataRowNode(ref TreeNode mview_node , DataRow row , DataRow drwMV, HTKeySet pk)
		{
			TreeNode rn;
			string buff = "";
			string decode = "";
			string merge_field = "";

			// add each mvf data to the row...
			DataRow [] Cols = this.dsMergeViews.Merge_View_Field.Select("view_id = " + drwMV["id"].ToString() + " and ui_usage in ('P')", "UI_sequence");

			for(int i = 0 ; i < Cols.Length; i++)
			{
				decode = "";
				merge_field = (string)Cols[i]["merge_field"];
				if(!row.IsNull(merge_field))
				{
					switch(m.TranslateCodeValuesForField(merge_field , row[merge_field] ,ref decode ,(int)drwMV["ID"],true , true))
					{
						case Merger.MergeRowStatus.Matched:
							// good value...
							buff = buff +decode;
							break;
						case Merger.MergeRowStatus.Imported:
							// use the item in the row...
							buff = buff + row[merge_field].ToString().Replace("12:00:00 AM","");
							break;
						default:
							// bad value that cannot be updated automagically..
							// mark it for user action (guid keys are left out)
							if(row[merge_field].ToString().Length != 36) buff = buff + row[merge_field].ToString() + "?";
							break;
					}
					buff = buff + " ";
				}
			}
			// The 1/1/1900 placeholder date is removed, and an empty label becomes "[...]" so the
			// node can still be clicked.
			buff = buff.Replace("1/1/1900","");
			
			if(buff.Trim()=="") buff = "[...]";
			rn = mview_node.Nodes.Add(buff);

			// associate a mview/merge status value with the node
			rn.Tag = EncodeViewStatusTagWithFilter((string)drwMV["view_name"],
				(byte)row["merge_status"],pk.KeyValuesCSV());

			// color the node
			bool NodeNeedsAttention;
			NodeNeedsAttention = false;
			 
			Merger.MergeRowStatus ms = (Merger.MergeRowStatus)((byte)row["merge_status"]);
			ColorNodeForMergeStatus(ms , ref rn , ref NodeNeedsAttention);
			
			// expand the parent if we set its color to one that needs attention
			if(NodeNeedsAttention && !rn.Parent.IsExpanded) rn.Parent.Expand();

			// finally, return it, why not...
			return rn;
		}

		//***********************************************************
		//
		// dgPreviewPending_Click
		//
		// Respond to the user clicking an item in the UI-bound datagrid
		// displaying yet to be resolved datarows.
		//
		//***********************************************************
		private void dgPreviewPending_Click(object sender, EventArgs e)
		{
			// hitPreviewRow is -1 unless the mouse was last over a non-empty cell, so clicks on
			// headers or blank space are ignored.
			if(hitPreviewRow != -1 && dgPreviewPending.CurrentRowIndex != -1)
			{
				SetCurrentMergeRowFromPreviewGrid();

				GotoIndividualRowRecord();
			
				// now we can show the resolution panel
				pnlResolveData.Visible = true;
			}
		}

		//***********************************************************
		//
		// SetCurrentMergeRowFromPreviewGrid
		//
		// Given the currently displayed objectpreview grid and the currently
		// selected row in the 'arrow' position, set the current
		// merge subject row to reflect the same underlying data
		// row in the merge schema.
		//
		// NOTE that no attempt is made to set the MergeStatus flag or
		// MergeView object based on the status of the incoming rows!
		//
		//***********************************************************
		private void SetCurrentMergeRowFromPreviewGrid()
		{
			// get a reference to the current objectpreview row selector
			CurrencyManager m = (CurrencyManager)dgPreviewPending.BindingContext[dgPreviewPending.DataSource];
			if(m.Current != null)
			{
				// extract a keyset array representing the selected pk row						
				DataRowView q  = (DataRowView)m.Current;

				HTKeySet curPK = new HTKeySet();
				curPK.AddKeySetCSV((string)MergeView["primary_keys"],q["pk"].ToString());

				String current_view_name = View_Name();
				int this_view_id = (int)MergeView["id"];
				
				// hack to trick interface to display system people in content preview for SPU
				if(this_view_id==(int)Merger.MergeViews.System_Person) current_view_name = "System_Person";

				// Select the row and set current access object so that
				// it will appear in the object resolve detail ui 
				// when the user clicks to display it...must do anti-null check
				// for batch data
				if(dsMergeData == null)
				{
					MessageBox.Show("Please make a selection from " + this.tabPage1.Text);
					MergeRow = null;
				}
				else
				{
					// General Select case...
					DataRow [] Results;
					if(curPK!=null && curPK.KeyCount>0) 
					{
						Results = this.dsMergeData.Tables[current_view_name].Select(curPK.GetQueryString(true,""));
					}
					else 
						Results = this.dsMergeData.Tables[current_view_name].Select("");

					if(Results.Length == 0) this.MergeRow  =null;
					else this.MergeRow  = Results[0];
				}
			}
		}

		//***********************************************************
		//
		// GotoIndividualRowRecord
		// 
		// Move to the main merge working window - "Resolution Window"
		// and set the indincation of what to do going forward
		//
		//***********************************************************
		private void GotoIndividualRowRecord()
		{
			bool show_selected_tab_detail_ui = false;
			// Fills DataSet for data grid for FV
			// really we need to go back and get the candidate keys...
			// no biggy...
			show_selected_tab_detail_ui = PrepareRowViewUI(MergeStatus);

			// update the grid...
			UpdateSideBySideView();
	
			// display appropriate next steps...
			if(MergeStatus == Merger.MergeRowStatus.UnknownCodes) this.btnForceNew.Visible = false;
			else
			{
				// Add-as-new and discard appear only for multiple matches with a usable row, and
				// never in combine mode.
				if(MergeStatus == Merger.MergeRowStatus.WaitingForManualResolution && show_selected_tab_detail_ui!= false && !MergeTogetherMode)
				{
					btnForceNew.Visible = true;
					this.btnDiscardIncAvd.Visible = true;
				}
				else
				{
					btnForceNew.Visible = false;
					this.btnDiscardIncAvd.Visible = false;
				}
			}

			// if we encountered data entry errors, overwrite the above message
			if(!show_selected_tab_detail_ui)
			{
				 
				// Replaces the standard instructions when the candidate step could not continue.
				lblRowEditInfo.Text = "Data entry errors found in this row!  WARNING: Some fields are read-only. \nCommon reasons for this are invalid Birth Date, blank Deceased Date or invalid Birth Weight.";
				lblRowEditInfo.ForeColor = Color.DarkViolet;
			}
		}

		//***********************************************************
		//
		// ResetRowEditInfo
		//
		// Resets the header message that is displayed
		// in the UI.
		//
		//***********************************************************
		private void ResetRowEditInfo()
		{
			// tell the user to select a candidate for processing the swing arm...
			lblRowEditInfo.Text = "Choose an action by clicking a button.";	
			lblRowEditInfo.ForeColor = Color.Black;
		}

		//***********************************************************
		//
		// GetRealCandidatesForSelectedObject
		//
		// Fetch a multi-level dataset fill of candidates from the DB into
		// the current candidate datasource...though, don't set it until
		// the user says:  "bind this!"
		//
		//***********************************************************
		private void GetRealCandidatesForSelectedObject()
		{
			if(MergeRow!=null)
			{
				string strErrmsg = "";
				long lngCandCount=0;
				CandidateRowIndex = 0;
				
				if(this.dsCandidates!=null) this.dsCandidates.Clear();
				
				// Only the first key column is passed; candidate lookup needs a Guid key.
				string [] pks = ((string)this.MergeView["primary_keys"]).Split(',');
				string pk;
				pk = pks[0];
				// note that merge match candidate calls strongly require a GUID
				if(!m.LoadMatchCandidatesForObject(MergeRow ,1000 ,ref lngCandCount, pk , ref strErrmsg))
				{
					MessageBox.Show("And error occurred while loading candidates:" + strErrmsg);
				}
				else
				{
					// capture the calc'ed set of matches for the
					// current object in the object candidate dsn
					dsCandidates = m.GetCurrentObjectCandidatesDataSet();

					// set an override status for the current merge 
					// row if there are cands but none 
					// were found in the subquery
					
					if(dsCandidates.Tables["Merge"]!=null)
					{
						intCandidateCount  = dsCandidates.Tables["Merge"].Rows.Count;
						
						int SubqueryRowCount = dsCandidates.Tables["Match_Candidate"].Rows.Count;

						if(intCandidateCount>0) 
						{
							
							// A single candidate with no match-subquery rows makes the row
							// ReadyToMerge.
							if(intCandidateCount ==1 
								&& SubqueryRowCount == 0) 
							{
								// Mark row as ready to merge...
								MergeRow["merge_status"] = Merger.MergeRowStatus.Imported;
							}
						}
					}
					else
					{
						// no matches...
						dsCandidates = null;
					}

				}
			}
		}

		private Hashtable GetSelectedOverwriteFields()
		{
			Hashtable t = new Hashtable();
			// a tick on the grid's current row stays in that row's edit until the edit ends
			this.bsAdvCombineBindingSource.EndEdit();
			// Only checked rows are kept; null or false user_ow means the existing value stays.
			DataRow [] ch = ((DataTable)this.bsAdvCombineBindingSource.DataSource).Select("user_ow<>0 and user_ow is not null");
	
			for(int i =0 ; i < ch.Length ; i++)
			{
				// Field names go back to underscore form as keys and values; two rows with the
				// same name would make Add throw.
				t.Add(ch[i]["field_name"].ToString().Replace(" ","_"),ch[i]["field_name"].ToString().Replace(" ","_"));
			}
			
			// what should we do if there are none - use none and avoid empty hashtable
			if(t.Count==0) t.Add("none","none");
			return t;
		}
		
		//***********************************************************
		//
		// BindCandidateRowFieldList
		//
		// Bind the ddl to the merge-level selection list
		// that has the current "ranked" seleected snapshot
		// summary for any underlying data table.
		//
		//***********************************************************
		private void BindCandidateRowFieldList()
		{
			// bind candidate grid to the candidate dataset
			
			ddlCandidates.DisplayMember = "ddl_preview";
			ddlCandidates.DataSource = this.dsCandidates.Tables["Merge"];
		}

		//***********************************************************
		//
		// setUpCurPageInfoForCandidates
		//
		// Populate CFV dataset and update the universal ui text
		//
		//***********************************************************
		private void setUpCurPageInfoForCandidates()
		{
			FillCurrentCandidateFieldValues();
			BindCandidateRowFieldList();
			intCandidateCount = dsCandidates.Tables["Merge"].Rows.Count;
		}

		// this was for CFV whick was moved to DG template styling
		private void SetCurrentFieldValueFromGrid(int intDataSetIndex)
		{
			if(intDataSetIndex<0)
			{
			}
			else
			{
				try
				{
				}
				catch (Exception)
				{
					MessageBox.Show("This data needs to be re-loaded, please select this item again.");
				}
			}
		}

		//***********************************************************
		//
		// FillCurrentCandidateFieldValues
		//
		// From handpicked, specific select list crafted for this 
		// candidate, populate it into the CFV dataset for target
		// field resolution.
		//
		//***********************************************************
		private void FillCurrentCandidateFieldValues()
		{
			// clear the currently loaded CFV dataset
			RealFieldValues.Tables[0].Clear();
			// A negative index leaves the candidate table empty.
			if(CandidateRowIndex < 0) return;

			// Candidate ( main row) data selection
			DataTable mv_data = dsCandidates.Tables["Merge"];

			// CFV for autooverwrite
			DataTable cfv_data = RealFieldValues.Tables[0];

			string decoded;
			
			int mvid = (int)MergeView["ID"];
			// Populate the basic match candidate information
			if(mv_data!=null&&CandidateRowIndex<mv_data.Rows.Count)
			{
				// display summary row data from table
				
				// Fill this with each field of the main merge row
				// for which a MVF exists in LOAD mode
				DataRow [] flds = this.dsMergeViews.Tables["Merge_View_Field"].Select("view_id = " + MergeView["id"].ToString() + 
					" and (ui_usage ='P' or ui_usage='L' or ui_usage='U')", "UI_sequence");
				
				DataRow newrow;
				string merge_field="";
				for(short r = 0; r< flds.Length; r++)
				{
					try
					{
						// clone a base case...
						newrow  = cfv_data.NewRow();
					
						merge_field = flds[r]["dest_field"].ToString();

						newrow["field_name"] = merge_field.Replace("_"," ");

						decoded = "";
						// Candidate fields missing from the Merge table, or null there, are added
						// with no value so the rows still line up by name.
						if(mv_data.Columns.Contains(merge_field) && !mv_data.Rows[CandidateRowIndex].IsNull(merge_field)) 
						{
							switch(m.TranslateCodeValuesForField(merge_field , mv_data.Rows[CandidateRowIndex][(string)flds[r]["dest_field"]] , ref decoded , mvid,true,true))
							{
								case Merger.MergeRowStatus.Matched:
									// good value...
									if(decoded.Trim() != "") newrow["field_value"] = decoded;
									break;
								case Merger.MergeRowStatus.Imported :
								case Merger.MergeRowStatus.UnknownCodes :
									// use the item in the row...
									newrow["field_value"] = mv_data.Rows[CandidateRowIndex][merge_field];
									break;
							}

							// For view 3 the facility Guid is shown as the facility name when the
							// session list has exactly one match.
							if(mvid == 3 && merge_field == "source_facility")
							{
								newrow["field_value"] = NameForFacilityID((System.Guid)newrow["field_value"]);
							}
						
					}
						cfv_data.Rows.Add(newrow);
					}
					catch(Exception x)
					{
						MessageBox.Show("cannot fill CFV: " + x.Message);
					}
				}
				
				// populate a "human interpretable clue" into the candidate panel
				// to give the user guidance...
				DataRow [] clue = dsCandidates.Tables["Match_Candidate"].Select("candidate_id1 = '" +  mv_data.Rows[CandidateRowIndex][0].ToString() + "'");
				if(clue.Length>0 && !clue[0].IsNull("human_clue"))
				{
					lblClues.Text = "Not Matching:" + (string)clue[0]["human_clue"];
					lblClues.Visible = true;
				}
				else
				{
					lblClues.Text ="";
				}
			
				// Decode custom object fields
				if(dsCandidates.Tables["Merge1"]!=null && !MergeTogetherMode)
				{
					DataTable custom_mv_data = dsCandidates.Tables["Merge1"];
					DataRow [] cmvr= custom_mv_data.Select("baby_id='" + mv_data.Rows[CandidateRowIndex][0].ToString() + "'");
					for(short r = 0; r< cmvr.Length; r++)
					{
						newrow  = cfv_data.NewRow();
						newrow["field_name"] = cmvr[r]["field_name"];
						newrow["field_value"] = cmvr[r]["field_value"];
						
						cfv_data.Rows.Add(newrow);
					}
				}
			}
		}
		
		private string NameForFacilityID(Guid facility_id)
		{
			DataRow [] matches = MainForm.Session.FacilityList.Select("id = '" + facility_id.ToString() + "'");
			// An unknown or ambiguous id shows the Guid text itself.
			if(matches.Length==1) return (string)matches[0]["party_name"]; else return facility_id.ToString();
		}

		//***********************************************************
		//
		// FillCurrentMergeFieldValues
		//
		// Typically called when we select get candidates or when
		// a new selection is made in the pending nav tree. 
		// From Selected MergeRow , load its data into the current
		// MergeFieldValues Dataset for display or manipulation
		//
		//***********************************************************
		private void FillCurrentMergeFieldValues(Merger.MergeRowStatus ms , string [] strUCProblems)
		{
			FieldValues.Tables[0].Clear();
			string s = "";
			short i , r;
			DateTime dtTemp  = CommonFunctions.DATE_NULL;
			if(MergeRow!=null)
			{
				DataTable mfv_data = FieldValues.Tables[0];

				// The copy records any unknown-code field names in strUCProblems, and those fields
				// get the "*" flag below.
				DataRow newmergerow = m.CopyCurrentMergeRow(ref MergeRow , true , true , (int)MergeView["ID"] , ref strUCProblems);
				DataRow [] flds = this.dsMergeViews.Merge_View_Field.Select("view_id = " + MergeView["id"].ToString() + 
					" and (ui_usage ='P' or ui_usage='L' or ui_usage='U' )", "UI_sequence");
				for(i = 0; i< flds.Length; i++)
				{
					// just create namess , values out of the freaking
					// row...
					DataRow lrow = mfv_data.NewRow();
					
					try	
					{
						lrow["field_name"] = flds[i]["merge_field"].ToString().Replace("_"," ");
						
						// Do not pay attention to code translations -
						// we want to see everything in here as-is...
						// output the result in the fed...
						lrow["field_value"] = newmergerow[(string)flds[i]["merge_field"]];
						// Overwrite option letters: A always, N if newer, B if blank, F if field
						// newer; X and any other letter show nothing.
						s = (string)flds[i]["overwrite_option"];
						switch(s)
						{
							case "A":
								s = "Always";
								break;
							case "N":
								s = "If newer";
								break;
							case "B":
								s = "If blank";
								break;
							case "F":
								s = "if field newer";
								break;
							case "X":
								s="";
								break;
							default:
								s = "";
								break;
						}
						lrow["merge_action"] = s;

						// mark this with the special char...
						for(r = 0; r < strUCProblems.Length; r++)
						{
							if(strUCProblems[r] != null && strUCProblems[r].ToUpper() == flds[i]["merge_field"].ToString().ToUpper())
							{
								lrow["flag"] = mstrUnknownCodeFlag;
							}
						}
						// validate date fields...
						if(newmergerow[(string)flds[i]["merge_field"]].GetType().ToString()=="System.DateTime")
						{
							dtTemp = (DateTime)newmergerow[(string)flds[i]["merge_field"]];
							// solves a simple no-env 1900 date issue until
							// we can get the enviroment deployed
							if(dtTemp.CompareTo(System.DateTime.Now)>0  || dtTemp.CompareTo(CommonFunctions.DATE_NULL)==0) // No Holdout for time-traveling...yet. plus the above cast is bad
							{
								// message user..
								lrow["flag"] = "!";
								this.dgdImportedRow.TableStyles[0].GridColumnStyles[2].HeaderText ="!";
							}
						}
						if(flds[i]["merge_field"].ToString()=="weight" && !newmergerow.IsNull("weight"))
						{
							// Weights under 600 get the "!" flag; the cast needs the weight column
							// to hold a short.
							if((short)newmergerow["weight"]<600)
							{
								// message user..
								lrow["flag"] = "!";
								this.dgdImportedRow.TableStyles[0].GridColumnStyles[2].HeaderText ="!";
							}

						}

						// hack for FAC ID display
						if((int)MergeView["id"] == 3)
						{
							// Do it for all cases, really - no harm in lookuup results by GUID...
							if(flds[i]["merge_field"].ToString() == "source_facility")
							{
								if(!lrow.IsNull("field_value") && lrow["field_value"].ToString()!="") lrow["field_value"] = NameForFacilityID(new Guid(lrow["field_value"].ToString()));
							}
						}

						mfv_data.Rows.Add(lrow);
					}
					catch(Exception x)
					{
						MessageBox.Show("Could not fill MFV " + x.Message);
					}
				}
			}
		}

		//***********************************************************
		//
		// UpdateSideBySideView
		//
		// Update the UI view on the right with the values from the
		// left hand selected panes
		//
		//***********************************************************
		private void UpdateSideBySideView()
		{
			MainForm.ShowUserWaitUI(true);

			string [] uc  = new string[1];
			// Mono's grid keeps its current cell on row 0 of a table refilled while it is shown
			dgdImportedRow.DataSource = null;
			FillCurrentMergeFieldValues(MergeStatus, uc);

			if(MergeStatus == Merger.MergeRowStatus.WaitingForManualResolution)
			{
				// compare or multiple ones.
				// REFACTOR:  SET QUERY SEQUENCE
				if(dsCandidates != null && dsCandidates.Tables["Merge"]!=null)
				{
					setUpCurPageInfoForCandidates();
				}
			}

			DataView mDV = FieldValues.Tables[0].DefaultView;
			mDV.AllowNew = false;
			dgdImportedRow.DataSource  = mDV;

		
			MainForm.ShowUserWaitUI(false);
		}


		private void dgdImportedRow_Click(object sender, EventArgs e)
		{
			if(dgdImportedRow.CurrentRowIndex < 0 ) return;
			
			// Prompt user for change if they clicked on
			// a null field
			DataRow list_row;
			// The unknown-code instructions contain "*" after their first character, so this is
			// true only while those instructions are showing.
			if(lblRowEditInfo.Text.IndexOf(mstrUnknownCodeFlag)>0)
			{
				// simple range check here!
				if(dgdImportedRow.CurrentRowIndex < this.FieldValues.Tables[0].Rows.Count)
				{
					list_row = FieldValues.Tables[0].Rows[dgdImportedRow.CurrentRowIndex];
					if(list_row == null) return;
					if(list_row.IsNull("flag")) return;
					// A field edited before is restored first, so the prompt offers the original
					// value and the restore value is not overwritten by the edit.
					if(!list_row.IsNull("original_value")) 
					{
						if((string)list_row["original_value"] == PreviouslyNullFlag) list_row["field_value"] = System.DBNull.Value;
						else list_row["field_value"] = (string)list_row["original_value"];
						list_row["original_value"] = System.DBNull.Value;
					}
					if((string)list_row["flag"]==mstrUnknownCodeFlag)
					{
						HandleFieldEdit(ref list_row);
					}
				}
			}
			else
			{
				// for valid data, only allow editing in manual mode...
				if(this.btnSaveManual.Visible)
				{
					list_row = FieldValues.Tables[0].Rows[dgdImportedRow.CurrentRowIndex];
					HandleFieldEdit(ref list_row);
				}
			}
		}

		private void HandleFieldEdit(ref DataRow list_row)
		{
			string entry  = "";
			string o = "";
			if(!list_row.IsNull("field_value"))
			{
				o = list_row["field_value"].ToString();
			}
			string prompt = "Please enter a new '" + 
				list_row["field_name"] + "' value to replace '" +
				o + "'";

			entry = Interaction.InputBox(prompt, "Change Value" ,o ,200 , 200 );
			entry = entry.Trim();

			if(entry!="" )
			{
				// Entries of 100 characters or more, or equal to the current value, are ignored.
				// Typing "null" clears the field and keeps the first original value.
				if(entry!="null" && entry.Length < 100 && entry != o)
				{
					if(!list_row.IsNull("field_value")) list_row["original_value"] = list_row["field_value"].ToString(); else list_row["original_value"] = PreviouslyNullFlag;
					list_row["field_value"] = entry;
				}
				else if((entry=="null"|| entry  =="") && entry != o)
				{
					if(list_row.IsNull("original_value")) list_row["original_value"] = list_row["field_value"].ToString();
					list_row["field_value"] = System.DBNull.Value;
				}
			}
		}

		private void tvwPending_KeyDown(object sender, KeyEventArgs e)
		{
			
			if(tvwPending.SelectedNode == null)
			{
			}
		}

		private void dgdImportedRow_KeyDown(object sender, KeyEventArgs e)
		{
			if(btnSaveManual.Visible)
			{
				if(e.KeyData==Keys.F10) btnSaveManual_Click(null,null);
				if(e.KeyData == Keys.Escape) btnCancel_Click(null,null);
			}
			
			if(btnDeleteRow.Visible)
			{
				if(e.KeyData==Keys.Delete) btnDeleteRow_Click(null,null);
			}
			if(btnForceNew.Visible)
			{
				if(e.KeyData==Keys.Insert) btnForceNew_Click(null,null);
			}
		}

		// move within the table under this row.
		private void dgPreviewPending_MouseMove(object sender, MouseEventArgs e)
		{
			hitPreviewRow = -1;
			if(dgPreviewPending==null || dgPreviewPending.DataSource==null) return;
			
			// Create Test Vars...
			DataGrid g = dgPreviewPending;
			DataGrid.HitTestInfo hti = g.HitTest(new Point(e.X,e.Y));
			BindingContext bc =this.BindingContext;
			BindingManagerBase bmb = bc[g.DataSource,g.DataMember];

			// A new tooltip is set only for a non-empty data cell, and hitPreviewRow records the
			// row that got it.
			if (hti.Row < bmb.Count && hti.Type==DataGrid.HitTestType.Cell && hti.Row != hitPreviewRow) 
			{
				// Remove the active tooltip if it is still active...
				if(ttRow!=null && ttRow.Active) ttRow.Active=false;

				string tip = "";
				if(g[hti.Row,hti.Column]!=null)
				{
					tip = g[hti.Row,hti.Column].ToString();
					if(tip!="")
					{
						hitPreviewRow = hti.Row;
						ttRow.SetToolTip(g,tip);
						ttRow.Active = true;
					}
				}
			}
		}

		///		
		/// Enable or disable the first item of the tree's context menu,
		/// if there is one
		/// 
		private void EnablePruneContentMenu(bool enable)
		{
			if(tvwPending.ContextMenu!=null && tvwPending.ContextMenu.MenuItems.Count>0) tvwPending.ContextMenu.MenuItems[0].Enabled = enable;
		}


		private void dgdImportedRow_MouseUp(object sender, MouseEventArgs e)
		{
			DataGrid.HitTestInfo hti = dgdImportedRow.HitTest(e.X,e.Y);
			if(hti.Type == DataGrid.HitTestType.Cell && hti.Column == USER_OVERWRITE_COL_INDEX)
			FieldValues.Tables[0].Rows[hti.Row]["user_ow"] = !(bool)FieldValues.Tables[0].Rows[hti.Row]["user_ow"];
		}

		// display the tree with one top node for the incoming data and
		// the independant views with their dependant data below it.
		private void LoadTreeDependencyMode()
		{
			tvwPending.Nodes.Clear();
			tvwPending.BeginUpdate();
			TreeNode IndependantTopNode ;
		

			IndependantTopNode = new TreeNode("Incoming Data");
			
		
			// Only views with no dependencies (MVDeps=0) are roots; dependent views are added
			// beneath each record through AddDependenciesToTreeForMV.
			DataRow [] drwAllMVs = this.dsMergeViews.Merge_View.Select("MVDeps=0", "view_sequence");

			// efficiency...
			string strErrMsg = "";
			if(!m.InitDBObjects(ref strErrMsg)) 
			{
				MessageBox.Show("could not init db objects:" + strErrMsg);
				return;
			}

			// configure basic status notifiers 
			// for each root-level object, so the 
			// user can see a broad status reference
			// before drilling down.
			tvwPending.Nodes.Add(IndependantTopNode);

			for(short i = 0; i < drwAllMVs.Length;i++)
			{
				AddMergeViewToTree((DsMergeViews.Merge_ViewRow)drwAllMVs[i],ref IndependantTopNode,true,null);
			}

			MainForm.ShowUserWaitUI(false);

			tvwPending.EndUpdate();
			IndependantTopNode.Expand();
		}

		private bool IndependantViewSelected()
		{
			return this.dsMergeViews.Merge_View.Select("MVDeps=0 and id = " + MergeView["id"].ToString()).Length>0;
		}

		private bool IsIndependantView(string view_name)
		{
			return this.dsMergeViews.Merge_View.Select("MVDeps=0 and view_name = '" + view_name + "'").Length>0;

		}

		
		//****************************************
		// AddMergeViewToTree
		//****************************************
		private void AddMergeViewToTree(DsMergeViews.Merge_ViewRow drwMV,
			ref TreeNode n,bool independant_view, HTKeySet dependantfilter)
		{
			if(drwMV.view_name.Contains("Known")) return;

			TreeNode mviewnoderoot = null;
			DataRow [] drwDataRows=null;
			
			HTKeySet pk = new HTKeySet();
			
			SubjectViewMerger view_merger = new SubjectViewMerger(ref m,false);

			// Efficiency
			if(this.dsMergeData==null || !dsMergeData.Equals(m.GetMergeDataSet)) 
				dsMergeData = m.GetMergeDataSet;
			long this_row_count=0;
			long i = 0;
			string table_name  = "";
			if(drwMV.ID == (int)Merger.MergeViews.System_Person) table_name = "System_Person";
			else table_name = m.GetBaseDataBaseTableName(ref drwMV,true);
			if(dsMergeData.Tables[table_name]!=null)
			{
				if(view_merger.GetRowsToMergeForView(ref drwDataRows , drwMV , independant_view , dependantfilter, false,false) == Merger.BatchStatus.MergeInProgress)
				{
					this_row_count = drwDataRows.Length;

					// ok try to load this view and move on...
					if(this_row_count > 0)
					{
						MainForm.ShowUserWaitUI(true);
						
						mviewnoderoot = n.Nodes.Add("[" + drwMV.view_name.Replace("_", " ") + "]");
					
						mviewnoderoot.BackColor = Color.LightGray;
						mviewnoderoot.ForeColor = Color.Black;
						for(i = 0 ; i < this_row_count ; i ++)
						{
							// Deleted rows are skipped but still count toward the progress total.
							if(drwDataRows[i].RowState == DataRowState.Deleted) continue;

							if(drwMV.ID == (int)Merger.MergeViews.System_Person || drwMV.ID == (int)Merger.MergeViews.Baby) 
								MainForm.htNav.HTProgBar.SetProgressBarInfo("Organizing " + mviewnoderoot.Text + " data: ", i, this_row_count);
							if(i == 0 && drwMV.ID == (int)Merger.MergeViews.System_Person) this.chkDependantDataView.Text = "Organize Pending Records";
							
							// Reset the tree node element with the primary key pk and 
							// add the formatted text for the underlying db data...
							// this is the bit that is TSQL killing!
							pk.ClearAll();
							pk.AddEmptyKeys(drwMV.primary_keys);
							pk.GetValuesFromRow(drwDataRows[i]);
							
							// We need to bind the data to the nav tree, first
							TreeNode babynode =AddPendingDataRowNode(ref mviewnoderoot, drwDataRows[i], drwMV , pk);

							// A root record's dependencies are loaded before its dependent nodes
							// are added, and released after them by ClearCachedRowsForParent.
							if(independant_view) m.FillMergeDataSetDependencies(pk,drwMV,"");

							// Bind Dependancies to the node...
							AddDependenciesToTreeForMV(drwMV, ref babynode , pk ,"M");
							
							m.ClearCachedRowsForParent(pk,drwMV);

						}	// stop populating under this node
						
					}
				}
			}
			else mviewnoderoot = n.Nodes.Add("not found:" + m.GetBaseDataBaseTableName(ref drwMV,true));
			
			n.Expand();
		}

		/// Given a dependancy structure: "get me all the x's associated with this y"
		///  add the appropriate nodes to represent this 1:M relationship...
		///
		private void AddDependenciesToTreeForMV(DsMergeViews.Merge_ViewRow drwMV, ref TreeNode n,
			HTKeySet parent_key, string dep_type)
		{
			short q;
			DataRow [] drwDeps = this.dsMergeViews.Merge_View_Dependency.Select("dep_type = '" + dep_type +"' and dependant_on_view = " + drwMV.ID.ToString(), "dep_order");
			
			for(q = 0; q < drwDeps.Length; q++)
			{
				// locate the default MV and attach it to this node
				DataRow [] drwMVs = this.dsMergeViews.Merge_View.Select("ID = " + drwDeps[q]["view_id"]);
				if(drwMVs.Length == 1)
				{

					// Construct a key object from our own key and the
					// key order & name from teh dependency setup 
					// - allows for detailed kv display instead of summary
					HTKeySet DepPK  = new HTKeySet();
					// The dependent view's key is named for_key and takes the parent's value for
					// prim_key.
					DepPK.AddKeySet((string)drwDeps[q]["for_key"],parent_key.get_ItemByKeyName((string)drwDeps[q]["prim_key"]));
				
					AddMergeViewToTree((DsMergeViews.Merge_ViewRow)drwMVs[0],ref n,
						false,DepPK);
				}			
			}
		}

		//***********************************************************
		//
		// SetupPreviewStructures
		//
		// Initialize the Datasets that represent the three ways the system
		// needs to display/keep track of feed records: 
		// Object preview, incoming field values, and real field values
		// These routines should be the only place these structs are instantiated
		//
		//***********************************************************
		private void SetupPreviewStructures()
		{
			// Structure for handling local vars - after tree seledction, before overwrite...

			//	Setup schema structures for basic stuff...
			FieldValues = new DataSet("FieldValues");
			
			// custom create FV with additional column -
			// for some reason the FieldValues.Tables.Add can only create one reference of these guys...?
			DataTable fv = new DataTable("FV");

			// Basic FV columns for normal merge
			fv.Columns.Add(new DataColumn("field_name", System.Type.GetType("System.String"), null,  MappingType.Element));
			fv.Columns.Add(new DataColumn("field_value", System.Type.GetType("System.Object"), null, MappingType.Element));
			fv.Columns.Add(new DataColumn("flag" , System.Type.GetType("System.String") , null, MappingType.Element));
			fv.Columns.Add(new DataColumn("original_value" , System.Type.GetType("System.String") , null, MappingType.Element));
			FieldValues.Tables.Add(fv);

			// Second FV that is used to clearly mark the targeted
			// FV records on the overwrites right-most panel
			RealFieldValues = FieldValues.Clone();
			
			// need to add for standard merge UI....
			fv.Columns.Add(new DataColumn("merge_action" , System.Type.GetType("System.String") , null, MappingType.Element));

			// Interface-specific click button approach
			fv.Columns.Add(new DataColumn("user_ow" , System.Type.GetType("System.Boolean") , null, MappingType.Element));

			//	Setup structures for object grid preview...
			ObjectPreview = new DataSet("ObjectPreview");
			
			// custom create
			DataTable mpre = new DataTable("OP");
			mpre.Columns.Add(new DataColumn("pk",System.Type.GetType("System.String") ,null,MappingType.Element));
			
			for(int i = 0 ; i < MaxPreviewCols; i++)
			{
				mpre.Columns.Add(new DataColumn("pd" + i.ToString(),System.Type.GetType("System.String") ,null,MappingType.Element));
			}
		
			ObjectPreview.Tables.Add(mpre);
		
		}
		
		//***********************************************************
		//
		// SetupTree
		//
		// Setup the pending merge / unknown code tree with the correct
		// default values
		//
		//***********************************************************
		private void SetupTree()
		{
			// wipe things out...
			tvwPending.Nodes.Clear();
			
			BabyLeaf.Nodes.Clear();
			OtherLeaf.Nodes.Clear();
			
			// add...
			tvwPending.Nodes.Add(BabyLeaf);
			tvwPending.Nodes.Add(OtherLeaf);

			EnablePruneContentMenu(false);
		}

		//***********************************************************
		//
		// PrepareRowViewUI
		//
		// Setup and display the next element in the data resolution ui
		//
		//***********************************************************
		private bool PrepareRowViewUI(Merger.MergeRowStatus action)
		{
			bool continue_ok = true;
			// turn off adv overwritten always
			this.gbxAdvCombinedView.Visible = false;

			ResetRowEditInfo();
			switch(action)
			{
				case Merger.MergeRowStatus.WaitingForManualResolution:
					StartCandidateSelectUI();

					// Get multiple candidates for editing and presentation
					GetRealCandidatesForSelectedObject();
					// When no candidates are found the row can still be saved by hand, for example
					// to fix codes, so the candidate step stops here.
					if(dsCandidates==null || this.intCandidateCount==0 )
					{
						// just because we could not find any candidates, 
						// that doesn't make this object perfect (for eg.
						// it may have custom code problems
						this.btnSaveManual.Visible = true;
						gbxImported.Visible = true;
						continue_ok = false;
					}

					if(intCandidateCount>1) lblCandidateCount.Text = intCandidateCount.ToString()+ " Possible Candidates";
					else lblCandidateCount.Text = "";
					break;
				case Merger.MergeRowStatus.UnknownCodes:
					// button control
					StartUnknownCodeFixUI();
					break;
				case Merger.MergeRowStatus.NoMatchFoundAdded:
				default:
					StartViewOnlyRowUI();
					break;
			}

			if(continue_ok)
			{
				// page/main title
				if(SelectedTreeNode!=null && SelectedTreeNode.Tag!=null)
				{
					HiTrack_4_Win_PL.Forms.MainForm.htNav.TitleHeader = "Merge Item Resolution (" + View_Name().Replace("_"," ") + ")";
				}
			}	

			// show ui
			return continue_ok;
		}
		
		//***********************************************************
		//
		// StartUnknownCodeFixUI
		// StartCandidateSelectUI
		// StartViewOnlyRowUI
		//
		// Prepare UI for editing fields with unknown code values in
		// them, for example.  UI was getting too confusing for the 
		// typical user with the over-clutter of trying to make good 
		// matches etc super easy
		//
		//***********************************************************
		private void StartUnknownCodeFixUI()
		{
			// Tab SWitch
			ShowRowUITab(true);
			
			// Button Control
			btnSaveManual.Visible = true;
			gbxAdvCombinedView.Visible = false;
			gbxImported.Visible = true;
			gbxImported.Refresh();
			btnForceNew.Visible = false;
			
			// Text
			lblRowEditInfo.Text =
				"Items marked with * are Unknown Codes.  Click an item to make a correction. Click Save when finished.";
		}

		private void StartCandidateSelectUI()
		{
			ShowRowUITab(true);
			btnSaveManual.Visible = false;
			btnForceNew.Visible = true;
		}

		private void StartViewOnlyRowUI()
		{
			ShowRowUITab(true);

			// These controls are only useful for actionable code...
			btnSaveManual.Visible = false;
			btnForceNew.Visible = false;
			gbxAdvCombinedView.Visible = false;
			gbxImported.Visible = true;
			gbxImported.Refresh();
			btnForceNew.Refresh();

			// Text
			lblRowEditInfo.Text ="Row data";
			
		}


		// TAB MGT
		//****************
		private void ShowRowUITab(bool show)
		{
			if(show)
			{
				// Tab index 0 is browse and index 1 is resolve.
				tbPending.SelectedIndex = 1;
			}
			else tbPending.SelectedIndex = 0;
		}

		// C-R-U-D
		//****************
		private void btnSaveManual_Click(object sender, EventArgs e)
		{
			if(this.SaveManual_Clicked != null)
			{
				this.ResetMemberVariables();
				this.SaveManual_Clicked(MergeRow, FieldValues.Tables[0], (int)MergeView["ID"]);			
				ShowRowUITab(false);
			}
		}

		private void btnDeletePending_Click(object sender, EventArgs e)
		{
			if(this.DeleteBatch_Clicked != null)
			{
				this.ResetMemberVariables();
				this.ShowPendingDataBrowse(false,"");
				this.DeleteBatch_Clicked();

			}
		}

		private void ResetMemberVariables()
		{
			this.BatchDataIsFresh = false;
			this.dgPreviewPending.Visible = false;
			this.pnlResolveData.Visible = false;
			this.UnbindPreviewGrid();
		}

		// Mono's DataGrid keeps the rows picked in the list it showed and fails on a click into a
		// shorter one: they are let go with the list.
		private void UnbindPreviewGrid()
		{
			for(int i = 0; dgPreviewPending.DataSource != null && i < dgPreviewPending.BindingContext[dgPreviewPending.DataSource].Count; i++) dgPreviewPending.UnSelect(i);
			dgPreviewPending.DataSource = null;
		}

		private void btnForceNew_Click(object sender, EventArgs e)
		{
			Guid SubjectPK;

			// The key is read before the handler check, so MergeRow and MergeView must already be
			// set.
			SubjectPK = (Guid)MergeRow[MergeView["primary_keys"].ToString()];

			if(this.ForceNew_Clicked!=null)
			{
				// The UI is hidden and the state reset before the event, so whatever the handler
				// shows afterwards is not undone.
				ShowRowUITab(false);
				this.ShowPendingDataBrowse(false,"");
				ResetMemberVariables();
				
				this.ForceNew_Clicked(MergeRow, SubjectPK,(int)MergeView["ID"]);
			}
		}

		private void btnDeleteRow_Click(object sender, EventArgs e)
		{
			if(this.DeleteRow_Clicked!=null)
			{
				ResetMemberVariables();
				this.DeleteRow_Clicked(MergeRow, (int)MergeView["ID"]);
				ShowRowUITab(false);
			}
		}

		private void btnMergePending_Click(object sender, EventArgs e)
		{
			if(this.MergePending_Clicked != null)
			{
				this.ResetMemberVariables();
				this.MergePending_Clicked();
			}
		}

		private void btnCancelPendingBrowse_Click(object sender, EventArgs e)
		{
			this.dgPreviewPending.Visible = false;
			this.UnbindPreviewGrid();
			if(this.CancelBrowse_Clicked != null) this.CancelBrowse_Clicked();
		}

		private void dgPreviewPending_MouseEnter(object sender, System.EventArgs e)
		{
			this.Cursor = Cursors.Hand;
		}

		private void dgPreviewPending_MouseLeave(object sender, System.EventArgs e)
		{
			this.Cursor = Cursors.Default;
		}

		public void RefreshObjectPreview(bool reload_data)
		{
			this.UpdateObjectPreviewGridForSelectedNode(reload_data);
		}

		public string MergePendingText()
		{
			return btnMergePending.Text.Replace("&","");
		}
	}
}

/*
 * Lets a user define, edit and delete saved layouts for importing a delimited text file, by
 * pairing each column of a sample file with a fixed list of target columns. A sample file is
 * copied to a Temp folder under the startup path, described by a generated Schema.ini, and read
 * through the ODBC text driver. Its first rows become one row per incoming column in
 * dtImportedColumns, bound to the left grid. The target list comes from UserDefinedImport and is
 * bound to the right grid. Mappings are made by dragging, by the '>' button or by double-clicking,
 * and are tracked both in the target rows and in htUserMappedIncomingField. Save writes one header
 * row and a full set of schema-line mapping rows into UserDefinedImportDataSet, then reloads it.
 */
#region

using System;
using System.Collections;
using System.Data;
using System.IO;
using System.Drawing;
using System.Windows.Forms;
using System.Data.Odbc;
using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.DataAccess;
using HiTrack_4_Win_PL.Common;

#endregion

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// The form switches between a selection view (the list of saved imports) and an edit view
    /// (file settings, both grids and the save panel) by toggling panel visibility; selected_udi_id
    /// tells Save whether it is inserting or updating.
    /// </summary>
    public class UserDefinedImportForm : TemplateForm
    {
        /// <summary>
        /// One row per column of the loaded sample file (column_name, column_type, preview,
        /// sequence); null until a file has been read once, after which it is replaced on each
        /// successful load.
        /// </summary>
        private DataTable dtImportedColumns = null;
        /// <summary>
        /// Target column list from UserDefinedImport plus four working columns added in the
        /// constructor; a row counts as mapped when selected_incoming_column is not null.
        /// </summary>
        private DataTable dtTargetColumns = null;
        /// <summary>
        /// Tracks the current row of the target grid; drop, map and clear operations all act on
        /// cmTC.Current.
        /// </summary>
        private CurrencyManager cmTC = null;
        /// <summary>
        /// Tracks the current row of the incoming grid; it stays null until a file loads, and the
        /// mapping handlers check for that before using it.
        /// </summary>
        private CurrencyManager cmIC = null;
        /// <summary>
        /// Holds the saved import headers (Equipment_Type_Custom) and their column mappings
        /// (Data_Source_Column_Mapping); Save and Delete push changes through Update.
        /// </summary>
        private UserDefinedImportDataSet udi_dataset = null;
        private UserDefinedImport UDI = null;

        /// <summary>
        /// -1 means no saved import is selected, so Save creates a new header row; any other value
        /// is the ID of the header to update.
        /// </summary>
        int selected_udi_id = -1;
        /// <summary>
        /// Key is an incoming column name and value is the target column_info it is mapped to;
        /// SetMappingForRows uses it to refuse mapping one incoming field twice.
        /// </summary>
        Hashtable htUserMappedIncomingField = null;
        /// <summary>
        /// Parallel arrays taken from UserDefinedImport; Save reads descriptions by the indexes in
        /// REQUIRED_MAPPING_INDEXES and scans ALLDATA_FIELDS for its Col entries.
        /// </summary>
        string[] ALLDATA_DESCRIPTIONS = null;
        string[] ALLDATA_FIELDS = null;

        private Panel pnlIncomig;
        private Button btnImportFile;
        private Panel pnlNewFileInfo;
        private Panel pnlBottom;
        private Panel pnlTarget;
        private DataGrid dataGrid1;
        private DataGridTextBoxColumn dataGridTextBoxColumn2;
        private DataGridTextBoxColumn dataGridTextBoxColumn1;
        private DataGrid dgdCustomMapping;
        private CheckBox chkColumnHeaders;
        private Label lblIncomingColumns;
        private Label lblSelectedFileName;
        private Label label2;
        private ComboBox ddlDelimiter;
        private DataGridTableStyle dataGridTableStyle1;
        private DataGridTableStyle dataGridTableStyle2;
        private DataGridTextBoxColumn dataGridTextBoxColumn7;
        private DataGridTextBoxColumn dataGridTextBoxColumn8;
        private Button btnMapField;
        private Label label3;
        private DataGridTextBoxColumn dataGridTextBoxColumn9;
        private Button btnClearMapping;
        private Button btnCancel;
        private Button btnSave;
        private Label label4;
        private TextBox txtMappingName;
        private DataGridTextBoxColumn dataGridTextBoxColumn10;
        private ComboBox ddlMergeLevel;
        private Label label5;
        private Panel pnlReviewExisting;
        private Button btnDelete;
        private Button btnShowAddUI;
        private ComboBox ddlImports;
        private DataGridTextBoxColumn dataGridTextBoxColumn3;
        private DataGridTextBoxColumn dataGridTextBoxColumn4;
        private DataGridTextBoxColumn dataGridTextBoxColumn5;
        private DataGridTextBoxColumn dataGridTextBoxColumn6;
        private Button btnEdit;
        private Button btnClose;
        private GroupBox groupBox1;
        private GroupBox groupBox2;
        private Label label6;
        private TextBox txtDecimalSymbol;
        private Label label1;
        private TextBox txtCharSet;
        private Label label7;
        private CheckBox chkAutoAvance;
        private Label label8;
        private Label label9;
        private Label label10;

        /// <summary>
        /// While true, the header checkbox and delimiter handlers do not reload the file, so code
        /// can set those controls without reading the file again; it becomes false after the add
        /// view is shown or an edit has finished loading.
        /// </summary>
        private bool preparing_ui = true;

        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Build order matters: the target table gets its working columns before it is bound, the
        /// currency manager is taken only after DataSource is set, and the import list is filled
        /// and bound before the view is chosen.
        /// </summary>
        public UserDefinedImportForm()
        {
            InitializeComponent();

            // The connection string, user name, timeout and startup path all come from the shared
            // session on MainForm.
            UDI = new UserDefinedImport(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout, Application.StartupPath);

            dtTargetColumns = UDI.AllDataMappingColumnList();
            ALLDATA_DESCRIPTIONS = UDI.ALLDATA_DESCRIPTIONS;
            ALLDATA_FIELDS = UDI.ALLDATA_FIELDS;

            htUserMappedIncomingField = new Hashtable();

            // Working columns that are not saved directly: the chosen incoming column name, its
            // preview value, its position in the incoming grid, and the ID of the stored mapping
            // row loaded for editing.
            dtTargetColumns.Columns.Add("selected_incoming_column", Type.GetType("System.String"));
            dtTargetColumns.Columns.Add("incoming_preview", Type.GetType("System.String"));
            dtTargetColumns.Columns.Add("incoming_column_position", Type.GetType("System.Int32"));
            dtTargetColumns.Columns.Add("mapping_id", Type.GetType("System.Guid"));

            dgdCustomMapping.DataSource = dtTargetColumns;
            // The currency manager can only be taken after DataSource is assigned, because
            // BindingContext is keyed by that data source object.
            cmTC = (CurrencyManager)dgdCustomMapping.BindingContext[dgdCustomMapping.DataSource];

            dataGrid1.CurrentCellChanged += new EventHandler(dataGrid1_CurrentCellChanged);
            dgdCustomMapping.CurrentCellChanged += new EventHandler(dgdCustomMapping_CurrentCellChanged);
            dgdCustomMapping.DoubleClick += new EventHandler(dgdCustomMapping_DoubleClick);

            // Drag starts on mouse-down in the incoming grid and ends in the target grid's
            // DragDrop; mouse-up and drag-leave repaint the incoming selection.
            dataGrid1.MouseDown += new MouseEventHandler(dataGrid1_MouseDown);
            dgdCustomMapping.DragEnter += new DragEventHandler(dgdCustomMapping_DragEnter);
            dgdCustomMapping.DragDrop += new DragEventHandler(dgdCustomMapping_DragDrop);
            dgdCustomMapping.DragOver += new DragEventHandler(dgdCustomMapping_DragOver);
            dataGrid1.DragLeave += new EventHandler(dataGrid1_DragLeave);

            dataGrid1.MouseUp += new MouseEventHandler(dataGrid1_MouseUp);

            dataGrid1.AllowDrop = true;

            // The handler is attached before the list is bound, so any selection change that
            // binding raises already updates selected_udi_id and the Edit/Delete buttons.
            ddlImports.SelectedIndexChanged += new EventHandler(ddlImports_SelectedIndexChanged);

            udi_dataset = new UserDefinedImportDataSet(MainForm.Session.DataConnection.ConnectString);
            udi_dataset.SetSessionVariables(MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            // An empty Hashtable is passed to Fill, so no filter values are supplied.
            udi_dataset.Fill(new Hashtable());

            // SelectedValue is the integer ID, which is why the list handlers cast it to int.
            ddlImports.ValueMember = "ID";
            ddlImports.DisplayMember = "Equip_Type_Name";
            ddlImports.DataSource = udi_dataset.Equipment_Type_Custom;

            preparing_ui = true;

            ddlMergeLevel.SelectedIndex = 0;
            ddlDelimiter.SelectedIndex = 0;

            CommonFunctions.ApplyButtonTemplate(ref btnCancel);
            CommonFunctions.ApplyButtonTemplate(ref btnClearMapping);
            CommonFunctions.ApplyButtonTemplate(ref btnDelete);
            CommonFunctions.ApplyButtonTemplate(ref btnImportFile);
            CommonFunctions.ApplyButtonTemplate(ref btnMapField);
            CommonFunctions.ApplyButtonTemplate(ref btnSave);
            CommonFunctions.ApplyButtonTemplate(ref btnShowAddUI);
            CommonFunctions.ApplyButtonTemplate(ref btnEdit);
            CommonFunctions.ApplyButtonTemplate(ref btnClose);

            ShowSelectImportUI();
            MainForm.htNav.TitleHeader = "Manage User Defined Imports";
            SetupGrids();

            // With no saved imports there is nothing to pick, so the wait indicator is hidden and
            // the add view opens right away, as if Add had been clicked.
            if (udi_dataset.Equipment_Type_Custom.Rows.Count == 0)
            {
                MainForm.ShowUserWaitUI(false);
                btnShowAddUI_Click(null, null);
            }
        }

        private void dataGrid1_MouseUp(object sender, MouseEventArgs e)
        {
            TryAndRefreshSelectedRowOnIncomingDataGrid();
        }

        private void dataGrid1_DragLeave(object sender, EventArgs e)
        {
            TryAndRefreshSelectedRowOnIncomingDataGrid();
        }

        /// <summary>
        /// Unselecting and reselecting the current row, then repainting, keeps the highlight on the
        /// current row after clicks and drags have moved focus.
        /// </summary>
        private void TryAndRefreshSelectedRowOnIncomingDataGrid()
        {
            if (dataGrid1.CurrentRowIndex > -1)
            {
                dataGrid1.UnSelect(dataGrid1.CurrentRowIndex);
                dataGrid1.Select(dataGrid1.CurrentRowIndex);
            }
            dataGrid1.Refresh();
        }

        /// <summary>
        /// Moves the target grid's current row to whichever row the pointer is over, so the
        /// highlighted row is the one that will receive the drop and cmTC.Current points at it.
        /// </summary>
        private void dgdCustomMapping_DragOver(object sender, DragEventArgs e)
        {
            // Drag events report screen coordinates, so they are converted to client coordinates
            // before hit-testing; a miss gives Row -1 and leaves the selection unchanged.
            Point P = dgdCustomMapping.PointToClient(new Point(e.X, e.Y));
            DataGrid.HitTestInfo hti = dgdCustomMapping.HitTest(P.X, P.Y);
            int hit_row = hti.Row;
            if (hit_row > -1)
            {
                dgdCustomMapping.UnSelect(dgdCustomMapping.CurrentRowIndex);
                dgdCustomMapping.CurrentRowIndex = hit_row;
                dgdCustomMapping.Select(dgdCustomMapping.CurrentRowIndex);
            }
        }

        private void dgdCustomMapping_DragDrop(object sender, DragEventArgs e)
        {
            Point P = dgdCustomMapping.PointToClient(new Point(e.X, e.Y));
            DataGrid.HitTestInfo hti = dgdCustomMapping.HitTest(P.X, P.Y);
            int hit_row = hti.Row;
            if (hit_row > -1)
            {
                dgdCustomMapping.UnSelect(dgdCustomMapping.CurrentRowIndex);
                dgdCustomMapping.CurrentRowIndex = hit_row;
                dgdCustomMapping.Select(dgdCustomMapping.CurrentRowIndex);
            }

            // The dragged object is not read; cmIC.Current is used instead, which is the same row
            // because mouse-down made the hit row current before the drag began.
            if (cmIC == null || cmIC.Current == null || !e.Data.GetDataPresent(typeof(DataRowView))) return;

            DataRowView incoming = (DataRowView)cmIC.Current;
            DataRowView mapping = (DataRowView)cmTC.Current;

            SetMappingForRows(incoming, mapping);
        }

        private void dgdCustomMapping_DragEnter(object sender, DragEventArgs e)
        {
            Point P = dgdCustomMapping.PointToClient(new Point(e.X, e.Y));
            DataGrid.HitTestInfo hti = dgdCustomMapping.HitTest(P.X, P.Y);
            int hit_row = hti.Row;

            if (hit_row > -1)
            {
                dgdCustomMapping.UnSelect(dgdCustomMapping.CurrentRowIndex);
                dgdCustomMapping.CurrentRowIndex = hit_row;
                dgdCustomMapping.Select(dgdCustomMapping.CurrentRowIndex);
            }

            // Only a DataRowView payload, as sent by dataGrid1_MouseDown, is accepted as a move;
            // anything else shows the no-drop cursor.
            if (e.Data.GetDataPresent(typeof(DataRowView))) e.Effect = DragDropEffects.Move;
            else e.Effect = DragDropEffects.None;
        }

        /// <summary>
        /// Makes the clicked row current first, so cmIC.Current is the row that gets dragged.
        /// </summary>
        private void dataGrid1_MouseDown(object sender, MouseEventArgs e)
        {
            DataGrid.HitTestInfo hti = dataGrid1.HitTest(e.X, e.Y);
            int hit_row = hti.Row;

            if (hit_row > -1)
            {
                dataGrid1.UnSelect(dataGrid1.CurrentRowIndex);
                dataGrid1.CurrentRowIndex = hit_row;
                dataGrid1.Select(dataGrid1.CurrentRowIndex);
            }

            // Only a single click starts a drag, so a double click in the incoming grid does not
            // begin a drag-drop.
            if (dataGrid1.HitTest(e.X, e.Y).Row > -1 && e.Clicks == 1)
            {
                dataGrid1.DoDragDrop(cmIC.Current, DragDropEffects.Move);
            }
        }

        /// <summary>
        /// Keeps selected_udi_id and the Edit/Delete buttons in step with the list; an empty
        /// selection resets the ID to -1.
        /// </summary>
        private void ddlImports_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (ddlImports.SelectedIndex > -1)
            {
                selected_udi_id = (int)ddlImports.SelectedValue;
                btnEdit.Enabled = true;
                btnDelete.Enabled = true;
            }
            else
            {
                selected_udi_id = -1;
                btnEdit.Enabled = false;
                btnDelete.Enabled = false;
            }
        }

        private void dgdCustomMapping_DoubleClick(object sender, EventArgs e)
        {
            SetMappingForCurrentSelections();
        }

        /// <summary>
        /// The target grid caption names the incoming column currently selected, for example
        /// "Select a Target for Name" when the current row's column_name is Name.
        /// </summary>
        private void cmIC_PositionChanged(object sender, EventArgs e)
        {
            if (cmIC.Position > -1 && cmIC.Current != null)
            {
                DataRowView drincoming = (DataRowView)cmIC.Current;

                dgdCustomMapping.CaptionText = "Select a Target for " + (string)drincoming["column_name"];
            }
        }

        /// <summary>
        /// Reselecting the current row makes a click on any cell highlight the whole target row.
        /// </summary>
        private void dgdCustomMapping_CurrentCellChanged(object sender, EventArgs e)
        {
            dgdCustomMapping.UnSelect(dgdCustomMapping.CurrentRowIndex);
            dgdCustomMapping.Select(dgdCustomMapping.CurrentRowIndex);
        }

        private void dataGrid1_CurrentCellChanged(object sender, EventArgs e)
        {
            TryAndRefreshSelectedRowOnIncomingDataGrid();
        }

        /// <summary>
        /// Loads the saved import with ID selected_udi_id into the edit view: header settings
        /// first, then the sample file, then the stored mappings, so the preview lookups can find
        /// the loaded columns.
        /// </summary>
        private void DisplayExistingImportDetails()
        {
            ClearUI();

            DsUserDefinedImport.Equipment_Type_CustomRow r;
            DataRow[] rows = udi_dataset.Equipment_Type_Custom.Select("id=" + selected_udi_id.ToString());

            if (rows.Length > 0)
            {
                r = (DsUserDefinedImport.Equipment_Type_CustomRow)rows[0];
                txtMappingName.Text = r.Equip_Type_Name;
                lblSelectedFileName.Text = r.import_file_fullpath;

                // Setting the checkbox and delimiter would otherwise fire their handlers and
                // reload the file twice; the single reload is done explicitly below.
                preparing_ui = true;
                chkColumnHeaders.Checked = (r.import_file_includes_headers == "Y");

                SetDelimiterDropDown(r.import_file_delimiter);

                // Reads the file path just put in lblSelectedFileName; if the file is missing, a
                // message is shown and Save is disabled.
                LoadImportFileFromSelections();
                preparing_ui = false;

                // The stored value is passed through the MergeLevel setter, which selects index 1
                // only for 18 and index 0 for anything else.
                MergeLevel = r.uses_merge_level;

                // Clears any mapping left from an earlier edit before the stored mappings are
                // applied.
                ClearMappedColumns();

                if (udi_dataset.Data_Source_Column_Mapping.Rows.Count > 0)
                {
                    string incoming_column = "";
                    foreach (DataRow rt in dtTargetColumns.Rows)
                    {
                        // Finds the mapping row for this import whose target_schema_line equals
                        // the target row's column_schema_line; at most the first match is used.
                        rows = udi_dataset.Data_Source_Column_Mapping.Select("custom_etype_Id=" + r.ID.ToString() + " and target_schema_line = '" + rt["column_schema_line"].ToString() + "'");

                        if (rows.Length > 0)
                        {
                            incoming_column = (string)rows[0]["import_column_name"];

                            // Save stores targets with no incoming column under a name starting
                            // with NONE, so such names are restored as unmapped rather than as
                            // real incoming columns.
                            if (!incoming_column.ToUpper().StartsWith("NONE"))
                            {
                                rt["selected_incoming_column"] = incoming_column;
                                DataRow mapped_row = rt;
                                FillPreviewRow(ref mapped_row);
                                if (!htUserMappedIncomingField.Contains(incoming_column))
                                    htUserMappedIncomingField.Add(incoming_column, rt["column_info"]);
                            }
                            else rt["selected_incoming_column"] = DBNull.Value;

                            // The stored mapping row ID is kept on the target row for both mapped
                            // and NONE entries.
                            rt["mapping_id"] = rows[0]["id"];
                        }
                    }
                }
                // Returns the target grid to its first row with no leftover selection from the
                // previous row.
                dgdCustomMapping.UnSelect(dgdCustomMapping.CurrentRowIndex);
                cmTC.Position = 0;
            }
        }

        /// <summary>
        /// Copies the first-row preview of the selected incoming column into the target row;
        /// without a loaded file it does nothing, and unless exactly one column name matches, the
        /// preview is set to null.
        /// </summary>
        private void FillPreviewRow(ref DataRow mapped_row)
        {
            if (dtImportedColumns == null) return;

            // Single quotes are doubled for the DataTable filter syntax, so a column named O'Brien
            // becomes O''Brien inside the quoted literal.
            DataRow[] rows = dtImportedColumns.Select("column_name = '" + mapped_row["selected_incoming_column"].ToString().Replace("'", "''") + "'");
            if (rows.Length == 1) mapped_row["incoming_preview"] = rows[0]["preview"];
            else mapped_row["incoming_preview"] = DBNull.Value;
        }

        /// <summary>
        /// Selects the delimiter item whose text equals the stored value; if none matches, the
        /// current selection is left as it is.
        /// </summary>
        private void SetDelimiterDropDown(string value)
        {
            for (int i = 0; i < ddlDelimiter.Items.Count; i++)
            {
                if (ddlDelimiter.Items[i].ToString() == value)
                {
                    ddlDelimiter.SelectedIndex = i;
                    return;
                }
            }
        }

        /// <summary>
        /// Resets the name, file label and match behaviour only; grid contents are cleared by
        /// ClearImportedColumns and ClearMappedColumns.
        /// </summary>
        private void ClearUI()
        {
            txtMappingName.Text = "";
            lblSelectedFileName.Text = "[no file selected]";
            ddlMergeLevel.SelectedIndex = 0;
        }

        /// <summary>
        /// Turns the driver's result table into one row per column: its name, CLR type name,
        /// first-row value as preview, and a 1-based sequence, so a file read with three columns
        /// gives sequences 1, 2 and 3.
        /// </summary>
        private DataTable CreateImportedSchemaDataTable(DataTable source)
        {
            DataTable dt;
            DataRow source_preview_row = null;

            bool use_source_row = false;

            // With zero data rows, the schema rows are still produced, but every preview is left
            // null.
            if (source.Rows.Count > 0)
            {
                source_preview_row = source.Rows[0];
                use_source_row = true;
            }

            // The table name "ImportFile" matches the MappingName of the incoming grid's table
            // style, so that style's columns and widths apply.
            dt = new DataTable("ImportFile");
            dt.Columns.Add("column_name", Type.GetType("System.String"));
            dt.Columns.Add("column_type", Type.GetType("System.String"));
            dt.Columns.Add("preview", Type.GetType("System.String"));
            dt.Columns.Add("sequence", Type.GetType("System.Int32"));

            DataRow new_row;

            int seq = 1;
            foreach (DataColumn col in source.Columns)
            {
                new_row = dt.NewRow();

                new_row["column_name"] = col.ColumnName;
                new_row["column_type"] = col.DataType.ToString();

                // A null cell in the first row leaves preview null instead of storing an empty
                // string.
                if (use_source_row && !source_preview_row.IsNull(col.ColumnName))
                    new_row["preview"] = source_preview_row[col.ColumnName].ToString();

                new_row["sequence"] = seq;
                seq++;

                dt.Rows.Add(new_row);
            }
            return dt;
        }

        /// <summary>
        /// A file the user picks is only shown in the label and then read using the current header
        /// and delimiter settings; the label text is what later loads and Save use as the file
        /// path.
        /// </summary>
        private void btnImportFile_Click(object sender, EventArgs e)
        {
            OpenFileDialog ofd = new OpenFileDialog();
            string connString = string.Empty;
            DataTable imported_data_table = new DataTable();

            // Set filter for file extension and default file extension 
            ofd.Filter = "All files|*.*|TXT files|*.txt|CSV files|*.csv";
            ofd.Title = "Open text file";

            // Display OpenFileDialog by calling ShowDialog method 
            if (ofd.ShowDialog() == DialogResult.OK)
            {
                // Path Assignes the Absolute path of the selected file
                string strSourceFilePathName = ofd.FileName;
                lblSelectedFileName.Text = strSourceFilePathName;

                LoadImportFileFromSelections();
            }
        }

        private void LoadImportFileInfo(string strSourcePath, bool file_has_headers, string delimiter)
        {
            try
            {
                ClearImportedColumns();

                if (File.Exists(strSourcePath))
                {
                    MainForm.ShowUserWaitUI(true);

                    // The Temp folder sits under the startup path and is created on first use; the
                    // driver reads Schema.ini from the same folder as the data file.
                    if (!Directory.Exists(Path.Combine(Application.StartupPath, "Temp"))) Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Temp"));

                    string tempFilePath =
                        Path.Combine(Application.StartupPath, "Temp", GetFileNameFromPath(strSourcePath));

                    string schemaFilePath =
                        Path.Combine(Application.StartupPath, "Temp", "Schema.ini");

                    // Any earlier copy with the same name is replaced, so the copy always reflects
                    // the file just chosen.
                    if (File.Exists(tempFilePath)) File.Delete(tempFilePath);
                    File.Copy(strSourcePath, tempFilePath);

                    // Schema.ini is rewritten from scratch on every load, so it only ever
                    // describes the file currently being read.
                    if (File.Exists(schemaFilePath)) File.Delete(schemaFilePath);

                    using (FileStream sc_fs = new FileStream(schemaFilePath, FileMode.Create, FileAccess.Write))
                    {
                        using (StreamWriter sc_sw = new StreamWriter(sc_fs))
                        {
                            // The section name is the file name, which is how the text driver
                            // matches these settings to the file.
                            sc_sw.WriteLine("[" + GetFileNameFromPath(strSourcePath) + "]");

                            if (file_has_headers) sc_sw.WriteLine("ColNameHeader=True");
                            else sc_sw.WriteLine("ColNameHeader=False");

                            sc_sw.WriteLine("CharacterSet=OEM");
                            // The delimiter text goes straight into the Format key, so the items
                            // in ddlDelimiter must be valid Schema.ini format values.
                            sc_sw.WriteLine("Format=" + delimiter);
                            sc_sw.WriteLine("DecimalSymbol=.");
                            sc_sw.Close();
                            sc_sw.Dispose();
                        }
                        sc_fs.Close();
                        sc_fs.Dispose();
                    }


                    // Dbq points the driver at the Temp folder; GetPathFromPathWithFileName keeps
                    // the trailing separator.
                    string connectionString =
                        "Driver={Microsoft Text Driver (*.txt; *.csv)};" +
                        "Dbq=" + GetPathFromPathWithFileName(tempFilePath) + ";" +
                        "Extensions=asc,csv,tab,txt;";

                    // The file name is bracketed because the dot in a name such as data.csv would
                    // otherwise not be read as part of the table name.
                    OdbcDataAdapter da = new OdbcDataAdapter
                        ("select * from [" + GetFileNameFromPath(tempFilePath) + "]", connectionString);

                    DataSet dsImport = new DataSet("ImportFileDataSet");
                    // Reads at most 10 records starting at record 0, which is enough for the
                    // first-row preview and for the column list.
                    da.Fill(dsImport, 0, 10, GetFileNameFromPath(tempFilePath));

                    // Anything other than exactly one table is treated as a failed read.
                    if (dsImport.Tables.Count == 1)
                    {
                        lblSelectedFileName.Text = strSourcePath;
                        dtImportedColumns = CreateImportedSchemaDataTable(dsImport.Tables[0]);

                        dataGrid1.DataSource = dtImportedColumns;
                        // The currency manager is taken again because the grid is bound to a new
                        // table on every load.
                        cmIC = (CurrencyManager)dataGrid1.BindingContext[dataGrid1.DataSource];
                        cmIC.PositionChanged += new EventHandler(cmIC_PositionChanged);

                        if (dsImport.Tables[0].Rows.Count == 0)
                        {
                            MainForm.ShowUserWaitUI(false);
                            MessageBox.Show("Warning! No Rows detected.");
                        }
                    }
                    else
                    {
                        MainForm.ShowUserWaitUI(false);
                        MessageBox.Show("No data imported!");
                    }

                    // The wait indicator is hidden and Save enabled after any read that did not
                    // throw, including the no-rows and no-data warnings.
                    MainForm.ShowUserWaitUI(false);
                    btnSave.Enabled = true;
                }
                else
                {
                    // A saved path that no longer exists leaves the grids empty and blocks Save,
                    // since mappings cannot be checked against any columns.
                    MessageBox.Show("Import file could not be located!" + "\nMappings cannot be changed without a valid import file.");
                    btnSave.Enabled = false;
                }
            }
            catch (Exception ex)
            {
                // Any failure (copy, Schema.ini write or driver read) disables Save and puts the
                // message in the file label after a "! " prefix, so a later reload from the label
                // finds no file.
                btnSave.Enabled = false;
                MainForm.ShowUserWaitUI(false);
                lblSelectedFileName.Text = "! " + ex.Message;
                MessageBox.Show("This file structure may not be supported.  " + "Make sure this file is a delimited text file of some kind." + "\nMessage:" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        /// <summary>
        /// Returns everything after the last path separator. With none, the whole string is
        /// returned, for example "data.csv" gives "data.csv".
        /// </summary>
        private string GetFileNameFromPath(string filewithpath)
        {
            string filename = filewithpath.Substring(filewithpath.LastIndexOf(Path.DirectorySeparatorChar) + 1);
            return filename;
        }

        /// <summary>
        /// Keeps the trailing separator, for example "C:\Temp\a.csv" gives "C:\Temp\". With no
        /// separator, the result is "".
        /// </summary>
        private string GetPathFromPathWithFileName(string filewithpath)
        {
            string path = filewithpath.Substring(0, filewithpath.LastIndexOf(Path.DirectorySeparatorChar) + 1);
            return path;
        }

        /// <summary>
        /// Reports whether any line of Schema.ini in workingfolder contains filename, ignoring
        /// case; workingfolder is joined directly to "Schema.ini", so it must end with a separator.
        /// </summary>
        private bool SchemaFileContainsEntryForFileName(string workingfolder, string filename)
        {
            StreamReader sr = null;
            sr = new StreamReader(workingfolder + @"Schema.ini");
            string line = sr.ReadLine();
            bool file_found = false;
            filename = filename.ToUpper();

            // Stops at the first matching line or at end of file; a match anywhere in a line
            // counts, not only in a section header.
            while (line != null && !file_found)
            {
                line = line.ToUpper();
                if (line.IndexOf(filename) > -1)
                    file_found = true;

                line = sr.ReadLine();
            }
            sr.Close();
            return file_found;
        }

        /// <summary>
        /// Turning headers on or off changes the incoming column names, so any existing mappings
        /// are cleared before the file is reloaded.
        /// </summary>
        private void chkColumnHeaders_CheckedChanged(object sender, EventArgs e)
        {
            if (!preparing_ui)
            {
                if (htUserMappedIncomingField != null && htUserMappedIncomingField.Count > 0)
                {
                    MessageBox.Show("Your incoming mappings will be cleared to accomodate new possible column headers.");
                    ClearMappedColumns();
                }
                LoadImportFileFromSelections();
            }
        }

        /// <summary>
        /// Reloads the file named in lblSelectedFileName with the current header flag and
        /// delimiter.
        /// </summary>
        private void LoadImportFileFromSelections()
        {
            // With no delimiter selected, the first item is used; in the designer that item is
            // CSVDelimited.
            string delimiter = ddlDelimiter.Items[0].ToString();
            if (ddlDelimiter.SelectedIndex > -1)
                delimiter = ddlDelimiter.Items[ddlDelimiter.SelectedIndex].ToString();

            LoadImportFileInfo(lblSelectedFileName.Text, chkColumnHeaders.Checked, delimiter);
        }


        private void ddlDelimiter_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (!preparing_ui) LoadImportFileFromSelections();
        }

        private void btnMapField_Click(object sender, EventArgs e)
        {
            SetMappingForCurrentSelections();
        }

        /// <summary>
        /// Maps one incoming column to one target row. A target that already has an incoming column
        /// is refused first, then an incoming column already in htUserMappedIncomingField; only
        /// when both checks pass are the hashtable and the target row updated.
        /// </summary>
        private void SetMappingForRows(DataRowView incoming, DataRowView mapping)
        {
            if (!mapping.Row.IsNull("selected_incoming_column"))
            {
                MessageBox.Show("This target column is already mapped." + "  To re-assign the mapping use the '<' button to clear this mapping.");
            }
            else
                if (htUserMappedIncomingField.Contains((string)incoming["column_name"]))
                {
                    // The message names the target the field was mapped to, taken from the
                    // hashtable value.
                    MessageBox.Show("This field is already mapped to " +
                        (string)htUserMappedIncomingField[(string)incoming["column_name"]] +
                        ".  Each field can only be mapped once.");
                }
                else
                {
                    htUserMappedIncomingField.Add((string)incoming["column_name"], (string)mapping["column_info"]);
                    mapping["selected_incoming_column"] = incoming["column_name"];
                    mapping["incoming_preview"] = incoming["preview"];
                    // Stores the incoming grid position at the time of mapping, for example 2 for
                    // the third column in the list.
                    mapping["incoming_column_position"] = cmIC.Position;

                    // With auto-advance checked, the incoming selection moves one row down so the
                    // next column can be mapped straight away.
                    if (chkAutoAvance.Checked)
                    {
                        dataGrid1.UnSelect(cmIC.Position);

                        cmIC.Position++;
                        dataGrid1.Select(dataGrid1.CurrentRowIndex);
                    }
                }
        }

        /// <summary>
        /// Shared by the '&gt;' button and by double-clicking the target grid; it needs a loaded
        /// file with a current incoming row, and it maps that row to the current target row.
        /// </summary>
        private void SetMappingForCurrentSelections()
        {
            if (cmIC == null || cmIC.Position < 0 || cmIC.Current == null)
            {
                MessageBox.Show("Please select an input file and select a column from the list.");
            }
            else
            {
                DataRowView incoming = (DataRowView)cmIC.Current;
                DataRowView mapping = (DataRowView)cmTC.Current;

                SetMappingForRows(incoming, mapping);
            }
        }

        /// <summary>
        /// Clears the current target row's mapping and frees its incoming column in the hashtable
        /// so it can be mapped again; clearing an unmapped row does nothing visible.
        /// </summary>
        private void btnClearMapping_Click(object sender, EventArgs e)
        {
            DataRowView mapping = (DataRowView)cmTC.Current;
            if (!mapping.Row.IsNull("selected_incoming_column"))
            {
                if (htUserMappedIncomingField.Contains((string)mapping["selected_incoming_column"]))
                {
                    htUserMappedIncomingField.Remove((string)mapping["selected_incoming_column"]);
                }
            }

            mapping["selected_incoming_column"] = DBNull.Value;
            mapping["incoming_preview"] = DBNull.Value;
        }

        /// <summary>
        /// Translates between the match behaviour list and the stored value: index 0 gives 19,
        /// index 1 gives 18, and no selection gives 0; the setter picks index 1 only for 18 and
        /// index 0 for any other value.
        /// </summary>
        private int MergeLevel
        {
            get
            {
                if (ddlMergeLevel.SelectedIndex == 0) return 19;
                else if (ddlMergeLevel.SelectedIndex == 1) return 18;
                else return 0;
            }

            set
            {
                if (value == 18) ddlMergeLevel.SelectedIndex = 1;
                else ddlMergeLevel.SelectedIndex = 0;
            }
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            Save();
        }

        /// <summary>
        /// Validates the edit, writes or updates the header row, replaces all of this import's
        /// mapping rows, then saves and reloads the dataset; returns false when validation fails,
        /// the user declines, or the header row cannot be found.
        /// </summary>
        private bool Save()
        {
            if (txtMappingName.Text.Trim() == "")
            {
                MessageBox.Show("Please enter a name for this import");
                return false;
            }

            string filename = GetFileNameFromPath(lblSelectedFileName.Text);
            // File names longer than 50 characters are rejected before anything is written.
            if (filename.Length > 50)
            {
                MessageBox.Show("There is a problem with the import file.  Please select a different file.");
                return false;
            }

            // Without a loaded file there is no incoming column list to build mapping rows from.
            if (dtImportedColumns == null)
            {
                MessageBox.Show("There is a problem with the import file.  Please select a different file.");
                return false;
            }

            bool incomplete_cols = false;
            int i_complete;

            DataRow[] rows;

            // Checks each required target in turn and stops at the first one with no incoming
            // column; the user may still choose to save.
            for (i_complete = 0; i_complete < UDI.REQUIRED_MAPPING_INDEXES.Length; i_complete++)
            {
                rows = dtTargetColumns.Select("column_info='" + ALLDATA_DESCRIPTIONS[UDI.REQUIRED_MAPPING_INDEXES[i_complete]] + "' and selected_incoming_column is not null");

                if (rows.Length == 0)
                {
                    incomplete_cols = true;
                    break;
                }
            }

            if (incomplete_cols)
            {
                if (MessageBox.Show("Warning: Some Required fields are not mapped." + "\nContinue Saving?", "HI*TRACK", MessageBoxButtons.YesNo) != DialogResult.Yes)
                {
                    return false;
                }
            }

            int import_id = 0;
            DsUserDefinedImport.Equipment_Type_CustomRow r = null;
            DsUserDefinedImport.Data_Source_Column_MappingDataTable dt_sm =
                udi_dataset.Data_Source_Column_Mapping;

            // A new import's ID is one more than the value in the first cell of udi_dataset.Table,
            // for example 7 gives 8; a null cell gives 1.
            if (selected_udi_id < 0)
            {
                if (!udi_dataset.Table.Rows[0].IsNull(0))
                    import_id = (int)udi_dataset.Table.Rows[0][0];
                r = udi_dataset.Equipment_Type_Custom.NewEquipment_Type_CustomRow();
                import_id++;
                r.ID = import_id;
            }
            else
            {
                import_id = selected_udi_id;
                rows = udi_dataset.Equipment_Type_Custom.Select("ID=" + import_id.ToString());

                if (rows.Length != 1)
                {
                    MessageBox.Show("Existing row could not be located.");
                    return false;
                }

                r = (DsUserDefinedImport.Equipment_Type_CustomRow)rows[0];
            }

            // The same fixed values are written for new and for updated imports; only the name,
            // merge level, delimiter, path, file name and header flag come from the form.
            r.Data_Model_Used = 10;
            r.Equip_Type_Name = txtMappingName.Text;
            r.import_alias = "alldata.txt";
            r.list_order = 0;
            r.uses_merge_level = MergeLevel;

            // With no delimiter selected, CSVDelimited is stored, matching the default used for
            // loading.
            if (ddlDelimiter.SelectedIndex > -1)
                r.import_file_delimiter = ddlDelimiter.Items[ddlDelimiter.SelectedIndex].ToString();
            else r.import_file_delimiter = "CSVDelimited";

            r.import_file_fullpath = lblSelectedFileName.Text;
            r.file_name = filename;
            if (chkColumnHeaders.Checked) r.import_file_includes_headers = "Y";
            else r.import_file_includes_headers = "N";

            // For an update, every existing mapping row of this import is deleted first, so the
            // rows appended below become its complete mapping set.
            if (selected_udi_id < 0) udi_dataset.Equipment_Type_Custom.AddEquipment_Type_CustomRow(r);
            else
            {
                foreach (DataRow existing_row in dt_sm.Select())
                {
                    if ((int)existing_row["custom_etype_Id"] == selected_udi_id)
                        existing_row.Delete();
                }
            }

            // Upper-cased schema lines of targets that received an incoming column; the last pass
            // uses it to add only the targets left unmapped.
            Hashtable mappedTargetSchemaLines = new Hashtable();

            // seq runs across both passes: with 4 incoming columns they take 1 to 4, and each
            // unmapped target continues from 5.
            int seq = 0;
            foreach (DataRow ri in dtImportedColumns.Rows)
            {
                seq++;
                // Finds the target row, if any, that this incoming column was mapped to; quotes
                // are doubled for the filter syntax.
                rows = dtTargetColumns.Select("selected_incoming_column ='" + ((string)ri["column_name"]).Replace("'", "''") + "'");
                if (rows.Length > 0)
                {
                    AppendMappingRow(ref dt_sm,
                        (string)ri["column_name"],
                        (string)rows[0]["column_schema_line"],
                        seq, import_id);
                    mappedTargetSchemaLines.Add(rows[0]["column_schema_line"].ToString().ToUpper(),
                        rows[0]["column_schema_line"].ToString().ToUpper());
                }
                else
                {
                    // An incoming column with no target gets a placeholder line such as "SKIP3
                    // CHAR WIDTH 1" for the third column, so every incoming column keeps its
                    // position.
                    AppendMappingRow(ref dt_sm,
                        (string)ri["column_name"],
                        "SKIP" + seq.ToString() + " CHAR WIDTH 1",
                        seq, import_id);
                }
            }

            string schema_line = "";
            for (i_complete = 0; i_complete < ALLDATA_FIELDS.Length; i_complete++)
            {
                // Entries starting with COL but not COLNAME are column definitions; the text after
                // the first '=' is the schema line, so an entry of the form ColN=rest gives rest.
                if (ALLDATA_FIELDS[i_complete].ToUpper().StartsWith("COL")
                    && !ALLDATA_FIELDS[i_complete].ToUpper().StartsWith("COLNAME"))
                {
                    schema_line = ALLDATA_FIELDS[i_complete].Substring(ALLDATA_FIELDS[i_complete].IndexOf("=") + 1);

                    // Unmapped targets are stored with an import name of NONE plus the sequence,
                    // which DisplayExistingImportDetails recognises and shows as unmapped.
                    if (!mappedTargetSchemaLines.Contains(schema_line.ToUpper()))
                    {
                        seq++;
                        AppendMappingRow(ref dt_sm,
                            "NONE" + seq.ToString(),
                            schema_line,
                            seq, import_id);
                    }
                }
            }

            if (udi_dataset.HasChanges())
            {
                try
                {
                    udi_dataset.Update();
                    // Reloading after Update refreshes the import list and gives the in-memory
                    // rows their saved state.
                    udi_dataset.Fill(new Hashtable());
                }
                catch (Exception exx)
                {
                    MessageBox.Show("Could not save and reload:" + exx.ToString());
                }
            }
            else
            {
                MessageBox.Show("No Changes");
            }

            ShowSelectImportUI();
            // Returns to the selection view with the saved import selected, by its ID.
            ddlImports.SelectedValue = import_id;

            return true;
        }

        /// <summary>
        /// Renumbers a ColN= schema line, for example "Col3=X" with 7 gives "Col7=X"; a line
        /// without '=' or not starting with COL is returned unchanged.
        /// </summary>
        private string ChangeSchemaLineColumnNumber(string orig_schema_line, int new_col_number)
        {
            string new_column_name = "";

            int pos_of_equal = orig_schema_line.ToUpper().IndexOf("=");
            if (pos_of_equal < 0 || !orig_schema_line.ToUpper().StartsWith("COL"))
                return orig_schema_line;

            new_column_name = "Col" + new_col_number.ToString() + "=";
            return new_column_name + orig_schema_line.Substring(pos_of_equal + 1);
        }

        /// <summary>
        /// Adds one mapping row with a new GUID ID for import etcID, holding the incoming column
        /// name, the target schema line and its sequence.
        /// </summary>
        private void AppendMappingRow(ref DsUserDefinedImport.Data_Source_Column_MappingDataTable target,
            string import_column,
            string mapped_schema_line,
             int seq, int etcID)
        {
            DsUserDefinedImport.Data_Source_Column_MappingRow new_sm_row = null;
            new_sm_row = target.NewData_Source_Column_MappingRow();
            new_sm_row.ID = Guid.NewGuid();

            new_sm_row.custom_etype_Id = etcID;
            new_sm_row.import_column_name = import_column;
            new_sm_row.target_schema_line = mapped_schema_line;
            new_sm_row.sequence = seq;
            target.AddData_Source_Column_MappingRow(new_sm_row);
        }

        /// <summary>
        /// preparing_ui is held true while the view is reset so clearing controls does not reload a
        /// file, and is released at the end so later changes to headers or delimiter reload the
        /// chosen file.
        /// </summary>
        private void btnShowAddUI_Click(object sender, EventArgs e)
        {
            preparing_ui = true;

            ClearUI();
            ShowAddUI();
            ClearImportedColumns();
            ClearMappedColumns();
            preparing_ui = false;
        }

        private void ClearImportedColumns()
        {
            if (dtImportedColumns != null)
            {
                // RejectChanges comes before Clear, so the table is left empty whatever edits it
                // had.
                dtImportedColumns.RejectChanges();
                dtImportedColumns.Clear();
            }
        }

        /// <summary>
        /// Nulls every mapped column, preview and stored mapping ID on the target rows and empties
        /// the hashtable, keeping the two records of mappings in step.
        /// </summary>
        private void ClearMappedColumns()
        {
            if (dtTargetColumns != null && dtTargetColumns.Rows.Count > 0)
            {
                foreach (DataRow r in dtTargetColumns.Rows)
                {
                    if (!r.IsNull("selected_incoming_column")) r["selected_incoming_column"] = DBNull.Value;
                    if (!r.IsNull("incoming_preview")) r["incoming_preview"] = DBNull.Value;
                    if (!r.IsNull("mapping_id")) r["mapping_id"] = DBNull.Value;
                }
            }
            htUserMappedIncomingField.Clear();
        }

        /// <summary>
        /// Discards any unsaved dataset changes, including a header row added but not saved, before
        /// returning to the selection view.
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            if (udi_dataset.HasChanges()) udi_dataset.RejectChanges();
            ShowSelectImportUI();
        }

        /// <summary>
        /// Unlike ShowAddUI, this keeps selected_udi_id, so a later Save updates the existing
        /// import.
        /// </summary>
        private void ShowEditUI()
        {
            pnlNewFileInfo.Visible = true;
            pnlReviewExisting.Visible = false;
            pnlTarget.Visible = true;
            pnlIncomig.Visible = true;
            txtMappingName.Visible = true;
            pnlBottom.Visible = true;
            btnEdit.Enabled = false;
        }

        private void ShowSelectImportUI()
        {
            pnlNewFileInfo.Visible = false;
            pnlReviewExisting.Visible = true;
            pnlTarget.Visible = false;
            pnlIncomig.Visible = false;
            txtMappingName.Visible = false;
            pnlBottom.Visible = false;
            btnEdit.Enabled = true;
        }

        /// <summary>
        /// Resetting selected_udi_id to -1 is what makes Save create a new import.
        /// </summary>
        private void ShowAddUI()
        {
            pnlReviewExisting.Visible = false;
            pnlNewFileInfo.Visible = true;
            pnlTarget.Visible = true;
            pnlIncomig.Visible = true;
            lblIncomingColumns.Visible = true;
            pnlBottom.Visible = true;
            txtMappingName.Visible = true;
            btnEdit.Enabled = false;
            selected_udi_id = -1;
        }

        /// <summary>
        /// The ID is taken from the list again here, then the edit view is shown before the details
        /// are loaded into it.
        /// </summary>
        private void btnEdit_Click(object sender, EventArgs e)
        {
            if (ddlImports.SelectedIndex > -1)
            {
                selected_udi_id = (int)ddlImports.SelectedValue;
                ShowEditUI();
                DisplayExistingImportDetails();
            }
            else
            {
                selected_udi_id = -1;
            }
        }

        /// <summary>
        /// Both grids use the table style at index 0 set up by the designer; all target columns are
        /// made read-only so mappings change only through the map and clear actions.
        /// </summary>
        private void SetupGrids()
        {
            DataGridTableStyle dts = dgdCustomMapping.TableStyles[0];
            CommonFunctions.ApplyDataGridTemplate(ref dgdCustomMapping, ref dts);

            dts = null;
            dts = dataGrid1.TableStyles[0];
            CommonFunctions.ApplyDataGridTemplate(ref dataGrid1, ref dts);


            for (int i = 0; i < dgdCustomMapping.TableStyles[0].GridColumnStyles.Count; i++)
            {
                dgdCustomMapping.TableStyles[0].GridColumnStyles[i].ReadOnly = true;
            }
        }

        /// <summary>
        /// Asks for confirmation, finds the header row by selected_udi_id, deletes it and saves at
        /// once; a failed save is reported and the view still returns to the list.
        /// </summary>
        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (selected_udi_id > -1)
            {
                if (MessageBox.Show("Do you really want to delete?", "HI*TRACK",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                    return;

                DsUserDefinedImport.Equipment_Type_CustomRow r = null;
                DataRow[] rows = udi_dataset.Equipment_Type_Custom.Select("ID=" + selected_udi_id.ToString());

                if (rows.Length != 1)
                {
                    MessageBox.Show("Existing row could not be located.");
                    return;
                }

                r = (DsUserDefinedImport.Equipment_Type_CustomRow)rows[0];

                try
                {
                    r.Delete();
                    udi_dataset.Update();
                }
                catch (Exception ex)
                {
                    MessageBox.Show("Could not delete:" + ex.ToString());
                }
                ShowSelectImportUI();
            }
        }

        /// <summary>
        /// Leaves this form by handing a new ToolsForm to the shared navigator.
        /// </summary>
        private void btnClose_Click(object sender, EventArgs e)
        {
            ToolsForm t = new ToolsForm();
            MainForm.htNav.ChangeCurrentFormToForm(t, Navigator.NavigationAction.Tools);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Item order in ddlDelimiter and ddlMergeLevel is relied on elsewhere (index 0 is the
        /// default delimiter and the two MergeLevel indexes), and the zero-width columns hide type,
        /// sequence and schema line while keeping them bound.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(UserDefinedImportForm));
            this.pnlIncomig = new System.Windows.Forms.Panel();
            this.label9 = new System.Windows.Forms.Label();
            this.chkAutoAvance = new System.Windows.Forms.CheckBox();
            this.lblIncomingColumns = new System.Windows.Forms.Label();
            this.dataGrid1 = new System.Windows.Forms.DataGrid();
            this.dataGridTableStyle1 = new System.Windows.Forms.DataGridTableStyle();
            this.dataGridTextBoxColumn3 = new System.Windows.Forms.DataGridTextBoxColumn();
            this.dataGridTextBoxColumn4 = new System.Windows.Forms.DataGridTextBoxColumn();
            this.dataGridTextBoxColumn5 = new System.Windows.Forms.DataGridTextBoxColumn();
            this.dataGridTextBoxColumn6 = new System.Windows.Forms.DataGridTextBoxColumn();
            this.chkColumnHeaders = new System.Windows.Forms.CheckBox();
            this.ddlDelimiter = new System.Windows.Forms.ComboBox();
            this.label2 = new System.Windows.Forms.Label();
            this.btnImportFile = new System.Windows.Forms.Button();
            this.pnlNewFileInfo = new System.Windows.Forms.Panel();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.label8 = new System.Windows.Forms.Label();
            this.label6 = new System.Windows.Forms.Label();
            this.txtDecimalSymbol = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.txtCharSet = new System.Windows.Forms.TextBox();
            this.lblSelectedFileName = new System.Windows.Forms.Label();
            this.pnlBottom = new System.Windows.Forms.Panel();
            this.ddlMergeLevel = new System.Windows.Forms.ComboBox();
            this.label5 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.txtMappingName = new System.Windows.Forms.TextBox();
            this.btnCancel = new System.Windows.Forms.Button();
            this.btnSave = new System.Windows.Forms.Button();
            this.pnlTarget = new System.Windows.Forms.Panel();
            this.label10 = new System.Windows.Forms.Label();
            this.btnClearMapping = new System.Windows.Forms.Button();
            this.label3 = new System.Windows.Forms.Label();
            this.btnMapField = new System.Windows.Forms.Button();
            this.dgdCustomMapping = new System.Windows.Forms.DataGrid();
            this.dataGridTableStyle2 = new System.Windows.Forms.DataGridTableStyle();
            this.dataGridTextBoxColumn8 = new System.Windows.Forms.DataGridTextBoxColumn();
            this.dataGridTextBoxColumn7 = new System.Windows.Forms.DataGridTextBoxColumn();
            this.dataGridTextBoxColumn10 = new System.Windows.Forms.DataGridTextBoxColumn();
            this.dataGridTextBoxColumn9 = new System.Windows.Forms.DataGridTextBoxColumn();
            this.dataGridTextBoxColumn2 = new System.Windows.Forms.DataGridTextBoxColumn();
            this.dataGridTextBoxColumn1 = new System.Windows.Forms.DataGridTextBoxColumn();
            this.pnlReviewExisting = new System.Windows.Forms.Panel();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.label7 = new System.Windows.Forms.Label();
            this.ddlImports = new System.Windows.Forms.ComboBox();
            this.btnClose = new System.Windows.Forms.Button();
            this.btnShowAddUI = new System.Windows.Forms.Button();
            this.btnEdit = new System.Windows.Forms.Button();
            this.btnDelete = new System.Windows.Forms.Button();
            this.MainPanel.SuspendLayout();
            this.pnlIncomig.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dataGrid1)).BeginInit();
            this.pnlNewFileInfo.SuspendLayout();
            this.groupBox1.SuspendLayout();
            this.pnlBottom.SuspendLayout();
            this.pnlTarget.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dgdCustomMapping)).BeginInit();
            this.pnlReviewExisting.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.pnlTarget);
            this.MainPanel.Controls.Add(this.pnlIncomig);
            this.MainPanel.Controls.Add(this.pnlReviewExisting);
            this.MainPanel.Controls.Add(this.pnlBottom);
            this.MainPanel.Controls.Add(this.pnlNewFileInfo);
            this.MainPanel.Padding = new System.Windows.Forms.Padding(10);
            this.MainPanel.Size = new System.Drawing.Size(900, 803);
            // 
            // pnlIncomig
            // 
            this.pnlIncomig.Controls.Add(this.label9);
            this.pnlIncomig.Controls.Add(this.chkAutoAvance);
            this.pnlIncomig.Controls.Add(this.lblIncomingColumns);
            this.pnlIncomig.Controls.Add(this.dataGrid1);
            this.pnlIncomig.Dock = System.Windows.Forms.DockStyle.Left;
            this.pnlIncomig.Location = new System.Drawing.Point(10, 240);
            this.pnlIncomig.Name = "pnlIncomig";
            this.pnlIncomig.Padding = new System.Windows.Forms.Padding(10);
            this.pnlIncomig.Size = new System.Drawing.Size(427, 464);
            this.pnlIncomig.TabIndex = 4;
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label9.Location = new System.Drawing.Point(13, 27);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(304, 15);
            this.label9.TabIndex = 9;
            this.label9.Text = "Drag columns to the right to create a column mapping.";
            // 
            // chkAutoAvance
            // 
            this.chkAutoAvance.AutoSize = true;
            this.chkAutoAvance.Font = new System.Drawing.Font("Arial", 9F);
            this.chkAutoAvance.Location = new System.Drawing.Point(14, 488);
            this.chkAutoAvance.Name = "chkAutoAvance";
            this.chkAutoAvance.Size = new System.Drawing.Size(162, 19);
            this.chkAutoAvance.TabIndex = 2;
            this.chkAutoAvance.Text = "Auto-Select Next Column";
            this.chkAutoAvance.UseVisualStyleBackColor = true;
            // 
            // lblIncomingColumns
            // 
            this.lblIncomingColumns.AutoSize = true;
            this.lblIncomingColumns.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblIncomingColumns.Location = new System.Drawing.Point(13, 10);
            this.lblIncomingColumns.Name = "lblIncomingColumns";
            this.lblIncomingColumns.Size = new System.Drawing.Size(203, 16);
            this.lblIncomingColumns.TabIndex = 1;
            this.lblIncomingColumns.Text = "Incoming Column Structure:";
            // 
            // dataGrid1
            // 
            this.dataGrid1.AllowDrop = true;
            this.dataGrid1.DataMember = "";
            this.dataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.dataGrid1.Location = new System.Drawing.Point(12, 45);
            this.dataGrid1.Name = "dataGrid1";
            this.dataGrid1.ReadOnly = true;
            this.dataGrid1.Size = new System.Drawing.Size(404, 439);
            this.dataGrid1.TabIndex = 0;
            this.dataGrid1.TableStyles.AddRange(new System.Windows.Forms.DataGridTableStyle[] {
            this.dataGridTableStyle1});
            // 
            // dataGridTableStyle1
            // 
            this.dataGridTableStyle1.AllowSorting = false;
            this.dataGridTableStyle1.DataGrid = this.dataGrid1;
            this.dataGridTableStyle1.GridColumnStyles.AddRange(new System.Windows.Forms.DataGridColumnStyle[] {
            this.dataGridTextBoxColumn3,
            this.dataGridTextBoxColumn4,
            this.dataGridTextBoxColumn5,
            this.dataGridTextBoxColumn6});
            this.dataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.dataGridTableStyle1.MappingName = "ImportFile";
            this.dataGridTableStyle1.ReadOnly = true;
            // 
            // dataGridTextBoxColumn3
            // 
            this.dataGridTextBoxColumn3.Format = "";
            this.dataGridTextBoxColumn3.FormatInfo = null;
            this.dataGridTextBoxColumn3.HeaderText = "Column Name";
            this.dataGridTextBoxColumn3.MappingName = "column_name";
            this.dataGridTextBoxColumn3.Width = 140;
            // 
            // dataGridTextBoxColumn4
            // 
            this.dataGridTextBoxColumn4.Format = "";
            this.dataGridTextBoxColumn4.FormatInfo = null;
            this.dataGridTextBoxColumn4.HeaderText = "Data Type";
            this.dataGridTextBoxColumn4.MappingName = "column_type";
            this.dataGridTextBoxColumn4.Width = 0;
            // 
            // dataGridTextBoxColumn5
            // 
            this.dataGridTextBoxColumn5.Format = "";
            this.dataGridTextBoxColumn5.FormatInfo = null;
            this.dataGridTextBoxColumn5.HeaderText = "First Row Preview";
            this.dataGridTextBoxColumn5.MappingName = "preview";
            this.dataGridTextBoxColumn5.Width = 200;
            // 
            // dataGridTextBoxColumn6
            // 
            this.dataGridTextBoxColumn6.Format = "";
            this.dataGridTextBoxColumn6.FormatInfo = null;
            this.dataGridTextBoxColumn6.HeaderText = "Sequence";
            this.dataGridTextBoxColumn6.MappingName = "sequence";
            this.dataGridTextBoxColumn6.Width = 0;
            // 
            // chkColumnHeaders
            // 
            this.chkColumnHeaders.AutoSize = true;
            this.chkColumnHeaders.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkColumnHeaders.Location = new System.Drawing.Point(275, 76);
            this.chkColumnHeaders.Name = "chkColumnHeaders";
            this.chkColumnHeaders.Size = new System.Drawing.Size(231, 19);
            this.chkColumnHeaders.TabIndex = 2;
            this.chkColumnHeaders.Text = "First Line Contains Column Headers ";
            this.chkColumnHeaders.UseVisualStyleBackColor = true;
            this.chkColumnHeaders.CheckedChanged += new System.EventHandler(this.chkColumnHeaders_CheckedChanged);
            // 
            // ddlDelimiter
            // 
            this.ddlDelimiter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlDelimiter.FormattingEnabled = true;
            this.ddlDelimiter.Items.AddRange(new object[] {
            "CSVDelimited",
            "TabDelimited",
            "Delimited(|)"});
            this.ddlDelimiter.Location = new System.Drawing.Point(91, 75);
            this.ddlDelimiter.Name = "ddlDelimiter";
            this.ddlDelimiter.Size = new System.Drawing.Size(162, 22);
            this.ddlDelimiter.TabIndex = 3;
            this.ddlDelimiter.SelectedIndexChanged += new System.EventHandler(this.ddlDelimiter_SelectedIndexChanged);
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(24, 77);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(61, 15);
            this.label2.TabIndex = 1;
            this.label2.Text = "Delimiter:";
            // 
            // btnImportFile
            // 
            this.btnImportFile.Location = new System.Drawing.Point(27, 50);
            this.btnImportFile.Name = "btnImportFile";
            this.btnImportFile.Size = new System.Drawing.Size(102, 19);
            this.btnImportFile.TabIndex = 0;
            this.btnImportFile.Text = "Select File...";
            this.btnImportFile.Click += new System.EventHandler(this.btnImportFile_Click);
            // 
            // pnlNewFileInfo
            // 
            this.pnlNewFileInfo.Controls.Add(this.groupBox1);
            this.pnlNewFileInfo.Dock = System.Windows.Forms.DockStyle.Top;
            this.pnlNewFileInfo.Location = new System.Drawing.Point(10, 10);
            this.pnlNewFileInfo.Name = "pnlNewFileInfo";
            this.pnlNewFileInfo.Size = new System.Drawing.Size(880, 120);
            this.pnlNewFileInfo.TabIndex = 3;
            this.pnlNewFileInfo.Visible = false;
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.label8);
            this.groupBox1.Controls.Add(this.label6);
            this.groupBox1.Controls.Add(this.txtDecimalSymbol);
            this.groupBox1.Controls.Add(this.label1);
            this.groupBox1.Controls.Add(this.txtCharSet);
            this.groupBox1.Controls.Add(this.btnImportFile);
            this.groupBox1.Controls.Add(this.ddlDelimiter);
            this.groupBox1.Controls.Add(this.lblSelectedFileName);
            this.groupBox1.Controls.Add(this.chkColumnHeaders);
            this.groupBox1.Controls.Add(this.label2);
            this.groupBox1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.groupBox1.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel);
            this.groupBox1.Location = new System.Drawing.Point(0, 0);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(880, 120);
            this.groupBox1.TabIndex = 4;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "New User Defined Import";
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label8.Location = new System.Drawing.Point(24, 22);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(479, 15);
            this.label8.TabIndex = 8;
            this.label8.Text = "Select a file, specify a delimiter and choose column header info to define a new import.";
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label6.Location = new System.Drawing.Point(684, 77);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(101, 15);
            this.label6.TabIndex = 7;
            this.label6.Text = "Decimal Symbol:";
            // 
            // txtDecimalSymbol
            // 
            this.txtDecimalSymbol.AllowDrop = true;
            this.txtDecimalSymbol.Location = new System.Drawing.Point(791, 75);
            this.txtDecimalSymbol.MaxLength = 10;
            this.txtDecimalSymbol.Name = "txtDecimalSymbol";
            this.txtDecimalSymbol.ReadOnly = true;
            this.txtDecimalSymbol.Size = new System.Drawing.Size(20, 20);
            this.txtDecimalSymbol.TabIndex = 6;
            this.txtDecimalSymbol.Text = ".";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new System.Drawing.Point(545, 77);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(89, 15);
            this.label1.TabIndex = 5;
            this.label1.Text = "Character Set:";
            // 
            // txtCharSet
            // 
            this.txtCharSet.Location = new System.Drawing.Point(636, 75);
            this.txtCharSet.MaxLength = 10;
            this.txtCharSet.Name = "txtCharSet";
            this.txtCharSet.ReadOnly = true;
            this.txtCharSet.Size = new System.Drawing.Size(42, 20);
            this.txtCharSet.TabIndex = 4;
            this.txtCharSet.Text = "OEM";
            // 
            // lblSelectedFileName
            // 
            this.lblSelectedFileName.AutoSize = true;
            this.lblSelectedFileName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSelectedFileName.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblSelectedFileName.Location = new System.Drawing.Point(135, 50);
            this.lblSelectedFileName.Name = "lblSelectedFileName";
            this.lblSelectedFileName.Size = new System.Drawing.Size(102, 16);
            this.lblSelectedFileName.TabIndex = 1;
            this.lblSelectedFileName.Text = "[no file selected]";
            // 
            // pnlBottom
            // 
            this.pnlBottom.Controls.Add(this.ddlMergeLevel);
            this.pnlBottom.Controls.Add(this.label5);
            this.pnlBottom.Controls.Add(this.label4);
            this.pnlBottom.Controls.Add(this.txtMappingName);
            this.pnlBottom.Controls.Add(this.btnCancel);
            this.pnlBottom.Controls.Add(this.btnSave);
            this.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlBottom.Location = new System.Drawing.Point(10, 704);
            this.pnlBottom.Name = "pnlBottom";
            this.pnlBottom.Size = new System.Drawing.Size(880, 89);
            this.pnlBottom.TabIndex = 5;
            // 
            // ddlMergeLevel
            // 
            this.ddlMergeLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlMergeLevel.FormattingEnabled = true;
            this.ddlMergeLevel.Items.AddRange(new object[] {
            "Find on Medical ID and Demographics. Fill in blank demographic fields for Matches",
            "Find on Medical ID. Overwrite demographic fields for Matches"});
            this.ddlMergeLevel.Location = new System.Drawing.Point(159, 34);
            this.ddlMergeLevel.Name = "ddlMergeLevel";
            this.ddlMergeLevel.Size = new System.Drawing.Size(477, 22);
            this.ddlMergeLevel.TabIndex = 5;
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label5.Location = new System.Drawing.Point(27, 35);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(123, 16);
            this.label5.TabIndex = 4;
            this.label5.Text = "Match Behavior:";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label4.Location = new System.Drawing.Point(11, 14);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(142, 16);
            this.label4.TabIndex = 1;
            this.label4.Text = "Import Description:";
            // 
            // txtMappingName
            // 
            this.txtMappingName.Location = new System.Drawing.Point(159, 10);
            this.txtMappingName.MaxLength = 50;
            this.txtMappingName.Name = "txtMappingName";
            this.txtMappingName.Size = new System.Drawing.Size(330, 20);
            this.txtMappingName.TabIndex = 3;
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(763, 57);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(102, 25);
            this.btnCancel.TabIndex = 2;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(655, 57);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(102, 25);
            this.btnSave.TabIndex = 1;
            this.btnSave.Text = "Save";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // pnlTarget
            // 
            this.pnlTarget.Controls.Add(this.label10);
            this.pnlTarget.Controls.Add(this.btnClearMapping);
            this.pnlTarget.Controls.Add(this.label3);
            this.pnlTarget.Controls.Add(this.btnMapField);
            this.pnlTarget.Controls.Add(this.dgdCustomMapping);
            this.pnlTarget.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pnlTarget.Location = new System.Drawing.Point(437, 240);
            this.pnlTarget.Name = "pnlTarget";
            this.pnlTarget.Padding = new System.Windows.Forms.Padding(0, 0, 5, 0);
            this.pnlTarget.Size = new System.Drawing.Size(453, 464);
            this.pnlTarget.TabIndex = 6;
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label10.Location = new System.Drawing.Point(40, 27);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(202, 15);
            this.label10.TabIndex = 10;
            this.label10.Text = "Use the < arrow to clear a mapping.";
            // 
            // btnClearMapping
            // 
            this.btnClearMapping.Location = new System.Drawing.Point(0, 246);
            this.btnClearMapping.Name = "btnClearMapping";
            this.btnClearMapping.Size = new System.Drawing.Size(31, 56);
            this.btnClearMapping.TabIndex = 3;
            this.btnClearMapping.Text = "<";
            this.btnClearMapping.Click += new System.EventHandler(this.btnClearMapping_Click);
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label3.Location = new System.Drawing.Point(40, 10);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(184, 16);
            this.label3.TabIndex = 2;
            this.label3.Text = "Target Column Structure:";
            // 
            // btnMapField
            // 
            this.btnMapField.Location = new System.Drawing.Point(0, 173);
            this.btnMapField.Name = "btnMapField";
            this.btnMapField.Size = new System.Drawing.Size(31, 56);
            this.btnMapField.TabIndex = 1;
            this.btnMapField.Text = ">";
            this.btnMapField.Click += new System.EventHandler(this.btnMapField_Click);
            // 
            // dgdCustomMapping
            // 
            this.dgdCustomMapping.AllowDrop = true;
            this.dgdCustomMapping.DataMember = "";
            this.dgdCustomMapping.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.dgdCustomMapping.Location = new System.Drawing.Point(43, 45);
            this.dgdCustomMapping.Name = "dgdCustomMapping";
            this.dgdCustomMapping.ReadOnly = true;
            this.dgdCustomMapping.Size = new System.Drawing.Size(500, 439);
            this.dgdCustomMapping.TabIndex = 0;
            this.dgdCustomMapping.TableStyles.AddRange(new System.Windows.Forms.DataGridTableStyle[] {
            this.dataGridTableStyle2});
            // 
            // dataGridTableStyle2
            // 
            this.dataGridTableStyle2.AllowSorting = false;
            this.dataGridTableStyle2.DataGrid = this.dgdCustomMapping;
            this.dataGridTableStyle2.GridColumnStyles.AddRange(new System.Windows.Forms.DataGridColumnStyle[] {
            this.dataGridTextBoxColumn8,
            this.dataGridTextBoxColumn7,
            this.dataGridTextBoxColumn10,
            this.dataGridTextBoxColumn9});
            this.dataGridTableStyle2.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.dataGridTableStyle2.MappingName = "TargetFile";
            this.dataGridTableStyle2.ReadOnly = true;
            this.dataGridTableStyle2.RowHeadersVisible = false;
            // 
            // dataGridTextBoxColumn8
            // 
            this.dataGridTextBoxColumn8.Format = "";
            this.dataGridTextBoxColumn8.FormatInfo = null;
            this.dataGridTextBoxColumn8.HeaderText = "Incoming Column";
            this.dataGridTextBoxColumn8.MappingName = "selected_incoming_column";
            this.dataGridTextBoxColumn8.NullText = "";
            this.dataGridTextBoxColumn8.ReadOnly = true;
            this.dataGridTextBoxColumn8.Width = 150;
            // 
            // dataGridTextBoxColumn7
            // 
            this.dataGridTextBoxColumn7.Format = "";
            this.dataGridTextBoxColumn7.FormatInfo = null;
            this.dataGridTextBoxColumn7.HeaderText = "Target Column";
            this.dataGridTextBoxColumn7.MappingName = "column_info";
            this.dataGridTextBoxColumn7.ReadOnly = true;
            this.dataGridTextBoxColumn7.Width = 200;
            // 
            // dataGridTextBoxColumn10
            // 
            this.dataGridTextBoxColumn10.Format = "";
            this.dataGridTextBoxColumn10.FormatInfo = null;
            this.dataGridTextBoxColumn10.HeaderText = "Schema Line";
            this.dataGridTextBoxColumn10.MappingName = "column_schema_line";
            this.dataGridTextBoxColumn10.ReadOnly = true;
            this.dataGridTextBoxColumn10.Width = 0;
            // 
            // dataGridTextBoxColumn9
            // 
            this.dataGridTextBoxColumn9.Format = "";
            this.dataGridTextBoxColumn9.FormatInfo = null;
            this.dataGridTextBoxColumn9.HeaderText = "Preview ";
            this.dataGridTextBoxColumn9.MappingName = "incoming_preview";
            this.dataGridTextBoxColumn9.NullText = "";
            this.dataGridTextBoxColumn9.ReadOnly = true;
            this.dataGridTextBoxColumn9.Width = 170;
            // 
            // dataGridTextBoxColumn2
            // 
            this.dataGridTextBoxColumn2.Format = "";
            this.dataGridTextBoxColumn2.FormatInfo = null;
            this.dataGridTextBoxColumn2.HeaderText = "Data Type";
            this.dataGridTextBoxColumn2.MappingName = "column_type";
            this.dataGridTextBoxColumn2.NullText = "?";
            this.dataGridTextBoxColumn2.ReadOnly = true;
            this.dataGridTextBoxColumn2.Width = 120;
            // 
            // dataGridTextBoxColumn1
            // 
            this.dataGridTextBoxColumn1.Format = "";
            this.dataGridTextBoxColumn1.FormatInfo = null;
            this.dataGridTextBoxColumn1.HeaderText = "Incoming Column";
            this.dataGridTextBoxColumn1.MappingName = "column_name";
            this.dataGridTextBoxColumn1.NullText = "";
            this.dataGridTextBoxColumn1.ReadOnly = true;
            this.dataGridTextBoxColumn1.Width = 120;
            // 
            // pnlReviewExisting
            // 
            this.pnlReviewExisting.Controls.Add(this.groupBox2);
            this.pnlReviewExisting.Dock = System.Windows.Forms.DockStyle.Top;
            this.pnlReviewExisting.Location = new System.Drawing.Point(10, 130);
            this.pnlReviewExisting.Name = "pnlReviewExisting";
            this.pnlReviewExisting.Padding = new System.Windows.Forms.Padding(5, 0, 5, 0);
            this.pnlReviewExisting.Size = new System.Drawing.Size(880, 110);
            this.pnlReviewExisting.TabIndex = 1;
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.label7);
            this.groupBox2.Controls.Add(this.ddlImports);
            this.groupBox2.Controls.Add(this.btnClose);
            this.groupBox2.Controls.Add(this.btnShowAddUI);
            this.groupBox2.Controls.Add(this.btnEdit);
            this.groupBox2.Controls.Add(this.btnDelete);
            this.groupBox2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.groupBox2.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel);
            this.groupBox2.Location = new System.Drawing.Point(5, 0);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(870, 110);
            this.groupBox2.TabIndex = 8;
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "User Defined Imports";
            // 
            // label7
            // 
            this.label7.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label7.Location = new System.Drawing.Point(25, 74);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(712, 33);
            this.label7.TabIndex = 8;
            this.label7.Text = resources.GetString("label7.Text");
            // 
            // ddlImports
            // 
            this.ddlImports.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlImports.FormattingEnabled = true;
            this.ddlImports.Items.AddRange(new object[] {
            "CSVDelimited",
            "TabDelimited",
            "Delimited(|)"});
            this.ddlImports.Location = new System.Drawing.Point(28, 19);
            this.ddlImports.Name = "ddlImports";
            this.ddlImports.Size = new System.Drawing.Size(384, 22);
            this.ddlImports.TabIndex = 4;
            // 
            // btnClose
            // 
            this.btnClose.Location = new System.Drawing.Point(762, 79);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(102, 25);
            this.btnClose.TabIndex = 7;
            this.btnClose.Text = "Close";
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnShowAddUI
            // 
            this.btnShowAddUI.Location = new System.Drawing.Point(29, 46);
            this.btnShowAddUI.Name = "btnShowAddUI";
            this.btnShowAddUI.Size = new System.Drawing.Size(78, 25);
            this.btnShowAddUI.TabIndex = 5;
            this.btnShowAddUI.Text = "Add";
            this.btnShowAddUI.Click += new System.EventHandler(this.btnShowAddUI_Click);
            // 
            // btnEdit
            // 
            this.btnEdit.Location = new System.Drawing.Point(113, 46);
            this.btnEdit.Name = "btnEdit";
            this.btnEdit.Size = new System.Drawing.Size(71, 25);
            this.btnEdit.TabIndex = 6;
            this.btnEdit.Text = "Edit";
            this.btnEdit.Click += new System.EventHandler(this.btnEdit_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Location = new System.Drawing.Point(193, 46);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(73, 25);
            this.btnDelete.TabIndex = 5;
            this.btnDelete.Text = "Delete";
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // UserDefinedImportForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 14F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(920, 813);
            this.Name = "UserDefinedImportForm";
            this.Text = "UserDefinedImportForm";
            this.MainPanel.ResumeLayout(false);
            this.pnlIncomig.ResumeLayout(false);
            this.pnlIncomig.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dataGrid1)).EndInit();
            this.pnlNewFileInfo.ResumeLayout(false);
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.pnlBottom.ResumeLayout(false);
            this.pnlBottom.PerformLayout();
            this.pnlTarget.ResumeLayout(false);
            this.pnlTarget.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dgdCustomMapping)).EndInit();
            this.pnlReviewExisting.ResumeLayout(false);
            this.groupBox2.ResumeLayout(false);
            this.ResumeLayout(false);
        }

        #endregion
    }
}

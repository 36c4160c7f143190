/*
 * A rich-text letter-template editor control: a toolbar of font, size, style, alignment and colour
 * controls formats the selection of one RichTextBox, and every toolbar change re-reads or rewrites
 * the selection's font. Merge fields are inserted as text wrapped in « and », and selection, mouse
 * and key handlers treat each field as one unit, blocking edits inside it and deleting it whole.
 * Undo keeps its own list of full RTF snapshots, taken at word boundaries and formatting changes
 * rather than per keystroke, and the host is told about saves, imports and editability changes
 * through three events. Content leaves the control as an RTF string, a temp file beside the
 * executable, or a preview file.
 */
#region Using Directives

using System;
using System.Collections.Specialized;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;

using System.IO;
using System.Drawing.Printing;

using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;


#endregion Using Directives

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary>
    /// RtfEditor : A Rich Text Editor
    /// </summary>
    public class RtfEditor : System.Windows.Forms.UserControl
    {
        #region Instance Variables

        /// <summary>
        /// Built over this control in InitializeRtfEditor; UnsavedChanges reads its PendingChanges,
        /// and SaveRTF, Clear and LoadRTF each call StoreSettingsInMemory after changing the
        /// content.
        /// </summary>
        private SettingsManager m_SettingsManager;

        /// <summary>
        /// Six fill brushes chosen by item index in OnColorComboDrawItem, so the drawn combo can
        /// hold at most six items.
        /// </summary>
        private Brush[] m_brushes = { Brushes.White, Brushes.Black, Brushes.Blue,
									Brushes.Green, Brushes.Red, Brushes.Yellow};

        // Default values
        private const string defaultFontName = "Arial";
        /// <summary>
        /// Kept as a string because it is looked up among the size box's string items by IndexOf,
        /// and converted to a number only to build the starting Font.
        /// </summary>
        private const string defaultFontSize = "10";

        #endregion Instance Variables



        #region User Interface Elements

        private System.Windows.Forms.RichTextBox m_textBox;
        private System.Windows.Forms.ComboBox m_fontName;
        private System.Windows.Forms.ComboBox m_fontSize;
        private System.Windows.Forms.CheckBox m_bold;
        private System.Windows.Forms.CheckBox m_italic;
        private System.Windows.Forms.CheckBox m_under;
        private System.Windows.Forms.CheckBox m_left;
        private System.Windows.Forms.CheckBox m_center;
        private System.Windows.Forms.CheckBox m_right;
        private FontDialog fontDialog1;
        private System.Windows.Forms.Button btnForeColor;
        private System.Windows.Forms.Button btnUndo;
        private System.Windows.Forms.Button btnImport;
        private System.Windows.Forms.Button btnExportRTF;
        private System.Windows.Forms.Button btnPreview;
        private System.Windows.Forms.Button btnHelp;
        private System.Windows.Forms.ToolTip m_toolTip;
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Set on each KeyDown to whether the key was Ctrl+I.
        /// </summary>
        private bool bKeyHandled;

        #endregion User Interface Elements


        /// <summary>
        /// Target of SaveRTF, which returns this path to its caller.
        /// </summary>
        private string rtfPath;
        private string rtfPreviewPath;

        // called when field values have changed
        public event VariableValueModified varValMod;
        // called when Ctrl+S is pressed
        public event Save save;
        // called when RTF is imported
        public event RTFImported_delg RTFImported;



        /// <summary>
        /// Recomputed by IsSelectedTextEditable on every selection change and mouse release; while
        /// false, KeyDown suppresses all but navigation keys, Ctrl+S and Ctrl+Z.
        /// </summary>
        public bool isTextEditable = true;
        /// <summary>
        /// Only stored and returned by MaxMergeFieldLength here; InsertMergeField does not consult
        /// it.
        /// </summary>
        private int maxMergeFieldLength = 50;
        /// <summary>
        /// Full Rtf snapshots, oldest first; the last entry matches the current content, so undo
        /// drops the last one and shows the one before it.
        /// </summary>
        StringCollection UndoHistory = new StringCollection();
        /// <summary>
        /// Raised by KeyDown when a keystroke ends a word or makes a structural edit, then consumed
        /// by TextChanged, so snapshots are taken once the text has actually changed.
        /// </summary>
        bool bShouldUpdateUndoHistory = false;
        /// <summary>
        /// Set while btnUndo_Click writes a snapshot back into the box, so the TextChanged and
        /// toolbar handlers that writing triggers cannot push the restored state onto the history
        /// again.
        /// </summary>
        bool bUndoOperationInProgress = false;
        // Set while the tool boxes are brought to the caret's format, so their handlers apply nothing.
        bool bShowingSelectionFormat = false;


        #region Construction
        /// <summary>
        /// Constructor
        /// </summary>
        public RtfEditor()
        {
            // Required to initialize variables.
            InitializeComponent();

            // Initialize this instance.
            InitializeRtfEditor();

            //Don't allow Import and Export of templates.
            btnImport.Visible = false;
            btnExportRTF.Visible = false;
        }


        /// <summary>
        /// Reverses the constructor's hiding of the import and export buttons.
        /// </summary>
        private void AllowImportAndExport()
        {
            btnImport.Visible = true;
            btnExportRTF.Visible = true;
        }

        /// <summary>
        /// Runs after InitializeComponent because it fills and wires the controls that method
        /// creates.
        /// </summary>
        private void InitializeRtfEditor()
        {
            //load font name combo box
            FontFamily font;
            int index;
            string strTooltip;
            // Only families offering regular, bold, italic and underline are listed, because the
            // style boxes build a Font in any combination of these styles for whatever family is
            // selected.
            foreach (FontFamily font_loopVariable in FontFamily.Families)
            {
                font = font_loopVariable;
                if (font.IsStyleAvailable(FontStyle.Regular) 
                    && font.IsStyleAvailable(FontStyle.Bold) 
                    && font.IsStyleAvailable(FontStyle.Italic) 
                    && font.IsStyleAvailable(FontStyle.Underline))
                {
                    m_fontName.Items.Add(font.Name);
                }
            }

          

            // The manager must exist before UnsavedChanges, SaveRTF, Clear or LoadRTF are used.
            m_SettingsManager = SettingsManagerFactory.CreateSettingsManager(100, this, new IgnoreControlTypeRequest(true, true, true, true, true, false));

            m_SettingsManager.LoadNewSettings();

            // Undo stays disabled until the history holds at least two snapshots.
            btnUndo.Enabled = false;

            // default font
            m_textBox.SelectionFont = new Font(defaultFontName, (float)Convert.ToInt32(defaultFontSize));

            // Choosing the name first runs its handler while the size box is still empty, so it
            // returns early; choosing the size next runs the size handler, which applies the font
            // and stores the first undo snapshot. If Arial is not listed, the index is -1 and both
            // boxes stay unset.
            index = m_fontName.Items.IndexOf(defaultFontName);
            m_fontName.SelectedIndex = index;
            index = m_fontSize.Items.IndexOf(defaultFontSize);
            m_fontSize.SelectedIndex = index;
            m_textBox.BackColor = Color.White;

            m_toolTip.SetToolTip(m_textBox, "This is your current document" );
            m_toolTip.SetToolTip(m_fontName, "Font");
            m_toolTip.SetToolTip( m_fontSize, "Size");
            m_toolTip.SetToolTip(m_bold, "Bold (Ctrl+B)");
            m_toolTip.SetToolTip(m_italic, "Italic (Ctrl+I)");
            m_toolTip.SetToolTip(m_under, "Underline (Ctrl+U)");
            m_toolTip.SetToolTip(m_left, "Align Left");
            m_toolTip.SetToolTip(m_center, "Center");
            m_toolTip.SetToolTip(m_right, "Align Right");
            // Known colours show by name, as in "Font Color (Black)"; any other colour shows its
            // components, as in "Font Color (RGB(18,52,86))".
            strTooltip = "Font Color (" + (m_textBox.SelectionColor.IsKnownColor
                        ? m_textBox.SelectionColor.Name.ToString()
                        : "RGB(" + m_textBox.SelectionColor.R + "," + m_textBox.SelectionColor.G + "," + m_textBox.SelectionColor.B + ")") + ")";
            m_toolTip.SetToolTip(btnForeColor, strTooltip);

            // event handlers
            m_textBox.SelectionChanged += new EventHandler(OnTxtSelectionChanged);
            m_textBox.KeyUp += new KeyEventHandler(m_textBox_KeyUp);

            rtfPath = System.IO.Path.Combine(Application.StartupPath, "Letters", "temp.rtf");  // put file in the Letters folder beside the executable
            rtfPreviewPath = System.IO.Path.Combine(Application.StartupPath, "Letters", "Preview.rtf");
        }

        #endregion 

        #region public methods

        /// <summary>
        /// Is set if there are any unsaved changes to the RTF (used to warn user before leaving screen)
        /// </summary>
        public bool UnsavedChanges
        {
            get
            {
                // Delegates to the settings manager, which is reset by SaveRTF, Clear and LoadRTF.
                return m_SettingsManager.PendingChanges;
            }
        }

        /// <summary>
        /// Writes the current content to temp.rtf. On failure any partial file is removed and an
        /// error is shown, yet the path is still returned, so the caller must check that the file
        /// exists.
        /// </summary>
        public string SaveRTF()
        {
            try
            {
                m_textBox.SaveFile(rtfPath);
                m_SettingsManager.StoreSettingsInMemory();
            }
            catch (Exception ex)
            {
                if (File.Exists(rtfPath))
                    File.Delete(rtfPath);
                MessageBox.Show("Unable to save RTF to a file.\nMessage: " + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            return rtfPath;
        }

        /// <summary>
        /// Clears the text of the RTF
        /// </summary>
        public void Clear()
        {
            // Undo history is left as it is, so Undo can bring back the text that was cleared.
            m_textBox.Text = string.Empty;
            m_SettingsManager.StoreSettingsInMemory();
        }


        /// <summary>
        /// Loads the RTF in to the editor
        /// </summary>
        /// <param name="rtf">RTF</param>
        public bool LoadRTF(string rtf)
        {
            try
            {
                // Loading resets undo so the loaded text is the baseline entry and undo starts
                // disabled. Mono's RichTextBox lays its own Font over all its text when its handle
                // is made (the form shown): made first, the loaded RTF keeps its fonts.
                IntPtr handle = m_textBox.Handle;
                m_textBox.Rtf = rtf;
                isTextEditable = true;
                // The loaded content is marked as stored, just as after a save.
                m_SettingsManager.StoreSettingsInMemory();
                UndoHistory.Clear();
                // The baseline is the control's own serialised Rtf rather than the input string,
                // so UpdateUndoHistory later compares strings produced the same way.
                UndoHistory.Add(m_textBox.Rtf);
                btnUndo.Enabled = false;
                return true;
            }
            catch (Exception ex)
            {
                MessageBox.Show("Unable to load the RTF from database.\nMessage: " + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                // The caller gets false and the previous history is left untouched.
                return false;
            }
        }

        /// <summary>
        /// Get RTF from the text editor
        /// </summary>
        /// <returns>RTF</returns>
        public string RTFText()
        {
            return m_textBox.Rtf;
        }

        public void SetRTFText(string Rtf)
        {
            // Unlike LoadRTF, this leaves undo history, isTextEditable and the settings manager
            // untouched.
            m_textBox.Rtf = Rtf;
        }

        /// <summary>
        /// RTF control word that opens a table row; found by plain text search, with no RTF
        /// parsing.
        /// </summary>
        const string TABLE_TAG = @"\trowd";
        private bool ContainsTable(string rtf)
        {
            if (rtf.IndexOf(TABLE_TAG) > -1)
                return true;
            else
                return false;
        }

        /// <summary>
        /// Determines whether the first part of the rtf has a table tag.
        /// (Tables in this part of the RTF are likely the Header tables)
        /// </summary>
        /// <returns></returns>
        public bool ContainsPossibleHeaderTable()
        {
            // Example: RTF of 3000 characters is searched only in its first 1000; RTF of 10
            // characters or fewer is reported as having no table.
            string rtf = m_textBox.Rtf;
            if (rtf.Length > 10)
            {
                rtf = rtf.Substring(0, rtf.Length / 3); //get the first third
                return ContainsTable(rtf);
            }
            else
                return false;
        }

        /// <summary>
        /// Insert the merge field.
        /// </summary>
        /// <param name="FieldText">Text of the field.</param>
        public void InsertMergeField(string FieldText)
        {
            // Replaces the selection with «FieldText», for example «Name»; these markers are what
            // IsSelectedTextEditable and KeyDown look for.
            m_textBox.SelectedText = '«' + FieldText + '»';
            m_textBox.Focus();
        }


        /// <summary>
        /// Get/Set the maximum length of a Mergefield allowed in the RTF
        /// </summary>
        /// <value>Integer</value>
        public int MaxMergeFieldLength
        {
            get
            {
                return maxMergeFieldLength;
            }
            set
            {
                maxMergeFieldLength = value;
            }
        }

        #endregion public methods

        #region event handlers


        /// <summary>
        /// Event handler for Drawing items of type color.
        /// </summary>
        /// <param name="sender">Sender of the event.</param>
        /// <param name="e">Argument for the Draw event.</param>
        private void OnColorComboDrawItem(object sender, System.Windows.Forms.DrawItemEventArgs e)
        {
            // Index -1 arrives when there is no item to draw.
            if (e.Index == -1)
                return;

            // color items
            e.Graphics.FillRectangle(m_brushes[e.Index], e.Bounds);
        }

        #endregion event handlers

        #region Cleanup
        protected override void Dispose(bool disposing)
        {
            // components owns the tooltip; the child controls are disposed by the base class
            // through Controls.
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }

        #endregion Cleanup


        #region designer elements

        #region Component Designer generated code
        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(RtfEditor));
            this.m_textBox = new System.Windows.Forms.RichTextBox();
            this.m_fontName = new System.Windows.Forms.ComboBox();
            this.m_fontSize = new System.Windows.Forms.ComboBox();
            this.m_bold = new System.Windows.Forms.CheckBox();
            this.m_italic = new System.Windows.Forms.CheckBox();
            this.m_under = new System.Windows.Forms.CheckBox();
            this.m_left = new System.Windows.Forms.CheckBox();
            this.m_center = new System.Windows.Forms.CheckBox();
            this.m_right = new System.Windows.Forms.CheckBox();
            this.fontDialog1 = new System.Windows.Forms.FontDialog();
            this.m_toolTip = new System.Windows.Forms.ToolTip(this.components);
            this.btnForeColor = new System.Windows.Forms.Button();
            this.btnUndo = new System.Windows.Forms.Button();
            this.btnImport = new System.Windows.Forms.Button();
            this.btnExportRTF = new System.Windows.Forms.Button();
            this.btnPreview = new System.Windows.Forms.Button();
            this.btnHelp = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // m_textBox
            // 
            this.m_textBox.Anchor = ((System.Windows.Forms.AnchorStyles)(((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right))));
            this.m_textBox.AutoWordSelection = true;
            this.m_textBox.DetectUrls = false;
            this.m_textBox.Font = new System.Drawing.Font("Arial", 10F);
            this.m_textBox.HideSelection = false;
            this.m_textBox.Location = new System.Drawing.Point(0, 24);
            this.m_textBox.Name = "m_textBox";
            this.m_textBox.Size = new System.Drawing.Size(744, 216);
            this.m_textBox.TabIndex = 0;
            this.m_textBox.Text = "";
            this.m_textBox.SelectionChanged += new System.EventHandler(this.m_textBox_SelectionChanged);
            this.m_textBox.MouseUp += new System.Windows.Forms.MouseEventHandler(this.m_textBox_MouseUp);
            this.m_textBox.KeyDown += new System.Windows.Forms.KeyEventHandler(this.m_textBox_KeyDown);
            this.m_textBox.TextChanged += new System.EventHandler(this.m_textBox_TextChanged);
            // 
            // m_fontName
            // 
            this.m_fontName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.m_fontName.Location = new System.Drawing.Point(0, 0);
            this.m_fontName.Name = "m_fontName";
            this.m_fontName.Size = new System.Drawing.Size(121, 22);
            this.m_fontName.TabIndex = 1;
            this.m_fontName.SelectedIndexChanged += new System.EventHandler(this.m_fontName_SelectedIndexChanged);
            // 
            // m_fontSize
            // 
            this.m_fontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.m_fontSize.Items.AddRange(new object[] {
            "6",
            "8",
            "10",
            "12",
            "14",
            "16",
            "18",
            "20",
            "22"});
            this.m_fontSize.Location = new System.Drawing.Point(128, 0);
            this.m_fontSize.Name = "m_fontSize";
            this.m_fontSize.Size = new System.Drawing.Size(40, 22);
            this.m_fontSize.TabIndex = 2;
            this.m_fontSize.SelectedIndexChanged += new System.EventHandler(this.m_fontSize_SelectedIndexChanged);
            // 
            // m_bold
            // 
            this.m_bold.Appearance = System.Windows.Forms.Appearance.Button;
            this.m_bold.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.m_bold.Image = ((System.Drawing.Image)(resources.GetObject("m_bold.Image")));
            this.m_bold.Location = new System.Drawing.Point(181, 0);
            this.m_bold.Name = "m_bold";
            this.m_bold.Size = new System.Drawing.Size(21, 21);
            this.m_bold.TabIndex = 12;
            this.m_bold.CheckedChanged += new System.EventHandler(this.m_bold_CheckedChanged);
            // 
            // m_italic
            // 
            this.m_italic.Appearance = System.Windows.Forms.Appearance.Button;
            this.m_italic.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.m_italic.Image = ((System.Drawing.Image)(resources.GetObject("m_italic.Image")));
            this.m_italic.Location = new System.Drawing.Point(205, 0);
            this.m_italic.Name = "m_italic";
            this.m_italic.Size = new System.Drawing.Size(21, 21);
            this.m_italic.TabIndex = 13;
            this.m_italic.CheckedChanged += new System.EventHandler(this.m_italic_CheckedChanged);
            // 
            // m_under
            // 
            this.m_under.Appearance = System.Windows.Forms.Appearance.Button;
            this.m_under.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.m_under.Image = ((System.Drawing.Image)(resources.GetObject("m_under.Image")));
            this.m_under.Location = new System.Drawing.Point(229, 0);
            this.m_under.Name = "m_under";
            this.m_under.Size = new System.Drawing.Size(21, 21);
            this.m_under.TabIndex = 14;
            this.m_under.CheckedChanged += new System.EventHandler(this.m_under_CheckedChanged);
            // 
            // m_left
            // 
            this.m_left.Appearance = System.Windows.Forms.Appearance.Button;
            this.m_left.Checked = true;
            this.m_left.CheckState = System.Windows.Forms.CheckState.Checked;
            this.m_left.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.m_left.Image = ((System.Drawing.Image)(resources.GetObject("m_left.Image")));
            this.m_left.Location = new System.Drawing.Point(261, 0);
            this.m_left.Name = "m_left";
            this.m_left.Size = new System.Drawing.Size(21, 21);
            this.m_left.TabIndex = 15;
            this.m_left.CheckedChanged += new System.EventHandler(this.m_left_CheckedChanged);
            // 
            // m_center
            // 
            this.m_center.Appearance = System.Windows.Forms.Appearance.Button;
            this.m_center.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.m_center.Image = ((System.Drawing.Image)(resources.GetObject("m_center.Image")));
            this.m_center.Location = new System.Drawing.Point(285, 0);
            this.m_center.Name = "m_center";
            this.m_center.Size = new System.Drawing.Size(21, 21);
            this.m_center.TabIndex = 16;
            this.m_center.CheckedChanged += new System.EventHandler(this.m_center_CheckedChanged);
            // 
            // m_right
            // 
            this.m_right.Appearance = System.Windows.Forms.Appearance.Button;
            this.m_right.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.m_right.Image = ((System.Drawing.Image)(resources.GetObject("m_right.Image")));
            this.m_right.Location = new System.Drawing.Point(309, 0);
            this.m_right.Name = "m_right";
            this.m_right.Size = new System.Drawing.Size(21, 21);
            this.m_right.TabIndex = 17;
            this.m_right.CheckedChanged += new System.EventHandler(this.m_right_CheckedChanged);
            // 
            // btnForeColor
            // 
            this.btnForeColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnForeColor.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnForeColor.Image = ((System.Drawing.Image)(resources.GetObject("btnForeColor.Image")));
            this.btnForeColor.Location = new System.Drawing.Point(336, 0);
            this.btnForeColor.Name = "btnForeColor";
            this.btnForeColor.Size = new System.Drawing.Size(21, 21);
            this.btnForeColor.TabIndex = 23;
            this.btnForeColor.Click += new System.EventHandler(this.btnForeColor_Click);
            // 
            // btnUndo
            // 
            this.btnUndo.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnUndo.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnUndo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnUndo.Location = new System.Drawing.Point(363, 0);
            this.btnUndo.Name = "btnUndo";
            this.btnUndo.Size = new System.Drawing.Size(56, 21);
            this.btnUndo.TabIndex = 24;
            this.btnUndo.Text = "Undo";
            this.btnUndo.Click += new System.EventHandler(this.btnUndo_Click);
            // 
            // btnImport
            // 
            this.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnImport.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnImport.Location = new System.Drawing.Point(425, 0);
            this.btnImport.Name = "btnImport";
            this.btnImport.Size = new System.Drawing.Size(80, 21);
            this.btnImport.TabIndex = 25;
            this.btnImport.Text = "&Import RTF";
            this.btnImport.Click += new System.EventHandler(this.btnImport_Click);
            // 
            // btnExportRTF
            // 
            this.btnExportRTF.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnExportRTF.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnExportRTF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnExportRTF.Location = new System.Drawing.Point(639, 0);
            this.btnExportRTF.Name = "btnExportRTF";
            this.btnExportRTF.Size = new System.Drawing.Size(80, 21);
            this.btnExportRTF.TabIndex = 26;
            this.btnExportRTF.Text = "&Export RTF";
            this.btnExportRTF.Click += new System.EventHandler(this.btnExportRTF_Click);
            // 
            // btnPreview
            // 
            this.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnPreview.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPreview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPreview.Location = new System.Drawing.Point(563, 0);
            this.btnPreview.Name = "btnPreview";
            this.btnPreview.Size = new System.Drawing.Size(70, 21);
            this.btnPreview.TabIndex = 27;
            this.btnPreview.Text = "&Preview";
            this.btnPreview.Click += new System.EventHandler(this.btnPreview_Click);
            // 
            // btnHelp
            // 
            this.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnHelp.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnHelp.Location = new System.Drawing.Point(511, 0);
            this.btnHelp.Name = "btnHelp";
            this.btnHelp.Size = new System.Drawing.Size(46, 21);
            this.btnHelp.TabIndex = 28;
            this.btnHelp.Text = "Help";
            this.m_toolTip.SetToolTip(this.btnHelp, "Help for Importing");
            this.btnHelp.Click += new System.EventHandler(this.btnHelp_Click);
            // 
            // RtfEditor
            // 
            this.Controls.Add(this.btnHelp);
            this.Controls.Add(this.btnPreview);
            this.Controls.Add(this.btnExportRTF);
            this.Controls.Add(this.btnImport);
            this.Controls.Add(this.btnUndo);
            this.Controls.Add(this.btnForeColor);
            this.Controls.Add(this.m_right);
            this.Controls.Add(this.m_center);
            this.Controls.Add(this.m_left);
            this.Controls.Add(this.m_under);
            this.Controls.Add(this.m_italic);
            this.Controls.Add(this.m_bold);
            this.Controls.Add(this.m_fontSize);
            this.Controls.Add(this.m_fontName);
            this.Controls.Add(this.m_textBox);
            this.Name = "RtfEditor";
            this.Size = new System.Drawing.Size(744, 240);
            this.ResumeLayout(false);

        }
        #endregion

        #endregion designer elements

        #region Private Methods

        /// <summary>
        /// Check which font index has changed and update the selected text with the corresponding changes.
        /// </summary>
        /// <param name="sender">Sender of the event.</param>
        /// <param name="e">Arguments for the event.</param>
        private void m_fontName_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // if nothing is selected yet, return
            if (bShowingSelectionFormat || m_fontSize.SelectedIndex == -1 || this.m_fontName.SelectedIndex == -1)
                return;

            // Applies the chosen family, keeping the selection's size and style; a selection with
            // no single font takes the size box's size, regular.
            FontStyle fontStyle = m_textBox.SelectionFont != null ? m_textBox.SelectionFont.Style : FontStyle.Regular;

            // With a mixed selection SelectionFont is null, so the size comes from the size box,
            // for example "12" gives 12f, and the style falls back to Regular.
            var size = m_textBox.SelectionFont != null ? m_textBox.SelectionFont.Size : float.Parse(m_fontSize.Items[m_fontSize.SelectedIndex].ToString());

            // A family that rejects the requested size or style throws here; the message is shown
            // and the selection keeps its font.
            try
            {
                // change font
                m_textBox.SelectionFont = new Font(m_fontName.Items[m_fontName.SelectedIndex].ToString(),
                    size, fontStyle);
            }
            catch
            {
                MessageBox.Show("The selected font cannot be used for HI*TRACK Letter Templates.", "HI*TRACK");
            }
            // Adds a snapshot only when the Rtf differs from the last stored one, so the failed
            // case above adds nothing.
            UpdateUndoHistory();
            // Returns focus to the text so typing can continue at the caret.
            m_textBox.Focus();
        }

        /// <summary>
        /// Check which font size has changed and update the values for the selected text accordingly.
        /// </summary>
        /// <param name="sender">Sender of the event.</param>
        /// <param name="e">Event argument.</param>
        private void m_fontSize_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // if nothing is selected yet, return
            if (bShowingSelectionFormat || m_fontSize.SelectedIndex == -1 || this.m_fontName.SelectedIndex == -1)
                return;

            // Family and style come from the selection's current font, so only the size changes.
            FontStyle fontStyle = this.m_textBox.SelectionFont.Style;
            string font = this.m_textBox.SelectionFont.FontFamily.Name;

            // change font size
            this.m_textBox.SelectionFont = new Font(font,
                float.Parse(this.m_fontSize.Items[this.m_fontSize.SelectedIndex].ToString()),
				fontStyle);
            UpdateUndoHistory();
            m_textBox.Focus();
        }

        /// <summary>
        /// Check whether Bold has been selected and set the selected text to bold or not.
        /// </summary>
        /// <param name="sender">Sender of the event.</param>
        /// <param name="e">Event argument.</param>
        private void m_bold_CheckedChanged(object sender, System.EventArgs e)
        {
            // if nothing is selected yet, return
			if (bShowingSelectionFormat || m_fontSize.SelectedIndex == -1 || this.m_fontName.SelectedIndex == -1)
				return;
			
			// The style is rebuilt from all three boxes rather than toggling one flag; for
			// example, bold and underline checked give Bold|Underline, and every part of the
			// selection gets that same style.
			FontStyle fontStyle = FontStyle.Regular;
			if (m_bold.Checked)
				fontStyle |= FontStyle.Bold;
			
			if (m_italic.Checked)
				fontStyle |=  FontStyle.Italic;
			
			if (m_under.Checked)
				fontStyle |=  FontStyle.Underline;
			
			string font = this.m_textBox.SelectionFont.FontFamily.Name;
			var size = this.m_textBox.SelectionFont.Size;
			
			// change style
			this.m_textBox.SelectionFont = new Font(font, size, fontStyle);
            UpdateUndoHistory();
            m_textBox.Focus();
        }

        /// <summary>
        /// Check whether italic is selected and set the changes to the selected text accordingly.
        /// </summary>
        /// <param name="sender">Sender of the event.</param>
        /// <param name="e">Argument of the event.</param>
        private void m_italic_CheckedChanged(object sender, System.EventArgs e)
        {
            // if nothing is selected yet, return
			if (bShowingSelectionFormat || m_fontSize.SelectedIndex == -1 || this.m_fontName.SelectedIndex == -1)
				return;
			
			// Same rebuild as in the bold handler, so unchecking italic keeps whatever bold and
			// underline boxes show.
			FontStyle fontStyle = FontStyle.Regular;
			if (m_bold.Checked)
				fontStyle |= FontStyle.Bold;
			
			if (m_italic.Checked)
				fontStyle |=  FontStyle.Italic;
			
			if (m_under.Checked)
				fontStyle |=  FontStyle.Underline;
			
			// Family and size are taken from the selection, so only the style changes.
			string font = this.m_textBox.SelectionFont.FontFamily.Name;
			var size = this.m_textBox.SelectionFont.Size;
			
			// change style
			this.m_textBox.SelectionFont = new Font(font, size, fontStyle);
            UpdateUndoHistory();
            m_textBox.Focus();
        }

        /// <summary>
        /// Check if under is selected and set changes in the selected text accordingly.
        /// </summary>
        /// <param name="sender">Sender of the event.</param>
        /// <param name="e">Argument of the event.</param>
        private void m_under_CheckedChanged(object sender, System.EventArgs e)
        {
            // if nothing is selected yet, return
			if (bShowingSelectionFormat || m_fontSize.SelectedIndex == -1 || this.m_fontName.SelectedIndex == -1)
				return;
			
			// Same three-box rebuild; underline alone gives Regular|Underline.
			FontStyle fontStyle = FontStyle.Regular;
			if (m_bold.Checked)
				fontStyle |= FontStyle.Bold;
			
			if (m_italic.Checked)
				fontStyle |=  FontStyle.Italic;
			
			if (m_under.Checked)
				fontStyle |=  FontStyle.Underline;
			
			string font = this.m_textBox.SelectionFont.FontFamily.Name;
			var size = this.m_textBox.SelectionFont.Size;
			
			// change style
			this.m_textBox.SelectionFont = new Font(font, size, fontStyle);
            UpdateUndoHistory();
            m_textBox.Focus();
        }

        /// <summary>
        /// Check whether the left button is checked.
        /// </summary>
        /// <param name="sender">Sender of the event.</param>
        /// <param name="e">Argument of the event.</param>
        private void m_left_CheckedChanged(object sender, System.EventArgs e)
        {
            // The three alignment boxes act as a radio group: checking one unchecks the others,
            // whose handlers then only take a snapshot and refocus. Clicking the checked box off
            // leaves none checked and the alignment as it was.
            if (m_left.Checked)
            {
                this.m_textBox.SelectionAlignment = HorizontalAlignment.Left;
                m_center.Checked = false;
                m_right.Checked = false;
            }
            // Runs on uncheck as well, but repeated snapshots are skipped inside
            // UpdateUndoHistory.
            UpdateUndoHistory();
            m_textBox.Focus();
        }

        /// <summary>
        /// Check if the Center button has been checked and update the selected text accordingly.
        /// </summary>
        /// <param name="sender">Sender of the event.</param>
        /// <param name="e">Argument of the event.</param>
        private void m_center_CheckedChanged(object sender, System.EventArgs e)
        {
            if (m_center.Checked)
            {
                this.m_textBox.SelectionAlignment = HorizontalAlignment.Center;
                m_left.Checked = false;
                m_right.Checked = false;
            }
            UpdateUndoHistory();
            m_textBox.Focus();
        }

        /// <summary>
        /// Check whether the right button is checked.
        /// </summary>
        /// <param name="sender">Sender of the event.</param>
        /// <param name="e">Argument of the event.</param>
        private void m_right_CheckedChanged(object sender, System.EventArgs e)
        {
            if (m_right.Checked)
            {
                this.m_textBox.SelectionAlignment = HorizontalAlignment.Right;
                m_center.Checked = false;
                m_left.Checked = false;
            }
            UpdateUndoHistory();
            m_textBox.Focus();
        }


        /// <summary>
        /// When the selection of the word has changed update the alignment of the tool box to and check it.
        /// </summary>
        /// <param name="sender">Sender of the event.</param>
        /// <param name="e">Argument of the event.</param>
        private void OnTxtSelectionChanged(object sender, System.EventArgs e)
        {
            // SelectionFont is null when the selection mixes fonts.
            if (m_textBox.SelectionFont != null)
            {
                // While this flag is set, the font and style handlers return early, so reflecting
                // the selection into the boxes does not write formats back. The alignment handlers
                // do not check it and reapply the alignment already in place.
                bShowingSelectionFormat = true;
                if (this.m_textBox.SelectionAlignment == HorizontalAlignment.Center)
                    this.m_center.Checked = true;
                if (this.m_textBox.SelectionAlignment == HorizontalAlignment.Left)
                    this.m_left.Checked = true;
                if (this.m_textBox.SelectionAlignment == HorizontalAlignment.Right)
                    this.m_right.Checked = true;

                double fSize;
                int iTemp;

                fSize = this.m_textBox.SelectionFont.Size;
                // Rounds the size to the nearest whole number (ties to even, so 10.5 becomes 10);
                // a size not in the list, such as 11, gives index -1 and clears the size box.
                iTemp = Convert.ToInt32(fSize);
                int index = m_fontSize.Items.IndexOf(iTemp.ToString());
                m_fontSize.SelectedIndex = index;

                // A family missing from the list, for example one lacking a style, clears the name
                // box.
                index = this.m_fontName.Items.IndexOf(this.m_textBox.SelectionFont.FontFamily.Name);
                m_fontName.SelectedIndex = index;

                if (this.m_textBox.SelectionFont.Bold)
                    m_bold.Checked = true;
                else
                    m_bold.Checked = false;

                if (this.m_textBox.SelectionFont.Italic)
                    m_italic.Checked = true;
                else
                    m_italic.Checked = false;

                if (this.m_textBox.SelectionFont.Underline)
                    m_under.Checked = true;
                else
                    m_under.Checked = false;
                // Cleared before the colour update, since that step triggers none of the guarded
                // handlers.
                bShowingSelectionFormat = false;

                this.btnForeColor.ForeColor = this.m_textBox.SelectionColor;

                string strTooltip = "Font Color (" + (m_textBox.SelectionColor.IsKnownColor
                        ? m_textBox.SelectionColor.Name.ToString()
                        : "RGB(" + m_textBox.SelectionColor.R + "," + m_textBox.SelectionColor.G + "," + m_textBox.SelectionColor.B + ")") + ")";
                m_toolTip.SetToolTip(btnForeColor, strTooltip);
            }
            else
            {
                // Only the name box is cleared; its handler returns early on -1, and the size and
                // style boxes keep their last values.
                m_fontName.SelectedIndex = -1;
            }
        }

        #endregion Private Methods

        /// <summary>
        /// Check if color button has been selected and change the chosen text to that color..
        /// </summary>
        /// <param name="sender">Sender of the event.</param>
        /// <param name="e">Argument of the event.</param>
        private void btnForeColor_Click(object sender, System.EventArgs e)
        {
            // Cancelling leaves the text, button colour and tooltip unchanged.
            ColorDialog dlg = new ColorDialog();
            if (dlg.ShowDialog() == DialogResult.OK)
            {
                // Colours only the current selection, or the text typed next when nothing is
                // selected.
                this.m_textBox.SelectionColor = dlg.Color;
                this.btnForeColor.ForeColor = dlg.Color;
                string strTooltip = "Font Color (" + (dlg.Color.IsKnownColor
                        ? dlg.Color.Name.ToString()
                        : "RGB(" + dlg.Color.R + "," + dlg.Color.G + "," + dlg.Color.B + ")") + ")";
                m_toolTip.SetToolTip(btnForeColor, strTooltip);
                UpdateUndoHistory();
            }
        }



        /// <summary>
        /// Decides whether the caret or selection touches a merge field's inside and stores the
        /// answer in isTextEditable; the key argument is not read.
        /// </summary>
        private void IsSelectedTextEditable(KeyEventArgs e)
        {
            bool hasStartTag = false;
            // Position just after the selection, or the caret when nothing is selected.
            int start = m_textBox.SelectionStart + m_textBox.SelectionLength;

            // For text under three characters the flag is set true and listeners are told, but the
            // checks below still run and decide the final value.
            if (m_textBox.Text.Length < 3)
            {
                if (varValMod != null)
                    varValMod();

                isTextEditable = true;
            }

            if (start > 0)
            {
                // Example: in "Dear «Name»", a caret at 8 (between a and m) finds « at 5 and no »
                // before it, so it is inside a field; a caret at 11 finds » at 10 after « at 5, so
                // it is outside.
                int startTagPos = m_textBox.Text.LastIndexOf('«', start - 1);
                int endTagPos = m_textBox.Text.LastIndexOf('»', start - 1);

                if (startTagPos > endTagPos)
                    hasStartTag = true;
            }

            // Split gives one more piece than markers, so equal counts mean the selection holds as
            // many « as ».
            int nStartTagCount = m_textBox.SelectedText.Split('«').Length;
            int nEndTagCount = m_textBox.SelectedText.Split('»').Length;

            if (m_textBox.SelectionLength > 0)
            {
                // Balanced selections that contain markers are editable; a selection with no
                // markers is editable only if its end is outside a field. Unbalanced ones such as
                // "«Na" are not.
                if (nStartTagCount == nEndTagCount)
                    isTextEditable = (nStartTagCount != 1 || !hasStartTag);
                else
                    isTextEditable = false;
            }
            else
            {
                isTextEditable = !hasStartTag;
            }

            // Listeners are told on every call, whether or not the flag changed.
            if (varValMod != null)
                varValMod();
        }

        private void UpdateUndoHistory()
        {
            if (!bUndoOperationInProgress)
            {
                // Compares whole Rtf strings, so a change that leaves the RTF identical adds no
                // entry.
                if (UndoHistory.Count == 0 || UndoHistory[UndoHistory.Count - 1] != m_textBox.Rtf)
                    UndoHistory.Add(m_textBox.Rtf);
                // Undo is enabled only when there is an earlier snapshot to go back to.
                btnUndo.Enabled = (UndoHistory.Count > 1);
            }
        }

        private void m_textBox_KeyDown(object sender, KeyEventArgs e)
        {
            // Both stay 0 when the position cannot be read.
            char curChar = (char)0;
            char prevChar = (char)0;
            int start = m_textBox.SelectionStart + m_textBox.SelectionLength;

            // Reading the character at the caret is wrapped because the caret can sit past the
            // last character.
            try
            {
                curChar = m_textBox.GetCharFromPosition(m_textBox.GetPositionFromCharIndex(start));
            }
            catch
            {
            }
            if (start > 0)
            {
                prevChar = m_textBox.GetCharFromPosition(m_textBox.GetPositionFromCharIndex(start - 1));
            }

            bKeyHandled = (e.Control && e.KeyCode == Keys.I);

            // Inside a field only navigation keys, Ctrl+S and Ctrl+Z pass; every other key,
            // including other Ctrl shortcuts, is swallowed before the text box sees it.
            if (!isTextEditable
                && e.KeyCode != Keys.Up
                && e.KeyCode != Keys.Down
                && e.KeyCode != Keys.Left
                && e.KeyCode != Keys.Right
                && e.KeyCode != Keys.Home
                && e.KeyCode != Keys.End
                && e.KeyCode != Keys.PageUp
                && e.KeyCode != Keys.PageDown
                && !(e.Control
                    && (e.KeyCode == Keys.S || e.KeyCode == Keys.Z)
                )
            )
            {
                e.Handled = true;
                e.SuppressKeyPress = true;
            }
            else
            {
                if (m_textBox.SelectionLength == 0)
                {
                    // Backspace right after » removes the whole field back to its «. Without a
                    // matching « before it, the key is handled as a normal Backspace.
                    if (e.KeyCode == Keys.Back
                        && start > 0
                        && prevChar == '»'
                        && m_textBox.Text.LastIndexOf('«', start - 1) >= 0)
                    {
                        // Example: "Hi «Name»" with the caret at 9 finds « at 3 and removes 6
                        // characters, taking out the whole "«Name»".
                        int firstPos = m_textBox.Text.LastIndexOf('«', start - 1);
                        m_textBox.Text = m_textBox.Text.Remove(firstPos, start - firstPos);
                        m_textBox.SelectionStart = firstPos;
                        bShouldUpdateUndoHistory = true;
                    }
                    else if (e.KeyCode == Keys.Delete
                        && curChar == '«'
                        && m_textBox.Text.IndexOf('»', start) >= 0)
                    {
                        // Example: in "«Name» x" with the caret at 0, » is found at 5 and 6
                        // characters from 0 are removed.
                        int lastPos = m_textBox.Text.IndexOf('»', start);
                        // remove the whole merge field
                        m_textBox.Text = m_textBox.Text = m_textBox.Text.Remove(start, lastPos - start + 1);
                        m_textBox.SelectionStart = start;
                        bShouldUpdateUndoHistory = true;
                    }
                }

                // Snapshots are requested at word boundaries (typing over a selection, Space, or
                // deleting a space or newline) so that one undo step covers a word rather than a
                // character.
                if (m_textBox.SelectionLength > 0)
                {
                    bShouldUpdateUndoHistory = true;
                }
                else
                {
                    if (e.KeyCode == Keys.Space)
                        bShouldUpdateUndoHistory = true;

                    if (e.KeyCode == Keys.Delete && start < m_textBox.Text.Length)
                        switch (curChar)
                        {
                            case '\n':
                            case ' ':
                                bShouldUpdateUndoHistory = true;
                                break;
                        }

                    if (e.KeyCode == Keys.Back && start > 0)
                        switch (prevChar)
                        {
                            case '\n':
                            case ' ':
                                bShouldUpdateUndoHistory = true;
                                break;
                        }
                }

                // Shortcuts run after the edit checks, so they only fire when the caret is
                // editable, apart from Ctrl+S and Ctrl+Z, which always pass.
                if (e.Control)
                {
                    switch (e.KeyCode)
                    {
                        case Keys.S:
                            // Raises the save event directly.
                            save();
                            break;

                        case Keys.B:
                            // Flipping the box runs the bold handler, which applies the style to
                            // the selection.
                            m_bold.Checked = !m_bold.Checked;
                            bShouldUpdateUndoHistory = true;
                            break;

                        case Keys.I:
                            m_italic.Checked = !m_italic.Checked;
                            bShouldUpdateUndoHistory = true;
                            break;

                        case Keys.U:
                            m_under.Checked = !m_under.Checked;
                            bShouldUpdateUndoHistory = true;
                            break;

                        case Keys.Z:
                            // Ctrl+Z uses this control's snapshot history through the Undo
                            // button's handler.
                            btnUndo_Click(null, null);
                            break;
                    }
                }

                // Forwards the key to this control's own KeyDown listeners, except Return, whose
                // snapshot is taken in KeyUp.
                if (e.KeyCode != Keys.Return)
                    base.OnKeyDown(e);
            }
        }

        private void m_textBox_KeyUp(object sender, KeyEventArgs e)
        {
            // Taken on key release, once the new line is already in the text.
            if (!e.Control && e.KeyCode == Keys.Return)
                UpdateUndoHistory();
        }

        private void m_textBox_MouseUp(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            // A click moves the caret without a key, so editability is rechecked here as well.
            IsSelectedTextEditable(new KeyEventArgs(Keys.None));
        }

        private void btnUndo_Click(object sender, System.EventArgs e)
        {
            if (UndoHistory.Count > 1)
            {
                bUndoOperationInProgress = true;
                int saveSelectionStart = m_textBox.SelectionStart;
                // Example: with history [A, B, C], C is removed and B is written back; with only
                // [A] nothing happens.
                UndoHistory.RemoveAt(UndoHistory.Count - 1);
                m_textBox.Rtf = UndoHistory[UndoHistory.Count - 1];
                // The caret goes back to the same character index, rather than to the start where
                // setting Rtf leaves it.
                m_textBox.SelectionStart = saveSelectionStart;
                m_textBox.Focus();
                btnUndo.Enabled = (UndoHistory.Count > 1);
                bUndoOperationInProgress = false;
            }
        }

        private void m_textBox_SelectionChanged(object sender, EventArgs e)
        {
            IsSelectedTextEditable(new KeyEventArgs(Keys.None));
        }

        private void m_textBox_TextChanged(object sender, EventArgs e)
        {
            // A snapshot is taken only when KeyDown asked for one, so ordinary typing within a
            // word adds none.
            if (bShouldUpdateUndoHistory)
            {
                UpdateUndoHistory();
                bShouldUpdateUndoHistory = false;
            }
        }

        private void btnImport_Click(object sender, EventArgs e)
        {
            try
            {
                OpenFileDialog openFileDialog = new OpenFileDialog();
                openFileDialog.Filter = "Rich Text File|*.rtf";
                openFileDialog.Title = "Select RTF to Import";
                string filePath = string.Empty;
                if (openFileDialog.ShowDialog() == DialogResult.OK)
                {
                    filePath = openFileDialog.FileName;

                    System.IO.FileInfo fi = new System.IO.FileInfo(filePath);

                    //Warn if File size is larger than 200KB.
                    if (fi.Length > 200000)
                    {
                        // Example: a 500000-byte file gives size 500 (KB) and spaceNeeded 500 *
                        // 2000 / 1000 = 1000 (MB). Integer division truncates, so 200500 bytes
                        // reports 200KB.
                        System.Int64 size = (fi.Length / 1000);
                        System.Int64 spaceNeeded = (size * 2000) / 1000;
                        String Message = "";
                        String location = "";

                        if (MainForm.Session.DataConnection.IsLocalDatabase)
                            location = "on this computer";
                        else
                            location = "on the server";

                        Message = "Warning: This RTF file is larger than the recommended template file size. \n(" + size.ToString() + "KB > 200KB)";
                        Message += "\nUsing templates of this size may require " + spaceNeeded.ToString() + "MB";
                        Message += "\n of hard drive space "+ location +" for 1000 babies \n       (each with Primary Contact and Primary Care Provider Letters.)";
                        Message += "\n\n Use this RTF for the selected template?";
                        Message += "\n(Click Cancel for help deceasing RTF file size.)";

                        // Yes falls through to the load; No and Cancel return without loading
                        // anything.
                        switch (MessageBox.Show(Message, "HI*TRACK RTF Import Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning))
                        {
                            case DialogResult.No:
                                return;

                            case DialogResult.Cancel:
                                MessageBox.Show("If your RTF contains images you should use a graphics program\nto reduce their size and resolution prior to inserting them into your RTF document.\nCall the HITRACK Help Desk for more help!");
                                return;
                        }
                    }

                    
                    // Replaces the whole content; undo history and the settings manager are not
                    // updated here.
                    m_textBox.LoadFile(filePath);

                    //call RTFImported event to save smaller RTF.
                    try
                    {
                        // Handler errors are caught on their own, so a failing listener does not
                        // undo the load.
                        if (RTFImported != null)
                            RTFImported();
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show("An error occurred while raising import event:" + ex.Message);
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("An error occurred while importing:" + ex.Message);
            }
        }

        private void btnExportRTF_Click(object sender, EventArgs e)
        {
            try
            {
                SaveFileDialog saveFileDialog = new SaveFileDialog();
                saveFileDialog.Filter = "Rich Text File|*.rtf";
                saveFileDialog.Title = "Export as RTF";
                string filePath = string.Empty;
                if (saveFileDialog.ShowDialog() == DialogResult.OK)
                {
                    filePath = saveFileDialog.FileName;
                    // Writes the current content to the chosen file; a cancelled dialog writes
                    // nothing.
                    m_textBox.SaveFile(filePath);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("An error occurred while exporting:" + ex.Message);
            }
        }

        private void btnPreview_Click(object sender, EventArgs e)
        {
            try
            {
                try
                {
                    if (File.Exists(rtfPath))
                        File.Delete(rtfPreviewPath);
                }
                catch
                {
                }
                // Writes the current content to Preview.rtf and passes that path to
                // CommonFunctions.OpenOnDesktop.
                m_textBox.SaveFile(rtfPreviewPath);
                CommonFunctions.OpenOnDesktop(rtfPreviewPath);
            }
            catch (Exception ex)
            {
                MessageBox.Show("An error occurred while previewing:" + ex.Message);
            }
        }


        private void btnHelp_Click(object sender, EventArgs e)
        {
            // The help text writes the markers as << and >>, while inserted fields use « and ».
            MessageBox.Show("Enter your letter text and select fields to insert from the list on the right. "
            + Environment.NewLine
            + "The <<header>> field will contain address and contact information for the recipient."
            + Environment.NewLine
            + "The <<footer>> field will containt Facility Coordinator contact information entered from the Facility/Contact Info screen."
            , "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }
    }
}

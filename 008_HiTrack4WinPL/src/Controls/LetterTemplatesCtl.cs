/*
 * A WinForms user control for editing the facility's letter templates, one per letter type and
 * language. It works in one of two modes, chosen by LetterGen.RTFMode. In RTF mode an embedded
 * RtfEditor shows the template beside a merge-field list. Otherwise the template bytes are written
 * to a temporary .docx and opened in its associated program, and edits are detected by comparing a
 * write-time and length stamp taken before and after. LoadTemplate picks one of the result tables
 * and sets currTemplateId and newTemplate, which Save, reset, copy and import then read to decide
 * whether to overwrite a record or create one. The triggerOnChange flag mutes the combo box
 * handlers while data is rebound.
 */
using System;
using System.Data;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;

using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.Exceptions;

using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;
using System.ComponentModel;
using HiTrack_4_Win_PL.Common.Letters;
using System.Text;
using System.IO;
using System.Diagnostics;



using Microsoft.Win32;


namespace HiTrack_4_Win_PL.Controls
{
	public class LetterTemplatesCtl : System.Windows.Forms.UserControl
	{
        /// <summary>
        /// Language forced by LoadTemplate, and the language combo locked, whenever the fifth
        /// result table has rows.
        /// </summary>
        private static readonly Guid English = new Guid("CCCCBBBB-FA1C-4398-9230-045D3CE59600");

        private System.Windows.Forms.Label lblLetterType;
        private System.Windows.Forms.ComboBox cbBoxLetterType;
        private System.Windows.Forms.Label lblLang;
        private System.Windows.Forms.ComboBox cbBoxLanguage;
        private PulsingButtonCtl btnSave;
        private System.Windows.Forms.ListBox lstBoxMergeFields;
        private System.Windows.Forms.Button btnInsert;
		private System.Windows.Forms.ToolTip toolTip1;
		private System.ComponentModel.IContainer components;
        private DataTable dtMergeFields;
        private LetterGenerator HTBLletter;
        private RtfEditor rtfEditor;
        private CurrencyManager HTCurrencyManager;
        /// <summary>
        /// True until the first LoadData finishes; it gates the one-time metadata load and stops
        /// OnSelectedIndexChanged from reloading during initial binding.
        /// </summary>
        private bool loadingFirstTime = true;
		/// <summary>
		/// While false, both combo SelectedIndexChanged handlers do nothing; LoadData and
		/// LoadTemplate clear it before binding or setting SelectedValue, and LoadTemplate sets it
		/// again once a table is chosen.
		/// </summary>
		private bool triggerOnChange = true;
        private Label lblMessage;
        private Panel pnlHeader;
        private Panel pnlFooter;
        private Panel pnlMain;
        private Panel pnlMainRight;
        private Button btnCloseSetup;
        /// <summary>
        /// Id of the row loaded by LoadTemplate, or Guid.Empty when no template exists for the
        /// selection.
        /// </summary>
        private Guid currTemplateId;
        private Guid LetterID;
        private Guid LanguageID;
        private Button btnResetTemplate;
        private ComboBox ddlOtherFacilityTemplates;
        private Button btnCopyFrom;
        private Label lblExistingTemplates;
        private Button btnEditInWord;
        private string LetterName;
        private Label lblWordInfo;
        /// <summary>
        /// True when the loaded template is not a facility record to overwrite (tables 1 to 3, or
        /// none); saves then pass Guid.Empty as the target id.
        /// </summary>
        private bool newTemplate = false;
        /// <summary>
        /// Single fixed path under the startup folder, so every instance of this control reads and
        /// deletes the same file.
        /// </summary>
        private string WordEditingTemplateFile;
        private Label lblWordTextPreview;
        /// <summary>
        /// Length of the longest merge_field string found by LoadLetterMergeFields.
        /// </summary>
        private int maxMergeFieldLength = 0;
        /// <summary>
        /// Snapshot from WordTemporaryFileInfo taken right after the temp file is written; while it
        /// is empty, WordTempFileChanged reports no change.
        /// </summary>
        private string WordTemporaryFileStamp = "";
        private Button btnImport;

        

		/// <summary>
		/// Designer setup must run first because Initialize reads and wires the controls it
		/// creates; both steps need MainForm.Session.Facility to be set already.
		/// </summary>
		public LetterTemplatesCtl()
		{
			InitializeComponent();

			Initialize();
		}


        private void Initialize()
        {
            // Disposal deletes the temporary .docx through ClearWordEditingTempFile.
            this.Disposed += new EventHandler(LetterTemplatesCtl_Disposed);

            HTBLletter = MainForm.Session.Facility.LetterGen;
            
            btnSave.PulseEnabled = false;
            CommonFunctions.ApplyButtonTemplate(ref btnCloseSetup);
            CommonFunctions.ApplyButtonTemplate(ref btnResetTemplate);
            CommonFunctions.ApplyButtonTemplate(ref btnInsert);
            CommonFunctions.ApplyButtonTemplate(ref btnCopyFrom);
            CommonFunctions.ApplyButtonTemplate(ref btnEditInWord);
            CommonFunctions.ApplyButtonTemplate(ref btnImport);

            this.WordEditingTemplateFile = System.IO.Path.Combine(Application.StartupPath, "Letters", "Letter_Template_Temporary_File.docx");

            // The editor must exist before LoadData, which calls rtfEditor.Clear and, in RTF mode,
            // loads the template into it.
            InitializeRTFeditor();
            this.LoadData();
            SetMaxMergeFieldLength();


            // Word mode hides the editor and merge-field panels and the Save button, and shows
            // Edit in MS Word and Import instead.
            if (MainForm.Session.Facility.LetterGen.RTFMode == false)
            {
                pnlMainRight.Visible = false;
                pnlMain.Visible = false;
                btnEditInWord.Visible = true;
                btnImport.Visible = true;
                btnSave.Visible = false;
            }

            this.Resize += new EventHandler(LetterTemplatesCtl_Resize);
            rtfEditor.varValMod += new VariableValueModified(RtfEditor_varValMod);
            rtfEditor.save += new Save(rtfEditor_save);
            rtfEditor.RTFImported += new RTFImported_delg(rtfEditor_RTFImported);


            btnEditInWord.Click += new System.EventHandler(this.btnEditInWord_Click);
            // Import is routed through lblMessage_Click, which the designer also attaches to the
            // message label, so both lead to ImportDocForCurrentWordTemplate.
            btnImport.Click += new EventHandler(lblMessage_Click);
        }


        void LetterTemplatesCtl_Disposed(object sender, EventArgs e)
        {
            ClearWordEditingTempFile();
        }


        /// <summary>
        /// Errors are swallowed, so a file still locked by another program is simply left in place.
        /// </summary>
        void ClearWordEditingTempFile()
        {
            try
            {
                if (File.Exists(WordEditingTemplateFile))
                    File.Delete(WordEditingTemplateFile);
            }
            catch
            {
            }
        }


        private void btnEditInWord_Click(object sender, EventArgs e)
        {
            try
            {
                if (WordIsInstalled() == false)
                {
                    MessageBox.Show("Microsoft Word was not detected on this computer.\n\nTo edit MS Word Letter Templates please access this feature on a computer with MS Word (Office 2000 or newer) installed.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
                else //Word Installed
                {
                    LaunchWordEditing();
                }
            }
            catch (Exception ex)
            {

                // A message containing "is associated" selects the hint about the Office
                // compatibility pack; any other error shows only the details.
                if (ex.Message.Contains("is associated"))
                {
                    MessageBox.Show("An error occurred while trying to open HITRACK's Temporary Template DOCX File.\nYou may need to install the 'Microsoft Office Compatibility Pack for Word, Excel, and PowerPoint 2007 File Formats'.\nDetails:" + ex.Message);
                }
                else
                    MessageBox.Show("An error occurred while trying to open HITRACK's Temporary Template DOCX File.\nDetails:" + ex.Message);
            }
        }


        /// <summary>
        /// Makes sure HitrackLetterTemplate.dot exists and writes the temp .docx if it is absent.
        /// It then blocks until the opened program exits and saves when the file stamp changed.
        /// </summary>
        void LaunchWordEditing()
        {
            try
            {
                if (File.Exists(LetterUtilities.Letter_Temp + @"HitrackLetterTemplate.dot") == false)
                {
                    // Replace binds to the literal before concatenation, so the fallback name is
                    // Letter_Temp plus "HitrackLetterTemplate.1dot"; if that file exists it is
                    // renamed back to the .dot name.
                    string byebye = LetterUtilities.Letter_Temp + @"HitrackLetterTemplate.dot".Replace(".dot", ".1dot");
                    if (File.Exists(byebye))
                    {
                        HiTrack_4.BusinessLayer.Common.RenameFile(byebye,  LetterUtilities.Letter_Temp + @"HitrackLetterTemplate.dot");
                    }
                    else
                    {
                        // A missing .dot only warns; editing still goes ahead.
                        MessageBox.Show("A required file, 'HitrackLetterTemplate.dot' is missing.  Although you may still make edits to your template you should contact the HITRACK Help Desk to obtain this file.");
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("An error occurred while trying to check for 'HitrackLetterTemplate.dot':" + ex.Message);
            }


            int exitCode = 0;

            // LoadTemplate writes the temp file and records WordTemporaryFileStamp, which the
            // change check below compares against.
            if (File.Exists(WordEditingTemplateFile) == false)
                this.LoadTemplate();

            // OpenOnDesktop opens the .docx with its associated program. It returns null when no
            // new process was started, and exitCode then stays 0, so the change check below runs
            // at once.
            Process wordProcess = CommonFunctions.OpenOnDesktop(WordEditingTemplateFile);
            if (wordProcess != null)
            {
                // WaitForExit blocks the UI thread until the editing program closes.
                wordProcess.WaitForExit();
                exitCode = wordProcess.ExitCode;
            }
            if (wordProcess != null) wordProcess.Close();


            // A nonzero exit code skips the change check, so the edits are not saved here.
            if (exitCode == 0)
            {
                // The session may be gone by the time the editor closes, so it is checked before
                // LetterGen is read.
                if (MainForm.Session == null || MainForm.Session.Facility == null || MainForm.Session.Facility.LetterGen == null)
                    return;

                if (MainForm.Session.Facility.LetterGen.RTFMode == false)
                {
                    // A changed file is passed straight to Save, which uploads it, deletes the
                    // temp file and reloads the template.
                    if (WordTempFileChanged())//Ask to save to SQL if changed
                    {
                        this.Save();
                    }
                }
            }
        }

       
        /// <summary>
        /// The stamp is the long time string of LastWriteTime, a space, and the byte length, for
        /// example "3:15:02 PM 24576"; "Not Editing" is returned when the file is absent.
        /// </summary>
        private string WordTemporaryFileInfo()
        {
            if (File.Exists(WordEditingTemplateFile))
            {
                FileInfo f = new FileInfo(WordEditingTemplateFile);
                return f.LastWriteTime.ToLongTimeString() + " " + f.Length.ToString();
            }
            else
                return "Not Editing";
        }
        

        /// <summary>
        /// Reads the default value of HKCR\Word.Application\CurVer, such as "Word.Application.11".
        /// The text after the last dot is the version: 11 is greater than 8, so the result is true;
        /// "Word.Application.8" gives false.
        /// </summary>
        private bool WordIsInstalled()
        {
            // Word 2000 and greater uses the following format to list the current version:
            // ProgID
            //     CurVer (default) = Word.Application.11

            //Get active class ID if exist

            RegistryKey baseKey = Registry.ClassesRoot;
            baseKey = baseKey.OpenSubKey(@"Word.Application\CurVer");

            if (baseKey == null)
                return false; // it doesn't exist: Word is NOT installed


            // Here we know that word exist

            string regValue = baseKey.GetValue("").ToString();

            if (regValue != "")
            {
                // A dot at index 0 or no dot at all yields false. A non-numeric suffix makes
                // Convert.ToInt16 throw, and that exception reaches btnEditInWord_Click's catch.
                if (regValue.IndexOf(".") > 0)
                {
                    // validate MS Office Version
                    short Id = Convert.ToInt16(regValue.Substring(regValue.LastIndexOf(".") + 1));

                    if (Id > 8)
                        return true;


                    else
                        return false;
                }
                else
                {
                    return false;
                }
            }

            return false;
        }


        /// <summary>
        /// DockStyle.Fill governs the final placement inside pnlMain, so the Left and Top values
        /// have no lasting effect.
        /// </summary>
        private void InitializeRTFeditor()
        {
            rtfEditor = new RtfEditor();
            rtfEditor.Left = 8;
            rtfEditor.Top = 64;
            rtfEditor.Dock = DockStyle.Fill;


            pnlMain.Controls.Add(rtfEditor);
        }


        /// <summary>
        /// Letter types and languages are bound before LoadTemplate, which reads both
        /// SelectedValues. triggerOnChange is cleared so the binding does not fire reloads.
        /// </summary>
        public void LoadData()
        {
            rtfEditor.Clear();

            triggerOnChange = false;

            LoadLetterType();
            LoadLanguage();
            LoadLetterMergeFields();
            LoadTemplate(); // Determines whether to use custom template or default system template
            loadingFirstTime = false;

          
        }


        private void LoadLetterType()
        {

            cbBoxLetterType.DataSource = HTBLletter.GetLetterTypes(MainForm.Session.Facility.Id).Tables["Letter_Types"];
            cbBoxLetterType.DisplayMember = "title";
            cbBoxLetterType.ValueMember = "id";

        }

        /// <summary>
        /// When the language combo is not yet bound, letter types are queried fresh; otherwise the
        /// letter-type combo's bound table is counted. Returns whether at least one letter type
        /// exists.
        /// </summary>
        public bool TemplatesExist()
        {
            DataTable typesTable;
            if (cbBoxLanguage.DataSource == null)
                typesTable = HTBLletter.GetLetterTypes(MainForm.Session.Facility.Id).Tables["Letter_Types"];
            else
                typesTable = (DataTable)cbBoxLetterType.DataSource;

            return typesTable.Rows.Count > 0;
        }


        private void LoadLetterMergeFields()
        {
            //POPULATE LIST BOX
            int curFieldLength = 0;

            dtMergeFields = HTBLletter.GetLetterMergeFields().Tables[0];

            // Scans every row for the longest merge_field text, for example lengths 8, 15 and 12
            // leave 15.
            for (int r = 0; r < dtMergeFields.Rows.Count; r++)
            {
                curFieldLength = dtMergeFields.Rows[r]["merge_field"].ToString().Length;
                if (curFieldLength > maxMergeFieldLength) maxMergeFieldLength = curFieldLength;
            }

            lstBoxMergeFields.DataSource = dtMergeFields;
            lstBoxMergeFields.DisplayMember = "merge_field_desc";
            lstBoxMergeFields.ValueMember = "id";

            // The CurrencyManager tracks the list box's selected row; InsertMergeField uses its
            // Position to index dtMergeFields. It can only be fetched once DataSource is set.
            HTCurrencyManager = (CurrencyManager)lstBoxMergeFields.BindingContext[lstBoxMergeFields.DataSource];

        }


        private void LoadLanguage()
        {
            cbBoxLanguage.DataSource = HTBLletter.GetLanguages().Tables["World_Language"];
            cbBoxLanguage.DisplayMember = "description";
            cbBoxLanguage.ValueMember = "code";
        }


        /// <summary>
        /// Fetches five tables for the selected letter type and language and shows the first
        /// non-empty one in priority order. Sets currTemplateId, newTemplate and the message label,
        /// then loads the editor or writes the temp .docx.
        /// </summary>
        private void LoadTemplate()
        {
          
            triggerOnChange = false;
            newTemplate = false;

            // Template metadata is loaded only on the first call.
            if (this.loadingFirstTime)
                HTBLletter.LoadLetterTemplateMetaData();

            // Returning here leaves triggerOnChange false, so combo changes are ignored until a
            // later load turns it back on.
            if (this.cbBoxLetterType.SelectedValue == null)
                return;


            // Both SelectedValues are parsed as Guids through their string form, including the
            // language combo's "code" column.
            LetterID = new Guid(this.cbBoxLetterType.SelectedValue.ToString());
            LanguageID = new Guid(this.cbBoxLanguage.SelectedValue.ToString());

            LetterName = this.cbBoxLetterType.Text;
            this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
            // This function will return a single table containing the template. The
            // template will be a customized template or the default template
            // depending on data contained in the database

            DataSet dsTemplate = HTBLletter.GetLetterTemplate(LetterID, LanguageID, MainForm.Session.Facility.Id);
            DataTable dtTemplate = null;
            string message = "";


            // Exactly five tables are expected; the cursor is reset before throwing, because
            // nothing here catches the exception.
            if (dsTemplate.Tables.Count != 5)
            {
                this.Cursor = System.Windows.Forms.Cursors.Default;
                throw new IllegalParameterException("Internal Programming Error:  Template select procedure did not return 5 tables.");
            }

            // triggerOnChange is false at this point, so setting SelectedValue does not re-enter
            // LoadTemplate.
            if (dsTemplate.Tables[4].Rows.Count != 0)
            {
               
                cbBoxLanguage.SelectedValue = English;
                LanguageID = English;
                cbBoxLanguage.Enabled = false;
            }
            else
                cbBoxLanguage.Enabled = true; 

            // Only table 0 is treated as an existing facility record (newTemplate false). Tables 1
            // and 3 are labelled System Default, table 2 User Customized, and all three set
            // newTemplate. For example, with table 0 empty and table 2 filled, table 2 loads and
            // the reset button is hidden.
            if (dsTemplate.Tables[0].Rows.Count != 0)
            {
                dtTemplate = dsTemplate.Tables[0];
                message = "User Customized Template for: " + this.LetterName;
            }
            else if (dsTemplate.Tables[1].Rows.Count != 0)
            {
                dtTemplate = dsTemplate.Tables[1];
                newTemplate = true;
                message = "System Default for: " + this.LetterName;
            }
            else if (dsTemplate.Tables[2].Rows.Count != 0)
            {
                dtTemplate = dsTemplate.Tables[2];
                newTemplate = true;
                message = "User Customized Template for: " + this.LetterName;
            }
            else if (dsTemplate.Tables[3].Rows.Count != 0)
            {
                dtTemplate = dsTemplate.Tables[3];
                newTemplate = true;
                message = "System Default for: " + this.LetterName;
            }
            else
            {
                //If template doesn't exist..
                rtfEditor.LoadRTF("");
                // With no template at all, the editor and preview are blanked, currTemplateId
                // becomes Guid.Empty and later saves create a new record.
                lblWordTextPreview.Text = "";
                triggerOnChange = true;
                newTemplate = true;
                currTemplateId = Guid.Empty;
                btnSave.PulseEnabled = false;
                lblMessage.Text = "Empty Template";
                this.Cursor = Cursors.Default;
                MessageBox.Show("No templates present for the current selection.\nYou have the option to create your own template.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Information);
                return;
            }

            if (message != "")
                lblMessage.Text = message;
            else
                lblMessage.Text = String.Empty;

            triggerOnChange = true;
            btnSave.PulseEnabled = false;
            btnSave.Enabled = false;

            // Reset is offered only when a facility record is loaded that it could delete.
            btnResetTemplate.Visible = !newTemplate;


            //TEMPLATE LOADS HERE...

            byte[] templateBytes = (byte[])dtTemplate.Rows[0]["letter_template_file"];
            currTemplateId = (Guid)dtTemplate.Rows[0]["id"];
            
            // Encoding.Default decodes the stored bytes with the system's ANSI code page before
            // merge fields are inserted.
            string asciiString = Encoding.Default.GetString(templateBytes);

            bool formatted = false;

            if (MainForm.Session.Facility.LetterGen.RTFMode)
            {
                //Insert Merge Fields
                string templateWithMergeFields = HTBLletter.InsertMergeFields(asciiString, currTemplateId);

                formatted = rtfEditor.LoadRTF(templateWithMergeFields);
            }
            else
            {
                // The old temp file is removed, the new bytes are written, and the stamp is taken
                // at once so that only later edits count as changes.
                this.ClearWordEditingTempFile();
                MainForm.Session.Facility.LetterGen.WriteTemplateToFile(templateBytes, WordEditingTemplateFile);
                WordTemporaryFileStamp = WordTemporaryFileInfo();


                SetPreviewTextForWord();
            }

            // The copy-from controls start hidden and are shown only in RTF mode when the returned
            // first table has more than one row.
            btnCopyFrom.Visible = false;
            ddlOtherFacilityTemplates.Visible = false;
            lblExistingTemplates.Visible = false;

            if (MainForm.Session.Facility.LetterGen.RTFMode)
            {
                DataSet DS = HTBLletter.GetOtherFacilityTemplates(MainForm.Session.Facility.Id, this.LetterID);
                CommonFunctions.SetupDropDownList(ref ddlOtherFacilityTemplates, ref DS, "Other_Templates", "Other_Letter_Template", "id", Guid.Empty.ToString(), "[Select an existing customization.]");

                if (DS.Tables[0].Rows.Count > 1)
                {
                    btnCopyFrom.Visible = true;
                    ddlOtherFacilityTemplates.Visible = true;
                    lblExistingTemplates.Visible = true;
                }
            }

            this.Cursor = System.Windows.Forms.Cursors.Default;

        }

        /// <summary>
        /// Collapses doubled line breaks in one pass each for CRLF and LF; "A\r\n\r\n\r\nB" becomes
        /// "A\r\n\r\nB", so a run of three breaks ends as two.
        /// </summary>
        void SetPreviewTextForWord()
        {
            string wordMLpreview = "";

            wordMLpreview = MainForm.Session.Facility.LetterGen.GetTemplateTextOnly(this.WordEditingTemplateFile);

            wordMLpreview = wordMLpreview.Replace(Environment.NewLine + Environment.NewLine, Environment.NewLine);
            wordMLpreview = wordMLpreview.Replace("\n\n", "\n");

            lblWordTextPreview.Text = wordMLpreview;
        }


        /// <summary>
        /// The editor's limit comes from HTBLletter.GetMaxMergeFieldLength, not from the
        /// maxMergeFieldLength field.
        /// </summary>
        private void SetMaxMergeFieldLength()
        {
            rtfEditor.MaxMergeFieldLength = HTBLletter.GetMaxMergeFieldLength();
        }


        /// <summary>
        /// Validation runs first so that pending edits are saved under the outgoing LetterID and
        /// LanguageID before LoadTemplate replaces them.
        /// </summary>
        private void OnSelectedIndexChanged()
        {
            this.Validation();

            if (!loadingFirstTime)
                LoadTemplate();

            btnSave.PulseEnabled = false;
            btnSave.Enabled = false;

        }

        private bool WordTempFileChanged()
        {
            //No old file, so nothing changed
            if (WordTemporaryFileStamp == "")
                return false;

            //return true if changed...
            return (WordTemporaryFileStamp != WordTemporaryFileInfo());
        }

        /// <summary>
        /// In RTF mode it prompts when the editor reports unsaved changes. In Word mode it prompts
        /// only if the temp file exists and its stamp changed; in every other case, including a
        /// declined prompt, the temp file is deleted and its edits are lost. Also runs from the
        /// Validating event.
        /// </summary>
        private void Validation()
        {
            if (MainForm.Session.Facility.LetterGen.RTFMode)
            {
                if (rtfEditor.UnsavedChanges &&
                    CommonFunctions.ValidationPromptWithoutCancel(this.LetterName + " letter template"))
                    this.Save();
            }
            else
            {
                if (System.IO.File.Exists(WordEditingTemplateFile) 
                   && WordTempFileChanged()
                   && CommonFunctions.ValidationPromptWithoutCancel(this.LetterName + " letter template"))
                    this.Save();
                else 
                    ClearWordEditingTempFile();
            }
        }


        private void InsertMergeField()
        {
            // Inserts the trimmed merge_field of the selected row; this needs at least one row in
            // dtMergeFields.
            rtfEditor.InsertMergeField(this.dtMergeFields.Rows[this.HTCurrencyManager.Position]["merge_field"].ToString().Trim());
        }


        /// <summary>
        /// Uploads the current template and stores the returned id in currTemplateId. RTF mode
        /// reads the editor's saved temp file; Word mode uploads the temp .docx. Errors are shown
        /// in a message box and leave newTemplate unchanged.
        /// </summary>
        private void Save()
        {
            FileStream fStream = null;

            try 
            {
                this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
                if (MainForm.Session.Facility.LetterGen.RTFMode)
                {
                    // SaveRTF returns a file path; its whole length is read into one buffer with a
                    // single Read call.
                    string sTempfile = rtfEditor.SaveRTF();

                    fStream = new FileStream(sTempfile, FileMode.Open, FileAccess.Read);
                    int fileLength = Convert.ToInt32(fStream.Length);

                    byte[] rtfDatadoc = new byte[fileLength];

                    fStream.Read(rtfDatadoc, 0, fileLength);

                    // Do not overwrite a template in the cases where there is no facility
                    // specific template already in the database
                    Guid tempTemplateId = (newTemplate == true ? Guid.Empty : currTemplateId);

                    // Return the template ID of the template we are processing, it is either 
                    // new or we have just wrote a new version of it
                    this.currTemplateId = HTBLletter.SaveRTFLetterTemplate(LetterID, LanguageID, MainForm.Session.Facility.Id, rtfDatadoc, MainForm.Session.User.Name, tempTemplateId);

                }
                else
                {
                    // Without the temp .docx there is nothing to upload, so the save stops with a
                    // message.
                    if (System.IO.File.Exists(WordEditingTemplateFile) == false)
                    {
                        this.Cursor = System.Windows.Forms.Cursors.Default;
                        System.Windows.Forms.MessageBox.Show("HITRACK's Temporary Word File could not be located.  Please try editing this template again.");
                        return;
                    }


                    // Do not overwrite a template in the cases where there is no facility
                    // specific template already in the database
                    Guid tempTemplateId = (newTemplate == true ? Guid.Empty : currTemplateId);

                    // Return the template ID of the template we are processing, it is either 
                    // new or we have just wrote a new version of it
                    this.currTemplateId = MainForm.Session.Facility.LetterGen.SaveLetterTemplate(LetterID, LanguageID, MainForm.Session.Facility.Id, this.WordEditingTemplateFile, MainForm.Session.User.Name, tempTemplateId);
                    // The temp file is deleted after upload; the LoadTemplate call at the end
                    // rewrites it from the database and refreshes the stamp.
                    this.ClearWordEditingTempFile();

                }

                // After a successful save the returned id is a facility record, so the next save
                // overwrites it instead of creating another.
                newTemplate = false;

                this.lblMessage.Text = "The " + this.LetterName + " letter template was saved successfully!";

                System.Windows.Forms.MessageBox.Show(this, "The " + this.LetterName + " letter template was saved successfully!");

                this.btnSave.PulseEnabled = false;
                btnResetTemplate.Visible = true;
                // Word mode reloads so that the preview and temp file match what was stored.
                if (!MainForm.Session.Facility.LetterGen.RTFMode)
                    this.LoadTemplate();
            }

            catch (Exception ex)
            {
                this.Cursor = System.Windows.Forms.Cursors.Default;
                MessageBox.Show(ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }
            finally
            {
                // The finally block resets the cursor and releases the RTF file stream on both
                // success and error.
                this.Cursor = System.Windows.Forms.Cursors.Default;
                if (null != fStream)
                    fStream.Close();
            }
            this.Cursor = System.Windows.Forms.Cursors.Default;
        }

        /// <summary>
        /// Reflects only the RTF editor's state; edits to the Word temp file are not included.
        /// </summary>
        public bool UnsavedChanges
        {
            get { return this.rtfEditor.UnsavedChanges; }
        }

		protected override void Dispose(bool disposing)
		{
			if(disposing)
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose(disposing);
		}



		/// <summary>
		/// Header docks top and footer bottom, the merge-field panel docks right, and pnlMain is
		/// anchored on all sides between them.
		/// </summary>
		private void InitializeComponent()
		{
            this.components = new System.ComponentModel.Container();
            this.lblLetterType = new System.Windows.Forms.Label();
            this.cbBoxLetterType = new System.Windows.Forms.ComboBox();
            this.lblLang = new System.Windows.Forms.Label();
            this.cbBoxLanguage = new System.Windows.Forms.ComboBox();
            this.lstBoxMergeFields = new System.Windows.Forms.ListBox();
            this.btnInsert = new System.Windows.Forms.Button();
            this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
            this.lblMessage = new System.Windows.Forms.Label();
            this.pnlHeader = new System.Windows.Forms.Panel();
            this.lblWordTextPreview = new System.Windows.Forms.Label();
            this.lblWordInfo = new System.Windows.Forms.Label();
            this.btnEditInWord = new System.Windows.Forms.Button();
            this.pnlFooter = new System.Windows.Forms.Panel();
            this.btnCopyFrom = new System.Windows.Forms.Button();
            this.ddlOtherFacilityTemplates = new System.Windows.Forms.ComboBox();
            this.btnResetTemplate = new System.Windows.Forms.Button();
            this.btnCloseSetup = new System.Windows.Forms.Button();
            this.btnSave = new PulsingButtonCtl();
            this.lblExistingTemplates = new System.Windows.Forms.Label();
            this.pnlMain = new System.Windows.Forms.Panel();
            this.pnlMainRight = new System.Windows.Forms.Panel();
            this.btnImport = new System.Windows.Forms.Button();
            this.pnlHeader.SuspendLayout();
            this.pnlFooter.SuspendLayout();
            this.pnlMainRight.SuspendLayout();
            this.SuspendLayout();
            // 
            // lblLetterType
            // 
            this.lblLetterType.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLetterType.ForeColor = System.Drawing.Color.Black;
            this.lblLetterType.Location = new System.Drawing.Point(8, 4);
            this.lblLetterType.Name = "lblLetterType";
            this.lblLetterType.Size = new System.Drawing.Size(88, 24);
            this.lblLetterType.TabIndex = 1;
            this.lblLetterType.Text = "Letter Type: ";
            // 
            // cbBoxLetterType
            // 
            this.cbBoxLetterType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cbBoxLetterType.Location = new System.Drawing.Point(96, 4);
            this.cbBoxLetterType.Name = "cbBoxLetterType";
            this.cbBoxLetterType.Size = new System.Drawing.Size(224, 22);
            this.cbBoxLetterType.TabIndex = 0;
            this.cbBoxLetterType.SelectedIndexChanged += new System.EventHandler(this.cbBoxLetterType_SelectedIndexChanged);
            // 
            // lblLang
            // 
            this.lblLang.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLang.ForeColor = System.Drawing.Color.Black;
            this.lblLang.Location = new System.Drawing.Point(328, 4);
            this.lblLang.Name = "lblLang";
            this.lblLang.Size = new System.Drawing.Size(80, 24);
            this.lblLang.TabIndex = 3;
            this.lblLang.Text = "Language: ";
            // 
            // cbBoxLanguage
            // 
            this.cbBoxLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cbBoxLanguage.Location = new System.Drawing.Point(408, 4);
            this.cbBoxLanguage.Name = "cbBoxLanguage";
            this.cbBoxLanguage.Size = new System.Drawing.Size(184, 22);
            this.cbBoxLanguage.TabIndex = 1;
            this.cbBoxLanguage.SelectedIndexChanged += new System.EventHandler(this.cbBoxLanguage_SelectedIndexChanged);
            // 
            // lstBoxMergeFields
            // 
            this.lstBoxMergeFields.ItemHeight = 14;
            this.lstBoxMergeFields.Location = new System.Drawing.Point(48, 24);
            this.lstBoxMergeFields.Name = "lstBoxMergeFields";
            this.lstBoxMergeFields.Size = new System.Drawing.Size(194, 242);
            this.lstBoxMergeFields.TabIndex = 1;
            this.lstBoxMergeFields.DoubleClick += new System.EventHandler(this.lstBoxMergeFields_DoubleClick);
            // 
            // btnInsert
            // 
            this.btnInsert.Location = new System.Drawing.Point(8, 128);
            this.btnInsert.Name = "btnInsert";
            this.btnInsert.Size = new System.Drawing.Size(24, 24);
            this.btnInsert.TabIndex = 0;
            this.btnInsert.Text = "<";
            this.btnInsert.Click += new System.EventHandler(this.btnInsert_Click);
            // 
            // lblMessage
            // 
            this.lblMessage.AutoSize = true;
            this.lblMessage.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblMessage.Location = new System.Drawing.Point(8, 28);
            this.lblMessage.Name = "lblMessage";
            this.lblMessage.Size = new System.Drawing.Size(35, 14);
            this.lblMessage.TabIndex = 8;
            this.lblMessage.Text = "label1";
            this.lblMessage.Click += new System.EventHandler(this.lblMessage_Click);
            // 
            // pnlHeader
            // 
            this.pnlHeader.Controls.Add(this.cbBoxLanguage);
            this.pnlHeader.Controls.Add(this.btnImport);
            this.pnlHeader.Controls.Add(this.lblWordTextPreview);
            this.pnlHeader.Controls.Add(this.lblWordInfo);
            this.pnlHeader.Controls.Add(this.btnEditInWord);
            this.pnlHeader.Controls.Add(this.lblMessage);
            this.pnlHeader.Controls.Add(this.lblLetterType);
            this.pnlHeader.Controls.Add(this.lblLang);
            this.pnlHeader.Controls.Add(this.cbBoxLetterType);
            this.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top;
            this.pnlHeader.Location = new System.Drawing.Point(0, 0);
            this.pnlHeader.Name = "pnlHeader";
            this.pnlHeader.Size = new System.Drawing.Size(712, 48);
            this.pnlHeader.TabIndex = 9;
            // 
            // lblWordTextPreview
            // 
            this.lblWordTextPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lblWordTextPreview.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblWordTextPreview.Location = new System.Drawing.Point(11, 73);
            this.lblWordTextPreview.Name = "lblWordTextPreview";
            this.lblWordTextPreview.Size = new System.Drawing.Size(625, 214);
            this.lblWordTextPreview.TabIndex = 13;
            this.lblWordTextPreview.Text = "Preview:";
            // 
            // lblWordInfo
            // 
            this.lblWordInfo.AutoSize = true;
            this.lblWordInfo.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblWordInfo.Location = new System.Drawing.Point(8, 48);
            this.lblWordInfo.Name = "lblWordInfo";
            this.lblWordInfo.Size = new System.Drawing.Size(139, 16);
            this.lblWordInfo.TabIndex = 12;
            this.lblWordInfo.Text = "Text-Only Preview:";
            // 
            // btnEditInWord
            // 
            this.btnEditInWord.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnEditInWord.Location = new System.Drawing.Point(601, 4);
            this.btnEditInWord.Name = "btnEditInWord";
            this.btnEditInWord.Size = new System.Drawing.Size(108, 20);
            this.btnEditInWord.TabIndex = 9;
            this.btnEditInWord.Text = "&Edit in MS Word";
            this.btnEditInWord.Visible = false;
            // 
            // pnlFooter
            // 
            this.pnlFooter.Controls.Add(this.btnCopyFrom);
            this.pnlFooter.Controls.Add(this.ddlOtherFacilityTemplates);
            this.pnlFooter.Controls.Add(this.btnResetTemplate);
            this.pnlFooter.Controls.Add(this.btnCloseSetup);
            this.pnlFooter.Controls.Add(this.btnSave);
            this.pnlFooter.Controls.Add(this.lblExistingTemplates);
            this.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlFooter.Location = new System.Drawing.Point(0, 344);
            this.pnlFooter.Name = "pnlFooter";
            this.pnlFooter.Size = new System.Drawing.Size(712, 32);
            this.pnlFooter.TabIndex = 10;
            // 
            // btnCopyFrom
            // 
            this.btnCopyFrom.Location = new System.Drawing.Point(506, 5);
            this.btnCopyFrom.Name = "btnCopyFrom";
            this.btnCopyFrom.Size = new System.Drawing.Size(60, 23);
            this.btnCopyFrom.TabIndex = 2;
            this.btnCopyFrom.Text = "Copy";
            this.btnCopyFrom.Click += new System.EventHandler(this.btnCopyFrom_Click);
            // 
            // ddlOtherFacilityTemplates
            // 
            this.ddlOtherFacilityTemplates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlOtherFacilityTemplates.Location = new System.Drawing.Point(218, 4);
            this.ddlOtherFacilityTemplates.Name = "ddlOtherFacilityTemplates";
            this.ddlOtherFacilityTemplates.Size = new System.Drawing.Size(285, 22);
            this.ddlOtherFacilityTemplates.TabIndex = 1;
            // 
            // btnResetTemplate
            // 
            this.btnResetTemplate.Location = new System.Drawing.Point(11, 5);
            this.btnResetTemplate.Name = "btnResetTemplate";
            this.btnResetTemplate.Size = new System.Drawing.Size(96, 23);
            this.btnResetTemplate.TabIndex = 0;
            this.btnResetTemplate.Text = "Reset Template";
            this.btnResetTemplate.Visible = false;
            this.btnResetTemplate.Click += new System.EventHandler(this.btnResetTemplate_Click);
            // 
            // btnCloseSetup
            // 
            this.btnCloseSetup.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnCloseSetup.Location = new System.Drawing.Point(616, 5);
            this.btnCloseSetup.Name = "btnCloseSetup";
            this.btnCloseSetup.Size = new System.Drawing.Size(80, 23);
            this.btnCloseSetup.TabIndex = 4;
            this.btnCloseSetup.Text = "&Close";
            this.btnCloseSetup.Click += new System.EventHandler(this.btnCloseSetup_Click);
            // 
            // btnSave
            // 
            this.btnSave.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnSave.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(242)))), ((int)(((byte)(230)))), ((int)(((byte)(211)))));
            this.btnSave.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel);
            this.btnSave.Location = new System.Drawing.Point(545, 5);
            this.btnSave.Name = "btnSave";
            this.btnSave.PulseEnabled = false;
            this.btnSave.PulseRate = 2;
            this.btnSave.Size = new System.Drawing.Size(65, 20);
            this.btnSave.TabIndex = 3;
            this.btnSave.Text = "&Save";
            this.btnSave.UseVisualStyleBackColor = false;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // lblExistingTemplates
            // 
            this.lblExistingTemplates.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblExistingTemplates.ForeColor = System.Drawing.Color.Black;
            this.lblExistingTemplates.Location = new System.Drawing.Point(102, 6);
            this.lblExistingTemplates.Name = "lblExistingTemplates";
            this.lblExistingTemplates.Size = new System.Drawing.Size(114, 18);
            this.lblExistingTemplates.TabIndex = 11;
            this.lblExistingTemplates.Text = "Copy From:";
            this.lblExistingTemplates.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // pnlMain
            // 
            this.pnlMain.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.pnlMain.Location = new System.Drawing.Point(0, 48);
            this.pnlMain.Name = "pnlMain";
            this.pnlMain.Padding = new System.Windows.Forms.Padding(8, 0, 0, 0);
            this.pnlMain.Size = new System.Drawing.Size(462, 296);
            this.pnlMain.TabIndex = 11;
            // 
            // pnlMainRight
            // 
            this.pnlMainRight.Controls.Add(this.lstBoxMergeFields);
            this.pnlMainRight.Controls.Add(this.btnInsert);
            this.pnlMainRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.pnlMainRight.Location = new System.Drawing.Point(462, 48);
            this.pnlMainRight.Name = "pnlMainRight";
            this.pnlMainRight.Size = new System.Drawing.Size(250, 296);
            this.pnlMainRight.TabIndex = 8;
            // 
            // btnImport
            // 
            this.btnImport.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnImport.Location = new System.Drawing.Point(530, 4);
            this.btnImport.Name = "btnImport";
            this.btnImport.Size = new System.Drawing.Size(65, 20);
            this.btnImport.TabIndex = 14;
            this.btnImport.Text = "&Import";
            this.btnImport.Visible = false;
            // 
            // LetterTemplatesCtl
            // 
            this.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
            this.Controls.Add(this.pnlMainRight);
            this.Controls.Add(this.pnlFooter);
            this.Controls.Add(this.pnlHeader);
            this.Controls.Add(this.pnlMain);
            this.Name = "LetterTemplatesCtl";
            this.Size = new System.Drawing.Size(712, 376);
            this.Validating += new System.ComponentModel.CancelEventHandler(this.LetterTemplatesCtl_Validating);
            this.pnlHeader.ResumeLayout(false);
            this.pnlHeader.PerformLayout();
            this.pnlFooter.ResumeLayout(false);
            this.pnlMainRight.ResumeLayout(false);
            this.ResumeLayout(false);

        }
      

		private void btnSave_Click(object sender, System.EventArgs e)
		{
			this.Save();
		}

        private void cbBoxLetterType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Ignored while triggerOnChange is false, which avoids reloads during programmatic
            // binding.
            if (this.triggerOnChange)
                this.OnSelectedIndexChanged();
        }


        private void cbBoxLanguage_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (this.triggerOnChange)
                this.OnSelectedIndexChanged();
        }

        private void btnInsert_Click(object sender, EventArgs e)
        {
            InsertMergeField();
        }
            

        private void lstBoxMergeFields_DoubleClick(object sender, EventArgs e)
        {
            InsertMergeField();  
        }


        /// <summary>
        /// Raised by the editor on edits: Save is enabled and pulses, and the merge-field controls
        /// follow the editor's isTextEditable state.
        /// </summary>
        public void RtfEditor_varValMod()
        {
            btnInsert.Enabled = rtfEditor.isTextEditable;
            lstBoxMergeFields.Enabled = rtfEditor.isTextEditable;
            btnSave.Enabled = true;
            btnSave.PulseEnabled = true;
        }


        private void rtfEditor_save()
        {
            this.Save();
        }


        public void LetterTemplatesCtl_Resize(object sender, EventArgs e)
        {
            // The list box stretches from its top to the bottom of the right panel, and the insert
            // button is centred vertically; with a panel height of 296 and a button height of 24
            // its Y becomes 136.
            lstBoxMergeFields.Height = this.pnlMainRight.Height - lstBoxMergeFields.Location.Y;
            btnInsert.Location = new Point(btnInsert.Location.X, (pnlMainRight.Height - btnInsert.Height) / 2);
            //GIVE FREE SPACE TO WORD... or RTF
            lblWordTextPreview.Size = new Size(this.pnlFooter.Width - this.lblWordTextPreview.Left - 20, this.pnlMain.Height - 100);

            // Resize can fire before a session exists, so LetterGen is checked before it is read.
            if (MainForm.Session == null || MainForm.Session.Facility == null || MainForm.Session.Facility.LetterGen == null)
                return;

            if (MainForm.Session.Facility.LetterGen.RTFMode == false)
            {
                // In Word mode the header grows to pnlMain's height so the text preview has room.
                pnlHeader.Height = pnlMain.Height;
            }
        }

        private void btnCloseSetup_Click(object sender, EventArgs e)

        {
            // A pulsing Save button marks unsaved RTF edits. Yes saves, No discards, and Cancel
            // keeps the form open.
            if (this.btnSave.PulseEnabled)
            {
                DialogResult result = CommonFunctions.ValidationPrompt("the letter template");
                if (result == DialogResult.Yes)
                    this.Save();
                if (result == DialogResult.Cancel)
                    return;
            }

            ClearWordEditingTempFile();

            // Requires the direct parent to be a Form; the cast fails otherwise.
            Form lettersFrom = (Form)this.Parent;
            lettersFrom.Close();
        }

        private void LetterTemplatesCtl_Validating(object sender, CancelEventArgs e)
        {
            this.Validation();
        }

        private void btnResetTemplate_Click(object sender, EventArgs e)
        {
            // A non-facility template has nothing to delete, so the button is just hidden.
            if (newTemplate)
            {
                btnResetTemplate.Visible = false;
            } 
            else if (MessageBox.Show("Do you want to reset the " + LetterName + " template back to the system default?\n\nWARNING: If you answer 'Yes', the customized template will be permanently deleted!", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                // After a successful delete, LoadTemplate falls through to the next non-empty
                // table, such as the system default.
                if (HTBLletter.DeleteCustomLetterTemplate(this.currTemplateId))
                {
                    this.LoadTemplate();
                    MessageBox.Show("The " + LetterName + " template was reset successfully.", "HI*TRACK");
                }
                else
                {
                    CommonUtilityMethods.DisplayMessageOnError("An internal error occured when deleting the " + LetterName + " template.");
                }
            }
        }

        private void rtfEditor_RTFImported()
        {
            // Word-style template tags in the imported RTF are converted, with the same connection
            // string passed for both settings arguments, and the result is written back into the
            // editor.
            SettingsConverter sc = new SettingsConverter(MainForm.Session.DataConnection.ConnectString, MainForm.Session.DataConnection.ConnectString, MainForm.Session.Facility.Id);
            rtfEditor.SetRTFText(sc.ConvertWordTemplateTags(rtfEditor.RTFText()));
            sc = null;

            MessageBox.Show("Note!  Some formatting features from imported RTF files are not compatible with this template editor.  In some cases the formatting from these features (Page Breaks, etc.) will persist when the actual letters are generated.  Please use 'Preview' to verify your desired output before generating actual letters. " 
                + Environment.NewLine, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Information);

            // Imported tables trigger a warning because header tables are expected to be replaced
            // by a <<header>> tag.
            if (rtfEditor.ContainsPossibleHeaderTable())
            {
                MessageBox.Show("Warning! Table structures have been imported from this file.  "
                    + Environment.NewLine
                    + "Tables are allowed in the body of letters, but table-formatted headers should be replaced with a <<header>> tag."
                    , "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }

        private void btnCopyFrom_Click(object sender, EventArgs e)
        {
            // Guid.Empty stays as the target when newTemplate is true, so the copy is not aimed at
            // an existing record.
            Guid fromLetterTypeID = Guid.Empty;
            Guid toLetterTypeID = Guid.Empty;

            if (ddlOtherFacilityTemplates.SelectedValue != null)
            {
                // Guid.Empty is the placeholder entry set up in LoadTemplate and does not count as
                // a selection.
                if (ddlOtherFacilityTemplates.SelectedValue.Equals(Guid.Empty))
                {
                    MessageBox.Show("Please select a previous letter customization.");
                    return;
                }

                fromLetterTypeID = (Guid)ddlOtherFacilityTemplates.SelectedValue;

                if (!newTemplate)
                {
                    toLetterTypeID = currTemplateId;
                    // Overwriting an existing facility template needs confirmation; declining
                    // leaves it untouched.
                    if (MessageBox.Show("Your current customizations made to the " + this.LetterName + " template will be lost.\n\nContinue?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                        return;
                }

                HTBLletter.CopyLetterTemplateForFacility(toLetterTypeID, fromLetterTypeID, MainForm.Session.Facility.Id);
                LoadTemplate();
            }

        }


        private void lblMessage_Click(object sender, EventArgs e)
        {
            ImportDocForCurrentWordTemplate();
        }

        /// <summary>
        /// Word mode only: the user picks a .docx and it is stored as the current template, then
        /// reloaded. Returns false on a declined size warning or an error; returns true after a
        /// cancelled file dialog, a successful import, or in RTF mode.
        /// </summary>
        private bool ImportDocForCurrentWordTemplate()
        {
            if (MainForm.Session.Facility.LetterGen.RTFMode == false)
            {
                try
                {
                    System.Windows.Forms.OpenFileDialog fileChooser = new System.Windows.Forms.OpenFileDialog();
                    fileChooser.Filter = "HITRACK Template Word Document|*.docx";
                    fileChooser.Title = "Select Document to Import";
                    string fileToImport = string.Empty;

                    if (fileChooser.ShowDialog() != DialogResult.OK)
                        return true;

                    fileToImport = fileChooser.FileName;

                    FileInfo fileInfo = new System.IO.FileInfo(fileToImport);
                    // Files over 200000 bytes trigger the warning. For 450000 bytes, FileSize is
                    // 450 KB and FileMegs is 450 * 2000 / 1000 = 900 MB, the estimate shown for
                    // 1000 babies.
                    if (fileInfo.Length > 200000)
                    {
                        long FileSize = fileInfo.Length / 1000;
                        long FileMegs = (FileSize * 2000) / 1000;

                        string HardMsg = "";
                        string LocalMsg = "";

                        if (MainForm.Session.DataConnection.IsLocalDatabase)
                            LocalMsg = "on this computer";
                        else
                            LocalMsg = "on the server";

                        HardMsg = "Warning: This DOC file is larger than the recommended template file size. \n(" + FileSize.ToString() + "KB > 200KB)";
                        HardMsg = HardMsg + "\nUsing templates of this size may require " + FileMegs.ToString() + "MB";
                        HardMsg = HardMsg + "\n of hard drive space " + LocalMsg + " for 1000 babies \n       (each with Primary Contact and Primary Care Provider Letters.)";
                        HardMsg = HardMsg + "\n\n Use this DOC for the selected template?";
                        HardMsg = HardMsg + "\n(Click Cancel for help deceasing DOC file size.)";

                        // Yes falls through to the import; No stops it, and Cancel shows
                        // size-reduction advice before stopping.
                        switch (MessageBox.Show(HardMsg, "HI*TRACK DOC Import Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation))
                        {
                            case DialogResult.No:
                                return false;
                            case DialogResult.Cancel:
                                MessageBox.Show("If your DOC contains images you should use a graphics program\nto reduce their size and resolution prior to inserting them into your RTF document.\nCall the HITRACK Help Desk for more help!");
                                return false;
                            default:
                                break;
                        }
                    }

                    // Uses the same overwrite-or-create rule as Save: Guid.Empty when no facility
                    // record is loaded.
                    Guid tempTemplateId = (newTemplate == true ? Guid.Empty : currTemplateId);

                    currTemplateId = MainForm.Session.Facility.LetterGen.SaveLetterTemplate(LetterID, LanguageID, MainForm.Session.Facility.Id, fileToImport, MainForm.Session.User.Name, tempTemplateId);
                    
                    LoadTemplate();
                }
                catch (Exception ex)
                {
                    MessageBox.Show("An error occurred while importing:" + ex.Message);
                    return false;
                }
            }
            return true;
        }
	}
}

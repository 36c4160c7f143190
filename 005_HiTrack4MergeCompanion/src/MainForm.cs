/*
 * Lets a user pick a merge source, upload that source's local file to a SOAP web service and start
 * a server-side merge, then watch its progress. On load, saved settings fill the user, facility
 * and URL boxes, and a short one-shot timer asks the service for the list of merge sources.
 * Choosing a source checks that its local file exists and enables Start only if it does. Start
 * reads the file into memory, uploads it with the encrypted password, renames the local file,
 * calls ProcessFileAsync and starts a one-minute poll that pings the service and shows elapsed
 * time until the completion event arrives. The ws proxy, start_datetime and the height of
 * gbxConfigure are state shared by these handlers.
 */
using System;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using System.IO;
using System.Web.Services.Protocols;
using HiTrack_4_MergeCompanion.MergeCompanionWS;
using HiTrack_4_MergeCompanion.Common;
using HiTrack_4_MergeCompanion.Properties;

namespace HiTrack_4_MergeCompanion
{
    public partial class MainForm : Form
    {
        /// <summary>
        /// Default text of the URL box; WebServiceURLisBlank treats it the same as an empty box.
        /// </summary>
        private const string blank_ws_location = "https://*.asmx";

        /// <summary>
        /// The height of gbxConfigure also serves as the mode flag: StandardMode compares it to
        /// standard_height, so these two values must stay different.
        /// </summary>
        private int standard_height;
        private int config_height;
        /// <summary>
        /// One proxy is shared by every call; its Url is set from the URL box in BindMergeSources
        /// and btnTestWebService_Click before any other call uses it.
        /// </summary>
        private WSMergeCompanion ws;
        /// <summary>
        /// Set just before ProcessFileAsync; both the one-minute tick and the completion handler
        /// measure elapsed time from it.
        /// </summary>
        private DateTime start_datetime;

        public MainForm()
        {
            InitializeComponent();
         
            // At 20 pixels only the top row of the group box, where the link label sits, stays
            // visible.
            standard_height = 20;
            config_height = 142;

            CommonFunctions.ApplyButtonTemplate(ref this.btnStart);
            CommonFunctions.ApplyButtonTemplate(ref this.btnTestWebService);
            CommonFunctions.ApplyButtonTemplate(ref this.btnClose);

            this.panel1.Paint += new PaintEventHandler(MainPanelPaintHandler);
            this.panel1.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
            this.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.appbackground);

            // The form starts collapsed, so StandardMode is true at startup.
            this.gbxConfigure.Height = standard_height;

            //calls before we need them
            ws = new WSMergeCompanion();

            this.btnClose.Click += new EventHandler(btnClose_Click);
            // Results of ProcessFileAsync arrive only through this event, so it is hooked up once
            // here rather than on each Start.
            ws.ProcessFileCompleted += new ProcessFileCompletedEventHandler(ws_ProcessFileCompleted);
            this.TimerToStartWSCheck.Tick += new EventHandler(TimerToStartWSCheck_Tick);
            this.TimerOneMinute.Tick += new EventHandler(TimerOneMinute_Tick);
        }

        #region -EVENT HANDLERS- (enabling enabling of controls & callbacks)

        private void btnClose_Click(object sender, EventArgs e)
        {
            // A running TimerOneMinute is the only sign that a merge is being monitored; without
            // one the form exits with no prompt.
            if (TimerOneMinute.Enabled)
            {
                DialogResult ret = MessageBox.Show("Closing the Merge Companion while merging will not stop the merge.\nClick -OK- to close the Merge Companion.\nClick -Cancel- to continue monitoring the merge.",
                            "Close Confirmation", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk);
                if (ret == DialogResult.Cancel)
                {
                    return;
                }
            }

            Application.Exit();
        }

        private void TimerOneMinute_Tick(object sender, EventArgs e)
        {
            // Validate is used as a keep-alive ping; once it fails, polling stops and only the
            // completion event can change the status after that.
            if (ws == null || !ws.Validate())
            {
                TimerOneMinute.Stop();
                AppendStatusInfo("Lost connection to web service. If you are merging a large file please check back later by logging into HITRACK and going to the Merge screen.");
                return;
            }
              
            // Clearing on each tick keeps the box down to a single progress line.
            ClearStatusInfo();
           
            //SUCCESSFUL CONNECTION; KEEP ALIVE
            DateTime current_time = DateTime.Now;

            TimeSpan elapsed_millisecs = current_time.Subtract(start_datetime);
            // Truncated, not rounded: 90 seconds gives 1.
            int elapsed_minutes = (int)elapsed_millisecs.TotalMinutes;

            // Both 0 and 1 take the singular wording; the first tick fires after 60000 ms, so it
            // usually shows 1.
            if (elapsed_minutes < 2)
            {
                AppendStatusInfo("Merge In Progress..." + elapsed_minutes.ToString() + " minute elapsed.");
            }
            else
            {
                AppendStatusInfo("Merge In Progress..." + elapsed_minutes.ToString() + " minutes elapsed.");
            }
        }

        private void ws_ProcessFileCompleted(object sender, ProcessFileCompletedEventArgs e)
        {
            // Polling stops whatever the outcome, so no later progress line replaces the result
            // text.
            TimerOneMinute.Stop();

            // When the call itself failed, Result is not read.
            if (e.Error != null)
            {
                AppendStatusInfo("An error occurred while merging: " + e.Error.Message);
                return;
            }

            AppendStatusInfo(CreateUserTextFromBatchStatusResult(e.Result, e.m));

            // Only result 0 closes the program; any other result leaves the form open with the
            // message, while Start, the source list and the config link stay disabled as
            // btnStart_Click left them.
            if (e.Result == 0) // imported and merged successfully
            {
                DateTime current_time = DateTime.Now;

                TimeSpan elapsed_millisecs = current_time.Subtract(start_datetime);
                int elapsed_minutes = (int)elapsed_millisecs.TotalMinutes;

                // Under a minute the seconds component is shown, so 45.7 s shows 45; otherwise
                // whole minutes, so 3 min 50 s shows 3.
                if (elapsed_minutes < 1)
                {
                    MessageBox.Show("Merge Complete!\nDuration: " + elapsed_millisecs.Seconds.ToString() + " seconds");
                }
                else
                {
                    MessageBox.Show("Merge Complete!\nDuration: " + elapsed_minutes.ToString() + " minutes");
                }
                Application.Exit();
            }
        }

        private void TimerToStartWSCheck_Tick(object sender, EventArgs e)
        {
            // Stopped first so it fires once only, instead of again every 1400 ms while
            // BindMergeSources waits on the service.
            TimerToStartWSCheck.Stop();

            //UI
            ClearStatusInfo();

            //DATA
            BindMergeSources();
           
            //UI
            this.Cursor = Cursors.Arrow;
        }       
        #endregion

        private void gbxConfigure_Enter(object sender, EventArgs e)
        {

        }

        private void linkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            ToggleConfigView();
        }

        /// <summary>
        /// True while the configuration group box is collapsed.
        /// </summary>
        private bool StandardMode
        {
            get
            {
                return (gbxConfigure.Height == standard_height) ? true : false;

            }
        }

        /// <summary>
        /// Expanding disables both the source list and Start; collapsing re-enables only the list,
        /// and Start is set again by UpdateFileAvailablityUI when BindMergeSources runs next.
        /// </summary>
        private void ToggleConfigView()
        {
            if (StandardMode)
            {
                //SET CONFIG MODE
                this.gbxConfigure.Height = config_height;
                this.ddlMergeSource.Enabled = false;
                this.btnStart.Enabled = false; 
            }
            else
            {
                this.gbxConfigure.Height = standard_height;
                this.ddlMergeSource.Enabled = true;
            }
        }

        private bool WebServiceURLisBlank()
        {
            // Blank means an exact match of the default text or text that is only whitespace.
            if (txtHTWebUrl.Text == blank_ws_location || txtHTWebUrl.Text.Trim() == string.Empty)
                return true;
            return false;
        }

        /// <summary>
        /// Everything up to ProcessFileAsync runs on the UI thread, so the form is blocked while
        /// the file is read and uploaded.
        /// </summary>
        private void btnStart_Click(object sender, EventArgs e)
        {
            string filename = "";
            // Empty when nothing is selected or the source uses one of the file names
            // SelectedSourceFilename rejects, and in that case the click does nothing.
            filename = SelectedSourceFilename(false);

            if (filename != string.Empty)
            {
                this.AppendStatusInfo("Preparing to upload file...");
             
                //send the file to the server
                
                byte[] new_file = null;

                this.Cursor = Cursors.WaitCursor;
             
                //read the file
                try
                {
                    //from the fullpath+filename
                    FileStream s_file = new FileStream(filename, FileMode.Open); 

                    // The whole file is held in one byte array sized from the stream length, then
                    // sent in a single upload call.
                    new_file = new byte[s_file.Length];
                    s_file.Read(new_file, 0, (int)s_file.Length);
                    s_file.Close();

                }
                catch(Exception ex)
                {
                    this.AppendStatusInfo("This file could not be prepared for upload: " + ex.Message);
                    return;
                }
                this.AppendStatusInfo("Uploading file...");
                
                int upload_ret = 0;

                //call the web service and send the file tot he user's location.
                try
                {
                    // SelectedValue is cast straight to int, the password is sent as encrypted
                    // bytes, and only the bare file name is passed, not the local path.
                    upload_ret = ws.UploadFile((int)this.ddlMergeSource.SelectedValue,
                        this.txtUsername.Text,
                        this.txtFacilityName.Text,
                        user_cara(this.txtUserFace.Text),
                        this.SelectedSourceFilename(true), //name only
                        new_file);
                }
                catch(Exception ex)
                {
                    this.AppendStatusInfo("This file could not be uploaded: " + ex.Message);
                    return;
                }

                this.Cursor = Cursors.Arrow;

                //success
                string problem_message = "Please contact the server administrator or the HITRACK Help Desk.";
                bool ready_for_merge = false;
             
                // Only code 2 goes on to merging; a code not listed here adds no status line at
                // all.
                switch (upload_ret)
                {

                    case 0: //another file for this merge source type exists waiting to be merged
                        this.AppendStatusInfo("A file for this merge source is already on the server waiting to be merged.  Please log in to HITRACK and go to the Merge screen to merge this file.");
                        break;
                    case 1:
                        this.AppendStatusInfo("This file could not be uploaded.  Please verify your user name, password, facility and web service URL.");
                        break;
                    case 2: //success
                        ready_for_merge = true;
                        break;
                    case 3: // denied server file access
                        this.AppendStatusInfo("Server error: Access Denied.  " + problem_message);
                        break;
                    case 4: // url missing
                        this.AppendStatusInfo("Server error: Server location not intialized.  " + problem_message);
                        break;
                    case 5:
                        this.AppendStatusInfo("Server error.  " + problem_message);
                        break;

                }

              // If the rename fails the merge still starts; the user is only asked to rename the
              // file by hand.
              if (ready_for_merge)
              {
                  try
                  {
                      //RENAME THE UPLOADED FILE with a time stamp
                      CommonFunctions.RenameAndTimeStamp(filename);

                  }
                  catch(Exception err)
                  {
                      this.AppendStatusInfo("Although this file uploaded correctly " + this.lblSourcePath.Text + " could not be renamed.  Reason:" + err.Message);
                      this.AppendStatusInfo("Please rename this file yourself using -My Computer- or Windows Explorer and then return to HITRACK 4 Web Companion to Merge this file!");
                  }

                  //now start merging the file

                  try
                  { 
                      // The path argument to ProcessFileAsync is always passed as an empty string.
                      string path = "";
                
                      this.AppendStatusInfo("Importing and Merging...");
                
                      // Recorded before the async call, so the elapsed times cover the whole
                      // server run.
                      this.start_datetime = DateTime.Now;

                      //start merging process
                      ws.ProcessFileAsync(this.SelectedSourceID(), this.txtUsername.Text, this.user_cara(this.txtUserFace.Text), this.txtFacilityName.Text, path);
                      // These controls stay disabled for the rest of the session on this path; the
                      // password box is cleared once it has been used.
                      this.btnStart.Enabled = false;
                      this.ddlMergeSource.Enabled = false;
                      this.linkLabel1.Enabled = false; //config flag
                      this.txtUserFace.Text = string.Empty;
                      // The first progress tick arrives 60 seconds after this.
                      this.TimerOneMinute.Start();
                  }
                  catch (Exception err)
                  {
                      this.AppendStatusInfo("An error occurred while trying to start ProcessFileAsync: " + err.Message);
                  }

              }

            }


        }

        /// <summary>
        /// The Save button first checks the URL, then pings the service, rebinds the source list
        /// and saves the settings.
        /// </summary>
        private void btnTestWebService_Click(object sender, EventArgs e)
        {
            ClearStatusInfo();

            if (WebServiceURLisBlank())
            {
                AppendStatusInfo(this.lblURLInstructions.Text);
                // With no URL, the instruction text is shown and nothing is saved.
                return;
            }

            try
            {
                AppendStatusInfo("Checking Web Service...");

                this.Cursor = Cursors.WaitCursor;

                ws.Url = this.txtHTWebUrl.Text;

                // The return value is ignored here; only an exception counts as failure.
                ws.Validate();

                AppendStatusInfo("Web Service OK.");

                this.Cursor = Cursors.Arrow;

                // The configuration view collapses only when the ping succeeded.
                ToggleConfigView();
            }
            catch (Exception err)
            {
                AppendStatusInfo("The Web Service could not be accessed:\n" + err.Message);
               
                this.Cursor = Cursors.Arrow;
            }

            // These two calls run on success and on failure alike, so the entered values are saved
            // even when the service could not be reached.
            BindMergeSources();  //config changed?
            //save webservice as the current successful one
            SaveConfigurationOptions();
        }


        private void MainForm_Load(object sender, EventArgs e)
        {
            //READ SETTINGS FROM LAST SUCCESSFUL LOGIN
            LoadConfigurationOptions();

            //reset flags to initial state

            //UI
            btnStart.Enabled = false;
            ddlMergeSource.Enabled = false;
            // Start and the list stay disabled until the delayed BindMergeSources call enables the
            // list.
            AppendStatusInfo("Loading...");

            //DATA
            TimerToStartWSCheck.Start(); //go load the merge sources (wake up WS)

            
        }

        /// <summary>
        /// The DataSource is cleared first, so a failed load leaves the list empty.
        /// </summary>
        private void BindMergeSources()    //called many places
        {
            ddlMergeSource.DataSource = null;

            try
            {
                lblSourcePath.Text = "A:\\";

                // With no user or facility, no service call is made, but the empty list is still
                // enabled.
                if (txtUsername.Text != "" && txtFacilityName.Text != "")
                {
                    AppendStatusInfo("Loading Merge Sources...");

                    this.Cursor = Cursors.WaitCursor;

                    ws.Url = this.txtHTWebUrl.Text;

                    ws.Validate();

                    // The returned set must hold an "Equipment" table with ID and EquipmentName
                    // columns; SelectedSourceFilename also reads file_name and File_Location from
                    // it.
                    DataSet data = ws.MergeSourcesList(this.txtUsername.Text, this.txtFacilityName.Text);

                    if (data != null)
                    {
                        this.ddlMergeSource.ValueMember = "ID";
                        this.ddlMergeSource.DisplayMember = "EquipmentName";
                        // Assigning the DataSource changes the selection, which also runs
                        // UpdateFileAvailablityUI through the SelectedIndexChanged handler.
                        this.ddlMergeSource.DataSource = data.Tables["Equipment"];
                    }

                    AppendStatusInfo("Done.");

                    this.Cursor = Cursors.Arrow;
                }

                this.ddlMergeSource.Enabled = true;
                // UpdateFileAvailablityUI clears the status box, so the result of the file check
                // replaces the "Done." line.
                UpdateFileAvailablityUI();
                this.txtUserFace.Focus();

            }
            catch (Exception err)
            {
                AppendStatusInfo("Could not load merge sources:\n" + err.Message);
                this.Cursor = Cursors.Arrow;
            }
        }

        private void ddlMergeSource_SelectedIndexChanged(object sender, EventArgs e)
        {
            UpdateFileAvailablityUI();
        }

        #region -DROP DOWN LIST SELECTION "DATA"-

        /// <summary>
        /// Returns -1 when no table is bound or nothing is selected; otherwise SelectedValue must
        /// be a boxed int.
        /// </summary>
        private int SelectedSourceID()
        {
            DataTable dt = (DataTable)ddlMergeSource.DataSource;
            
            if (dt != null && ddlMergeSource.SelectedValue != null)
            {
               return (int)ddlMergeSource.SelectedValue;
            }

            return -1;
        }

        private string SelectedSourceFilename(bool nameonly)
        {
            DataTable dt = (DataTable)ddlMergeSource.DataSource;

            if (dt != null && ddlMergeSource.SelectedValue != null)
            {
                
                // Builds a filter such as "id=5" when the selected value is 5.
                DataRow[] rows = dt.Select("id=" + ddlMergeSource.SelectedValue.ToString());
                // A result is given only when exactly one row matches and both the name and the
                // location are present.
                if (rows.Length == 1 && !rows[0].IsNull("file_name") && !rows[0].IsNull("File_Location"))
                {
                    // These three names give an empty result, so Start is never enabled for such a
                    // source.
                    if(
                        rows[0]["file_name"].ToString()== "htxfer.mdb" || 
                        rows[0]["file_name"].ToString()== "ETF4" || 
                        rows[0]["file_name"].ToString()== "XML") 
                    {
                        return string.Empty;
                    }
                    else
                    {
                        // The location and name are joined with no separator added, so "C:\data\"
                        // + "x.txt" works only when the location already ends in a backslash.
                        if (nameonly)
                           return rows[0]["file_name"].ToString();
                        else
                           return rows[0]["File_Location"].ToString() + rows[0]["file_name"].ToString();
                    }


                }
               
            }

            return string.Empty;
        }

        /// <summary>
        /// Resets the status box, shows the selected file path and enables Start only when that
        /// file exists.
        /// </summary>
        private void UpdateFileAvailablityUI()
        {
            string source_selected_file = "";

            source_selected_file = SelectedSourceFilename(false);

            ClearStatusInfo();
         

            //UPDATE STATUS INFO
            if (source_selected_file != string.Empty)
            {
                this.Cursor = Cursors.AppStarting;

                this.lblSourcePath.Text = source_selected_file;

                //File exists check and update button access
                this.btnStart.Enabled = CheckPathForSourceFile(source_selected_file);

                if (this.btnStart.Enabled)
                { AppendStatusInfo("Ready."); }
                else
                { AppendStatusInfo("Not found."); }

               
                this.Cursor = Cursors.Arrow;
            }
            else
            {
                // With no usable file, the path label is emptied and Start is disabled.
                this.lblSourcePath.Text = "";
                this.btnStart.Enabled = false;
            }

        }

        #endregion

        #region -CONFIGURATION FILE-

        private void LoadConfigurationOptions()
        {
            // Reload reads the persisted user settings again, dropping any values changed in
            // memory but not saved.
            Settings.Default.Reload();

            this.txtFacilityName.Text = Settings.Default.FacilityName;
            this.txtUsername.Text = Settings.Default.UserName;
            this.txtHTWebUrl.Text = Settings.Default.MCWSUrl;
        }

        private void SaveConfigurationOptions()
        {
            Settings.Default.FacilityName = this.txtFacilityName.Text;
            Settings.Default.UserName = this.txtUsername.Text;
            Settings.Default.MCWSUrl = this.txtHTWebUrl.Text;

    
            // Until Save is called, the assignments above live only in memory.
            Settings.Default.Save();
        }
        #endregion 

        #region -STATUS TEXTBOX-

        private void ClearStatusInfo()
        {
            this.txtStatusInfo.Text = string.Empty;
        }

        private void AppendStatusInfo(string message)
        {
            // The whole text is reassigned, then the caret is moved to the end and scrolled into
            // view, so the newest line stays visible.
            this.txtStatusInfo.Text = this.txtStatusInfo.Text + message + Environment.NewLine;

            this.txtStatusInfo.SelectionStart = this.txtStatusInfo.Text.Length - 1;
            this.txtStatusInfo.SelectionLength = 0;

            this.txtStatusInfo.ScrollToCaret();
        }
        #endregion

        #region -FILE OPERATIONS-

        private bool CheckPathForSourceFile(string file_path_and_name)
        {
            bool found = false;

            // This line appears after UpdateFileAvailablityUI has already cleared the box, so it
            // stays until the next clear.
            AppendStatusInfo("Checking for file...");
         
            //VALIDATION
            try
            {

                // The file is treated as available only when File.Exists returns true; an
                // exception is reported and also counts as not found.
                found = File.Exists(file_path_and_name);
             

            }
            catch (Exception err)
            {
                AppendStatusInfo("Could not find: " + file_path_and_name + "\n" + err.Message);
            }

            return found;

        }

       #endregion

        #region -helpers-
      
        /// <summary>
        /// Clicking the path label enables Start without any existence check, then opens the file's
        /// folder; an empty label is ignored.
        /// </summary>
        private void lblSourcePath_Click(object sender, EventArgs e)
        {
            if (this.lblSourcePath.Text.Trim() == string.Empty)
                return;
            this.btnStart.Enabled = true;
            // For "C:\data\x.txt" GetDirectoryName gives "C:\data".
            CommonFunctions.SafeBrowsePath(Path.GetDirectoryName(this.lblSourcePath.Text));
        }

        #region -StringConversion-
        /// <summary>
        /// Turns a batch status code and the server's extra text into a message; a code not listed
        /// returns an empty string. Codes 90, 97, 98 and 99 are matched as literals, next to the
        /// named enum members.
        /// </summary>
        private string CreateUserTextFromBatchStatusResult(int bs, string OtherMessage)
        {
            string StatusMessage = "";

            switch (bs)
            {

                case (int)MergeCompanionLib.BatchStatusType.bs_interface_error:

                    StatusMessage = "bad connections:  " + OtherMessage;
                    break;

                case 99:

                    StatusMessage = "error occurred:  " + OtherMessage;
                    break;

                case 97: // another merge for this facility is already running 

                    StatusMessage = "Another user at your facility is currently merging.  " + OtherMessage;
                    break;

                case 90:

                    StatusMessage = "Ready to merge.";
                    break;    
          
         
                case 98:

                    StatusMessage = "Merge in progress.";
                    break;

                case (int)MergeCompanionLib.BatchStatusType.bs_success:

                    StatusMessage = "Merge Completed Successfully!";
                    break;

                case (int)MergeCompanionLib.BatchStatusType.bs_nothing_to_merge:

                    StatusMessage = "No data to merge!  " + OtherMessage;

                    break;


                case (int)MergeCompanionLib.BatchStatusType.bs_unknown_codes:

                    StatusMessage = "Unknown codes exist  " + OtherMessage;
                    break;


                case (int)MergeCompanionLib.BatchStatusType.bs_critical_error:

                    StatusMessage = "aborted because of internal error  " + OtherMessage;
                    break;


                case (int)MergeCompanionLib.BatchStatusType.bs_partial_success:

                    StatusMessage = "Some records must be manually resolved in this batch. ";
                  

                    // Partial success adds a second line naming the facility from the form and
                    // does not use OtherMessage.
                    StatusMessage = StatusMessage + Environment.NewLine + "Login in to HITRACK and go to the merge screen for " + 
                        this.txtFacilityName.Text + " to finish work on these records. ";

                    break;


            }

            return StatusMessage;

        }
        #endregion 

        #region -Encryption-

        // USER PASSWORD FACE ENCRYPTION
        private byte[] zencrypt(string s)
        {
            //SHARED PRIVATE KEY (placeholder values, must match the server):
            byte[] key = { 0x11, 0x22, 0x33, 0x44, 0x55, 0x66, 0x77, 0x88 };   //64-BIT ONLY
            // The key and IV are 8 bytes each, the block size of DES.
            byte[] iv = { 0x21, 0x32, 0x43, 0x54, 0x65, 0x76, 0x87, 0x98 };

            // A DESCryptoServiceProvider uses CBC mode and PKCS7 padding by default, and that is
            // the format the server must decrypt.
            System.Security.Cryptography.DESCryptoServiceProvider descsp = new System.Security.Cryptography.DESCryptoServiceProvider();
            System.Security.Cryptography.ICryptoTransform icrypt = descsp.CreateEncryptor(key, iv);
            System.Text.ASCIIEncoding asc = new System.Text.ASCIIEncoding();
            // ASCII gives one byte per character, so s.Length matches the byte count; non-ASCII
            // characters become '?'. With padding the output grows to the next multiple of 8
            // bytes: 5 characters give 8 bytes and 8 characters give 16.
            byte[] result = icrypt.TransformFinalBlock(asc.GetBytes(s), 0, s.Length);

            return result;
        }


        //RETRIEVE FROM LOGIN FORM USER PASSWORD AND CONVERT
        private byte[] user_cara(string s)
        {
            // Both UploadFile and ProcessFileAsync receive the password through this call, so they
            // get the same encrypted form.
            return zencrypt(s);
        }
        #endregion 

        //MAKES OUTLINE COLOR
        private void MainPanelPaintHandler(Object sender, PaintEventArgs pe)
        {
            // Panel1 has a padding of 5, which matches this thickness, so the group boxes sit
            // inside the border.
            int linenthickness = 5;

            Color pc = Color.White;

            Rectangle marginrect = new Rectangle(new Point(0, 0), this.panel1.Size);

            // Redrawn on each Paint as a white border on all four sides of panel1's full area.
            ControlPaint.DrawBorder(pe.Graphics, marginrect, pc, linenthickness, ButtonBorderStyle.Solid, //left
                    pc, linenthickness, ButtonBorderStyle.Solid, //top
                    pc, linenthickness, ButtonBorderStyle.Solid,
                    pc, linenthickness, ButtonBorderStyle.Solid); //bottom

        }

                #endregion //end helpers





    }
}

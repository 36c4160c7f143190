/*
 * A Windows Forms user control for running ad-hoc SQL against the session's database and showing,
 * saving and reusing the results. The constructor copies the session connection string into the
 * Connect box but keeps any password part aside in ConnectionPassword, and Execute appends it
 * again when the box has none. Each query runs inside a transaction that is rolled back while
 * Read-Only is checked and committed otherwise. Results are held in dsResults, which feeds the
 * grid, both save buttons and GetAllBabyIDs. Each query that succeeds is appended to QueryQueue,
 * which the up and down buttons step through using the 1-based cursor SelectedQueueValue.
 */
using System;
using System.Collections;
using System.Windows.Forms;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls {
    public partial class DataUtilityCtl : System.Windows.Forms.UserControl {
        public DataUtilityCtl() {
            InitializeComponent();
            // Mono's DataGrid throws in OnLeave when it has no data source to end the edit on.
            dgResults.DataSource = new DataTable();
            this.Resize += new EventHandler(DataUtilityCtl_Resize);

            // The Close, Execute, save, Clear and Paste buttons use the shared styling, while the
            // two queue arrows get this class's own template with its drawn border.
            CommonFunctions.ApplyButtonTemplate(ref btnClose);
            CommonFunctions.ApplyButtonTemplate(ref btnExecute);
            CommonFunctions.ApplyButtonTemplate(ref btnSaveResults);
            CommonFunctions.ApplyButtonTemplate(ref btnSaveCSV);
            CommonFunctions.ApplyButtonTemplate(ref btnClear);
            CommonFunctions.ApplyButtonTemplate(ref btnPaste);
            this.ApplyButtonTemplate(ref btnQueueUp);
            this.ApplyButtonTemplate(ref btnQueueDown);
            // The queue arrows stay off until the first query succeeds, so the initial cursor
            // value of -1 is never used as an index.
            btnQueueDown.Enabled = false;
            btnQueueUp.Enabled = false;

            txtConnectString.Text = MainForm.Session.DataConnection.ConnectString;

            // Detach password from connection string
            int i = txtConnectString.Text.ToUpper().IndexOf("PASSWORD");
            if(i == -1) return;
            int j = txtConnectString.Text.IndexOf(';',i);
            // Including the ';' in the cut keeps the remaining pairs separated. For
            // "Server=s;Password=p;Database=d", i points at "Password", j ends up just past its
            // ';', "Password=p;" is saved and "Server=s;Database=d" is shown. If the password pair
            // comes last, it is cut up to the end of the string.
            if(j == -1) j = txtConnectString.Text.Length;
            else j++;
            ConnectionPassword = txtConnectString.Text.Substring(i, j - i);
            txtConnectString.Text = txtConnectString.Text.Remove(i, j - i);
        }

        public void EnableExecuteButton() {
            btnExecute.Enabled = true;
        }

        public bool ExecuteIsEnabled() {
            return btnExecute.Enabled;
        }
        #region Methods    
        /// <summary>
        /// Applies HI*TRACK button styling.
        /// </summary>
        /// <param name="HTButton">The button to apply the template to.</param>
        private void ApplyButtonTemplate(ref System.Windows.Forms.Button HTButton) {
            // The height is fixed at 20, and the paint handler draws the border after the button's
            // own painting on every repaint.
            HTButton.Paint += new System.Windows.Forms.PaintEventHandler(this.HTButtonPaintHandler);
            HTButton.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.buttoncolor);
            HTButton.Height = 20;
            HTButton.ForeColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridtext);
        }

        /// <summary>
        /// Called when the OS needs to paint a HI*TRACK button.  Handles drawing the border.
        /// </summary>
        /// <param name="sender">The button object.</param>
        /// <param name="pe">Paint parameters.</param>
        private void HTButtonPaintHandler(object sender, System.Windows.Forms.PaintEventArgs pe) {
            System.Windows.Forms.Button B = (System.Windows.Forms.Button)sender;
            int width = 2;
            System.Drawing.Color borderColor = System.Drawing.Color.Black;
            // The rectangle starts at (0,0) in the button's own coordinates and covers its whole
            // size, so the 2-pixel black border lies along the inside of each edge.
            System.Drawing.Rectangle rect = new System.Drawing.Rectangle(new System.Drawing.Point(0, 0), B.Size);

            System.Windows.Forms.ControlPaint.DrawBorder(pe.Graphics, rect, borderColor, width, ButtonBorderStyle.Solid, borderColor, width, ButtonBorderStyle.Solid, borderColor, width, ButtonBorderStyle.Solid, borderColor, width, ButtonBorderStyle.Solid);
        }

        private void DataUtilityCtl_Resize(object sender, EventArgs e) {
            // The query box starts at x=128, leaving the left column for Read-Only, timeout,
            // Execute and the queue arrows. The results take whatever height lies between the two
            // panels: at 424 high, with a 120 top and a 32 bottom, that gives 272.
            pnlQuery.Location = new System.Drawing.Point(128, 0);
            pnlQuery.Width = this.Width - 128;            
            pnlResults.Location = new System.Drawing.Point(0, pnlTop.Height);
            pnlResults.Width = this.Width;
            pnlResults.Height = this.Height - pnlTop.Height - pnlBottom.Height;
        }

        private void btnExecute_Click(object sender, System.EventArgs e) {
            System.Guid g;
            // Text that parses as a 36-character GUID makes the control first show the timestamp
            // date taken from it. A parse failure is ignored, and the text is still run as SQL
            // below.
            if (txtQuery.Text.Trim().Length == 36) {
                try {
                    g = new System.Guid(txtQuery.Text.Trim());
                    MessageBox.Show(CommonFunctions.GetDateFromTimeStampGuid(g).ToShortDateString() + " " + CommonFunctions.GetDateFromTimeStampGuid(g).ToLongTimeString());
                }
                catch { }
            }

            MainForm.ShowUserWaitUI(true);
            txtQuery.Text = txtQuery.Text.Trim();
            // Results are reset before running, so after a failure the grid and both save buttons
            // work on an empty DataSet.
            dsResults = new DataSet();
            dgResults.DataSource = new DataTable();
            dgResults.Invalidate();

            SqlTransaction t = null;
            try {
                string ConnString = txtConnectString.Text;
                // The saved password pair is added back only when the user hasn't typed a password
                // into the Connect box.
                if(txtConnectString.Text.ToUpper().IndexOf("PASSWORD") == -1) ConnString += ";" + ConnectionPassword;
                SqlConnection myCon = new SqlConnection(ConnString);
                SqlDataAdapter myDA = new SqlDataAdapter();
                SqlCommand myCmd = new SqlCommand();
                myCmd.CommandType = CommandType.Text;
                myCmd.CommandText = ParseQueryText(txtQuery.Text);
                myCon.Open();
                myCmd.Connection = myCon;
                myDA.SelectCommand = myCmd;

                long ret = 0;
                pnlResults.Text = "Results:";
                // A timeout that isn't numeric throws here and is reported by the catch below.
                myCmd.CommandTimeout = Convert.ToInt32(txtTimeout.Text);
                t = myCon.BeginTransaction(IsolationLevel.ReadUncommitted, "HTDataUtilTrans");
                myCmd.Transaction = t;

                // Only text that starts with "delete" or "update" is run as a non-query with a row
                // count. All other text, including inserts, goes through the adapter's Fill.
                if(txtQuery.Text.ToLower().StartsWith("delete") ||
                   txtQuery.Text.ToLower().StartsWith("update")) {
                    ret = myCmd.ExecuteNonQuery();
                    MainForm.ShowUserWaitUI(false);
                    MessageBox.Show(ret.ToString() + " rows affected." + ReadOnlyWarning(),"HI*TRACK");
                }
                else {
                    myDA.Fill(dsResults);
                    MainForm.ShowUserWaitUI(false);
                    if(dsResults.Tables.Count == 0) {
                        MainForm.htNav.MainForm.frmRightDocked.BabyBasketAllowAddingAll = false;
                        MessageBox.Show("Your query executed successfully.  No data information was returned from the database." + ReadOnlyWarning(), "HI*TRACK");
                    }
                    else {
                        // Several result tables bind the whole DataSet so the grid can browse each
                        // one. A single table binds directly, and the row count shown is always
                        // that of the first table.
                        dgResults.DataSource = (dsResults.Tables.Count > 1) ? dsResults : (object)dsResults.Tables[0];
                        pnlResults.Text = "Results: " + dsResults.Tables[0].Rows.Count.ToString() + " rows";
                        if(dsResults.Tables.Count > 1)
                            pnlResults.Text += " in first table (" + dsResults.Tables.Count.ToString() + " tables returned)";
                        dgResults.Invalidate();
                    }
                }

                // Unchecking Read-Only disables Execute, so the commit branch runs only after
                // EnableExecuteButton has been called while the box is unchecked.
                if(cbReadOnly.Checked) {
                    t.Rollback("HTDataUtilTrans");
                }
                else {
                    t.Commit();
                }
                t = null;

                QueryQueue.Add(txtQuery.Text);
                // The cursor is set to Count, which points at the query just added. Up is enabled
                // only when there is an earlier entry to go back to.
                SelectedQueueValue = QueryQueue.Count;
                btnQueueUp.Enabled = (QueryQueue.Count > 1);
                btnQueueDown.Enabled = false;

                myCmd = null;
                myCon.Close();
                myCon = null;
                MainForm.ShowUserWaitUI(false);
                MainForm.htNav.MainForm.frmRightDocked.BabyBasketAllowAddingAll = true;
                try { dgResults.Focus(); }
                catch { }
            }
            catch(Exception ex) {
                // The transaction is cleared after it completes, so only a failure before commit
                // or rollback is rolled back here, and any error from that rollback is ignored.
                if(t != null) { try { t.Rollback("HTDataUtilTrans"); } catch { } } 
                MainForm.ShowUserWaitUI(false);
                MainForm.htNav.MainForm.frmRightDocked.BabyBasketAllowAddingAll = false;
                MessageBox.Show("An error occurred when processing your query.\n\nThe error message is:\n\n" + ex, "HI*TRACK");
            }
            // This runs whether or not the query succeeded, for any query text that mentions
            // "basket".
            if(txtQuery.Text.ToLower().Contains("basket")) {
                try {
                    MainForm.htNav.MainForm.frmRightDocked.RefreshBabyBasketUI();
                }
                catch(Exception) { }
            }
        }

        private string ReadOnlyWarning() {
            if(cbReadOnly.Checked) return "\n(Read-only mode)";
            else return "";
        }

        private string ParseQueryText(string q) {
            // Each token is replaced by the quoted Id from the current session, so "where baby_id
            // = @#baby_id" becomes "where baby_id = '<id>'". A Replace is done only while some
            // "@#" text is still present.
            if(q.IndexOf("@#") > -1) q = q.Replace("@#facility_id","'" + MainForm.Session.Facility.Id.ToString() + "'");
            if(q.IndexOf("@#") > -1) q = q.Replace("@#baby_id","'" + MainForm.Session.Baby.Id.ToString() + "'");
            if(q.IndexOf("@#") > -1) q = q.Replace("@#user_id","'" + MainForm.Session.User.Id.ToString() + "'");
            return q;
        }

        private void btnClose_Click(object sender, System.EventArgs e) {
            this.Visible = false;
        }

        private void btnSaveResults_Click(object sender, System.EventArgs e) {
            saveFileDialog1.DefaultExt = "xml";
            saveFileDialog1.Filter = "XML files|*.xml|All files|*.*";
            saveFileDialog1.Title = "Save As XML File";

            if(saveFileDialog1.ShowDialog() == DialogResult.OK)
                dsResults.WriteXml(saveFileDialog1.FileName);
            // Clearing the file name stops the next save dialog from offering the previous file.
            saveFileDialog1.FileName = "";
        }

        private void cbReadOnly_CheckedChanged(object sender, EventArgs e) {
            if(!cbReadOnly.Checked) {
                btnExecute.Enabled = false;
            }
            else {
                btnExecute.Enabled = true;
            }
        }

        /// <summary>
        /// SelectedQueueValue is 1-based, and the entry shown is QueryQueue[SelectedQueueValue -
        /// 1]. With three queries it starts at 3; going Up shows index 1 and then index 0, and
        /// reaching 1 disables Up.
        /// </summary>
        private void btnQueueUp_Click(object sender, System.EventArgs e) {
            if(SelectedQueueValue == 0) {
                btnQueueUp.Enabled = false;
                return;
            }
            btnQueueDown.Enabled = true;
            SelectedQueueValue--;
            txtQuery.Text = QueryQueue[SelectedQueueValue - 1].ToString();
            if(SelectedQueueValue == 1) btnQueueUp.Enabled = false;
        }

        private void btnQueueDown_Click(object sender, System.EventArgs e) {
            // This mirrors the Up handler: Down disables itself once the cursor reaches Count, the
            // newest entry.
            if(SelectedQueueValue == QueryQueue.Count) {
                btnQueueDown.Enabled = false;
                return;
            }
            btnQueueUp.Enabled = true;
            SelectedQueueValue++;
            txtQuery.Text = QueryQueue[SelectedQueueValue - 1].ToString();
            if(SelectedQueueValue == QueryQueue.Count) btnQueueDown.Enabled = false;
        }

        private void btnSaveCSV_Click(object sender, EventArgs e) {
            // The header choice is made before the file dialog, so cancelling the dialog after
            // that writes nothing.
            bool useheaders = false;

            if(MessageBox.Show("Include Column Headers in File?", "CSV Format", MessageBoxButtons.YesNo) == DialogResult.Yes)
                useheaders = true;
            
            saveFileDialog1.DefaultExt = "csv";
            saveFileDialog1.Filter = "CSV files|*.csv|All files|*.*";
            saveFileDialog1.Title = "Save As Comma Seperated Values";

            if(saveFileDialog1.ShowDialog() == DialogResult.OK)
                HiTrack_4.BusinessLayer.Common.WriteDataSetToCSV(ref dsResults, saveFileDialog1.FileName, "", useheaders);
            saveFileDialog1.FileName = "";
        }

        private bool IsReadOnlyQuery(String sql_text) {
            // Line breaks and tabs become spaces before splitting, so a keyword matches only as a
            // whole space-separated token. "UPDATED" or "(DELETE" won't match.
            sql_text = sql_text.ToUpper();
            sql_text = sql_text.Replace("\n", " ");
            sql_text = sql_text.Replace("\t", " ");
            sql_text = sql_text.Replace("\r", " ");
            sql_text = sql_text.Replace("\n\r", " ");

            ArrayList stringList = new ArrayList();
            stringList.AddRange(sql_text.Split(' '));

            if(StringArrayContainsDML(stringList)) return false;
            return true;
        }

        private bool StringArrayContainsDML(ArrayList list) {
            if(list.Contains("UPDATE") || list.Contains("INSERT") || list.Contains("DELETE") || list.Contains("EXECUTE") || list.Contains("EXEC") || list.Contains("EXECUTE")) return true;
            return false;
        }

        private void btnClear_Click(object sender, EventArgs e) {
            // Clicking Clear on an empty box raises the length limit, so clicking twice allows up
            // to 80000 characters.
            if(txtQuery.Text == "") {
                // Turn on increased limit if user hits clear twice.
                txtQuery.MaxLength = 80000;
            }
            txtQuery.Text = "";
        }

        private void btnPaste_Click(object sender, EventArgs e) {
            try {
                // Clipboard text of 8000 characters or more is refused. Clipboard errors are
                // ignored.
                if(Clipboard.ContainsText() && Clipboard.GetText(System.Windows.Forms.TextDataFormat.Text).Length < 8000) {
                    txtQuery.Text = "";
                    txtQuery.Text = Clipboard.GetText(System.Windows.Forms.TextDataFormat.Text);
                }
                else {
                    MessageBox.Show("Nothing to Paste (or text too long).");
                }
            }
            catch(Exception) { }
        }

        private void DataUtilityCtl_Enter(object sender, EventArgs e) {
            // While the control has focus, Escape triggers Close, which only hides the control,
            // and Enter is not bound to any button. Leave clears both again.
            if(this.ParentForm != null) {
                this.ParentForm.AcceptButton = null;
                this.ParentForm.CancelButton = btnClose;
            }
        }
        private void DataUtilityCtl_Leave(object sender, EventArgs e) {
            if(this.ParentForm != null) {
                this.ParentForm.AcceptButton = null;
                this.ParentForm.CancelButton = null;
            }
        }

        /// <summary>
        /// Only the first result table is read. It looks for a "baby_id" column, then for "id", and
        /// returns null if there is no data or neither column exists. Every value must parse as a
        /// Guid, or the constructor throws.
        /// </summary>
        public ArrayList GetAllBabyIDs() {
            if(dsResults == null || dsResults.Tables.Count == 0) return null;
            DataTable dtData = dsResults.Tables[0];
            string key = "baby_id";
            if(!dtData.Columns.Contains(key)) {
                // try a column called "id"
                key = "id";
            }
            if(!dtData.Columns.Contains(key)) {
                // no column was found
                return null;
            }
            ArrayList ids = null;
            ids = new ArrayList(dtData.Rows.Count);
            for(int n = 0; n < dtData.Rows.Count; n++) ids.Add(new Guid(dtData.Rows[n][key].ToString()));
            return ids;
        }
        #endregion Methods
    }
}

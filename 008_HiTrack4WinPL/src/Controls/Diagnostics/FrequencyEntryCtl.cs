/*
 * Holds one row of hearing-test input: a threshold value, a response type picked from a bound
 * table, and a masked flag. Callers bind the response list with BindDDL before Bind or Reset,
 * because both select by index into that list. IsReadyToSave checks the typed value as an integer,
 * either against a percent range or against a dB HL range in steps of 5, and appends each problem
 * to the caller's message string. A change to Enabled clears the row through Reset, except while
 * the top-level control is disabled.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data;

namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
    public class FrequencyEntryCtl : System.Windows.Forms.UserControl
    {
        public System.Windows.Forms.TextBox txtDbnhl;
        public System.Windows.Forms.ComboBox ddlResponse;
        /// <summary>
        /// Chooses the rule in IsReadyToSave: when true, the value must fall in 0 to 100; when
        /// false, it must be a multiple of 5 within -10 to 120.
        /// </summary>
        bool bIsPercentType = false;
        /// <summary>
        /// The last Enabled state the EnabledChanged handler acted on, so that a repeated report of
        /// the same state does not clear the row again.
        /// </summary>
        bool wasEnabled = true;
        public System.Windows.Forms.CheckBox cbMasked;

        private System.ComponentModel.Container components = null;

        public FrequencyEntryCtl()
        {
            InitializeComponent();
            this.EnabledChanged += new EventHandler(this.FrequencyEntryCtl_EnabledChanged);
        }

        public void BindDDL(DataTable Response_Types)
        {
            // Rows of Response_Types need "code" and "description" columns, and Bind casts
            // SelectedValue to Guid, so code must hold Guids.
            this.ddlResponse.ValueMember = "code";
            this.ddlResponse.DisplayMember = "description";
            this.ddlResponse.DataSource = Response_Types;
        }

        public void Bind(string Dbnhl, string Response, bool Masked)
        {
            bool BoundCorrectly = false;
            Guid Response_TypeCode = Guid.Empty;

            this.txtDbnhl.Text = Dbnhl;
            this.cbMasked.Checked = Masked;

            if (Response != String.Empty)
            {
                try
                {
                    // If parsing fails, the catch reports the error and Response_TypeCode stays
                    // Guid.Empty, so the loop below searches for Guid.Empty.
                    Response_TypeCode = new Guid(Response);
                }
                catch (Exception ex)
                {
                    MessageBox.Show(Response.ToString() + " could not be converted to a Guid.\n\n" + ex.ToString());
                }

                // Each item is selected in turn until its value matches. If none matches, the last
                // item stays selected and the warning below is shown.
                for (int i = 0; i < ddlResponse.Items.Count; i++)
                {
                    this.ddlResponse.SelectedIndex = i;
                    if ((Guid)ddlResponse.SelectedValue == Response_TypeCode)
                    {
                        BoundCorrectly = true;
                        break;
                    }
                }

                if (!BoundCorrectly)
                {
                    MessageBox.Show("The Response DDL did not bind correctly - probably because a Guid was passed in that was not in the list of values.\n\nExecution will continue.", "FrequencyEntryCtl:Bind()");
                }
            }
            else
                this.ddlResponse.SelectedIndex = 0;
        }

        public void Reset()
        {
            // Setting index 0 throws on an empty list, so BindDDL must have supplied at least one
            // row.
            this.ddlResponse.SelectedIndex = 0;
            this.txtDbnhl.Text = "";
            this.cbMasked.Checked = false;
        }

        public bool IsEmpty()
        {
            // Only the typed text and the masked flag are checked; the response selection never
            // makes the row count as non-empty.
            if (txtDbnhl.Text.Length == 0 && !cbMasked.Checked)
                return true;
            return false;
        }

        public bool IsReadyToSave(ref string Message)
        {
            bool readyToSave = true;

            // Validation runs while the control is enabled, or while it is disabled but still
            // holds input. A disabled, empty row passes with no message.
            if (!IsEmpty() || this.Enabled)
            {
                try
                {
                    // Convert.ToInt16 throws for empty text, non-digits, or values outside -32768
                    // to 32767, and each of these reaches the catch as "not an integer".
                    int convertedDbHL = Convert.ToInt16(this.txtDbnhl.Text);

                    if (this.bIsPercentType)
                    {
                        if (convertedDbHL < 0 || convertedDbHL > 100)
                        {
                            readyToSave = false;
                            Message = Message + "  Percent value must be between 0 and 100.";
                        }
                    }
                    else
                    {
                        // Divisibility is tested before range. So "123" reports only the
                        // divisibility message, "125" reports the range message, and "25" passes.
                        if (convertedDbHL % 5 != 0)
                        {
                            readyToSave = false;
                            Message = Message + "  dB HL value must be evenly divisible by 5.";
                        }
                        else if (convertedDbHL < -10 || convertedDbHL > 120)
                        {
                            readyToSave = false;
                            Message = Message + "  dB HL value is not in the correct range (-10 to 120).";
                        }
                    }
                }
                catch
                {
                    readyToSave = false;
                    Message = Message + "  dB HL value is not an integer number.";
                }
            }
            return readyToSave;
        }

        /// <summary> 
        /// Clean up any resources being used.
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

        public string CurrentResponseText { get { return this.ddlResponse.Text; } }

        public bool IsPercentType
        {
            get { return this.bIsPercentType; }
            set { this.bIsPercentType = value; }
        }

        #region Component Designer generated code
        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.txtDbnhl = new System.Windows.Forms.TextBox();
            this.ddlResponse = new System.Windows.Forms.ComboBox();
            this.cbMasked = new System.Windows.Forms.CheckBox();
            this.SuspendLayout();
            // 
            // txtDbnhl
            // 
            this.txtDbnhl.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtDbnhl.Location = new System.Drawing.Point(0, 1);
            this.txtDbnhl.MaxLength = 4;
            this.txtDbnhl.Name = "txtDbnhl";
            this.txtDbnhl.Size = new System.Drawing.Size(48, 22);
            this.txtDbnhl.TabIndex = 0;
            this.txtDbnhl.Text = "";
            // 
            // ddlResponse
            // 
            this.ddlResponse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlResponse.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlResponse.Location = new System.Drawing.Point(64, 0);
            this.ddlResponse.Name = "ddlResponse";
            this.ddlResponse.Size = new System.Drawing.Size(121, 24);
            this.ddlResponse.TabIndex = 1;
            // 
            // cbMasked
            // 
            this.cbMasked.Location = new System.Drawing.Point(216, 0);
            this.cbMasked.Name = "cbMasked";
            this.cbMasked.Size = new System.Drawing.Size(16, 24);
            this.cbMasked.TabIndex = 2;
            // 
            // FrequencyEntryCtl
            // 
            this.Controls.Add(this.cbMasked);
            this.Controls.Add(this.ddlResponse);
            this.Controls.Add(this.txtDbnhl);
            this.Name = "FrequencyEntryCtl";
            this.Size = new System.Drawing.Size(248, 24);
            this.ResumeLayout(false);

        }
        #endregion

        private void FrequencyEntryCtl_EnabledChanged(object sender, EventArgs e)
        {
            // A change to Enabled, whether enabling or disabling, clears the entered value and
            // the masked flag and selects the first response type. Mono disables (and then
            // enables) every open form while a dialog is shown: that change keeps the entry.
            if ((TopLevelControl != null && !TopLevelControl.Enabled) || Enabled == wasEnabled) return;
            wasEnabled = Enabled;
            this.Reset();
        }
    }
}

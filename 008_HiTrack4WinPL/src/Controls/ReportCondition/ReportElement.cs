/*
 * Lets a user build one report filter condition: a field from a list shared by every instance, an
 * operator that suits that field's type, and the value or values typed into the panel for that
 * type. The four value panels sit at the same spot, and ShowValue shows one by giving it a width
 * while the others stay at zero. initializeVariables must run before any selection change, because
 * it fills ddlElements and creates dtOperator, which both selection handlers use. Reading Element
 * turns the current entries into a FilterElement, or null; setting it only stores an element,
 * which update later pushes back into the controls through the same handlers a user's clicks would
 * fire.
 */
namespace HiTrack_4_Win_PL.Controls.ReportCondition
{
    using System;
    using System.Collections;
    using System.ComponentModel;
    using System.Data;
    using System.Drawing;
    using System.Windows.Forms;

    /// <summary>
    /// A single filter condition row: field, operator and value(s).
    /// </summary>
    public class ReportElement : System.Windows.Forms.UserControl
    {
        /// <summary>
        /// panelNumber, panelString, panelDate and panelDDL are all placed at (376,0). Which one
        /// shows is decided by its Width, not by Visible.
        /// </summary>
        private System.Windows.Forms.Panel panelNumber;

        private System.Windows.Forms.Label lblMin;
        private System.Windows.Forms.Label lblMax;
        private System.Windows.Forms.TextBox txtMinNumber;
        private System.Windows.Forms.TextBox txtMaxNumber;
        private System.Windows.Forms.ComboBox ddlElements;
        private System.Windows.Forms.ComboBox ddlOperators;
        private System.Windows.Forms.Panel panelString;
        private System.Windows.Forms.Label lblStart;
        private System.Windows.Forms.Label lblEnd;
        private System.Windows.Forms.TextBox txtStartString;
        private System.Windows.Forms.TextBox txtEndString;
        private System.Windows.Forms.Panel panelDate;
        private System.Windows.Forms.Label lblStartDate;
        private System.Windows.Forms.Label lblEndDate;
        private System.Windows.Forms.Panel panelDDL;
        private System.Windows.Forms.ComboBox ddlChoices;
        /// <summary>
        /// Holds text/value operator pairs for the chosen field. The same table object is cleared,
        /// refilled and bound to ddlOperators on every field change. It is created in
        /// initializeVariables.
        /// </summary>
        private System.Data.DataTable dtOperator;
        private System.Windows.Forms.DateTimePicker calStartDate;
        private System.Windows.Forms.DateTimePicker calEndDate;
        /// <summary>
        /// Static, so every ReportElement shares it. It is filled only when still null, from the
        /// first report passed to initializeVariables; later reports leave it unchanged. Entry n
        /// matches ddlElements index n+1 because of the blank first item.
        /// </summary>
        public static System.Collections.ArrayList m_Elements;
        private System.Windows.Forms.Label label1;

        /// <summary>
        /// Element stored by the Element setter and shown by update; Clear sets it back to null.
        /// GUIToElement never reads it.
        /// </summary>
        private HiTrack_4_Reports.Reports.FilterElement m_CurElement;

        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.Container components = null;

        /// <summary>
        /// Constructor 
        /// </summary>
        public ReportElement()
        {
            // This call is required by the Windows.Forms Designer.
            InitializeComponent();
            // Must follow InitializeComponent, since the two pickers are created there.
            HiTrack_4_Win_PL.Common.CommonFunctions.ApplyCalendarTemplate(ref calStartDate);
            HiTrack_4_Win_PL.Common.CommonFunctions.ApplyCalendarTemplate(ref calEndDate);
        }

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

        #region Component Designer generated code
        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.ddlElements = new System.Windows.Forms.ComboBox();
            this.ddlOperators = new System.Windows.Forms.ComboBox();
            this.panelNumber = new System.Windows.Forms.Panel();
            this.txtMaxNumber = new System.Windows.Forms.TextBox();
            this.txtMinNumber = new System.Windows.Forms.TextBox();
            this.lblMax = new System.Windows.Forms.Label();
            this.lblMin = new System.Windows.Forms.Label();
            this.panelString = new System.Windows.Forms.Panel();
            this.txtEndString = new System.Windows.Forms.TextBox();
            this.txtStartString = new System.Windows.Forms.TextBox();
            this.lblEnd = new System.Windows.Forms.Label();
            this.lblStart = new System.Windows.Forms.Label();
            this.panelDate = new System.Windows.Forms.Panel();
            this.calEndDate = new System.Windows.Forms.DateTimePicker();
            this.calStartDate = new System.Windows.Forms.DateTimePicker();
            this.lblEndDate = new System.Windows.Forms.Label();
            this.lblStartDate = new System.Windows.Forms.Label();
            this.panelDDL = new System.Windows.Forms.Panel();
            this.ddlChoices = new System.Windows.Forms.ComboBox();
            this.label1 = new System.Windows.Forms.Label();
            this.panelNumber.SuspendLayout();
            this.panelString.SuspendLayout();
            this.panelDate.SuspendLayout();
            this.panelDDL.SuspendLayout();
            this.SuspendLayout();
            // 
            // ddlElements
            // 
            this.ddlElements.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlElements.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlElements.Location = new System.Drawing.Point(0, 0);
            this.ddlElements.Name = "ddlElements";
            this.ddlElements.Size = new System.Drawing.Size(216, 24);
            this.ddlElements.TabIndex = 0;
            this.ddlElements.SelectedIndexChanged += new System.EventHandler(this.ddlElements_SelectedIndexChanged);
            // 
            // ddlOperators
            // 
            this.ddlOperators.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlOperators.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlOperators.Location = new System.Drawing.Point(232, 0);
            this.ddlOperators.Name = "ddlOperators";
            this.ddlOperators.Size = new System.Drawing.Size(128, 24);
            this.ddlOperators.TabIndex = 1;
            this.ddlOperators.SelectedIndexChanged += new System.EventHandler(this.ddlOperators_SelectedIndexChanged);
            // 
            // panelNumber
            // 
            this.panelNumber.Controls.Add(this.txtMaxNumber);
            this.panelNumber.Controls.Add(this.txtMinNumber);
            this.panelNumber.Controls.Add(this.lblMax);
            this.panelNumber.Controls.Add(this.lblMin);
            this.panelNumber.Location = new System.Drawing.Point(376, 0);
            this.panelNumber.Name = "panelNumber";
            this.panelNumber.Size = new System.Drawing.Size(152, 56);
            this.panelNumber.TabIndex = 2;
            // 
            // txtMaxNumber
            // 
            this.txtMaxNumber.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.txtMaxNumber.Location = new System.Drawing.Point(40, 32);
            this.txtMaxNumber.Name = "txtMaxNumber";
            this.txtMaxNumber.Size = new System.Drawing.Size(104, 23);
            this.txtMaxNumber.TabIndex = 3;
            // 
            // txtMinNumber
            // 
            this.txtMinNumber.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.txtMinNumber.Location = new System.Drawing.Point(40, 0);
            this.txtMinNumber.Name = "txtMinNumber";
            this.txtMinNumber.Size = new System.Drawing.Size(104, 23);
            this.txtMinNumber.TabIndex = 2;
            // 
            // lblMax
            // 
            this.lblMax.AutoSize = true;
            this.lblMax.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblMax.Location = new System.Drawing.Point(0, 32);
            this.lblMax.Name = "lblMax";
            this.lblMax.Size = new System.Drawing.Size(41, 16);
            this.lblMax.TabIndex = 1;
            this.lblMax.Text = "Max:";
            this.lblMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblMin
            // 
            this.lblMin.AutoSize = true;
            this.lblMin.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblMin.Location = new System.Drawing.Point(0, 0);
            this.lblMin.Name = "lblMin";
            this.lblMin.Size = new System.Drawing.Size(38, 16);
            this.lblMin.TabIndex = 0;
            this.lblMin.Text = "Min:";
            this.lblMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // panelString
            // 
            this.panelString.Controls.Add(this.txtEndString);
            this.panelString.Controls.Add(this.txtStartString);
            this.panelString.Controls.Add(this.lblEnd);
            this.panelString.Controls.Add(this.lblStart);
            this.panelString.Location = new System.Drawing.Point(376, 0);
            this.panelString.Name = "panelString";
            this.panelString.Size = new System.Drawing.Size(168, 56);
            this.panelString.TabIndex = 3;
            // 
            // txtEndString
            // 
            this.txtEndString.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.txtEndString.Location = new System.Drawing.Point(40, 32);
            this.txtEndString.Name = "txtEndString";
            this.txtEndString.Size = new System.Drawing.Size(120, 22);
            this.txtEndString.TabIndex = 3;
            // 
            // txtStartString
            // 
            this.txtStartString.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.txtStartString.Location = new System.Drawing.Point(40, 0);
            this.txtStartString.Name = "txtStartString";
            this.txtStartString.Size = new System.Drawing.Size(120, 22);
            this.txtStartString.TabIndex = 2;
            // 
            // lblEnd
            // 
            this.lblEnd.AutoSize = true;
            this.lblEnd.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblEnd.Location = new System.Drawing.Point(8, 32);
            this.lblEnd.Name = "lblEnd";
            this.lblEnd.Size = new System.Drawing.Size(36, 16);
            this.lblEnd.TabIndex = 1;
            this.lblEnd.Text = "End:";
            this.lblEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblStart
            // 
            this.lblStart.AutoSize = true;
            this.lblStart.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblStart.Location = new System.Drawing.Point(0, 0);
            this.lblStart.Name = "lblStart";
            this.lblStart.Size = new System.Drawing.Size(42, 16);
            this.lblStart.TabIndex = 0;
            this.lblStart.Text = "Start:";
            this.lblStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // panelDate
            // 
            this.panelDate.Controls.Add(this.calEndDate);
            this.panelDate.Controls.Add(this.calStartDate);
            this.panelDate.Controls.Add(this.lblEndDate);
            this.panelDate.Controls.Add(this.lblStartDate);
            this.panelDate.Location = new System.Drawing.Point(376, 0);
            this.panelDate.Name = "panelDate";
            this.panelDate.Size = new System.Drawing.Size(192, 56);
            this.panelDate.TabIndex = 4;
            // 
            // calEndDate
            // 
            this.calEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.calEndDate.Location = new System.Drawing.Point(80, 32);
            this.calEndDate.Name = "calEndDate";
            this.calEndDate.Size = new System.Drawing.Size(114, 20);
            this.calEndDate.TabIndex = 3;
            // 
            // calStartDate
            // 
            this.calStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.calStartDate.Location = new System.Drawing.Point(80, 0);
            this.calStartDate.Name = "calStartDate";
            this.calStartDate.Size = new System.Drawing.Size(114, 20);
            this.calStartDate.TabIndex = 2;
            // 
            // lblEndDate
            // 
            this.lblEndDate.AutoSize = true;
            this.lblEndDate.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblEndDate.ForeColor = System.Drawing.Color.Black;
            this.lblEndDate.Location = new System.Drawing.Point(0, 32);
            this.lblEndDate.Name = "lblEndDate";
            this.lblEndDate.Size = new System.Drawing.Size(75, 16);
            this.lblEndDate.TabIndex = 1;
            this.lblEndDate.Text = "End Date:";
            this.lblEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblStartDate
            // 
            this.lblStartDate.AutoSize = true;
            this.lblStartDate.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblStartDate.Location = new System.Drawing.Point(0, 0);
            this.lblStartDate.Name = "lblStartDate";
            this.lblStartDate.Size = new System.Drawing.Size(81, 16);
            this.lblStartDate.TabIndex = 0;
            this.lblStartDate.Text = "Start Date:";
            this.lblStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // panelDDL
            // 
            this.panelDDL.Controls.Add(this.ddlChoices);
            this.panelDDL.Location = new System.Drawing.Point(376, 0);
            this.panelDDL.Name = "panelDDL";
            this.panelDDL.Size = new System.Drawing.Size(224, 24);
            this.panelDDL.TabIndex = 5;
            // 
            // ddlChoices
            // 
            this.ddlChoices.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlChoices.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlChoices.Location = new System.Drawing.Point(0, 0);
            this.ddlChoices.Name = "ddlChoices";
            this.ddlChoices.Size = new System.Drawing.Size(224, 24);
            this.ddlChoices.TabIndex = 0;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(18, 32);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(49, 16);
            this.label1.TabIndex = 6;
            this.label1.Text = "AND...";
            this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // ReportElement
            // 
            this.Controls.Add(this.label1);
            this.Controls.Add(this.panelDDL);
            this.Controls.Add(this.panelDate);
            this.Controls.Add(this.panelString);
            this.Controls.Add(this.panelNumber);
            this.Controls.Add(this.ddlOperators);
            this.Controls.Add(this.ddlElements);
            this.Name = "ReportElement";
            this.Size = new System.Drawing.Size(600, 56);
            this.panelNumber.ResumeLayout(false);
            this.panelNumber.PerformLayout();
            this.panelString.ResumeLayout(false);
            this.panelString.PerformLayout();
            this.panelDate.ResumeLayout(false);
            this.panelDate.PerformLayout();
            this.panelDDL.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion


        /// <summary>
        /// Setup the initial values of this UserControl
        /// </summary>
        /// <param name="MyReportObj">The report on which the filter elements are based.  Determines fields in the ddlElements combo box</param>
        public void initializeVariables(ref HiTrack_4_Reports.IReport MyReportObj) 
        {
            // if not already initialized
            if (m_Elements == null)
            {
                // 20 is only the starting capacity; the list grows if the report has more filter
                // elements.
                m_Elements = new ArrayList(20);
                initializeElements(ref MyReportObj);
            }
            
            // Setup the element container
            ddlElements.Items.Clear();
            // The blank first entry means "no field". Every lookup below subtracts one for it,
            // e.g. ddlElements index 3 reads m_Elements[2].
            ddlElements.Items.Add("");
         
            for(int i=0;i<m_Elements.Count;i++)
                 ddlElements.Items.Add(((HiTrack_4_Reports.Reports.FilterElement)m_Elements[i]).Name);

            // Starts with no value panel showing.
            HideValues();

            // Column names "text" and "value" must match the DisplayMember and ValueMember set in
            // ddlElements_SelectedIndexChanged.
            dtOperator = new System.Data.DataTable();
            dtOperator.Columns.Add("text",System.Type.GetType("System.String"));
            dtOperator.Columns.Add("value",System.Type.GetType("System.String"));
        }

        /// <summary>
        /// Initializes the list of elements
        /// </summary>
        /// <param name="MyReportObj">The report upon which the filter elements are based</param>
        public void initializeElements(ref HiTrack_4_Reports.IReport MyReportObj) 
        {
            // Copies each filter element's name, value name, type and choice source into a new
            // FilterElement. Operator and values are left unset; the user fills those later.
            long count = MyReportObj.FilterElementCount;
            HiTrack_4_Reports.Reports.FilterElement myFilterElement,newElement;

            for(int i=0;i<count;i++) 
            {
                myFilterElement = MyReportObj[i];
                newElement = new HiTrack_4_Reports.Reports.FilterElement();
                newElement.Name = myFilterElement.Name;
                newElement.ValueName = myFilterElement.ValueName;
                newElement.Type = myFilterElement.Type;
                newElement.Choices = myFilterElement.Choices;
                newElement.ChoicesTableName = myFilterElement.ChoicesTableName;
                newElement.ChoicesNameColumn = myFilterElement.ChoicesNameColumn;
                newElement.ChoicesValueColumn = myFilterElement.ChoicesValueColumn;
                m_Elements.Add(newElement);
            }
        }

        /// <summary>
        /// Resets the values of the GUI -- makes them invisible
        /// </summary>
        private void HideValues()
        {
            // A width of zero hides a panel while its Visible flag is left as it was.
            panelDate.Width = 0;
            panelNumber.Width = 0;
            panelString.Width = 0;
            panelDDL.Width = 0;
        }

        /// <summary>
        /// Updates the gui to match its m_CurElement
        /// </summary>
        public void update() 
        {
            // Does nothing when no element has been stored.
            if (m_CurElement!=null)
                ElementToGUI(m_CurElement);
        }

        /// <summary>
        /// Clears the values;
        /// </summary>
        public void Clear() 
        {
            // Setting index 0 fires ddlElements_SelectedIndexChanged, which empties the operator
            // list and hides the panels. The check skips this when the box is already blank or has
            // no selection.
            m_CurElement = null;            
            if (ddlElements.SelectedIndex!=0 && ddlElements.SelectedIndex!=-1)
                ddlElements.SelectedIndex = 0;
        }

        /// <summary>
        /// The getter builds a new element from the controls on every read. The setter only stores
        /// the value, so a read right after a set returns the controls' state, not the stored
        /// element, until update is called.
        /// </summary>
        public HiTrack_4_Reports.Reports.FilterElement Element
        {
            get { return GUIToElement();}
            set {m_CurElement = value;}
        }

        /// <summary>
        /// Takes the current values of the GUI and sets the FilterElement to them
        /// Returns the element
        /// </summary>
        private HiTrack_4_Reports.Reports.FilterElement GUIToElement() 
        {
            HiTrack_4_Reports.Reports.FilterElement myElement;
            
            // A blank field or no selection gives null.
            if (ddlElements.SelectedIndex == 0 || ddlElements.SelectedIndex == -1)
            {
                myElement = null;
                return myElement;
            }

            // Operator and values are written onto the result of Copy, not onto the entry in the
            // shared m_Elements list.
            myElement = ((HiTrack_4_Reports.Reports.FilterElement)m_Elements[ddlElements.SelectedIndex - 1]).Copy();
            myElement.OperatorText = ddlOperators.Text;
            // OperatorText is the display column and OperatorValue the "value" column, e.g. "Not
            // Equals" and "!=".
            myElement.OperatorValue = (string) ddlOperators.SelectedValue;
            
            // "Is Blank" and "Is not Blank" map to these two values and carry no operand, so the
            // else branch clears both values.
            if (myElement.OperatorValue!="Is Not Null" && myElement.OperatorValue!="Is Null")
            {
                try 
                {
                    // Any exception in this switch is caught below, including the deliberate
                    // empty-string throws and number parse errors. The method then returns null,
                    // so a caller gets null both when no field is chosen and when the input is
                    // bad.
                    switch(myElement.Type)
                    {
                        case HiTrack_4_Reports.Reports.FilterType.ChoiceFilter:
                            // Value1 is the choice's display text and Value2 its bound value from
                            // ddlChoices.
                            myElement.Value1 = ddlChoices.Text;
                            myElement.Value2 = ddlChoices.SelectedValue;
                            break;
                        case HiTrack_4_Reports.Reports.FilterType.DateFilter:
                            // Both dates are stored, whatever operator is chosen.
                            myElement.Value1 = calStartDate.Value;
                            myElement.Value2 = calEndDate.Value;
                            break;
                        case HiTrack_4_Reports.Reports.FilterType.NumericFilter:
                            // Convert.ToInt32 accepts only 32-bit integers; text such as "abc"
                            // throws and the row yields null. Max is read only for Between, so
                            // other operators leave Value2 unset.
                            myElement.Value1 = Convert.ToInt32(txtMinNumber.Text);
                            if (myElement.OperatorValue=="Between")
                                myElement.Value2 = Convert.ToInt32(txtMaxNumber.Text);
                            break;
                        case HiTrack_4_Reports.Reports.FilterType.Boolean:
                            myElement.Value1 = "Yes";
                            myElement.Value2 = "No";
                            break;
                        case HiTrack_4_Reports.Reports.FilterType.StringFilter:
                            // The trimmed text is written back to the box, so the user sees it
                            // trimmed. Text that is blank after trimming throws and the row yields
                            // null.
                            txtStartString.Text = txtStartString.Text.Trim();
                            if (txtStartString.Text=="")
                                throw(new Exception("empty string"));

                            myElement.Value1 = txtStartString.Text;
                            if (myElement.OperatorValue=="Between")
                            {
                                txtEndString.Text = txtEndString.Text.Trim();
                                if (txtEndString.Text=="")
                                    throw(new Exception("empty string"));

                                myElement.Value2 = txtEndString.Text;
                            }
                            break;
                    }
                }
                catch
                {
                    myElement = null;
                }
            }
            else 
            {
                // Both values are set to null, whatever the panels hold.
                myElement.Value1 = null;
                myElement.Value2 = null;
            }
            return myElement;
        }
	
        /// <summary>
        /// Sets the GUI to the values in this element    
        /// </summary>
        /// <param name="element">Element to use to populate the GUI</param>
        private void ElementToGUI(HiTrack_4_Reports.Reports.FilterElement element)
        {
            // Order matters here. The field is set first, because its handler rebuilds the
            // operator list for that type. Then the operator is set, and its handler calls
            // ShowValue, which empties the number and string boxes. Only after that are the values
            // written.
            int i;
            //set the dll element
            for(i=0;i<ddlElements.Items.Count;i++)
            {
                // Fields are matched by display name. If none matches, the current selection
                // stays.
                if(ddlElements.GetItemText(ddlElements.Items[i])==element.Name)
                {
                    // If the index is already selected, SelectedIndexChanged would not fire, so
                    // the handler is called directly to rebuild the operator list anyway.
                    if(ddlElements.SelectedIndex!=i)
                        ddlElements.SelectedIndex = i;
                    else
                        ddlElements_SelectedIndexChanged(this,null);
                    break;
                }
            }

            // set the operator
            for(i=0; i< ddlOperators.Items.Count;i++)
            {
                // Operators are matched by display text (OperatorText), not by OperatorValue.
                if(ddlOperators.GetItemText(ddlOperators.Items[i])==element.OperatorText)
                {
                    if(ddlOperators.SelectedIndex!=i)
                        ddlOperators.SelectedIndex = i;
                    else
                        ddlOperators_SelectedIndexChanged(this,null);
                    break;
                }
            }
            // Resets the start and end label texts for a range.
            if (element.OperatorValue == "Between")
                SetupRangeLabels();

            if (element.OperatorValue != "Is Not Null" && element.OperatorValue != "Is Null")
            {
                switch(element.Type)
                {
                    case HiTrack_4_Reports.Reports.FilterType.ChoiceFilter: 
                    case HiTrack_4_Reports.Reports.FilterType.Boolean:
                        // Selects the ddlChoices entry whose display text equals Value1. It leaves
                        // the selection unchanged if none matches.
                        for(i=0; i< ddlChoices.Items.Count;i++)
                            if(ddlChoices.GetItemText(ddlChoices.Items[i])==(string)element.Value1)
                            {
                                ddlChoices.SelectedIndex = i;
                                break;
                            }
                        break;
                    case HiTrack_4_Reports.Reports.FilterType.DateFilter:
                         // The casts expect the DateTime values that GUIToElement stores for date
                         // filters.
                         calStartDate.Value = (DateTime) element.Value1;
                         calEndDate.Value = (DateTime) element.Value2;
                         break;
                    case HiTrack_4_Reports.Reports.FilterType.NumericFilter: 
                        // As in GUIToElement, Value2 is read only for Between.
                        txtMinNumber.Text = element.Value1.ToString();
                        if (element.OperatorValue == "Between")
                            txtMaxNumber.Text = element.Value2.ToString();
                         break;
                    case HiTrack_4_Reports.Reports.FilterType.StringFilter:
                        txtStartString.Text = element.Value1.ToString();
                        if (element.OperatorValue=="Between")
                            txtEndString.Text = element.Value2.ToString();
                        else
                            SetupTextEntryLabels();
                        break;
                }
            }

        }

        /// <summary>
        /// These two methods change label texts only. Label visibility is set in ShowValue.
        /// </summary>
        private void SetupRangeLabels()
        {
            lblEnd.Text = "End:";
            lblStart.Text = "Start:";
        }
        private void SetupTextEntryLabels()
        {
            lblEnd.Text = "";
            lblStart.Text = "Text:";
        }

        /// <summary>
        /// DropDownList Selected Index change handler
        /// </summary>
        private void ddlElements_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // Empties the rows but keeps the same table object, which is rebound below.
            dtOperator.Clear();

            if (ddlElements.SelectedIndex == 0 || ddlElements.SelectedIndex==-1) 
            {
                // Binding the emptied table leaves the operator box with nothing to choose.
                ddlOperators.DataSource = dtOperator;
                HideValues();
            }
            else 
            {			
                // Index minus one, to skip the blank first entry.
                HiTrack_4_Reports.Reports.FilterElement chosenElement = (HiTrack_4_Reports.Reports.FilterElement) m_Elements[ddlElements.SelectedIndex-1];
                switch (chosenElement.Type) 
                {
                    // Each row is a display text and a value. Blank checks map to "Is Null" and
                    // "Is Not Null", which ShowValue and GUIToElement treat as having no operand.
                    case HiTrack_4_Reports.Reports.FilterType.ChoiceFilter:	
                        dtOperator.Rows.Add(new string[]{"Equals","="});
                        dtOperator.Rows.Add(new string[]{"Not Equals","!="});
                        dtOperator.Rows.Add(new string[]{"Is Blank","Is Null"});
                        dtOperator.Rows.Add(new string[]{"Is not Blank","Is Not Null"});
						
						// setup choice values
						HiTrack_4_Win_PL.Common.CommonFunctions.SetupDropDownList(ref ddlChoices,ref chosenElement.Choices,
							chosenElement.ChoicesTableName,chosenElement.ChoicesNameColumn,chosenElement.ChoicesValueColumn,"","");
                        // The choice list is filled when the field changes, before any operator is
                        // picked.
                        break;

                    case HiTrack_4_Reports.Reports.FilterType.DateFilter:
                        dtOperator.Rows.Add(new string[]{"Between","Between"});
                        dtOperator.Rows.Add(new string[]{"Is Blank","Is Null"});
                        dtOperator.Rows.Add(new string[]{"Is not Blank","Is Not Null"});
                        break;

                    case HiTrack_4_Reports.Reports.FilterType.NumericFilter:					
                        dtOperator.Rows.Add(new string[]{"Equals","="});
                        dtOperator.Rows.Add(new string[]{"Not Equals","!="});
                        dtOperator.Rows.Add(new string[]{"Greater than",">"});
                        dtOperator.Rows.Add(new string[]{"Less than","<"});
                        dtOperator.Rows.Add(new string[]{"Greater than or Equals",">="});
                        dtOperator.Rows.Add(new string[]{"Less than or Equals","<="});
                        dtOperator.Rows.Add(new string[]{"Between","Between"});
                        dtOperator.Rows.Add(new string[]{"Is Blank","Is Null"});
                        dtOperator.Rows.Add(new string[]{"Is not Blank","Is Not Null"});
                        break;

                    case HiTrack_4_Reports.Reports.FilterType.StringFilter: 
                        dtOperator.Rows.Add(new string[]{"Equals","="});
                        dtOperator.Rows.Add(new string[]{"Not Equals","!="});
                        dtOperator.Rows.Add(new string[]{"Greater than",">"});
                        dtOperator.Rows.Add(new string[]{"Less than","<"});
                        dtOperator.Rows.Add(new string[]{"Greater than or Equals",">="});
                        dtOperator.Rows.Add(new string[]{"Less than or Equals","<="});
                        dtOperator.Rows.Add(new string[]{"Like","Like"});
                        dtOperator.Rows.Add(new string[]{"Is Blank","Is Null"});
                        dtOperator.Rows.Add(new string[]{"Is not Blank","Is Not Null"});
                        break;

                    // Yes and No are expressed as the two null checks. So ShowValue shows no panel
                    // for them, and GUIToElement sets both values to null.
                    case HiTrack_4_Reports.Reports.FilterType.Boolean: 
                        dtOperator.Rows.Add(new string[]{"Yes","Is Not Null"});
                        dtOperator.Rows.Add(new string[]{"No","Is Null"});
                        break;
                }
                // Mono's ComboBox keeps no selection when bound again to the same refilled table.
                ddlOperators.DataSource = null;
                // Display and value columns are set before DataSource, so they apply when the
                // table is bound.
                ddlOperators.DisplayMember = "text";
                ddlOperators.ValueMember = "value"; 
                // The rebinding may leave SelectedIndex unchanged. For example, moving from a
                // numeric field on "Equals" (index 0) to a string field also lands on index 0. In
                // that case the handler is called directly, so the value panel still follows the
                // new field's type.
                int origIndex = ddlOperators.SelectedIndex;
                ddlOperators.DataSource = dtOperator;
                if (origIndex == ddlOperators.SelectedIndex)
                    ddlOperators_SelectedIndexChanged(this,null);
                    
            }
        }

        /// <summary>
        /// Shows one of the value panels, based on the Operator and the FilterType
        /// </summary>
        /// <param name="Operator">The operator selected</param>
        /// <param name="Type">The FilterType</param>
        private void ShowValue(string Operator, HiTrack_4_Reports.Reports.FilterType Type)
        {
            // Hides every panel, then gives one a width of 250 according to the field type.
            // Null-check operators leave all of them hidden.
            HideValues();

            if (Operator != "Is Not Null" && Operator != "Is Null")
            {
                switch (Type)
                {
                    case HiTrack_4_Reports.Reports.FilterType.ChoiceFilter:
                        panelDDL.Width = 250;
                        break;

                    case HiTrack_4_Reports.Reports.FilterType.DateFilter:
                        panelDate.Width = 250;
                        lblStart.Visible = true;
                        lblEnd.Visible = true;
                        break;

                    case HiTrack_4_Reports.Reports.FilterType.NumericFilter:
                        // The number boxes are emptied whenever the operator changes. This is why
                        // ElementToGUI writes values only after setting the operator.
                        panelNumber.Width = 250;
                        txtMinNumber.Text = "";
                        txtMaxNumber.Text = "";

                        // Between shows both Min and Max boxes. Any other operator shows one box,
                        // labelled "#".
                        if (Operator == "Between")
                        {
                            lblMin.Visible = true;
                            lblMin.Text = "Min:";
                            lblMax.Visible = true;
                            txtMinNumber.Visible = true;
                            txtMaxNumber.Visible = true;
                        }
                        else
                        {
                            lblMax.Visible = false;
                            lblMin.Text = "#";
                            txtMaxNumber.Visible = false;
                        }
                        break;

                    case HiTrack_4_Reports.Reports.FilterType.StringFilter:
                        // The string boxes are emptied here too. Start and End labels and the end
                        // box show only for Between.
                        panelString.Width = 250;
                        txtStartString.Text = "";
                        txtEndString.Text = "";

                        if (Operator == "Between")
                        {
                            lblStart.Visible = true;
                            lblEnd.Visible = true; 
                            txtEndString.Visible = true;
                        }
                        else
                        {
                            lblStart.Visible = false;
                            lblEnd.Visible = false;
                            txtEndString.Visible = false;
                        }
                        break;
                }
            }
        }


        /// <summary>
        /// Event handler function for the OperatorDropDownList
        /// </summary>
        private void ddlOperators_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // With an empty operator list, SelectedValue is null and ToString throws. The catch
            // turns that into no change to the panels.
            try 
            {
                // if a field is selected
                if (ddlElements.SelectedIndex != 0)
                {
                    // Same minus-one mapping from combo index to the shared element list.
                    HiTrack_4_Reports.Reports.FilterElement chosenElement = (HiTrack_4_Reports.Reports.FilterElement)m_Elements[ddlElements.SelectedIndex - 1];
                    ShowValue(ddlOperators.SelectedValue.ToString(), chosenElement.Type);
                   
                }
            } 
            catch
            {
                // error of some sort
            }
		
        }

    }
}

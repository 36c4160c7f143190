/*
 * A WinForms user control that gathers the general filters for a report and turns them into report
 * inputs: a date range tied to one of four date kinds, birth facility, inpatient screening site,
 * nursery, screening technology and stage, contact and explanation switches, grouping, and output
 * format. A host fills the lists with loadDDLData, may hide or disable sections or switch to
 * quarterly or milestones mode, and calls IsOKToGenerateReport before generating.
 * GeneralConditionWhereClause builds SQL filter text from the controls, and
 * GeneralConditionCriteria writes readable name/value rows for the same choices into a DataSet's
 * "criteria" table. Both read the same radio buttons and list indices, so a change to one usually
 * needs the same change in the other. The chosen output format is pushed to the current main
 * form's generate_mode.
 */
using System;
using System.Text;
using System.Data;
using System.Windows.Forms;
using System.ComponentModel;
using System.Drawing;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Controls.ReportCondition;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Reports;
using HiTrack_4.BusinessLayer.Exceptions;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.ReportCondition
{
	public class ReportGeneralCondition : System.Windows.Forms.UserControl
	{
        /// <summary>
        /// Maximum length, in characters, of the text GeneralConditionWhereClause may return. At
        /// 3300 characters it returns normally; at 3301 it throws QueryTooComplex.
        /// </summary>
        const Int16 QUERY_LIMIT = 3300;
        private System.Windows.Forms.Panel panel1;
		private System.Windows.Forms.RadioButton radioBirthDate;
		private System.Windows.Forms.RadioButton radioInpDate;
		private System.Windows.Forms.RadioButton radioOutpDate;
		private System.Windows.Forms.RadioButton radioEnterDate;
		private System.Windows.Forms.Panel panel2;
		private System.Windows.Forms.Panel panel3;
		private System.Windows.Forms.ComboBox ddlBirthFacility;
		private System.Windows.Forms.Label lblFacility;
		private System.Windows.Forms.Label lblInpSite;
		private System.Windows.Forms.ComboBox ddlInpSite;
		private System.Windows.Forms.Label lblNursery;
		private System.Windows.Forms.ComboBox ddlNursery;
		private System.Windows.Forms.RadioButton radioAllTestType;
		private System.Windows.Forms.RadioButton radioABR;
		private System.Windows.Forms.RadioButton radioOAE;
		private System.Windows.Forms.RadioButton radioABROAE;
		private System.Windows.Forms.RadioButton radioContactYes;
		private System.Windows.Forms.RadioButton radioContactNo;
		private System.Windows.Forms.Label lblContact;
		private System.Windows.Forms.Panel panel5;
		private System.Windows.Forms.Panel panel4;
		private System.Windows.Forms.RadioButton radioExpYes;
		private System.Windows.Forms.RadioButton radioExpNo;
		/// <summary>
		/// The date pickers' Checked flags decide whether each bound appears in the where clause
		/// and in the criteria rows. Their Date is read whether or not they are checked.
		/// </summary>
		private HTCalendar HTDBEndDate;
		private HTCalendar HTDBStartDate;
		private System.Windows.Forms.Label lblExp;
		private System.Windows.Forms.ComboBox ddlGroupByOption;
		private System.Windows.Forms.Label lblGroupByOption;
		private System.Windows.Forms.GroupBox grpBxGroupingOptions;
		private System.Windows.Forms.RadioButton radioSingleReport;
		private System.Windows.Forms.RadioButton radioMultipleReport;
		private System.Windows.Forms.Label lblFromDate;
		private System.Windows.Forms.Label lblToDate;
		private System.Windows.Forms.ComboBox ddlTechnologyStage;
		private System.Windows.Forms.Label lblTestTypeStage;
        private System.Windows.Forms.ComboBox ddlGenerateOption;
        private Label label1;
		private System.ComponentModel.Container components = null;

        public ReportGeneralCondition()
        {
            this.InitializeComponent();

            // Clearing MustEnterDate lets the user uncheck either bound, which drops that bound
            // from the filter.
            this.HTDBStartDate.MustEnterDate = this.HTDBEndDate.MustEnterDate = false;

            //previous 3 months....
            this.HTDBStartDate.Date = System.DateTime.Today.AddDays(-90);
            this.HTDBEndDate.Date = DateTime.Now.Date;

            this.lblContact.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            this.lblToDate.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            this.lblFacility.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            this.lblInpSite.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            this.lblNursery.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            this.lblExp.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
            this.radioABR.Font = this.radioBirthDate.Font = this.radioABROAE.Font =
            this.radioAllTestType.Font =  this.radioBirthDate.Font =
            this.radioContactNo.Font = this.radioContactYes.Font = this.radioEnterDate.Font =
            this.radioExpNo.Font = this.radioExpYes.Font = this.radioInpDate.Font =
            this.radioOAE.Font = this.radioOutpDate.Font =
                CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);

            // Subscribing here means that once radioAllTestType_CheckedChanged enables the stage
            // list, the list is given a selection.
            ddlTechnologyStage.EnabledChanged += new EventHandler(ddlTechnologyStage_EnabledChanged);
            this.ddlGroupByOption.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.dropdown_text);
            // Setting Single checked fires radioSingleReport_CheckedChanged, so the group-by list
            // and its label start out disabled.
            this.radioSingleReport.Checked = true;

            // The handler is attached before the index is set, so setting index 0 runs it and the
            // hosting form receives the initial "Printable Report" mode.
            ddlGenerateOption.SelectedIndexChanged += new EventHandler(ddlGenerateOption_SelectedIndexChanged);
            this.ddlGenerateOption.SelectedIndex = 0;

        }

        /// <summary>
        /// When the stage list becomes enabled with nothing selected, it selects item 0
        /// (Inpatient). Without this, SelectedTypeStage would see index -1 and fall into its
        /// non-zero branch.
        /// </summary>
        void ddlTechnologyStage_EnabledChanged(object sender, EventArgs e)
        {
            if (this.ddlTechnologyStage.Enabled)
                if (this.ddlTechnologyStage.SelectedIndex < 0)
                    this.ddlTechnologyStage.SelectedIndex = 0;
        }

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
            this.panel1 = new System.Windows.Forms.Panel();
            this.lblFromDate = new System.Windows.Forms.Label();
            this.HTDBEndDate = new HTCalendar();
            this.HTDBStartDate = new HTCalendar();
            this.lblToDate = new System.Windows.Forms.Label();
            this.radioEnterDate = new System.Windows.Forms.RadioButton();
            this.radioOutpDate = new System.Windows.Forms.RadioButton();
            this.radioInpDate = new System.Windows.Forms.RadioButton();
            this.radioBirthDate = new System.Windows.Forms.RadioButton();
            this.panel2 = new System.Windows.Forms.Panel();
            this.panel5 = new System.Windows.Forms.Panel();
            this.ddlTechnologyStage = new System.Windows.Forms.ComboBox();
            this.lblTestTypeStage = new System.Windows.Forms.Label();
            this.radioABROAE = new System.Windows.Forms.RadioButton();
            this.radioAllTestType = new System.Windows.Forms.RadioButton();
            this.radioABR = new System.Windows.Forms.RadioButton();
            this.radioOAE = new System.Windows.Forms.RadioButton();
            this.lblContact = new System.Windows.Forms.Label();
            this.radioContactYes = new System.Windows.Forms.RadioButton();
            this.radioContactNo = new System.Windows.Forms.RadioButton();
            this.panel3 = new System.Windows.Forms.Panel();
            this.ddlNursery = new System.Windows.Forms.ComboBox();
            this.lblNursery = new System.Windows.Forms.Label();
            this.ddlInpSite = new System.Windows.Forms.ComboBox();
            this.lblInpSite = new System.Windows.Forms.Label();
            this.lblFacility = new System.Windows.Forms.Label();
            this.ddlBirthFacility = new System.Windows.Forms.ComboBox();
            this.panel4 = new System.Windows.Forms.Panel();
            this.label1 = new System.Windows.Forms.Label();
            this.radioExpNo = new System.Windows.Forms.RadioButton();
            this.ddlGenerateOption = new System.Windows.Forms.ComboBox();
            this.radioExpYes = new System.Windows.Forms.RadioButton();
            this.lblExp = new System.Windows.Forms.Label();
            this.ddlGroupByOption = new System.Windows.Forms.ComboBox();
            this.lblGroupByOption = new System.Windows.Forms.Label();
            this.radioSingleReport = new System.Windows.Forms.RadioButton();
            this.radioMultipleReport = new System.Windows.Forms.RadioButton();
            this.grpBxGroupingOptions = new System.Windows.Forms.GroupBox();
            this.panel1.SuspendLayout();
            this.panel2.SuspendLayout();
            this.panel5.SuspendLayout();
            this.panel3.SuspendLayout();
            this.panel4.SuspendLayout();
            this.grpBxGroupingOptions.SuspendLayout();
            this.SuspendLayout();
            // 
            // panel1
            // 
            this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel1.Controls.Add(this.lblFromDate);
            this.panel1.Controls.Add(this.HTDBEndDate);
            this.panel1.Controls.Add(this.HTDBStartDate);
            this.panel1.Controls.Add(this.lblToDate);
            this.panel1.Controls.Add(this.radioEnterDate);
            this.panel1.Controls.Add(this.radioOutpDate);
            this.panel1.Controls.Add(this.radioInpDate);
            this.panel1.Controls.Add(this.radioBirthDate);
            this.panel1.Location = new System.Drawing.Point(0, 0);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(368, 96);
            this.panel1.TabIndex = 0;
            // 
            // lblFromDate
            // 
            this.lblFromDate.AutoSize = true;
            this.lblFromDate.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblFromDate.ForeColor = System.Drawing.Color.Black;
            this.lblFromDate.Location = new System.Drawing.Point(207, 7);
            this.lblFromDate.Name = "lblFromDate";
            this.lblFromDate.Size = new System.Drawing.Size(48, 16);
            this.lblFromDate.TabIndex = 8;
            this.lblFromDate.Text = "From:";
            // 
            // HTDBEndDate
            // 
            this.HTDBEndDate.Checked = true;
            this.HTDBEndDate.Date = new System.DateTime(2010, 1, 1, 20, 56, 0, 0);
            this.HTDBEndDate.Location = new System.Drawing.Point(255, 66);
            this.HTDBEndDate.MaxDate = new System.DateTime(2999, 12, 31, 0, 0, 0, 0);
            this.HTDBEndDate.MinDate = new System.DateTime(1970, 1, 1, 0, 0, 0, 0);
            this.HTDBEndDate.MustEnterDate = true;
            this.HTDBEndDate.Name = "HTDBEndDate";
            this.HTDBEndDate.Size = new System.Drawing.Size(104, 24);
            this.HTDBEndDate.TabIndex = 7;
            // 
            // HTDBStartDate
            // 
            this.HTDBStartDate.Checked = true;
            this.HTDBStartDate.Date = new System.DateTime(2010, 1, 1, 20, 56, 0, 0);
            this.HTDBStartDate.Location = new System.Drawing.Point(255, 4);
            this.HTDBStartDate.MaxDate = new System.DateTime(2999, 12, 31, 0, 0, 0, 0);
            this.HTDBStartDate.MinDate = new System.DateTime(1970, 1, 1, 0, 0, 0, 0);
            this.HTDBStartDate.MustEnterDate = true;
            this.HTDBStartDate.Name = "HTDBStartDate";
            this.HTDBStartDate.Size = new System.Drawing.Size(104, 24);
            this.HTDBStartDate.TabIndex = 6;
            // 
            // lblToDate
            // 
            this.lblToDate.AutoSize = true;
            this.lblToDate.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblToDate.ForeColor = System.Drawing.Color.Black;
            this.lblToDate.Location = new System.Drawing.Point(223, 69);
            this.lblToDate.Name = "lblToDate";
            this.lblToDate.Size = new System.Drawing.Size(28, 16);
            this.lblToDate.TabIndex = 5;
            this.lblToDate.Text = "To:";
            // 
            // radioEnterDate
            // 
            this.radioEnterDate.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.radioEnterDate.ForeColor = System.Drawing.Color.Black;
            this.radioEnterDate.Location = new System.Drawing.Point(16, 70);
            this.radioEnterDate.Name = "radioEnterDate";
            this.radioEnterDate.Size = new System.Drawing.Size(104, 16);
            this.radioEnterDate.TabIndex = 3;
            this.radioEnterDate.Text = "Enter Date";
            // 
            // radioOutpDate
            // 
            this.radioOutpDate.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.radioOutpDate.ForeColor = System.Drawing.Color.Black;
            this.radioOutpDate.Location = new System.Drawing.Point(16, 46);
            this.radioOutpDate.Name = "radioOutpDate";
            this.radioOutpDate.Size = new System.Drawing.Size(200, 24);
            this.radioOutpDate.TabIndex = 2;
            this.radioOutpDate.Text = "Outpatient Screening Date";
            // 
            // radioInpDate
            // 
            this.radioInpDate.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.radioInpDate.ForeColor = System.Drawing.Color.Black;
            this.radioInpDate.Location = new System.Drawing.Point(16, 24);
            this.radioInpDate.Name = "radioInpDate";
            this.radioInpDate.Size = new System.Drawing.Size(184, 24);
            this.radioInpDate.TabIndex = 1;
            this.radioInpDate.Text = "Inpatient Screening Date";
            // 
            // radioBirthDate
            // 
            this.radioBirthDate.Checked = true;
            this.radioBirthDate.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.radioBirthDate.ForeColor = System.Drawing.Color.Black;
            this.radioBirthDate.Location = new System.Drawing.Point(16, 8);
            this.radioBirthDate.Name = "radioBirthDate";
            this.radioBirthDate.Size = new System.Drawing.Size(104, 16);
            this.radioBirthDate.TabIndex = 0;
            this.radioBirthDate.TabStop = true;
            this.radioBirthDate.Text = "Birth Date";
            // 
            // panel2
            // 
            this.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel2.Controls.Add(this.panel5);
            this.panel2.Controls.Add(this.lblContact);
            this.panel2.Controls.Add(this.radioContactYes);
            this.panel2.Controls.Add(this.radioContactNo);
            this.panel2.Location = new System.Drawing.Point(0, 216);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(368, 112);
            this.panel2.TabIndex = 1;
            // 
            // panel5
            // 
            this.panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel5.Controls.Add(this.ddlTechnologyStage);
            this.panel5.Controls.Add(this.lblTestTypeStage);
            this.panel5.Controls.Add(this.radioABROAE);
            this.panel5.Controls.Add(this.radioAllTestType);
            this.panel5.Controls.Add(this.radioABR);
            this.panel5.Controls.Add(this.radioOAE);
            this.panel5.Location = new System.Drawing.Point(-10, -10);
            this.panel5.Name = "panel5";
            this.panel5.Size = new System.Drawing.Size(266, 122);
            this.panel5.TabIndex = 8;
            // 
            // ddlTechnologyStage
            // 
            this.ddlTechnologyStage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlTechnologyStage.Enabled = false;
            this.ddlTechnologyStage.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlTechnologyStage.Items.AddRange(new object[] {
            "Inpatient",
            "Outpatient"});
            this.ddlTechnologyStage.Location = new System.Drawing.Point(67, 87);
            this.ddlTechnologyStage.Name = "ddlTechnologyStage";
            this.ddlTechnologyStage.Size = new System.Drawing.Size(144, 24);
            this.ddlTechnologyStage.TabIndex = 5;
            // 
            // lblTestTypeStage
            // 
            this.lblTestTypeStage.AutoSize = true;
            this.lblTestTypeStage.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblTestTypeStage.ForeColor = System.Drawing.Color.Black;
            this.lblTestTypeStage.Location = new System.Drawing.Point(32, 91);
            this.lblTestTypeStage.Name = "lblTestTypeStage";
            this.lblTestTypeStage.Size = new System.Drawing.Size(32, 16);
            this.lblTestTypeStage.TabIndex = 4;
            this.lblTestTypeStage.Text = "for:";
            // 
            // radioABROAE
            // 
            this.radioABROAE.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.radioABROAE.ForeColor = System.Drawing.Color.Black;
            this.radioABROAE.Location = new System.Drawing.Point(16, 49);
            this.radioABROAE.Name = "radioABROAE";
            this.radioABROAE.Size = new System.Drawing.Size(137, 32);
            this.radioABROAE.TabIndex = 4;
            this.radioABROAE.Text = "A-ABR and OAE";
            // 
            // radioAllTestType
            // 
            this.radioAllTestType.Checked = true;
            this.radioAllTestType.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.radioAllTestType.ForeColor = System.Drawing.Color.Black;
            this.radioAllTestType.Location = new System.Drawing.Point(16, 22);
            this.radioAllTestType.Name = "radioAllTestType";
            this.radioAllTestType.Size = new System.Drawing.Size(137, 21);
            this.radioAllTestType.TabIndex = 1;
            this.radioAllTestType.TabStop = true;
            this.radioAllTestType.Text = "Any technology";
            this.radioAllTestType.CheckedChanged += new EventHandler(radioAllTestType_CheckedChanged);
            // 
            // radioABR
            // 
            this.radioABR.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.radioABR.ForeColor = System.Drawing.Color.Black;
            this.radioABR.Location = new System.Drawing.Point(159, 53);
            this.radioABR.Name = "radioABR";
            this.radioABR.Size = new System.Drawing.Size(105, 24);
            this.radioABR.TabIndex = 2;
            this.radioABR.Text = "A-ABR Only";
            // 
            // radioOAE
            // 
            this.radioOAE.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.radioOAE.ForeColor = System.Drawing.Color.Black;
            this.radioOAE.Location = new System.Drawing.Point(159, 21);
            this.radioOAE.Name = "radioOAE";
            this.radioOAE.Size = new System.Drawing.Size(97, 24);
            this.radioOAE.TabIndex = 3;
            this.radioOAE.Text = "OAE Only";
            // 
            // lblContact
            // 
            this.lblContact.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblContact.ForeColor = System.Drawing.Color.Black;
            this.lblContact.Location = new System.Drawing.Point(262, 16);
            this.lblContact.Name = "lblContact";
            this.lblContact.Size = new System.Drawing.Size(106, 41);
            this.lblContact.TabIndex = 7;
            this.lblContact.Text = "Include Contact Info?";
            this.lblContact.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // radioContactYes
            // 
            this.radioContactYes.AutoSize = true;
            this.radioContactYes.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.radioContactYes.ForeColor = System.Drawing.Color.Black;
            this.radioContactYes.Location = new System.Drawing.Point(290, 56);
            this.radioContactYes.Name = "radioContactYes";
            this.radioContactYes.Size = new System.Drawing.Size(52, 20);
            this.radioContactYes.TabIndex = 5;
            this.radioContactYes.Text = "Yes";
            // 
            // radioContactNo
            // 
            this.radioContactNo.AutoSize = true;
            this.radioContactNo.Checked = true;
            this.radioContactNo.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.radioContactNo.ForeColor = System.Drawing.Color.Black;
            this.radioContactNo.Location = new System.Drawing.Point(290, 82);
            this.radioContactNo.Name = "radioContactNo";
            this.radioContactNo.Size = new System.Drawing.Size(45, 20);
            this.radioContactNo.TabIndex = 6;
            this.radioContactNo.TabStop = true;
            this.radioContactNo.Text = "No";
            // 
            // panel3
            // 
            this.panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel3.Controls.Add(this.ddlNursery);
            this.panel3.Controls.Add(this.lblNursery);
            this.panel3.Controls.Add(this.ddlInpSite);
            this.panel3.Controls.Add(this.lblInpSite);
            this.panel3.Controls.Add(this.lblFacility);
            this.panel3.Controls.Add(this.ddlBirthFacility);
            this.panel3.Location = new System.Drawing.Point(0, 104);
            this.panel3.Name = "panel3";
            this.panel3.Size = new System.Drawing.Size(368, 104);
            this.panel3.TabIndex = 2;
            // 
            // ddlNursery
            // 
            this.ddlNursery.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlNursery.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlNursery.Location = new System.Drawing.Point(144, 72);
            this.ddlNursery.Name = "ddlNursery";
            this.ddlNursery.Size = new System.Drawing.Size(216, 24);
            this.ddlNursery.TabIndex = 5;
            // 
            // lblNursery
            // 
            this.lblNursery.AutoSize = true;
            this.lblNursery.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblNursery.ForeColor = System.Drawing.Color.Black;
            this.lblNursery.Location = new System.Drawing.Point(78, 76);
            this.lblNursery.Name = "lblNursery";
            this.lblNursery.Size = new System.Drawing.Size(67, 16);
            this.lblNursery.TabIndex = 4;
            this.lblNursery.Text = "Nursery:";
            // 
            // ddlInpSite
            // 
            this.ddlInpSite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlInpSite.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlInpSite.Location = new System.Drawing.Point(144, 40);
            this.ddlInpSite.Name = "ddlInpSite";
            this.ddlInpSite.Size = new System.Drawing.Size(216, 24);
            this.ddlInpSite.TabIndex = 3;
            // 
            // lblInpSite
            // 
            this.lblInpSite.AutoSize = true;
            this.lblInpSite.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblInpSite.ForeColor = System.Drawing.Color.Black;
            this.lblInpSite.Location = new System.Drawing.Point(1, 44);
            this.lblInpSite.Name = "lblInpSite";
            this.lblInpSite.Size = new System.Drawing.Size(145, 16);
            this.lblInpSite.TabIndex = 2;
            this.lblInpSite.Text = "Inp. Screening Site:";
            // 
            // lblFacility
            // 
            this.lblFacility.AutoSize = true;
            this.lblFacility.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblFacility.ForeColor = System.Drawing.Color.Black;
            this.lblFacility.Location = new System.Drawing.Point(46, 12);
            this.lblFacility.Name = "lblFacility";
            this.lblFacility.Size = new System.Drawing.Size(99, 16);
            this.lblFacility.TabIndex = 1;
            this.lblFacility.Text = "Birth Facility:";
            // 
            // ddlBirthFacility
            // 
            this.ddlBirthFacility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlBirthFacility.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlBirthFacility.Location = new System.Drawing.Point(144, 8);
            this.ddlBirthFacility.Name = "ddlBirthFacility";
            this.ddlBirthFacility.Size = new System.Drawing.Size(216, 24);
            this.ddlBirthFacility.TabIndex = 0;
            // 
            // panel4
            // 
            this.panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel4.Controls.Add(this.label1);
            this.panel4.Controls.Add(this.radioExpNo);
            this.panel4.Controls.Add(this.ddlGenerateOption);
            this.panel4.Controls.Add(this.radioExpYes);
            this.panel4.Controls.Add(this.lblExp);
            this.panel4.Location = new System.Drawing.Point(0, 336);
            this.panel4.Name = "panel4";
            this.panel4.Size = new System.Drawing.Size(368, 64);
            this.panel4.TabIndex = 3;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(7, 34);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(78, 16);
            this.label1.TabIndex = 6;
            this.label1.Text = "Generate:";
            // 
            // radioExpNo
            // 
            this.radioExpNo.AutoSize = true;
            this.radioExpNo.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.radioExpNo.ForeColor = System.Drawing.Color.Black;
            this.radioExpNo.Location = new System.Drawing.Point(290, 4);
            this.radioExpNo.Name = "radioExpNo";
            this.radioExpNo.Size = new System.Drawing.Size(45, 20);
            this.radioExpNo.TabIndex = 2;
            this.radioExpNo.Text = "No";
            // 
            // ddlGenerateOption
            // 
            this.ddlGenerateOption.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.ddlGenerateOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlGenerateOption.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlGenerateOption.FormattingEnabled = true;
            this.ddlGenerateOption.Items.AddRange(new object[] {
            "Printable Report",
            "Comma Separated File(s)",
            "XML File"});
            this.ddlGenerateOption.Location = new System.Drawing.Point(85, 31);
            this.ddlGenerateOption.Name = "ddlGenerateOption";
            this.ddlGenerateOption.Size = new System.Drawing.Size(192, 24);
            this.ddlGenerateOption.TabIndex = 9;
            // 
            // radioExpYes
            // 
            this.radioExpYes.AutoSize = true;
            this.radioExpYes.Checked = true;
            this.radioExpYes.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.radioExpYes.ForeColor = System.Drawing.Color.Black;
            this.radioExpYes.Location = new System.Drawing.Point(215, 4);
            this.radioExpYes.Name = "radioExpYes";
            this.radioExpYes.Size = new System.Drawing.Size(52, 20);
            this.radioExpYes.TabIndex = 1;
            this.radioExpYes.TabStop = true;
            this.radioExpYes.Text = "Yes";
            // 
            // lblExp
            // 
            this.lblExp.AutoSize = true;
            this.lblExp.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblExp.ForeColor = System.Drawing.Color.Black;
            this.lblExp.Location = new System.Drawing.Point(8, 6);
            this.lblExp.Name = "lblExp";
            this.lblExp.Size = new System.Drawing.Size(198, 16);
            this.lblExp.TabIndex = 0;
            this.lblExp.Text = "Include report explanation:";
            // 
            // ddlGroupByOption
            // 
            this.ddlGroupByOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlGroupByOption.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlGroupByOption.Items.AddRange(new object[] {
            "Birth Facility",
            "Inpatient Screening Site"});
            this.ddlGroupByOption.Location = new System.Drawing.Point(7, 79);
            this.ddlGroupByOption.Name = "ddlGroupByOption";
            this.ddlGroupByOption.Size = new System.Drawing.Size(156, 24);
            this.ddlGroupByOption.TabIndex = 4;
            // 
            // lblGroupByOption
            // 
            this.lblGroupByOption.AutoSize = true;
            this.lblGroupByOption.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
            this.lblGroupByOption.ForeColor = System.Drawing.Color.Black;
            this.lblGroupByOption.Location = new System.Drawing.Point(6, 59);
            this.lblGroupByOption.Name = "lblGroupByOption";
            this.lblGroupByOption.Size = new System.Drawing.Size(114, 16);
            this.lblGroupByOption.TabIndex = 5;
            this.lblGroupByOption.Text = "Group by option:";
            // 
            // radioSingleReport
            // 
            this.radioSingleReport.AutoSize = true;
            this.radioSingleReport.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
            this.radioSingleReport.ForeColor = System.Drawing.Color.Black;
            this.radioSingleReport.Location = new System.Drawing.Point(8, 17);
            this.radioSingleReport.Name = "radioSingleReport";
            this.radioSingleReport.Size = new System.Drawing.Size(67, 20);
            this.radioSingleReport.TabIndex = 6;
            this.radioSingleReport.Text = "Single";
            this.radioSingleReport.CheckedChanged += new System.EventHandler(this.radioSingleReport_CheckedChanged);
            // 
            // radioMultipleReport
            // 
            this.radioMultipleReport.AutoSize = true;
            this.radioMultipleReport.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
            this.radioMultipleReport.ForeColor = System.Drawing.Color.Black;
            this.radioMultipleReport.Location = new System.Drawing.Point(90, 17);
            this.radioMultipleReport.Name = "radioMultipleReport";
            this.radioMultipleReport.Size = new System.Drawing.Size(77, 20);
            this.radioMultipleReport.TabIndex = 7;
            this.radioMultipleReport.Text = "Multiple";
            this.radioMultipleReport.CheckedChanged += new System.EventHandler(this.radioMultipleReport_CheckedChanged);
            // 
            // grpBxGroupingOptions
            // 
            this.grpBxGroupingOptions.Controls.Add(this.radioSingleReport);
            this.grpBxGroupingOptions.Controls.Add(this.radioMultipleReport);
            this.grpBxGroupingOptions.Controls.Add(this.lblGroupByOption);
            this.grpBxGroupingOptions.Controls.Add(this.ddlGroupByOption);
            this.grpBxGroupingOptions.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.grpBxGroupingOptions.ForeColor = System.Drawing.Color.Black;
            this.grpBxGroupingOptions.Location = new System.Drawing.Point(374, 99);
            this.grpBxGroupingOptions.Name = "grpBxGroupingOptions";
            this.grpBxGroupingOptions.Size = new System.Drawing.Size(170, 109);
            this.grpBxGroupingOptions.TabIndex = 8;
            this.grpBxGroupingOptions.TabStop = false;
            this.grpBxGroupingOptions.Text = "Grouping Options";
            // 
            // ReportGeneralCondition
            // 
            this.Controls.Add(this.grpBxGroupingOptions);
            this.Controls.Add(this.panel4);
            this.Controls.Add(this.panel3);
            this.Controls.Add(this.panel2);
            this.Controls.Add(this.panel1);
            this.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Name = "ReportGeneralCondition";
            this.Size = new System.Drawing.Size(544, 408);
            this.panel1.ResumeLayout(false);
            this.panel1.PerformLayout();
            this.panel2.ResumeLayout(false);
            this.panel2.PerformLayout();
            this.panel5.ResumeLayout(false);
            this.panel5.PerformLayout();
            this.panel3.ResumeLayout(false);
            this.panel3.PerformLayout();
            this.panel4.ResumeLayout(false);
            this.panel4.PerformLayout();
            this.grpBxGroupingOptions.ResumeLayout(false);
            this.grpBxGroupingOptions.PerformLayout();
            this.ResumeLayout(false);

		}

		/// <summary>
		/// Fills the three lists from the DataSet. The birth facility and inpatient site lists both
		/// come from the "birth_facility" table, with party_name shown and id as the value. The
		/// nursery list comes from "nursery". An "[All]" caption is passed for birth facility and
		/// nursery, and an empty caption for the site. Index 0 is then selected in each list, and
		/// every filter method treats index 0 as no filter, since they test SelectedIndex &gt; 0.
		/// Each list must hold at least one item, because setting SelectedIndex to 0 on an empty
		/// ComboBox throws.
		/// </summary>
		public void loadDDLData(ref DataSet DsReprtDDL)
		{
			string allFacilityCaption = "[All]";

			CommonFunctions.SetupDropDownList(ref ddlBirthFacility,
				ref DsReprtDDL, "birth_facility", "party_name", "id", "", allFacilityCaption);
			ddlBirthFacility.SelectedIndex = 0;

            CommonFunctions.SetupDropDownList(ref ddlInpSite,
                                              ref DsReprtDDL, "birth_facility", "party_name", "id", "", "");
			ddlInpSite.SelectedIndex = 0;

			CommonFunctions.SetupDropDownList(ref ddlNursery,
											  ref DsReprtDDL, "nursery", "description", "id", "", allFacilityCaption);
			ddlNursery.SelectedIndex = 0;

			// The group-by list defaults to item 0, Birth Facility, which GetSelectedGroupByOption
			// maps to BIRTH_GROUP.
			ddlGroupByOption.SelectedIndex = 0;
		}

		/// <summary>
		/// An unchecked end date, which reads as HTCalendar.NO_DATE_CHECKED, is replaced by today
		/// before validation. The start date is passed unchanged. The result comes entirely from
		/// DateUtilityMethods.AreValidDates.
		/// </summary>
		public bool IsOKToGenerateReport()
		{
			DateTime startDate = this.HTDBStartDate.Date;
			DateTime endDate = this.HTDBEndDate.Date;
			if( endDate == HTCalendar.NO_DATE_CHECKED )
			{
				endDate = System.DateTime.Now.Date;
			}

            //call that we use to make sure local dropdown variable is updated
            ddlGenerateOption_SelectedIndexChanged(null, null);

			return DateUtilityMethods.AreValidDates( startDate, endDate );

		}

		
		
		 
		/// <summary>
		/// Selects the inpatient date and hides the outpatient option. Enter Date is moved into the
		/// outpatient slot at (16,46), then the three visible options are shifted down 10 px. Birth
		/// goes 8 to 18, Inpatient 24 to 34, and Enter 46 to 56. Each further call moves Birth and
		/// Inpatient another 10 px.
		/// </summary>
		public void setupInpScrnCriteria()
		{
			radioInpDate.Checked = true;
			radioOutpDate.Visible = false;

			radioEnterDate.Location = new System.Drawing.Point( radioOutpDate.Location.X , radioOutpDate.Location.Y );


			radioInpDate.Location = new System.Drawing.Point( radioInpDate.Location.X, radioInpDate.Location.Y + 10 );
			radioBirthDate.Location = new System.Drawing.Point( radioBirthDate.Location.X, radioBirthDate.Location.Y + 10 );
			radioEnterDate.Location = new System.Drawing.Point( radioEnterDate.Location.X , radioEnterDate.Location.Y + 10  );
		}

		
		/// <summary>
		/// Performs exactly the same steps and offsets as setupInpScrnCriteria.
		/// </summary>
		public void setupPhysicianCriteria()
		{
			radioInpDate.Checked = true;
			radioOutpDate.Visible = false;

			radioEnterDate.Location = new System.Drawing.Point( radioOutpDate.Location.X , radioOutpDate.Location.Y );


			radioInpDate.Location = new System.Drawing.Point( radioInpDate.Location.X, radioInpDate.Location.Y + 10 );
			radioBirthDate.Location = new System.Drawing.Point( radioBirthDate.Location.X, radioBirthDate.Location.Y + 10 );
			radioEnterDate.Location = new System.Drawing.Point( radioEnterDate.Location.X , radioEnterDate.Location.Y + 10  );
		}
		
		/// <summary>
		/// Returns conditions joined with " AND ", without the WHERE keyword, or an empty string
		/// when nothing is filtered. Each part first checks whether the text so far is non-empty
		/// before adding " AND ". For example, birth date with both bounds and a facility gives:
		/// birth_datetime &gt;= '&lt;start&gt; 00:00:00' AND birth_datetime &lt;= '&lt;end&gt;
		/// 23:59:59' AND facility_id='&lt;id&gt;'.
		/// </summary>
		public string GeneralConditionWhereClause()
		{
			StringBuilder sReturn = new StringBuilder(2000);

			string dateSelect = "";

			if( radioBirthDate.Checked )
			{
                dateSelect = "dbo.vwBabyFullForFacility.birth_datetime";
			}
			else if( radioInpDate.Checked )
			{
                dateSelect = "vwBabyScreenedAtFacilityOrGroup.stage1_l_testdate";
			}
			else if( radioOutpDate.Checked )
			{
                dateSelect = "vwBabyScreenedAtFacilityOrGroup.stage2_l_testdate";
			}
			else if( radioEnterDate.Checked )
			{
                dateSelect = "dbo.vwBabyFullForFacility.entered_on";
			}

			// Both bounds are inclusive for whole days, because the start gets 00:00:00 and the
			// end gets 23:59:59.
			if( HTDBStartDate.Checked )
			{
				sReturn.Append( dateSelect + " >= '" + HiTrack_4.BusinessLayer.Common.SQLDateString( HTDBStartDate.Date ) + " 00:00:00'" );
			}
			if( HTDBEndDate.Checked )
			{
				if( sReturn.ToString() != "" )
					sReturn.Append( " AND " );
				sReturn.Append( dateSelect + " <= '" + HiTrack_4.BusinessLayer.Common.SQLDateString( HTDBEndDate.Date ) + " 23:59:59'" );
			}
	
            if (ddlBirthFacility.SelectedIndex > 0)
            {
                if (sReturn.ToString() != "")
                    sReturn.Append(" AND ");
                // Single quotes inside the selected value are doubled before it is placed in the
                // quoted literal. The same is done for the site and nursery values.
                sReturn.Append("dbo.vwBabyBornAtFacilityOrGroup.facility_id='" + ddlBirthFacility.SelectedValue.ToString().Replace("'", "''") + "'");                
			}
			if( ddlInpSite.SelectedIndex > 0 )
			{
                if (sReturn.ToString() != "")
                    sReturn.Append(" AND ");
				// A site whose display text contains "*" is handled as a group. It matches rows
				// screened at that id itself, or rows with no screening facility whose
				// responsible_facility is listed for the group in facility_in_group.
				if( ddlInpSite.Text.Contains( "*" ) )	//if this is a group....
				{
                    sReturn.Append("(vwBabyScreenedAtFacilityOrGroup.facility_id='" + ddlInpSite.SelectedValue.ToString().Replace("'", "''") +
								  "' or (vwBabyScreenedAtFacilityOrGroup.facility_id is null and responsible_facility"
								  + " in (select facility_id from  facility_in_group where group_id= '" + ddlInpSite.SelectedValue.ToString().Replace("'", "''") + "')))");				 
				}
				else
                    sReturn.Append("vwBabyScreenedAtFacilityOrGroup.facility_id='" + ddlInpSite.SelectedValue.ToString().Replace("'", "''") + "'");
			}
			if( ddlNursery.SelectedIndex > 0 )
			{
				// The nursery group test differs from the site test: it trims the text and
				// requires "*" at the start rather than anywhere. Groups expand through
				// Nursery_In_Group.
				if( ddlNursery.Text.Trim().StartsWith( "*" ) )	//if this is a group....
				{
                    if (sReturn.ToString() != "")
                        sReturn.Append(" AND ");
                    sReturn.Append("dbo.vwBabyFullForFacility.nursery_level_code in (select nursery_id from Nursery_In_Group where group_id='" + ddlNursery.SelectedValue.ToString().Replace("'", "''") + "')");
				}
				else
				{
                    if (sReturn.ToString() != "")
                        sReturn.Append(" AND ");
                    sReturn.Append("dbo.vwBabyFullForFacility.nursery_level_code ='" + ddlNursery.SelectedValue.ToString().Replace("'", "''") + "'");
				}
			}
			// Compares a database function's result for the baby and the chosen stage with "ABR",
			// "OAE" or "OAEABR". For example, OAE Only with Inpatient adds:
			// dbo.funcIsBabyTestOAEABR(dbo.vwBabyFullForFacility.id, '<first stage id>')='OAE'.
			if( !radioAllTestType.Checked )
			{
				string sTestType = "";
				string sCode = "";
                sCode = "dbo.funcIsBabyTestOAEABR(dbo.vwBabyFullForFacility.id, '" + SelectedTypeStage() + "')";

				if( radioABR.Checked )
					sTestType = "ABR";
				else if( radioOAE.Checked )
					sTestType = "OAE";
				else if( radioABROAE.Checked )
					sTestType = "OAEABR";

                if (sReturn.ToString() != "")
                    sReturn.Append(" AND ");
                sReturn.Append(sCode + "='" + sTestType + "'");
			}

			// The length check runs on the finished text, so any combination over the limit throws
			// instead of returning.
			if ( sReturn.Length > QUERY_LIMIT ) 
			{
				throw new QueryTooComplex();
			}

			return sReturn.ToString();
		}

		/// <summary>
		/// Index 0 (Inpatient) returns the first id. Every other index, including -1 when nothing
		/// is selected, returns the second.
		/// </summary>
		private string SelectedTypeStage()
		{
			if( ddlTechnologyStage.SelectedIndex == 0 )
				return "BBBBBBBB-FA1C-4398-9230-045D3CE59643";
			else
				return "BBBBBBBB-FA1C-4398-9230-045D3CE59652";
		}

		/// <summary>
		/// Adds criteria rows that mirror the where clause. The date row is labelled with the
		/// checked radio's caption and holds "From &lt;start&gt; To &lt;end&gt;", with either part
		/// left out when unchecked. Facility, site and nursery rows are added only when their index
		/// is above 0 and use the display text. The technology row is added only when "Any
		/// technology" is not checked.
		/// </summary>
		public void GeneralConditionCriteria(ref DataSet ds)
		{
            string sTemp = "";
			string dateCriteriaName = "";
			string testTypeCriteria = "";

			if( HTDBStartDate.Checked )
				sTemp = "From " + HTDBStartDate.Date.ToShortDateString() + " ";
			if( HTDBEndDate.Checked )
				sTemp = sTemp + "To " + HTDBEndDate.Date.ToShortDateString(); 

			if( sTemp != "")
			{
				if( radioBirthDate.Checked )
					dateCriteriaName = radioBirthDate.Text;
				else if( radioInpDate.Checked )
                    dateCriteriaName = radioInpDate.Text;
				else if( radioOutpDate.Checked )
                    dateCriteriaName = radioOutpDate.Text;
				else if( radioEnterDate.Checked )
					dateCriteriaName = radioEnterDate.Text;
				insertIntoReportCriteria( ref ds , dateCriteriaName, sTemp );
			}

			if( ddlBirthFacility.SelectedIndex > 0 )
                insertIntoReportCriteria(ref ds, "Birth Facility", ddlBirthFacility.Text);

			if( ddlInpSite.SelectedIndex > 0 )
                insertIntoReportCriteria(ref ds, "Inpatient Screening Site", ddlInpSite.Text);

			if( ddlNursery.SelectedIndex > 0 )
                insertIntoReportCriteria(ref ds, "Nursery", ddlNursery.Text);

			if( !radioAllTestType.Checked )
			{
				testTypeCriteria = "Technology";
				sTemp = "";
				if( radioABR.Checked )
					sTemp = radioABR.Text;
				else if( radioOAE.Checked )
					sTemp = radioOAE.Text;
				else if( radioABROAE.Checked )
					sTemp = radioABROAE.Text;

				insertIntoReportCriteria(ref ds, testTypeCriteria, sTemp);
			}
            // The group-by row is always written last, after all filter rows.
            insertGroupByIntoReportCriteria(ref ds);
		}

		/// <summary>
		/// Adds a "Group By" row only when Multiple is checked and the list index is 0 or 1. Its
		/// value repeats that list item's text. With Single checked, or any other index, no row is
		/// added.
		/// </summary>
		public void insertGroupByIntoReportCriteria(ref DataSet ds)
		{
            string groupByOptionCriteriaName = "Group By";
			string selectedGroupByOption = string.Empty;
			if( radioMultipleReport.Checked )
			{
				// Multiple report was selected for group by option.
				Int32 index = ddlGroupByOption.SelectedIndex;
				if(0 == index)
				{
                    selectedGroupByOption = "Birth Facility";
				}
				else if(1 == index)
				{
                    selectedGroupByOption = "Inpatient Screening Site";
				}
			}

			if( selectedGroupByOption != string.Empty )
			{
                // Define the criteria name and its value and add it to the criteria table of the reports dataset.
                insertIntoReportCriteria(ref ds, groupByOptionCriteriaName, selectedGroupByOption);
			}
		}


		/// <summary>
		/// Appends one row to the "criteria" table, with the name plus a colon in the first column
		/// and the value in the second. The table must already exist in ds, since
		/// DataTableCollection returns null for an unknown name.
		/// </summary>
		public void insertIntoReportCriteria( ref DataSet ds, string criteriaName, string criteriaValue )
		{
			string sTable = "criteria";

            ds.Tables[sTable].Rows.Add(new object[] { criteriaName + ":", criteriaValue });
		}
		/// <summary>
		/// Returns "Y" when contact info is requested and "N" otherwise.
		/// </summary>
		public string getContactInfo()
		{
			return radioContactYes.Checked ? "Y" : "N";
		}
		public bool getMethodDesc()
		{
			return radioExpYes.Checked;
		}

		/// <summary>
		/// Disabling leaves the current selection unchanged, so a specific technology chosen
		/// earlier still filters the where clause and the criteria.
		/// </summary>
		public void setTestTypeDisabled()
		{
			radioAllTestType.Enabled = false;
			radioOAE.Enabled = false;
			radioABR.Enabled = false;
			radioABROAE.Enabled = false;
			ddlTechnologyStage.Enabled = false;
			lblTestTypeStage.Enabled = false;
		}

		/// <summary>
		/// The Yes/No selection stays as it was, "No" by default, and getContactInfo still reports
		/// it.
		/// </summary>
		public void setContactDisabled()
		{
			radioContactYes.Enabled = false;
			radioContactNo.Enabled = false;
		}
		public void setCalculationExplanationDisabled()
		{
			radioExpNo.Enabled = false;
			radioExpYes.Enabled = false;
		}
		/// <summary>
		/// Hiding the box does not reset it; GetSelectedGroupByOption still reads
		/// radioMultipleReport.
		/// </summary>
		public void HideGroupingOptions()
		{
			grpBxGroupingOptions.Visible = false;
		}
        /// <summary>
        /// The list is only hidden, so its selection is still pushed to the host form by
        /// ddlGenerateOption_SelectedIndexChanged.
        /// </summary>
        public void HideExportFormatOptions()
        {
            ddlGenerateOption.Visible = false;
            label1.Visible = false;
        }
		/// <summary>
		/// panel4 holds both the explanation radios and the generate-format list, so this hides
		/// both.
		/// </summary>
		public void HideExplanationPanel()
		{
			panel4.Visible = false;
		}

		/// <summary>
		/// With both bounds unchecked, the where clause and the criteria rows carry no date
		/// condition.
		/// </summary>
		private void MakeDateEmpty()
		{
			HTDBStartDate.Checked = false;
			HTDBEndDate.Checked = false;
		}

		/// <summary>
		/// Reflects only the group box's Enabled state; GetSelectedGroupByOption ignores it and
		/// checks the Multiple radio alone.
		/// </summary>
		public bool IncludeGroupBy
		{
			get
			{
				return grpBxGroupingOptions.Enabled;
			}
			set
			{
				grpBxGroupingOptions.Enabled = value;
			}
		}

		/// <summary>
		/// Reads and writes the picker's date without touching its Checked flag.
		/// </summary>
		public DateTime StartDateForProcessing
		{
			get
			{
				return HTDBStartDate.Date;
			}
			set
			{
				HTDBStartDate.Date = value;
			}
		}

		/// <summary>
		/// The setter checks the end picker before assigning, so a value set here always takes part
		/// in the filter.
		/// </summary>
		public DateTime EndDateForProcessing
		{
			get
			{
				return this.HTDBEndDate.Date;
			}
			set
			{
				HTDBEndDate.Checked = true;
				this.HTDBEndDate.Date = value;
			}
		}

		/// <summary>
		/// Maps the technology radios to and from "abr", "oae", "both" and "all". The getter
		/// returns "all" when none of the three specific radios is checked. The setter ignores
		/// unknown values.
		/// </summary>
		public string TestTypeFilterOption
		{
			get
			{
				if( radioABR.Checked )
					return "abr";
				else if( radioOAE.Checked )
					return "oae";
				else if( radioABROAE.Checked )
					return "both";
				else
					return "all";
			}
			set
			{
				if( value == "all" )
					radioAllTestType.Checked = true;
				else if( value == "abr" )
					radioABR.Checked = true;
				else if( value == "oae" )
					radioOAE.Checked = true;
				else if( value == "both" )
					radioABROAE.Checked = true;
			}
		}

		/// <summary>
		/// Uses its own tokens, which differ from the column names in GeneralConditionWhereClause.
		/// The getter returns "none" when no date radio is checked, and the setter ignores unknown
		/// values.
		/// </summary>
		public string DateFilterOption
		{
			get
			{ 
				if( radioBirthDate.Checked )
					return "birth_datetime";
				else if( radioInpDate.Checked )
					return "stage_1_test_datetime";
				else if( radioOutpDate.Checked )
					return "stage_2_test_datetime";
				else if( radioEnterDate.Checked )
					return "entered_on";
				else
					return "none";
			}
			set
			{
				if( value == "birth_datetime" )
					radioBirthDate.Checked = true;
				else if( value  == "stage_1_test_datetime" )
					radioInpDate.Checked = true;
				else if( value == "stage_2_test_datetime" )
					radioOutpDate.Checked = true;
				else if( value == "entered_on" )
					radioEnterDate.Checked = true;
			}
		}
     
		/// <summary>
		/// The getter parses the selected value as a Guid; the setter selects the item whose value
		/// equals the Guid.
		/// </summary>
		public Guid Nursery
        {
            get
            {
                return SelectedValue(ref ddlNursery);
            }
			set
			{
				ddlNursery.SelectedValue = value;
			}
		}
		
		public Guid BirthFacility
        {
            get
            {
                return SelectedValue(ref ddlBirthFacility);
            }
			set
			{
				ddlBirthFacility.SelectedValue = value;
			}
		}
		
		public Guid IPScreeningSite
        {
            get
            {
                return SelectedValue(ref ddlInpSite);
            }
			set
			{
				ddlInpSite.SelectedValue = value;
			}
		}

		/// <summary>
		/// Returns Guid.Empty when nothing is selected. Otherwise it parses the value's text, and
		/// the Guid constructor throws FormatException for text that is not in Guid form.
		/// </summary>
		private Guid SelectedValue( ref System.Windows.Forms.ComboBox ddl )
		{
		    if ( ddl.SelectedIndex != -1 )
		        return new Guid( ddl.SelectedValue.ToString() );
		    else
		        return System.Guid.Empty;
		}

		/// <summary>
		/// Returns NO_GROUP unless Multiple is checked. The switch cases follow the item order in
		/// ddlGroupByOption, so reordering those items changes the result.
		/// </summary>
		public GROUP_BY_OPTION GetSelectedGroupByOption()
		{
			GROUP_BY_OPTION selectedOption = GROUP_BY_OPTION.NO_GROUP;

			if( radioMultipleReport.Checked )
			{
				// If multiple report is checked then it is clear that it is a group by option selection.
				switch( ddlGroupByOption.SelectedIndex )
				{
					case 0:
						selectedOption = GROUP_BY_OPTION.BIRTH_GROUP;
						break;
					case 1:
						selectedOption = GROUP_BY_OPTION.SCREENING_GROUP;
						break;
					default:
						// Group by is not selected.
						break;
				}
			}

			return selectedOption;
		}

		/// <summary>
		/// Always disables the group-by list and its label.
		/// </summary>
		private void radioSingleReport_CheckedChanged(object sender, System.EventArgs e)
		{
			ddlGroupByOption.Enabled = lblGroupByOption.Enabled = false;
		}

		/// <summary>
		/// Always enables the group-by list and its label.
		/// </summary>
		private void radioMultipleReport_CheckedChanged(object sender, System.EventArgs e)
		{
			ddlGroupByOption.Enabled = lblGroupByOption.Enabled = true;
		}

        /// <summary>
        /// With flag true, the other date kinds are disabled and birth date is forced. The end
        /// picker and its label are hidden and unchecked, so only a start bound filters. If the
        /// start is unset it defaults to one year before today, and it becomes mandatory. With flag
        /// false, these controls are re-enabled, the end picker is shown and checked, and the start
        /// becomes optional. The end date is set to now in both cases.
        /// </summary>
        public void SwitchToQuarterlyMode(bool flag)
        {
			radioOutpDate.Enabled = radioInpDate.Enabled = radioEnterDate.Enabled = HTDBEndDate.Visible = HTDBEndDate.Checked =
                lblToDate.Visible = !flag;
			if (flag)
            {
				radioBirthDate.Checked = true;
			}
            HTDBEndDate.Date = DateTime.Now;
            if (flag)
            {
                if (HTDBStartDate.Date == HTCalendar.NO_DATE_CHECKED)
                {
                    HTDBStartDate.Checked = true;
                    HTDBStartDate.Date = DateTime.Now.Date.AddYears(-1);
                }
                HTDBStartDate.MustEnterDate = true;
            }
            else
                HTDBStartDate.MustEnterDate = false;
        }

        /// <summary>
        /// Applies quarterly mode, then makes the start optional and shows the end picker again.
        /// The end picker stays unchecked, so it is left out of the filter until the user checks
        /// it.
        /// </summary>
        public void SwitchToMilestonesMode()
        {
            SwitchToQuarterlyMode(true);
            HTDBStartDate.MustEnterDate = false;

            lblToDate.Visible = true;
            HTDBEndDate.Visible = true;
        }

		/// <summary>
		/// The stage list is enabled only when a specific technology is chosen; enabling it
		/// triggers ddlTechnologyStage_EnabledChanged.
		/// </summary>
		private void radioAllTestType_CheckedChanged(object sender, System.EventArgs e)
		{
			ddlTechnologyStage.Enabled = !radioAllTestType.Checked;
		}

        private void ddlGenerateOption_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            //store this stuff in the local summary gen class
            //because the ui dropdown gets confused if it looses
            //its window for some reason
            try
            {
				// Returns early when there is no current form or when it is the ReportList form.
				if (MainForm.htNav.MainForm.frmCurrent == null || (MainForm.htNav.MainForm.frmCurrent != null && MainForm.htNav.MainForm.frmCurrent.GetType().FullName == "HiTrack_4_Win_PL.Forms.ReportList"))
					return;
				// The selected index is cast by position to REPORT_GENERATE_MODE, so the list
				// order (printable, CSV, XML) must match the enum. A current form of any other
				// type throws InvalidCastException, which the catch swallows.
				ReportLaucherBaseForm rep_list = (ReportLaucherBaseForm)(object)MainForm.htNav.MainForm.frmCurrent;
				if (rep_list != null)
                    rep_list.generate_mode = (ReportLaucherBaseForm.REPORT_GENERATE_MODE)ddlGenerateOption.SelectedIndex;
            }
            catch
            {
                //can't get to dropdown? who cares! maybe some other screen might want to use
                //our generic class....
            }
        }
	}
}

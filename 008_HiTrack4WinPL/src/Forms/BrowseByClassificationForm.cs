/*
 * Lists the facility's babies that hold one chosen classification. Stage and classification lists
 * both come from one metadata set loaded in the constructor, and picking a stage rebuilds the
 * classification list from its Conditions table. Browse asks babyList for the filtered babies and
 * binds the first table to the grid, where the binding handler trims the columns; GetAllBabyIDs
 * reads ids back from that bound table.
 */
using System;
using System.Collections;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Classification browser (Tools): lists the facility's babies that hold a chosen
    /// classification of a chosen stage. The listed babies can be added to the baby basket.
    /// </summary>
    public partial class BrowseByClassificationForm : TemplateForm
    {
        /// <summary>
        /// Filled once in the constructor and never reloaded; both combo lists are drawn from it.
        /// </summary>
        private DataSet dsMetaData;
        /// <summary>
        /// Built once with the session's connection, user and timeout, and reused by every Browse.
        /// </summary>
        private babyList HTBLBabyList;

        public BrowseByClassificationForm()
        {
            InitializeComponent();

            CommonFunctions.ApplyButtonTemplate(ref btnBrowse);

            MainForm.htNav.TitleHeader = "Browse by Classification";
            MainForm.htNav.TitleHeaderCount = 0;

            HTBLBabyList = new babyList(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            ClassificationDataSet classifications = new ClassificationDataSet(MainForm.Session.DataConnection.ConnectString);
            dsMetaData = classifications.GetClassificationMetaDataSet();

            ddlStage.DisplayMember = "description";
            ddlStage.ValueMember = "code";
            ddlStage.DataSource = dsMetaData.Tables["EHDI_Stage"];
        }

        private void ddlStage_SelectedIndexChanged(object sender, EventArgs e)
        {
            // During binding, or with an empty stage list, SelectedValue can be null or not yet a
            // Guid; only a Guid stage code rebuilds the classifications, otherwise the old list
            // stays.
            if (!(ddlStage.SelectedValue is Guid)) return;
            DataTable byProtocol = dsMetaData.Tables["Conditions"];
            // One entry per classification of the stage, whatever protocols use it.
            DataTable dt = byProtocol.Clone();
            foreach (DataRow dr in byProtocol.Select("stage_code = '" + ddlStage.SelectedValue.ToString() + "'"))
            {
                // Keeps the first row per classf_code: a classification used by two protocols
                // appears twice in Conditions for the stage, but the second copy finds a match in
                // dt and is skipped.
                if (dt.Select("classf_code = '" + dr["classf_code"].ToString() + "'").Length == 0)
                    dt.ImportRow(dr);
            }
            // Falls back to showing the code itself when the table has no description column.
            ddlClassification.DisplayMember = dt.Columns.Contains("description") ? "description" : "classf_code";
            ddlClassification.ValueMember = "classf_code";
            ddlClassification.DataSource = dt;
        }

        private void btnBrowse_Click(object sender, EventArgs e)
        {
            // Covers both no selection and an empty classification list, and stops before any
            // query runs.
            if (!(ddlClassification.SelectedValue is Guid))
            {
                MessageBox.Show("Please select a classification.", "HI*TRACK");
                return;
            }
            try
            {
                MainForm.ShowUserWaitUI(true);
                DateTime noDate = new DateTime(1000, 1, 1);
                // Limits the list to babies that have a Baby_Classification row for the chosen
                // code.
                string where = " AND id in (select baby_id from Baby_Classification where classf_code = '" + ddlClassification.SelectedValue.ToString() + "')";
                HTBLBabyList.fillBabyListDataSet(MainForm.Session.Facility.Id, noDate, noDate, MainForm.Session.Facility.InstanceRepresentsAGroup(),
                    where, Guid.Empty, "N", -1, -1, -1, -1);
                DataTable babies = HTBLBabyList.BabyListDataSet.Tables[0];
                grdBabies.DataSource = babies;
                MainForm.htNav.TitleHeader = "Browse by Classification: " + ddlClassification.Text;
                MainForm.htNav.TitleHeaderCount = babies.Rows.Count;
                MainForm.ShowUserWaitUI(false);
            }
            catch (Exception ex)
            {
                // The wait display is turned off on this path too, so a failed query does not
                // leave it showing.
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("HI*TRACK was unable to list the babies.\n\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        // The baby list's table holds its codes and ids too: the babies are listed by the columns the baby list names.
        private void grdBabies_DataBindingComplete(object sender, DataGridViewBindingCompleteEventArgs e)
        {
            // A column stays visible only if its name is one of these six; this is reapplied each
            // time the grid is bound.
            foreach (DataGridViewColumn col in grdBabies.Columns)
                col.Visible = (col.Name == "FullName" || col.Name == "IDNumber" || col.Name == "birth_datetime"
                    || col.Name == "gender" || col.Name == "birth_facility" || col.Name == "tracking_status");
            grdBabies.PerformLayout();
        }

        /// <summary>
        /// Every baby listed (baby basket, add all).
        /// </summary>
        public ArrayList GetAllBabyIDs()
        {
            ArrayList ids = new ArrayList();
            DataTable dt = grdBabies.DataSource as DataTable;
            // Before the first Browse the grid has no table, so an empty list is returned.
            if (dt == null) return ids;
            foreach (DataRow dr in dt.Rows)
                ids.Add(new Guid(dr["id"].ToString()));
            return ids;
        }
    }
}

/*
 * Loads the record overview for the session's baby and facility as one DataSet through
 * BabyPicture. It fills the top label from the BabyDetail and Contacts tables, then adds a
 * read-only grid page for each row of Sections. The constructor does all of this once, so the
 * pages show the data as it stood when the form was built. A deleted baby is passed on to the
 * caller, and any other load failure is written into the detail label instead.
 */
using System;
using System.Data;
using System.Text;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Record overview: the baby's details and first contacts, and one read-only page for each
    /// part of the record (tracking history, results, risk indicators, diagnostics and so on).
    /// </summary>
    public partial class BabyPictureForm : TemplateForm
    {
        /// <summary>
        /// Table of the overview data set and the title of its page, in display order.
        /// </summary>
        private static readonly string[,] Sections = new string[,] {
            { "StateHistory", "Tracking History" },
            { "MCR", "Most Conclusive Results" },
            { "RiskIndicator", "Risk Indicators" },
            { "DxTests", "Diagnostic Tests" },
            { "HearingDisposition", "Hearing Disposition" },
            { "Audiogram", "Audiograms" },
            { "Amplification", "Amplification" },
            { "Enrollment", "EI Services" },
            { "Recommendation", "Recommended Actions" },
            { "Letter", "Letters" },
            { "Notes", "Notes" } };

        public BabyPictureForm()
        {
            InitializeComponent();

            MainForm.htNav.TitleHeader = "Record Overview for " + MainForm.Session.Baby.Name;
            MainForm.htNav.TitleHeaderCount = 0;

            try
            {
                BabyPicture picture = new BabyPicture(MainForm.Session.DataConnection.ConnectString);
                DataSet ds = picture.getBabyPicture(MainForm.Session.Baby.Id, MainForm.Session.Facility.Id);
                // The details are built first: if they throw, ShowSections never runs and the form
                // shows no pages, only the message below.
                ShowBabyDetail(ds);
                ShowSections(ds);
            }
            catch (HiTrack_4.BusinessLayer.Exceptions.DBNonExistantRowException)
            {
                throw; // a baby deleted by another user: the Navigator says so and returns to the list
            }
            catch (Exception ex)
            {
                lblDetail.Text = "Cannot load Baby Overview: " + ex.Message;
            }
        }

        private void ShowBabyDetail(DataSet ds)
        {
            // Only the first row is read; a missing or empty table throws here, and the
            // constructor turns that into the load message.
            DataRow babyRow = ds.Tables["BabyDetail"].Rows[0];
            StringBuilder sb = new StringBuilder();
            sb.AppendLine("Name:  " + babyRow["full_name"]);
            sb.AppendLine("Medical ID:  " + babyRow["IDNumber"]);
            // A null birth date prints nothing after the label; otherwise the column must hold a
            // DateTime, shown in the current culture's short date form.
            sb.AppendLine("Birth date:  " + (babyRow.IsNull("birth_datetime") ? "" : ((DateTime)babyRow["birth_datetime"]).ToShortDateString()));
            sb.AppendLine("Gender:  " + babyRow["gender"]);
            sb.AppendLine("Action:  " + babyRow["state"]);
            sb.AppendLine("Nursery:  " + babyRow["nursery"]);
            sb.AppendLine("Resp Facility:  " + babyRow["responsible_facility_name"]);
            sb.AppendLine("Birth Facility:  " + babyRow["birthing_facility_name"]);
            sb.AppendLine("Src Facility:  " + babyRow["source_facility"]);

            // The first three contacts are shown as name of the relation and contact.
            DataTable contacts = ds.Tables["Contacts"];
            if (contacts != null)
            {
                // Stops at the table's end or after three rows, so five contacts give rows 0 to 2
                // and one contact gives row 0 only; columns are read by position, not by name.
                for (int i = 0; i < contacts.Rows.Count && i < 3; i++)
                    sb.AppendLine(contacts.Rows[i][0].ToString() + ":  " + contacts.Rows[i][1].ToString());
            }
            lblDetail.Text = sb.ToString();
        }

        private void ShowSections(DataSet ds)
        {
            // Runs once for each of the eleven Sections rows, so tab order follows the table. A
            // table the data set lacks still gets a page titled with "(0)" and an empty grid; a
            // Notes table of 4 rows gives "Notes (4)".
            for (int i = 0; i < Sections.GetLength(0); i++)
            {
                DataTable dt = ds.Tables[Sections[i, 0]];
                TabPage page = new TabPage(Sections[i, 1] + " (" + (dt == null ? 0 : dt.Rows.Count) + ")");
                DataGridView grid = new DataGridView();
                grid.Dock = DockStyle.Fill;
                grid.ReadOnly = true;
                grid.AllowUserToAddRows = false;
                grid.AllowUserToDeleteRows = false;
                grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells;
                grid.BackgroundColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
                // The grid binds straight to the data set's table, so it shows whatever columns
                // that table holds, sized to fit all cells.
                grid.DataSource = dt;
                page.Controls.Add(grid);
                tabSections.TabPages.Add(page);
            }
        }
    }
}

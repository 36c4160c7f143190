using System;
using System.Collections;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.Settings
{
    /// <summary>
    /// Settings' External Links page: the facility's links to outside web pages (name, URL and
    /// the URL parameter that takes the baby's id), edited in a grid and saved through
    /// ExternalLinksDataSet. The facility's links are then read again so the baby screens show
    /// the new list.
    /// </summary>
    public partial class ExternalLinksConfig : UserControl
    {
        public const string TABLE = "procExternalLinkSelect";
        private ExternalLinksDataSet links;

        public ExternalLinksConfig()
        {
            InitializeComponent();
        }

        public void LoadLinks()
        {
            links = new ExternalLinksDataSet(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            Hashtable p = new Hashtable();
            p.Add("g_or_f_id", MainForm.Session.Facility.Id);
            links.Fill(p, TABLE);
            DataTable t = links.Tables[TABLE];
            t.Columns["g_or_f_id"].DefaultValue = MainForm.Session.Facility.Id;
            // Mono's grid commits the new row when it is clicked, before anything is typed in it.
            t.Columns["Link_Name"].DefaultValue = t.Columns["Link_URL"].DefaultValue = string.Empty;
            t.TableNewRow -= new DataTableNewRowEventHandler(t_TableNewRow);
            t.TableNewRow += new DataTableNewRowEventHandler(t_TableNewRow);
            // Mono's grid makes its columns only once it is shown: they are hidden as they come.
            dgvLinks.DataBindingComplete -= new DataGridViewBindingCompleteEventHandler(dgvLinks_DataBindingComplete);
            dgvLinks.DataBindingComplete += new DataGridViewBindingCompleteEventHandler(dgvLinks_DataBindingComplete);
            dgvLinks.DataSource = t;
        }

        private void dgvLinks_DataBindingComplete(object sender, DataGridViewBindingCompleteEventArgs e)
        {
            foreach (DataGridViewColumn c in dgvLinks.Columns)
                c.Visible = c.Name == "Link_Name" || c.Name == "Link_URL" || c.Name == "Baby_ID_Parameter_Name" || c.Name == "Additional_parameters" || c.Name == "list_order";
        }

        private void t_TableNewRow(object sender, DataTableNewRowEventArgs e)
        {
            e.Row["ID"] = Guid.NewGuid();
            e.Row["list_order"] = ((DataTable)sender).Rows.Count + 1;
        }

        /// <summary>Names of the links that lack a name or an address.</summary>
        internal static string Problems(DataTable t)
        {
            string msg = string.Empty;
            foreach (DataRow r in t.Rows)
            {
                if (r.RowState == DataRowState.Deleted) continue;
                if (r["Link_Name"].ToString().Trim().Length == 0 || r["Link_URL"].ToString().Trim().Length == 0)
                    msg += "Each link needs a name and a URL (" + r["Link_Name"] + ").\n";
            }
            return msg;
        }

        private bool Save()
        {
            dgvLinks.EndEdit();
            BindingContext[dgvLinks.DataSource].EndCurrentEdit();
            // the rows Mono's grid added from a click alone, with nothing typed in them
            foreach (DataRow r in links.Tables[TABLE].Select("", "", DataViewRowState.Added))
                if (r["Link_Name"].ToString().Trim().Length == 0 && r["Link_URL"].ToString().Trim().Length == 0) r.Delete();
            string problems = Problems(links.Tables[TABLE]);
            if (problems.Length > 0)
            {
                MessageBox.Show(problems, "HI*TRACK");
                return false;
            }
            try
            {
                links.Update(TABLE);
                links.AcceptChanges();
                MainForm.htNav.InitializeProtocolEngineAndLetters();
                return true;
            }
            catch (Exception ex)
            {
                MessageBox.Show("The links could not be saved:\n\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            if (Save()) MessageBox.Show("The external links were saved.", "HI*TRACK");
        }

        /// <summary>Before the page is left: changed links are saved or dropped as the user says.</summary>
        public bool ValidateSelf()
        {
            if (links == null) return true;
            dgvLinks.EndEdit();
            if (links.GetChanges() == null) return true;
            switch (MessageBox.Show("Save the changes to the external links?", "HI*TRACK", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question))
            {
                case DialogResult.Yes: return Save();
                case DialogResult.No: links.RejectChanges(); return true;
                default: return false;
            }
        }
    }
}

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
        private static readonly string[] COLUMNS = { "Link_Name", "Link_URL", "Baby_ID_Parameter_Name", "Additional_parameters", "list_order" };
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
            // a link without a name or URL is told by Problems, not refused by the not-null columns
            t.Columns["Link_Name"].DefaultValue = t.Columns["Link_URL"].DefaultValue = string.Empty;
            t.TableNewRow -= new DataTableNewRowEventHandler(t_TableNewRow);
            t.TableNewRow += new DataTableNewRowEventHandler(t_TableNewRow);
            // Mono's grid bound to the table makes and splits its own new rows, so the grid keeps
            // its own rows (each existing one tagged with its link) and GridToTable writes them back.
            dgvLinks.Rows.Clear();
            dgvLinks.Columns.Clear();
            foreach (string c in COLUMNS)
                dgvLinks.Columns[dgvLinks.Columns.Add(c, c)].ValueType = t.Columns[c].DataType;
            foreach (DataRow r in t.Rows)
            {
                DataGridViewRow g = dgvLinks.Rows[dgvLinks.Rows.Add()];
                foreach (string c in COLUMNS) g.Cells[c].Value = r[c];
                g.Tag = r;
            }
            dgvLinks.UserDeletedRow -= new DataGridViewRowEventHandler(dgvLinks_UserDeletedRow);
            dgvLinks.UserDeletedRow += new DataGridViewRowEventHandler(dgvLinks_UserDeletedRow);
        }

        private void dgvLinks_UserDeletedRow(object sender, DataGridViewRowEventArgs e)
        {
            if (e.Row.Tag is DataRow) ((DataRow)e.Row.Tag).Delete();
        }

        /// <summary>Writes the grid's rows into the table; a new row with nothing typed in it is left out.</summary>
        private void GridToTable()
        {
            dgvLinks.EndEdit();
            DataTable t = links.Tables[TABLE];
            foreach (DataGridViewRow g in dgvLinks.Rows)
            {
                DataRow r = g.Tag as DataRow;
                if (g.IsNewRow || (r == null && Convert.ToString(g.Cells["Link_Name"].Value).Trim().Length == 0 && Convert.ToString(g.Cells["Link_URL"].Value).Trim().Length == 0)) continue;
                bool added = r == null;
                if (added) r = t.NewRow();
                foreach (string c in COLUMNS)
                {
                    object v = g.Cells[c].Value == null ? DBNull.Value : g.Cells[c].Value;
                    // a new link keeps its defaults (the order TableNewRow gave it) where nothing was typed
                    if (!r[c].Equals(v) && !(v == DBNull.Value && added)) r[c] = v;
                }
                if (added) { t.Rows.Add(r); g.Tag = r; }
            }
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
            GridToTable();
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
            GridToTable();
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

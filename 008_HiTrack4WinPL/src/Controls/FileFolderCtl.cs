using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls
{
	/// <summary>
	/// The selected baby's file folder in the left side panel: the baby's name, medical ID and
	/// tracking folder, a link to each of the baby's screens, the facility's external links
	/// (ExternalLink1/2, the URL in Tag), one quick-add link per recommended action type
	/// ("RAT-Direct," plus the type's code) and the folder messages. Every link is handed to the
	/// Navigator, which opens the screen its name stands for.
	/// </summary>
	public class FileFolderCtl : UserControl
	{
		private const int LINK_HEIGHT = 20;

		/// <summary>Link names Navigator handles, with their captions, in folder order.</summary>
		private static readonly string[,] BABY_LINKS = new string[,]
		{
			{ "RecordOverviewLink", "Record Overview" },
			{ "DemographicsLink", "Demographics and Contact Info." },
			{ "TrackingOptionsLink", "Tracking History and Options" },
			{ "RiskIndicatorsLink", "Risk Indicators" },
			{ "ScreeningLink", "Screening" },
			{ "LabTestingLink", "Lab Testing" },
			{ "DiagnosticsLink", "Diagnostic Quick Add" },
			{ "DxManageLink", "Diagnostics" },
			{ "HearingDispositionLink", "Hearing Disposition" },
			{ "AmplificationLink", "Amplification" },
			{ "EIServicesLink", "Early Intervention Services" },
			{ "TransferLink", "Patient Transfer" },
			{ "LettersLink", "Letters" },
			{ "RAT", "Recommended Actions" }
		};

		private Panel pnlTitle;
		private Label lblBabyName;
		private LinkLabel FileFolderHideButton;
		private FlowLayoutPanel pnlLinks;
		private Label lblMessages;
		private bool hiddenByUser;

		public FileFolderCtl()
		{
			InitializeComponent();
		}

		private void InitializeComponent()
		{
			this.pnlTitle = new Panel();
			this.lblBabyName = new Label();
			this.FileFolderHideButton = new LinkLabel();
			this.pnlLinks = new FlowLayoutPanel();
			this.lblMessages = new Label();
			this.pnlTitle.SuspendLayout();
			this.SuspendLayout();
			// 
			// FileFolderHideButton
			// 
			this.FileFolderHideButton.Dock = DockStyle.Right;
			this.FileFolderHideButton.Name = "FileFolderHideButton";
			this.FileFolderHideButton.Size = new Size(36, 20);
			this.FileFolderHideButton.Text = "Hide";
			this.FileFolderHideButton.TextAlign = ContentAlignment.TopRight;
			this.FileFolderHideButton.LinkClicked += new LinkLabelLinkClickedEventHandler(Link_LinkClicked);
			// 
			// lblBabyName
			// 
			this.lblBabyName.Dock = DockStyle.Fill;
			this.lblBabyName.Font = new Font("Arial", 9F, FontStyle.Bold);
			this.lblBabyName.Name = "lblBabyName";
			// 
			// pnlTitle
			// 
			this.pnlTitle.Controls.Add(this.lblBabyName);
			this.pnlTitle.Controls.Add(this.FileFolderHideButton);
			this.pnlTitle.Dock = DockStyle.Top;
			this.pnlTitle.Name = "pnlTitle";
			this.pnlTitle.Padding = new Padding(4);
			this.pnlTitle.Size = new Size(240, 64);
			// 
			// pnlLinks
			// 
			this.pnlLinks.AutoScroll = true;
			this.pnlLinks.Dock = DockStyle.Fill;
			this.pnlLinks.FlowDirection = FlowDirection.TopDown;
			this.pnlLinks.Name = "pnlLinks";
			this.pnlLinks.Padding = new Padding(8, 4, 4, 4);
			this.pnlLinks.WrapContents = false;
			// 
			// lblMessages
			// 
			this.lblMessages.Dock = DockStyle.Bottom;
			this.lblMessages.ForeColor = Color.DarkRed;
			this.lblMessages.Name = "lblMessages";
			this.lblMessages.Padding = new Padding(4);
			this.lblMessages.Size = new Size(240, 60);
			// 
			// FileFolderCtl
			// 
			this.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
			this.Controls.Add(this.pnlLinks);
			this.Controls.Add(this.lblMessages);
			this.Controls.Add(this.pnlTitle);
			this.Dock = DockStyle.Fill;
			this.Name = "FileFolderCtl";
			this.Size = new Size(240, 500);
			this.pnlTitle.ResumeLayout(false);
			this.ResumeLayout(false);
		}

		/// <summary>True once the user hid the folder with its Hide link.</summary>
		public bool HiddenByUser
		{
			get { return hiddenByUser; }
			set { hiddenByUser = value; }
		}

		/// <summary>Notes shown under the links, one per line.</summary>
		public string FileFolderMessages
		{
			get { return lblMessages.Text; }
			set { lblMessages.Text = value; }
		}

		/// <summary>
		/// Rebuilds the folder for the session's baby. Without a selected baby the folder is empty.
		/// </summary>
		public void FileFolderRefresh()
		{
			pnlLinks.SuspendLayout();
			foreach (Control old in pnlLinks.Controls)
				old.Dispose();
			pnlLinks.Controls.Clear();

			if (MainForm.Session == null || MainForm.Session.Baby == null || !MainForm.Session.Baby.isset)
			{
				lblBabyName.Text = string.Empty;
				pnlLinks.ResumeLayout();
				return;
			}

			lblBabyName.Text = MainForm.Session.Baby.Name + "\nMedical ID: " + MainForm.Session.Baby.MedicalID;
			if (MainForm.Session.Baby.TrackingStatus != null)
				lblBabyName.Text += "\n" + MainForm.Session.Baby.TrackingStatus.StatusDescription;

			for (int i = 0; i < BABY_LINKS.GetLength(0); i++)
			{
				LinkLabel link = AddLink(BABY_LINKS[i, 0], BABY_LINKS[i, 1], null);
				// Sections that already hold data for the baby are shown in bold.
				if ((BABY_LINKS[i, 0] == "RiskIndicatorsLink" && MainForm.Session.Baby.HasRisks)
					|| (BABY_LINKS[i, 0] == "DxManageLink" && MainForm.Session.Baby.HasDiagnostics)
					|| (BABY_LINKS[i, 0] == "HearingDispositionLink" && MainForm.Session.Baby.HasLoss)
					|| (BABY_LINKS[i, 0] == "LettersLink" && MainForm.Session.Baby.HasPendingLetters))
					link.Font = new Font(link.Font, FontStyle.Bold);
			}

			AddExternalLinks();
			AddRecommendedActionLinks();
			pnlLinks.ResumeLayout();
		}

		private void AddExternalLinks()
		{
			HiTrack_4.BusinessLayer.dsExternalLink.procExternalLinkSelectDataTable links = MainForm.Session.Facility.FacilityExternalLinks();
			if (links == null)
				return;
			// Navigator handles the first two of the facility's links.
			for (int i = 0; i < links.Rows.Count && i < 2; i++)
			{
				DataRow row = links.Rows[i];
				AddLink("ExternalLink" + (i + 1), row["Link_Name"].ToString(), row["Link_URL"].ToString());
			}
		}

		private void AddRecommendedActionLinks()
		{
			HiTrack_4.BusinessLayer.RecomAction recom = new HiTrack_4.BusinessLayer.RecomAction(MainForm.Session.DataConnection.ConnectString,
				MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
			DataTable types = recom.getRecomActionDDL(MainForm.Session.Facility.Id).Tables["ActionType"];
			if (types == null)
				return;
			foreach (DataRow row in types.Rows)
			{
				if (row["code"] == DBNull.Value)
					continue;
				AddLink("RAT-Direct," + row["code"].ToString(), "Add: " + row["description"].ToString(), null);
			}
		}

		private LinkLabel AddLink(string name, string text, string tag)
		{
			LinkLabel link = new LinkLabel();
			link.AutoSize = true;
			link.Height = LINK_HEIGHT;
			link.Name = name;
			link.Tag = tag;
			link.Text = text;
			link.LinkClicked += new LinkLabelLinkClickedEventHandler(Link_LinkClicked);
			pnlLinks.Controls.Add(link);
			return link;
		}

		private void Link_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			MainForm.htNav.NavigatorEventHandler(sender, EventArgs.Empty);
		}
	}
}

/*
 * Shows an outgoing e-mail for review and sends it over SMTP. A caller fills the form through
 * PrepareForm, which also keeps the server settings. The Send handler rebuilds the message through
 * BuildMessage from whatever the controls hold at that moment, so edits made by the user are what
 * goes out, and passes it to an SmtpClient set up from those settings. The dialog ends with OK
 * only after a successful send, and with Cancel from the Cancel button.
 */
using System;
using System.IO;
using System.Net;
using System.Net.Mail;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer.Email.SMTP;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Shows an e-mail (recipients, subject, body, attachments) before it goes out through the
    /// SMTP server of the Automatic Email settings; the user may change recipients, subject and
    /// body, then send or cancel.
    /// </summary>
    public partial class MailPreview : Form
    {
        private MessageParameters message;
        private ServerParameters server;

        public MailPreview()
        {
            InitializeComponent();
        }

        public void PrepareForm(string title, MessageParameters msg, ServerParameters srv)
        {
            Text = title;
            message = msg;
            server = srv;
            txtFrom.Text = msg.strFrom;
            txtTo.Text = msg.strTo;
            txtSubject.Text = msg.strSubject;
            txtBody.Text = msg.strBody;
            // Clearing first drops paths left from an earlier call. A null path array leaves the
            // list empty, and null or empty entries are skipped, so every listed path is attached
            // on send.
            lstAttachments.Items.Clear();
            if (msg.strAttachmentFullPaths != null)
                foreach (string path in msg.strAttachmentFullPaths)
                    if (!string.IsNullOrEmpty(path))
                        lstAttachments.Items.Add(path);
        }

        /// <summary>Builds the message as shown on the form.</summary>
        internal MailMessage BuildMessage()
        {
            MailMessage mail = new MailMessage();
            // MailAddress throws on an empty or malformed sender, and To.Add throws on a bad
            // recipient. btnSend_Click catches these and keeps the form open.
            mail.From = new MailAddress(txtFrom.Text.Trim());
            foreach (string to in txtTo.Text.Split(new char[] { ',', ';' }, StringSplitOptions.RemoveEmptyEntries))
                mail.To.Add(to.Trim());
            mail.Subject = txtSubject.Text;
            mail.Body = txtBody.Text;
            // Each Attachment opens its file here, so a listed path that no longer exists makes
            // the whole build fail before anything is sent.
            foreach (string path in lstAttachments.Items)
                mail.Attachments.Add(new Attachment(path));
            return mail;
        }

        private void btnSend_Click(object sender, EventArgs e)
        {
            try
            {
                // Disposing the message also releases the attachment files it opened, whether or
                // not Send succeeds.
                using (MailMessage mail = BuildMessage())
                {
                    SmtpClient client = new SmtpClient(server.strSMTPServerAddress, server.iPort);
                    client.EnableSsl = server.bUseSSLConnection;
                    // With any other authentication type, neither default nor explicit credentials
                    // are set on the client.
                    if (server.AuthenticationType == ServerParameters.Authentication.Windows)
                        client.UseDefaultCredentials = true;
                    else if (server.AuthenticationType == ServerParameters.Authentication.Specify)
                        client.Credentials = new NetworkCredential(server.strAuthenticationUsername, server.strAuthenticationPassword, server.strAuthenticationDomain);
                    client.Send(mail);
                }
                MessageBox.Show("The e-mail was sent.", "HI*TRACK");
                DialogResult = DialogResult.OK;
                Close();
            }
            catch (Exception ex)
            {
                // The dialog stays open with its edits after a failure, so the user can correct an
                // address or setting and press Send again.
                MessageBox.Show("The e-mail could not be sent:\n\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            DialogResult = DialogResult.Cancel;
            Close();
        }
    }
}

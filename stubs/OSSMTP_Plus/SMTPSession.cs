// Stands in for the OSSMTP_Plus mail component (SMTPSession, Attachment): sends through System.Net.Mail.
using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Mail;

namespace OSSMTP_Plus
{
    public class Attachment
    {
        public string AttachmentName { get; set; }
        public string FilePath { get; set; }
    }

    public class AttachmentCollection : IEnumerable<Attachment>
    {
        readonly List<Attachment> items = new List<Attachment>();
        public int Add(Attachment item) { items.Add(item); return items.Count; }
        public IEnumerator<Attachment> GetEnumerator() => items.GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => items.GetEnumerator();
    }

    public delegate void ErrorSMTPEventHandler(int intError, string strError);

    public class SMTPSession
    {
        public enum authentication_type { AuthLogin = 2, AUTH_LOGIN = 2 }

        public event ErrorSMTPEventHandler ErrorSMTP;

        public string Server { get; set; }
        public int Port { get; set; } = 25;
        public string MailFrom { get; set; }
        public string SendTo { get; set; }
        public string CC { get; set; }
        public string BCC { get; set; }
        public string ReplyTo { get; set; }
        public string MessageSubject { get; set; }
        public string MessageText { get; set; }
        /// <summary>
        /// SendEmail never reads this in the stub: credentials are set whenever Username is
        /// non-empty, whatever type is chosen. OSSMTP_Plus authenticates according to the chosen
        /// type.
        /// </summary>
        public authentication_type AuthenticationType { get; set; }
        public string Username { get; set; }
        public string Password { get; set; }
        public AttachmentCollection Attachments { get; } = new AttachmentCollection();

        public void SendEmail()
        {
            try
            {
                using (var msg = new MailMessage())
                using (var client = new SmtpClient(Server, Port))
                {
                    msg.From = new MailAddress(MailFrom);
                    AddTo(msg.To, SendTo);
                    AddTo(msg.CC, CC);
                    AddTo(msg.Bcc, BCC);
                    AddTo(msg.ReplyToList, ReplyTo);
                    msg.Subject = MessageSubject ?? "";
                    msg.Body = MessageText ?? "";
                    foreach (var a in Attachments)
                    {
                        var att = new System.Net.Mail.Attachment(a.FilePath);
                        if (!string.IsNullOrEmpty(a.AttachmentName)) att.Name = a.AttachmentName;
                        msg.Attachments.Add(att);
                    }
                    if (!string.IsNullOrEmpty(Username))
                        client.Credentials = new NetworkCredential(Username, Password);
                    client.Send(msg);
                }
            }
            catch (Exception ex)
            {
                ErrorSMTP?.Invoke(ex is SmtpException s ? (int)s.StatusCode : -1, ex.Message);
            }
        }

        static void AddTo(MailAddressCollection list, string addresses)
        {
            if (!string.IsNullOrWhiteSpace(addresses)) list.Add(addresses.Replace(';', ','));
        }
    }
}

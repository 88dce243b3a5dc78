// Stand-in for Windows' CDO for Windows 2000 COM objects "CDO.Message" and "CDO.Configuration",
// which the program makes with CreateObject: the message is sent through System.Net.Mail to the
// SMTP server, port, user and SSL choice set in the configuration's fields.
using System.Collections.Generic;
using System.Net;
using System.Net.Mail;
using System.Runtime.InteropServices;

namespace CDO
{
    /// <summary>
    /// Keeps configuration fields in a dictionary keyed by the lower-cased text after the last
    /// slash of each name. Message.Send reads the server, port, credentials and SSL choice from it
    /// and sends through SmtpClient.
    /// </summary>
    [ProgId("CDO.Configuration")]
    public class Configuration
    {
        public Fields Fields { get; } = new Fields();
    }

    public class Fields
    {
        readonly Dictionary<string, object> values = new Dictionary<string, object>();

        public object this[string name]
        {
            get { object v; return values.TryGetValue(Key(name), out v) ? v : null; }
            set { values[Key(name)] = value; }
        }

        /// <summary>
        /// Does nothing in this stub, because set values take effect at once.
        /// </summary>
        public void Update()
        {
        }

        static string Key(string name) => name.Substring(name.LastIndexOf('/') + 1).ToLowerInvariant();
    }

    [ProgId("CDO.Message")]
    public class Message
    {
        readonly List<string> attachments = new List<string>();

        public object Configuration { get; set; } = new Configuration();
        public string From { get; set; }
        public string To { get; set; }
        public string CC { get; set; }
        public string BCC { get; set; }
        public string Subject { get; set; }
        public string TextBody { get; set; }
        public string HTMLBody { get; set; }
        public bool MIMEFormatted { get; set; }

        public void AddAttachment(string path)
        {
            if (!string.IsNullOrEmpty(path)) attachments.Add(path);
        }

        public void Send()
        {
            var f = ((Configuration)Configuration).Fields;
            using (var m = new MailMessage())
            using (var smtp = new SmtpClient(f["smtpserver"].ToString(), System.Convert.ToInt32(f["smtpserverport"] ?? 25)))
            {
                m.From = new MailAddress(From);
                m.To.Add(To);
                if (!string.IsNullOrEmpty(CC)) m.CC.Add(CC);
                if (!string.IsNullOrEmpty(BCC)) m.Bcc.Add(BCC);
                m.Subject = Subject;
                m.IsBodyHtml = HTMLBody != null;
                m.Body = HTMLBody ?? TextBody;
                foreach (var a in attachments) m.Attachments.Add(new Attachment(a));
                if (f["sendusername"] != null) smtp.Credentials = new NetworkCredential(f["sendusername"].ToString(), System.Convert.ToString(f["sendpassword"]));
                object ssl = f["smtpusessl"];
                smtp.EnableSsl = ssl is bool b ? b : System.Convert.ToInt32(ssl ?? 0) != 0;
                smtp.Send(m);
            }
        }
    }
}

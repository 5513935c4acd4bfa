// Stands in for the commercial mail library EASendMail (SmtpMail, SmtpServer, SmtpClient,
// SmtpConnectType) as the licence manager (038) calls it: the mail is really sent, through
// System.Net.Mail. System.Net.Mail has no implicit TLS, so every secured type uses STARTTLS.
using System.Net;

namespace EASendMail
{
    public enum SmtpConnectType
    {
        ConnectNormal = 0,
        ConnectSSLAuto = 1,
        ConnectSTARTTLS = 2,
        ConnectDirectSSL = 3,
        ConnectTryTLS = 4
    }

    public class SmtpMail
    {
        /// <summary>The library's licence code; the stand-in needs none and keeps it only.</summary>
        public SmtpMail(string licenseCode) { LicenseCode = licenseCode; }
        public string LicenseCode { get; }
        public string From { get; set; }
        public string To { get; set; }
        public string Subject { get; set; }
        public string TextBody { get; set; }
    }

    public class SmtpServer
    {
        public SmtpServer(string server) { Server = server; }
        public string Server { get; set; }
        public string User { get; set; }
        public string Password { get; set; }
        public int Port { get; set; } = 25;
        public SmtpConnectType ConnectType { get; set; }
    }

    public class SmtpClient
    {
        public void SendMail(SmtpServer server, SmtpMail mail)
        {
            using (var client = new System.Net.Mail.SmtpClient(server.Server, server.Port))
            using (var message = new System.Net.Mail.MailMessage(mail.From, mail.To, mail.Subject, mail.TextBody))
            {
                client.EnableSsl = server.ConnectType != SmtpConnectType.ConnectNormal;
                if (!string.IsNullOrEmpty(server.User))
                    client.Credentials = new NetworkCredential(server.User, server.Password);
                client.Send(message);
            }
        }
    }
}

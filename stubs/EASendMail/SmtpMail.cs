// Stand-in for EASendMail (SmtpMail, HeaderItem, SmtpServer, SmtpConnectType, SmtpClient), which can't be
// had here. The message is really sent through System.Net.Mail. The licence code is taken and not used.
// Setting EASENDMAIL_SMTP=host:port sends every message to that server over plain SMTP with no login,
// so runs and tests reach an SMTP sink on 127.0.0.1 instead of the program's mail server.
using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Mail;

namespace EASendMail
{
    public class HeaderItem
    {
        public HeaderItem(string name, string value) { HeaderName = name; HeaderValue = value; }
        internal string HeaderName { get; }
        internal string HeaderValue { get; }
    }

    public class SmtpMail
    {
        private readonly List<string> attachments = new List<string>();

        public SmtpMail(string licenseCode) { }
        public string From { get; set; }
        public string To { get; set; }
        public string Subject { get; set; }
        public string TextBody { get; set; }
        public List<HeaderItem> Headers { get; } = new List<HeaderItem>();

        public void AddAttachment(string path)
        {
            if (!System.IO.File.Exists(path)) throw new System.IO.FileNotFoundException("Attachment not found", path);
            attachments.Add(path);
        }

        internal MailMessage ToMailMessage()
        {
            var message = new MailMessage(From, To) { Subject = Subject, Body = TextBody };
            foreach (var header in Headers) message.Headers.Add(header.HeaderName, header.HeaderValue);
            foreach (var path in attachments) message.Attachments.Add(new Attachment(path));
            return message;
        }
    }

    public enum SmtpConnectType
    {
        ConnectSSLAuto
    }

    public class SmtpServer
    {
        public SmtpServer(string server) { Server = server; }
        internal string Server { get; }
        public SmtpConnectType ConnectType { get; set; }
        public string User { get; set; }
        public string Password { get; set; }
        public string HeloDomain { get; set; } = Environment.MachineName;
    }

    public class SmtpClient
    {
        public void SendMail(SmtpServer server, SmtpMail mail)
        {
            string sink = Environment.GetEnvironmentVariable("EASENDMAIL_SMTP");
            System.Net.Mail.SmtpClient client;
            if (!string.IsNullOrEmpty(sink))
            {
                string[] hostAndPort = sink.Split(':');
                client = new System.Net.Mail.SmtpClient(hostAndPort[0], hostAndPort.Length > 1 ? int.Parse(hostAndPort[1]) : 25);
            }
            else
            {
                // ConnectSSLAuto: the submission port with TLS.
                client = new System.Net.Mail.SmtpClient(server.Server, 587) { EnableSsl = true };
                if (!string.IsNullOrEmpty(server.User)) client.Credentials = new NetworkCredential(server.User, server.Password);
            }
            client.Timeout = 30000;
            using (client)
            using (MailMessage message = mail.ToMailMessage())
                client.Send(message);
        }
    }
}

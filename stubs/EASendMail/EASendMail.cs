// Stand-in for EASendMail (the SMTP mail sending library welteTix uses for modern, OAuth sign-in):
// only the types and members the code calls. Messages are built with MimeKit and sent over real
// SMTP with MailKit to the server the code names. Exchange Web Services is spoken by no package
// served here, so a server whose Protocol is ExchangeEWS refuses to send.
// The licence code handed to SmtpMail is not looked at: this stand-in neither grants nor refuses one.
using System;
using System.Collections.Generic;
using System.IO;
using MailKit;
using MailKit.Security;
using MimeKit;

namespace EASendMail
{
    public enum ServerProtocol { SMTP = 0, ExchangeEWS = 1 }

    public enum SmtpConnectType { ConnectSSLAuto = 0 }

    // 0 (no member) leaves the login to the server's own mechanisms.
    public enum SmtpAuthType { XOAUTH2 = 1 }

    /// <summary>One address; a String converts to it ("Name &lt;a@b.c&gt;" or "a@b.c").</summary>
    public class MailAddress
    {
        internal readonly string Name;

        public string Address { get; }

        public MailAddress(string address)
        {
            address = (address ?? string.Empty).Trim();
            if (MailboxAddress.TryParse(address, out MailboxAddress m))
            {
                Name = m.Name;
                Address = m.Address;
            }
            else
            {
                Name = string.Empty;
                Address = address;
            }
        }

        internal MailAddress(MailboxAddress m) { Name = m.Name; Address = m.Address; }

        public static implicit operator MailAddress(string address) => new MailAddress(address);

        public override string ToString() => Address;

        internal MailboxAddress ToMailbox() => new MailboxAddress(Name, Address);
    }

    /// <summary>A list of addresses; a String (one address or a comma-separated list) converts to it.</summary>
    public class AddressCollection : List<MailAddress>
    {
        public void Add(string addresses)
        {
            foreach (MailboxAddress m in InternetAddressList.Parse(addresses).Mailboxes)
                Add(new MailAddress(m));
        }

        public static implicit operator AddressCollection(string addresses)
        {
            var list = new AddressCollection();
            list.Add(addresses);
            return list;
        }
    }

    public class SmtpMail
    {
        private readonly List<string> _attachments = new List<string>();
        private readonly string _messageId = MimeKit.Utils.MimeUtils.GenerateMessageId();
        private readonly DateTimeOffset _date = DateTimeOffset.Now;

        public SmtpMail(string licenseCode) { }

        public MailAddress From { get; set; }
        public MailAddress ReplyTo { get; set; }
        public AddressCollection To { get; set; } = new AddressCollection();
        public AddressCollection Cc { get; set; } = new AddressCollection();
        public AddressCollection Bcc { get; set; } = new AddressCollection();
        public string Subject { get; set; } = string.Empty;
        public string HtmlBody { get; set; } = string.Empty;
        public string TextBody { get; set; } = string.Empty;
        /// <summary>Asks the reader's program for a read receipt to the From address.</summary>
        public bool ReadReceipt { get; set; }

        /// <summary>Attaches the file at this path; it is read when the message is sent or saved.</summary>
        public void AddAttachment(string fileName) => _attachments.Add(fileName);

        /// <summary>Writes the message as an RFC 822 (.eml) file.</summary>
        public void SaveAs(string fileName, bool overwrite)
        {
            if (!overwrite && File.Exists(fileName))
                throw new IOException(fileName + " already exists.");
            ToMime().WriteTo(fileName);
        }

        internal MimeMessage ToMime()
        {
            // One id and date, so that the copy SaveAs writes after sending is the message sent.
            var m = new MimeMessage { MessageId = _messageId, Date = _date };
            if (From != null) m.From.Add(From.ToMailbox());
            if (ReplyTo != null && ReplyTo.Address != string.Empty) m.ReplyTo.Add(ReplyTo.ToMailbox());
            foreach (MailAddress a in To) m.To.Add(a.ToMailbox());
            foreach (MailAddress a in Cc) m.Cc.Add(a.ToMailbox());
            foreach (MailAddress a in Bcc) m.Bcc.Add(a.ToMailbox());
            m.Subject = Subject;
            if (ReadReceipt && From != null) m.Headers[HeaderId.DispositionNotificationTo] = From.Address;
            var body = new BodyBuilder();
            if (!string.IsNullOrEmpty(TextBody)) body.TextBody = TextBody;
            if (!string.IsNullOrEmpty(HtmlBody)) body.HtmlBody = HtmlBody;
            foreach (string file in _attachments) body.Attachments.Add(file);
            m.Body = body.ToMessageBody();
            return m;
        }
    }

    public class SmtpServer
    {
        internal readonly string Host;

        public SmtpServer(string server) { Host = server; }

        public int Port { get; set; } = 25;
        public SmtpConnectType ConnectType { get; set; }
        public SmtpAuthType AuthType { get; set; }
        public ServerProtocol Protocol { get; set; }
        public string User { get; set; } = string.Empty;
        /// <summary>The password, or the access token with XOAUTH2.</summary>
        public string Password { get; set; } = string.Empty;
    }

    public class SmtpClient
    {
        /// <summary>When set, the SMTP conversation is appended to this file (secrets left out).</summary>
        public string LogFileName { get; set; } = string.Empty;

        /// <summary>Sends the message; throws when it is not sent.</summary>
        public void SendMail(SmtpServer server, SmtpMail mail)
        {
            if (server.Protocol == ServerProtocol.ExchangeEWS)
                throw new NotSupportedException("Exchange Web Services is not available here; the message was not sent. Use an SMTP server.");

            MimeMessage message = mail.ToMime();
            using (IProtocolLogger log = string.IsNullOrEmpty(LogFileName) ? (IProtocolLogger)new NullProtocolLogger() : new ProtocolLogger(LogFileName))
            using (var client = new MailKit.Net.Smtp.SmtpClient(log))
            {
                // ConnectSSLAuto: TLS from the start on port 465, else STARTTLS where the server offers it.
                client.Connect(server.Host, server.Port, SecureSocketOptions.Auto);
                if (server.AuthType == SmtpAuthType.XOAUTH2)
                    client.Authenticate(new SaslMechanismOAuth2(server.User, server.Password));
                else if (server.User != string.Empty)
                    client.Authenticate(server.User, server.Password);
                client.Send(message);
                client.Disconnect(true);
            }
        }
    }
}

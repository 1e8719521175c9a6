// Stand-in for MailBee's SMTP sending (namespace MailBee.SmtpMail): only the types and members
// 010 calls. Send hands the message on to MailKit over real SMTP to the server the code names.
using System;
using System.Collections.Generic;
using System.IO;
using System.Security.Authentication;
using MailBee.Mime;
using MailBee.Security;
using MailKit;
using MailKit.Net.Smtp;
using MailKit.Security;
using MimeKit;

namespace MailBee.SmtpMail
{
    /// <summary>The server answered a command with an error code.</summary>
    public class MailBeeSmtpNegativeResponseException : MailBeeException
    {
        public MailBeeSmtpNegativeResponseException(string message, Exception inner) : base(message, inner) { }
    }

    [Flags]
    public enum ExtendedSmtpOptions
    {
        /// <summary>Send the message's id as the envelope id (RFC 3461) where the server takes delivery notifications.</summary>
        EnableEnvelopeId = 1,
    }

    public class SmtpServer
    {
        internal readonly string Host;
        internal readonly int Port;
        internal readonly SslStartupMode SslMode;

        public SmtpServer(string serverName, int port, SslStartupMode sslMode)
        {
            Host = serverName;
            Port = port;
            SslMode = sslMode;
        }

        public string AccountName { get; set; } = string.Empty;
        /// <summary>The password, or the access token with SaslOAuth2.</summary>
        public string Password { get; set; } = string.Empty;
        /// <summary>No login while none is set.</summary>
        public AuthenticationMethods AuthMethods { get; set; }
        /// <summary>Milliseconds.</summary>
        public int Timeout { get; set; } = 120000;
        /// <summary>0 lets the system choose.</summary>
        public SecurityProtocol SslProtocol { get; set; }
        public ExtendedSmtpOptions SmtpOptions { get; set; }
    }

    /// <summary>The SMTP conversation log.</summary>
    public class SmtpLog
    {
        public bool Enabled { get; set; }
        public string Filename { get; set; } = string.Empty;
        /// <summary>Leaves logins and passwords out of the log.</summary>
        public bool HidePasswords { get; set; } = true;

        public void Clear()
        {
            if (Filename != string.Empty && File.Exists(Filename)) File.WriteAllText(Filename, string.Empty);
        }

        internal bool On => Enabled && Filename != string.Empty;

        internal IProtocolLogger Open() =>
            On ? new ProtocolLogger(Filename) { RedactSecrets = HidePasswords } : (IProtocolLogger)new NullProtocolLogger();

        internal void Write(string line)
        {
            if (On) File.AppendAllText(Filename, line + Environment.NewLine);
        }
    }

    public class Smtp
    {
        public Smtp(string licenseKey) { }

        public MailMessage Message { get; set; } = new MailMessage();
        public SmtpLog Log { get; } = new SmtpLog();
        /// <summary>Tried in order until one takes the message.</summary>
        public List<SmtpServer> SmtpServers { get; } = new List<SmtpServer>();

        public EmailAddress From { get => Message.From; set => Message.From = value; }
        public EmailAddressCollection To { get => Message.To; set => Message.To = value; }
        public string Subject { get => Message.Subject; set => Message.Subject = value; }

        public void AddAttachment(string filename) => Message.Attachments.Add(Attachment.FromFile(filename));

        /// <summary>Sends Message through the first server that takes it; True when sent. Throws
        /// MailBeeSmtpNegativeResponseException when the server refuses, MailBeeException on any other failure.</summary>
        public bool Send()
        {
            if (SmtpServers.Count == 0) throw new MailBeeException("No SMTP server is set.", null);
            if (Message.Builder.SetDateOnSend) Message.Date = DateTime.Now;
            Exception last = null;
            foreach (SmtpServer server in SmtpServers)
            {
                try
                {
                    MimeMessage message = Message.ToMime();
                    using (IProtocolLogger log = Log.Open())
                    using (var client = new Client(log, (server.SmtpOptions & ExtendedSmtpOptions.EnableEnvelopeId) != 0))
                    {
                        client.Timeout = server.Timeout;
                        if (server.SslProtocol != 0) client.SslProtocols = (SslProtocols)server.SslProtocol;
                        // STARTTLS where the server offers it; a server without it (a local one) is spoken to in plain text.
                        client.Connect(server.Host, server.Port, server.SslMode == SslStartupMode.UseStartTls ? SecureSocketOptions.StartTlsWhenAvailable : SecureSocketOptions.Auto);
                        if (server.AuthMethods == AuthenticationMethods.SaslOAuth2)
                            client.Authenticate(new SaslMechanismOAuth2(server.AccountName != string.Empty ? server.AccountName : Message.From.Email, server.Password));
                        else if (server.AuthMethods != 0)
                            client.Authenticate(server.AccountName, server.Password);
                        client.Send(message);
                        client.Disconnect(true);
                    }
                    return true;
                }
                catch (Exception e)
                {
                    Log.Write("Error: " + e.Message);
                    last = e is SmtpCommandException ? new MailBeeSmtpNegativeResponseException(e.Message, e) : new MailBeeException(e.Message, e);
                }
            }
            throw last;
        }

        /// <summary>Send closes its connection when done, so nothing is left open here.</summary>
        public void Disconnect() { }

        private sealed class Client : SmtpClient
        {
            private readonly bool _envelopeId;

            public Client(IProtocolLogger log, bool envelopeId) : base(log) { _envelopeId = envelopeId; }

            protected override string GetEnvelopeId(MimeMessage message) => _envelopeId ? message.MessageId : null;
        }
    }
}

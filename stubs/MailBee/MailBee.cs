// Stand-in for MailBee (the mail library 009, 010 and 011 use): its root and Security
// namespaces, with only the types and members the code calls. The mail work itself is handed on
// to MailKit and MimeKit (see Smtp.cs and Mime.cs).
using System;

namespace MailBee
{
    /// <summary>A mail operation failed (connection, protocol, file).</summary>
    public class MailBeeException : Exception
    {
        public MailBeeException(string message, Exception inner) : base(message, inner) { }
    }

    /// <summary>Login methods an SMTP server may use. All (4095, as 010 also writes it) lets the
    /// server pick among its password methods; SaslOAuth2 alone sends Password as an OAuth 2 access token.</summary>
    [Flags]
    public enum AuthenticationMethods
    {
        SaslOAuth2 = 2048,
        All = 4095,
    }
}

namespace MailBee.Security
{
    public enum SslStartupMode
    {
        /// <summary>Switch to TLS with STARTTLS after connecting (010 also writes it as 1).</summary>
        UseStartTls = 1,
    }

    /// <summary>TLS/SSL versions allowed. 010 stores the numbers of
    /// System.Security.Authentication.SslProtocols (0 auto, 192 TLS 1.0, 768 TLS 1.1, 3072 TLS 1.2 ...)
    /// and casts them to this type, so the values are those.</summary>
    [Flags]
    public enum SecurityProtocol
    {
    }
}

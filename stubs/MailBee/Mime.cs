// Stand-in for MailBee's message classes (namespace MailBee.Mime): only the types and members
// 009, 010 and 011 call. Messages are read, built and written with MimeKit.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using MimeKit;
using MimeKit.Utils;

namespace MailBee.Mime
{
    /// <summary>What GetHtmlAndSaveRelatedFiles does with the message's folder under WorkingFolder
    /// (011 and 010 write UniqueInBaseFolder also as 2).</summary>
    public enum MessageFolderBehavior
    {
        /// <summary>Empty the message's folder and reuse it.</summary>
        RemoveAll = 1,
        /// <summary>Make a new folder beside any earlier one.</summary>
        UniqueInBaseFolder = 2,
    }

    /// <summary>How the saved files are named in the HTML (010 writes NonVirtual also as 0).</summary>
    public enum VirtualMappingType
    {
        /// <summary>As file URIs.</summary>
        NonVirtual = 0,
        /// <summary>Under the virtual path when one is given, else as NonVirtual.</summary>
        Auto = 1,
    }

    public enum MessageBodyType { Html = 1 }

    [Flags]
    public enum ImportBodyOptions
    {
        /// <summary>Pictures the HTML takes from local files go into the message, linked by Content-ID.</summary>
        ConvertHtmlImagesToEmbedded = 1,
    }

    public class EmailAddress
    {
        internal string DisplayName = string.Empty;

        /// <summary>"a@b.c" or "Name &lt;a@b.c&gt;".</summary>
        public EmailAddress(string email)
        {
            email = (email ?? string.Empty).Trim();
            if (MailboxAddress.TryParse(email, out MailboxAddress m))
            {
                DisplayName = m.Name ?? string.Empty;
                Email = m.Address;
            }
            else
            {
                Email = email;
            }
        }

        internal EmailAddress(string name, string email)
        {
            DisplayName = name ?? string.Empty;
            Email = email ?? string.Empty;
        }

        public string Email { get; set; } = string.Empty;

        public override string ToString() => DisplayName == string.Empty ? Email : ToMailbox().ToString();

        internal MailboxAddress ToMailbox() => new MailboxAddress(DisplayName, Email);
    }

    public class EmailAddressCollection : List<EmailAddress>
    {
        public EmailAddressCollection() { }

        public EmailAddressCollection(EmailAddress address) { Add(address); }

        /// <summary>One address or a comma-separated list.</summary>
        public void Add(string addresses)
        {
            foreach (MailboxAddress m in InternetAddressList.Parse(addresses).Mailboxes)
                Add(new EmailAddress(m.Name, m.Address));
        }

        /// <summary>The addresses as one header value ("" when empty).</summary>
        public string AsString => string.Join(", ", this.Select(a => a.ToString()));

        internal static EmailAddressCollection Of(InternetAddressList list)
        {
            var c = new EmailAddressCollection();
            foreach (MailboxAddress m in list.Mailboxes) c.Add(new EmailAddress(m.Name, m.Address));
            return c;
        }

        internal void CopyTo(InternetAddressList list)
        {
            foreach (EmailAddress a in this)
                if (a.Email != string.Empty) list.Add(a.ToMailbox());
        }
    }

    public class Attachment
    {
        internal byte[] Data = new byte[0];
        internal string ContentType = "application/octet-stream";
        internal string ContentId = string.Empty;
        internal bool Inline;

        public string Filename { get; internal set; } = string.Empty;

        /// <summary>Where this attachment was last saved ("" while it has not been).</summary>
        public string SavedAs { get; private set; } = string.Empty;

        /// <summary>Writes the content to this file; False where it exists and overwrite is off.</summary>
        public bool Save(string filename, bool overwrite)
        {
            if (!overwrite && File.Exists(filename)) return false;
            File.WriteAllBytes(filename, Data);
            SavedAs = filename;
            return true;
        }

        internal static Attachment FromFile(string path) => new Attachment
        {
            Data = File.ReadAllBytes(path),
            Filename = path.Substring(path.LastIndexOfAny(new[] { '/', '\\' }) + 1),
            ContentType = MimeTypes.GetMimeType(path),
        };

        internal static Attachment FromMime(MimeEntity entity)
        {
            var a = new Attachment
            {
                ContentType = entity.ContentType.MimeType,
                ContentId = entity.ContentId ?? string.Empty,
                Inline = entity.ContentDisposition?.Disposition == ContentDisposition.Inline,
                Filename = entity.ContentDisposition?.FileName ?? entity.ContentType.Name ?? string.Empty,
            };
            using (var data = new MemoryStream())
            {
                if (entity is MimePart part)
                {
                    part.Content?.DecodeTo(data);
                }
                else if (entity is MessagePart message)
                {
                    message.Message.WriteTo(data);
                    if (a.Filename == string.Empty) a.Filename = "message.eml";
                }
                a.Data = data.ToArray();
            }
            return a;
        }

        internal void AddTo(BodyBuilder body)
        {
            AttachmentCollection list = Inline ? body.LinkedResources : body.Attachments;
            string name = Filename != string.Empty ? Filename : "attachment";
            MimeEntity entity = list.Add(name, Data, MimeKit.ContentType.Parse(ContentType));
            if (ContentId != string.Empty) entity.ContentId = ContentId;
        }
    }

    /// <summary>Settings for reading a message.</summary>
    public class MessageParser
    {
        /// <summary>Where GetHtmlAndSaveRelatedFiles makes the message's folder.</summary>
        public string WorkingFolder { get; set; } = Path.GetTempPath();
    }

    /// <summary>Settings for building a message.</summary>
    public class MessageBuilder
    {
        /// <summary>Stamp Date with the time of sending.</summary>
        public bool SetDateOnSend { get; set; }
    }

    public class MailMessage
    {
        private static readonly Regex ImgSrc = new Regex("(<img\\b[^>]*?\\bsrc\\s*=\\s*)([\"'])(.*?)\\2", RegexOptions.IgnoreCase | RegexOptions.Singleline);

        internal string MessageId = string.Empty;

        public EmailAddress From { get; set; } = new EmailAddress(string.Empty, string.Empty);
        public EmailAddressCollection To { get; set; } = new EmailAddressCollection();
        public EmailAddressCollection Cc { get; set; } = new EmailAddressCollection();
        public EmailAddressCollection Bcc { get; set; } = new EmailAddressCollection();
        public EmailAddressCollection ReplyTo { get; set; } = new EmailAddressCollection();
        public string Subject { get; set; } = string.Empty;
        public string BodyHtmlText { get; set; } = string.Empty;
        public string BodyPlainText { get; set; } = string.Empty;
        /// <summary>The message's date: its Date header, else when it was received; DateTime.MinValue when unknown.</summary>
        public DateTime Date { get; set; }
        /// <summary>When it was sent (its Date header); DateTime.MinValue when it has none. Written as the Date header when set.</summary>
        public DateTime DateSent { get; set; }
        /// <summary>Address a read receipt is asked for ("" for none).</summary>
        public string ConfirmRead { get; set; } = string.Empty;
        public List<Attachment> Attachments { get; } = new List<Attachment>();
        public MessageParser Parser { get; } = new MessageParser();
        public MessageBuilder Builder { get; } = new MessageBuilder();

        /// <summary>Reads an RFC 822 (.eml) file.</summary>
        public bool LoadMessage(string filename)
        {
            MimeMessage m = MimeMessage.Load(filename);
            MessageId = m.MessageId ?? string.Empty;
            From = m.From.Mailboxes.Select(a => new EmailAddress(a.Name, a.Address)).FirstOrDefault() ?? new EmailAddress(string.Empty, string.Empty);
            To = EmailAddressCollection.Of(m.To);
            Cc = EmailAddressCollection.Of(m.Cc);
            Bcc = EmailAddressCollection.Of(m.Bcc);
            ReplyTo = EmailAddressCollection.Of(m.ReplyTo);
            Subject = m.Subject ?? string.Empty;
            BodyHtmlText = m.HtmlBody ?? string.Empty;
            BodyPlainText = m.TextBody ?? string.Empty;
            DateSent = m.Headers.Contains(HeaderId.Date) ? m.Date.LocalDateTime : DateTime.MinValue;
            Date = DateSent != DateTime.MinValue ? DateSent : Received(m);
            ConfirmRead = m.Headers[HeaderId.DispositionNotificationTo] ?? string.Empty;
            Attachments.Clear();
            foreach (MimeEntity part in m.BodyParts)
            {
                // The text and HTML bodies are not attachments.
                if (part is TextPart text && !text.IsAttachment && (text.IsPlain || text.IsHtml)) continue;
                Attachments.Add(Attachment.FromMime(part));
            }
            return true;
        }

        private static DateTime Received(MimeMessage m)
        {
            string received = m.Headers[HeaderId.Received];
            if (received != null && DateUtils.TryParse(received.Substring(received.LastIndexOf(';') + 1), out DateTimeOffset date))
                return date.LocalDateTime;
            return DateTime.MinValue;
        }

        /// <summary>Writes the message as an RFC 822 (.eml) file.</summary>
        public bool SaveMessage(string filename)
        {
            ToMime().WriteTo(filename);
            return true;
        }

        /// <summary>Takes the body from a file; with ConvertHtmlImagesToEmbedded, the local pictures
        /// its HTML shows (paths relative to the file's folder, absolute or file: URIs) go in as linked resources.</summary>
        public bool LoadBodyText(string filename, MessageBodyType bodyType, Encoding encoding, ImportBodyOptions options)
        {
            string text = encoding == null ? File.ReadAllText(filename) : File.ReadAllText(filename, encoding);
            if (bodyType != MessageBodyType.Html)
            {
                BodyPlainText = text;
                return true;
            }
            if ((options & ImportBodyOptions.ConvertHtmlImagesToEmbedded) != 0)
            {
                string folder = Path.GetDirectoryName(Path.GetFullPath(filename));
                var embedded = new Dictionary<string, string>();
                text = ImgSrc.Replace(text, img =>
                {
                    string src = WebUtility.HtmlDecode(img.Groups[3].Value);
                    string path;
                    if (src.StartsWith("file:", StringComparison.OrdinalIgnoreCase)) path = new Uri(src).LocalPath;
                    else if (src.Contains(":") && !Path.IsPathRooted(src)) return img.Value; // http:, cid:, data: ...
                    else path = Path.Combine(folder, src);
                    if (!File.Exists(path)) return img.Value;
                    if (!embedded.TryGetValue(path, out string cid))
                    {
                        Attachment a = Attachment.FromFile(path);
                        a.ContentId = cid = MimeUtils.GenerateMessageId();
                        a.Inline = true;
                        Attachments.Add(a);
                        embedded[path] = cid;
                    }
                    string quote = img.Groups[2].Value;
                    return img.Groups[1].Value + quote + "cid:" + cid + quote;
                });
            }
            BodyHtmlText = text;
            return true;
        }

        /// <summary>Saves the parts the HTML body shows by Content-ID (pictures) into a folder under
        /// Parser.WorkingFolder, marks them SavedAs, and returns the HTML pointing at the saved files.</summary>
        public string GetHtmlAndSaveRelatedFiles(string virtualPath, VirtualMappingType virtualMappingType, MessageFolderBehavior folderBehavior)
        {
            string html = BodyHtmlText;
            List<Attachment> related = Attachments.Where(a => a.ContentId != string.Empty && html.IndexOf("cid:" + a.ContentId, StringComparison.OrdinalIgnoreCase) >= 0).ToList();
            if (related.Count == 0) return html;

            string name = "eml_" + (MessageId != string.Empty ? MessageId : "message");
            foreach (char c in Path.GetInvalidFileNameChars()) name = name.Replace(c, '_');
            string folder = Path.Combine(Parser.WorkingFolder, name);
            if (folderBehavior == MessageFolderBehavior.UniqueInBaseFolder)
            {
                for (int n = 1; Directory.Exists(folder); n++) folder = Path.Combine(Parser.WorkingFolder, name + "_" + n);
            }
            else if (Directory.Exists(folder))
            {
                Directory.Delete(folder, true);
            }
            Directory.CreateDirectory(folder);

            bool mapVirtual = virtualMappingType == VirtualMappingType.Auto && !string.IsNullOrEmpty(virtualPath);
            foreach (Attachment a in related)
            {
                string file = a.Filename.Substring(a.Filename.LastIndexOfAny(new[] { '/', '\\' }) + 1);
                if (file == string.Empty)
                {
                    file = a.ContentId;
                    if (MimeTypes.TryGetExtension(a.ContentType, out string ext)) file += ext;
                }
                foreach (char c in Path.GetInvalidFileNameChars()) file = file.Replace(c, '_');
                string path = Path.Combine(folder, file);
                a.Save(path, true);
                string url = mapVirtual ? virtualPath.TrimEnd('/') + "/" + Path.GetFileName(folder) + "/" + file : new Uri(path).AbsoluteUri;
                html = Regex.Replace(html, "cid:" + Regex.Escape(a.ContentId), url.Replace("$", "$$"), RegexOptions.IgnoreCase);
            }
            return html;
        }

        internal MimeMessage ToMime()
        {
            var m = new MimeMessage();
            if (MessageId == string.Empty) MessageId = MimeUtils.GenerateMessageId();
            m.MessageId = MessageId;
            if (From != null && From.Email != string.Empty) m.From.Add(From.ToMailbox());
            To.CopyTo(m.To);
            Cc.CopyTo(m.Cc);
            Bcc.CopyTo(m.Bcc);
            ReplyTo.CopyTo(m.ReplyTo);
            m.Subject = Subject;
            m.Date = DateSent != DateTime.MinValue ? DateSent : Date != DateTime.MinValue ? Date : DateTime.Now;
            if (ConfirmRead != string.Empty) m.Headers[HeaderId.DispositionNotificationTo] = ConfirmRead;
            var body = new BodyBuilder();
            if (BodyPlainText != string.Empty) body.TextBody = BodyPlainText;
            if (BodyHtmlText != string.Empty) body.HtmlBody = BodyHtmlText;
            foreach (Attachment a in Attachments) a.AddTo(body);
            m.Body = body.ToMessageBody();
            return m;
        }
    }
}

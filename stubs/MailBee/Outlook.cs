// Stand-in for MailBee's Outlook .msg converter (namespace MailBee.Outlook): MsgToMailMessage
// only. The .msg file is read with the MsgReader package.
using System.IO;
using MailBee.Mime;
using MimeKit;
using MsgReader.Outlook;

namespace MailBee.Outlook
{
    public class MsgConvert
    {
        public MsgConvert(string licenseKey) { }

        public MailMessage MsgToMailMessage(string msgFilename)
        {
            var result = new MailMessage();
            using (var msg = new Storage.Message(msgFilename, FileAccess.Read))
            {
                if (msg.Sender != null) result.From = new EmailAddress(msg.Sender.DisplayName, msg.Sender.Email);
                foreach (Storage.Recipient r in msg.Recipients)
                {
                    var address = new EmailAddress(r.DisplayName, r.Email);
                    if (r.Type == RecipientType.To) result.To.Add(address);
                    else if (r.Type == RecipientType.Cc) result.Cc.Add(address);
                    else if (r.Type == RecipientType.Bcc) result.Bcc.Add(address);
                }
                if (msg.Headers?.ReplyTo != null) result.ReplyTo.Add(new EmailAddress(msg.Headers.ReplyTo.DisplayName, msg.Headers.ReplyTo.Address));
                result.MessageId = msg.Headers?.MessageId ?? string.Empty;
                result.Subject = msg.Subject ?? string.Empty;
                result.BodyHtmlText = msg.BodyHtml ?? string.Empty;
                result.BodyPlainText = msg.BodyText ?? string.Empty;
                if (msg.SentOn.HasValue) result.DateSent = msg.SentOn.Value.LocalDateTime;
                result.Date = msg.SentOn?.LocalDateTime ?? msg.ReceivedOn?.LocalDateTime ?? default;
                foreach (object o in msg.Attachments)
                {
                    if (o is Storage.Attachment a)
                    {
                        result.Attachments.Add(new Attachment
                        {
                            Data = a.Data ?? new byte[0],
                            Filename = a.FileName ?? string.Empty,
                            ContentId = a.ContentId ?? string.Empty,
                            Inline = a.IsInline,
                            ContentType = a.MimeType ?? MimeTypes.GetMimeType(a.FileName ?? string.Empty),
                        });
                    }
                    else if (o is Storage.Message m)
                    {
                        using (var data = new MemoryStream())
                        {
                            m.Save(data);
                            result.Attachments.Add(new Attachment
                            {
                                Data = data.ToArray(),
                                Filename = m.FileName ?? (m.Subject ?? "message") + ".msg",
                                ContentType = "application/vnd.ms-outlook",
                            });
                        }
                    }
                }
            }
            return result;
        }
    }
}

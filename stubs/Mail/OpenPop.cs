// Stand-in for OpenPop.NET (OpenPop.Pop3.Pop3Client, OpenPop.Mime.Message) as 008_DocManager calls it:
// it hands on to MailKit's POP3 client and MimeKit's parser, so mails are really fetched from the
// server that the settings name.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using MailKit.Security;

namespace OpenPop.Pop3
{
    public class Pop3Client : IDisposable
    {
        readonly MailKit.Net.Pop3.Pop3Client client = new MailKit.Net.Pop3.Pop3Client();

        public void Connect(string hostname, int port, bool useSsl)
        {
            client.Connect(hostname, port, useSsl ? SecureSocketOptions.SslOnConnect : SecureSocketOptions.None);
        }

        public void Authenticate(string username, string password) { client.Authenticate(username, password); }

        public int GetMessageCount() { return client.Count; }

        /// <summary>Messages are numbered from 1, as on the POP3 server.</summary>
        public OpenPop.Mime.Message GetMessage(int messageNumber)
        {
            return new OpenPop.Mime.Message(client.GetMessage(messageNumber - 1));
        }

        public void Disconnect() { if (client.IsConnected) client.Disconnect(true); }

        public void Dispose() { client.Dispose(); }
    }
}

namespace OpenPop.Mime.Header
{
    public class RfcMailAddress
    {
        public RfcMailAddress(string address) { Address = address ?? ""; }
        public string Address { get; private set; }
    }

    public class MessageHeader
    {
        internal MessageHeader(MimeKit.MimeMessage m)
        {
            var from = m.From.Mailboxes.FirstOrDefault();
            From = new RfcMailAddress(from == null ? "" : from.Address);
            Subject = m.Subject ?? "";
            DateSent = m.Date.UtcDateTime;
        }

        public RfcMailAddress From { get; private set; }
        public string Subject { get; private set; }
        public DateTime DateSent { get; private set; }
    }
}

namespace OpenPop.Mime
{
    public class MessagePart
    {
        readonly MimeKit.MimeEntity entity;

        internal MessagePart(MimeKit.MimeEntity entity) { this.entity = entity; }

        public string FileName { get { var p = entity as MimeKit.MimePart; return p == null ? null : p.FileName; } }

        public byte[] Body
        {
            get
            {
                var p = entity as MimeKit.MimePart;
                if (p != null) return Mail.MimeParts.Content(p);
                // For a multipart entity this stub returns its content written out as bytes,
                // unlike OpenPop, where the Body of a multipart part is null.
                using (var ms = new MemoryStream()) { entity.WriteTo(ms, true); return ms.ToArray(); }
            }
        }

        public string GetBodyAsText()
        {
            var t = entity as MimeKit.TextPart;
            return t != null ? t.Text : Encoding.UTF8.GetString(Body);
        }

        public void Save(Stream messageStream)
        {
            byte[] b = Body;
            messageStream.Write(b, 0, b.Length);
        }
    }

    public class Message
    {
        readonly MimeKit.MimeMessage message;

        /// <summary>
        /// This stub builds the message from an already parsed MimeKit message, unlike OpenPop,
        /// whose Message is built from the raw bytes of the mail.
        /// </summary>
        public Message(MimeKit.MimeMessage message)
        {
            this.message = message;
            Headers = new Header.MessageHeader(message);
        }

        public Header.MessageHeader Headers { get; private set; }

        public MessagePart MessagePart { get { return new MessagePart(message.Body); } }

        public List<MessagePart> FindAllAttachments()
        {
            return Mail.MimeParts.Attachments(message).Select(p => new MessagePart(p)).ToList();
        }

        public MessagePart FindFirstPlainTextVersion() { return Text("plain"); }

        public MessagePart FindFirstHtmlVersion() { return Text("html"); }

        MessagePart Text(string subtype)
        {
            var t = message.BodyParts.OfType<MimeKit.TextPart>().FirstOrDefault(p => !p.IsAttachment && p.ContentType.IsMimeType("text", subtype));
            return t == null ? null : new MessagePart(t);
        }
    }
}

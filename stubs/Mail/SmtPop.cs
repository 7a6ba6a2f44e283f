// Stand-in for SmtPop.NET (POP3Client, MimeMessage, MimeAttachment) as 008_DocManager calls it: it
// hands on to MailKit's POP3 client and MimeKit's parser.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using MailKit.Security;

namespace SmtPop
{
    /// <summary>
    /// Reads mail through MailKit's POP3 client and exposes it through MimeKit objects. Open sets
    /// the timeout, connects without TLS and logs in, and GetMailList refuses to run before that.
    /// GetMailList numbers the messages from zero, and GetMailReader fetches one message by that
    /// index. MimeMessage.Read then takes the parsed message, which every MimeMessage property
    /// reads, so Read must come first.
    /// </summary>
    public class POPMessageId
    {
        internal POPMessageId(int index) { Index = index; }
        internal int Index { get; private set; }
    }

    public class POPReader
    {
        internal POPReader(MimeKit.MimeMessage message) { Message = message; }
        internal MimeKit.MimeMessage Message { get; private set; }
    }

    public class POP3Client
    {
        readonly MailKit.Net.Pop3.Pop3Client client = new MailKit.Net.Pop3.Pop3Client();

        /// <summary>Milliseconds; 0 waits without limit.</summary>
        public int ReceiveTimeout { get; set; }

        /// <summary>Connects and logs in (plain POP3).</summary>
        public void Open(string hostname, int port, string username, string password)
        {
            client.Timeout = ReceiveTimeout <= 0 ? System.Threading.Timeout.Infinite : ReceiveTimeout;
            client.Connect(hostname, port, SecureSocketOptions.None);
            client.Authenticate(username, password);
        }

        public POPMessageId[] GetMailList()
        {
            if (!client.IsAuthenticated) throw new InvalidOperationException("The POP3 client is not connected.");
            return Enumerable.Range(0, client.Count).Select(i => new POPMessageId(i)).ToArray();
        }

        public POPReader GetMailReader(POPMessageId id) { return new POPReader(client.GetMessage(id.Index)); }

        public void Quit() { if (client.IsConnected) client.Disconnect(true); }
    }

    public class MailAddress
    {
        internal MailAddress(string address) { Mailbox = "<" + address + ">"; }
        /// <summary>The address in angle brackets.</summary>
        public string Mailbox { get; private set; }
    }

    public class MimeAttachment
    {
        readonly MimeKit.MimeEntity part;

        internal MimeAttachment(MimeKit.MimeEntity part) { this.part = part; }

        public string Filename { get { var p = part as MimeKit.MimePart; return p == null || p.FileName == null ? "" : p.FileName; } }

        public MemoryStream GetStream()
        {
            var p = part as MimeKit.MimePart;
            var ms = new MemoryStream();
            if (p != null && p.Content != null) p.Content.DecodeTo(ms);
            ms.Position = 0;
            return ms;
        }
    }

    public class MimeMessage
    {
        MimeKit.MimeMessage message;

        public void Read(POPReader reader) { message = reader.Message; }

        /// <summary>The message's header lines as received.</summary>
        public string m_header
        {
            get { return string.Join("\r\n", message.Headers.Select(h => h.Field + ": " + h.Value)); }
        }

        public MailAddress[] AddressFrom
        {
            get { return message.From.Mailboxes.Select(m => new MailAddress(m.Address)).ToArray(); }
        }

        public string Subject { get { return message.Subject ?? ""; } }

        public string Body { get { return message.TextBody ?? message.HtmlBody ?? ""; } }

        /// <summary>The message's leaf parts in order: the text body first, then the attached files.</summary>
        public List<MimeAttachment> Attachments
        {
            get { return message.BodyParts.Select(p => new MimeAttachment(p)).ToList(); }
        }
    }
}

// Stand-in for the CDO COM message (CDO.Message) as 008_DocManager uses it: a message loaded through its
// ADODB stream (GetStream, LoadFromFile, Flush) and read back with its attachments; MimeKit parses it.
using System;
using System.IO;
using System.Text;

namespace CDO
{
    public class Message
    {
        MimeKit.MimeMessage message = new MimeKit.MimeMessage();

        public ADODB.Stream GetStream() { return new ADODB.Stream(Load); }

        void Load(byte[] content)
        {
            using (var ms = new MemoryStream(content)) message = MimeKit.MimeMessage.Load(ms);
        }

        public string Subject { get { return message.Subject ?? ""; } }
        public string TextBody { get { return message.TextBody ?? ""; } }
        public string HTMLBody { get { return message.HtmlBody ?? ""; } }
        public DateTime SentOn { get { return message.Date.LocalDateTime; } }
        public IBodyParts Attachments { get { return new IBodyParts(Mail.MimeParts.Attachments(message)); } }
    }

    /// <summary>An attachment of the message: its file name, and its decoded content saved to a file.</summary>
    public class IBodyPart
    {
        readonly MimeKit.MimePart part;
        internal IBodyPart(MimeKit.MimePart part) { this.part = part; }
        public string FileName { get { return part.FileName ?? ""; } }
        public void SaveToFile(string FileName) { File.WriteAllBytes(FileName, Mail.MimeParts.Content(part)); }
    }

    /// <summary>The attachments, counted and indexed from 1 as the COM collection is.</summary>
    public class IBodyParts : System.Collections.Generic.IEnumerable<IBodyPart>
    {
        readonly System.Collections.Generic.List<IBodyPart> items = new System.Collections.Generic.List<IBodyPart>();
        internal IBodyParts(System.Collections.Generic.IEnumerable<MimeKit.MimePart> parts) { foreach (var p in parts) items.Add(new IBodyPart(p)); }
        public int Count { get { return items.Count; } }
        public IBodyPart Item(int Index) { return items[Index - 1]; }
        public System.Collections.Generic.IEnumerator<IBodyPart> GetEnumerator() { return items.GetEnumerator(); }
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() { return items.GetEnumerator(); }
    }
}

namespace ADODB
{
    public enum StreamTypeEnum { adTypeBinary = 1, adTypeText = 2 }

    /// <summary>Stand-in for the ADODB COM stream: holds the bytes loaded into it; Flush hands them to its owner.</summary>
    public class Stream
    {
        readonly Action<byte[]> flushTo;
        byte[] content = new byte[0];

        public Stream() { }

        internal Stream(Action<byte[]> flushTo) { this.flushTo = flushTo; }

        public StreamTypeEnum Type { get; set; } = StreamTypeEnum.adTypeText;

        public void LoadFromFile(string FileName) { content = File.ReadAllBytes(FileName); }

        public void Flush() { if (flushTo != null) flushTo(content); }
    }
}

// Stand-in for the CDO COM message (CDO.Message) as 008_DocManager uses it: a message loaded through its
// ADODB stream (GetStream, LoadFromFile, Flush) and read back; MimeKit parses it.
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

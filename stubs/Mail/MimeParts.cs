// Shared by the mail stand-ins of this project (OpenPop, ImapX, SmtPop, CDO): walking a MimeKit message.
using System.Collections.Generic;
using System.IO;
using System.Linq;
using MimeKit;

namespace Mail
{
    static class MimeParts
    {
        public static List<MimePart> Attachments(MimeMessage m)
        {
            return m.BodyParts.OfType<MimePart>().Where(p => p.IsAttachment || p.FileName != null).ToList();
        }

        public static byte[] Content(MimePart p)
        {
            using (var ms = new MemoryStream())
            {
                if (p.Content != null) p.Content.DecodeTo(ms);
                return ms.ToArray();
            }
        }
    }
}

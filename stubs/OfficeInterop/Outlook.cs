// Stand-in for Microsoft.Office.Interop.Outlook (Outlook, a host mail program; no COM and no mail store here):
// the session has an Inbox that holds no mail and no accounts, so reading mail finds nothing; a mail item that is
// sent is written as an .eml file to the Outbox folder under the user's local application data.
// CreateObject("Outlook.Application") finds Application through its ProgId.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net.Mail;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

namespace Microsoft.Office.Interop.Outlook
{
    public enum OlItemType { olMailItem = 0 }
    public enum OlDefaultFolders { olFolderDeletedItems = 3, olFolderOutbox = 4, olFolderSentMail = 5, olFolderInbox = 6 }

    [ComVisible(true), ProgId("Outlook.Application")]
    public class Application
    {
        readonly NameSpace session = new NameSpace();
        public NameSpace Session => session;
        public NameSpace GetNamespace(string Type) => session;
        public object CreateItem(OlItemType ItemType) => new MailItem(session);
        public void Quit() { }
    }

    public class ApplicationClass : Application { }

    public class NameSpace
    {
        internal readonly Folder Inbox = new Folder("Inbox");
        public Folders Folders => new Folders(new List<Folder> { Inbox });
        public Accounts Accounts { get; } = new Accounts();
        /// <summary>
        /// Does nothing; no profile is opened, unlike Outlook.
        /// </summary>
        public void Logon(object Profile = null, object Password = null, object ShowDialog = null, object NewSession = null) { }
        public void Logoff() { }
        /// <summary>
        /// Every folder type gives the same Inbox, unlike Outlook.
        /// </summary>
        public Folder GetDefaultFolder(OlDefaultFolders FolderType) => Inbox;
        public Recipient CreateRecipient(string RecipientName) => new Recipient { Address = RecipientName, AddressEntry = new AddressEntry { Address = RecipientName } };
    }

    public class Folder
    {
        internal Folder(string name) { Name = name; }
        public string Name { get; }
        public Folders Folders { get; } = new Folders(new List<Folder>());
        public Items Items { get; } = new Items(new List<MailItem>());
    }
    public class MAPIFolder : Folder { internal MAPIFolder(string name) : base(name) { } }

    public class Folders : IEnumerable
    {
        readonly List<Folder> list;
        internal Folders(List<Folder> l) { list = l; }
        public int Count => list.Count;
        /// <summary>A folder by its 1-based position or its name.</summary>
        public Folder this[object Index] => Index is string s ? list.First(f => f.Name == s) : list[Convert.ToInt32(Index) - 1];
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }

    public class Items : IEnumerable
    {
        readonly List<MailItem> list;
        internal Items(List<MailItem> l) { list = l; }
        public int Count => list.Count;
        public object this[object Index] => list[Convert.ToInt32(Index) - 1];
        /// <summary>Filters by subject for the DASL form "...subject" like '%text%'; other filters keep every item.</summary>
        public Items Restrict(string Filter)
        {
            var m = Regex.Match(Filter ?? "", @"subject""?\s+like\s+'%?(.*?)%?'", RegexOptions.IgnoreCase);
            return m.Success ? new Items(list.Where(i => (i.Subject ?? "").IndexOf(m.Groups[1].Value, StringComparison.OrdinalIgnoreCase) >= 0).ToList()) : new Items(list.ToList());
        }
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }

    public class Account { public string SmtpAddress { get; set; } = ""; public string DisplayName { get; set; } = ""; }
    public class Accounts : IEnumerable
    {
        readonly List<Account> list = new List<Account>();
        public int Count => list.Count;
        public Account this[object Index] => list[Convert.ToInt32(Index) - 1];
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }

    public class AddressEntry { public string Address { get; set; } = ""; }
    public class Recipient { public string Address { get; set; } = ""; public AddressEntry AddressEntry { get; set; } }

    public class Attachment
    {
        internal string Source;
        public string FileName { get; internal set; } = "";
        public string DisplayName { get; set; } = "";
        public void SaveAsFile(string Path) => File.Copy(Source, Path, true);
    }
    public class Attachments : IEnumerable
    {
        internal readonly List<Attachment> List = new List<Attachment>();
        public int Count => List.Count;
        public Attachment this[object Index] => List[Convert.ToInt32(Index) - 1];
        public Attachment Add(object Source, object Type = null, object Position = null, object DisplayName = null)
        {
            var a = new Attachment { Source = Convert.ToString(Source), FileName = Path.GetFileName(Convert.ToString(Source)), DisplayName = Convert.ToString(DisplayName ?? "") };
            List.Add(a); return a;
        }
        public IEnumerator GetEnumerator() => List.GetEnumerator();
    }

    public interface _MailItem
    {
        string Subject { get; set; }
        string Body { get; set; }
        string To { get; set; }
        string CC { get; set; }
        NameSpace Session { get; }
        Account SendUsingAccount { get; set; }
        AddressEntry Sender { get; set; }
        Attachments Attachments { get; }
        void Send();
    }

    public class MailItem : _MailItem
    {
        internal MailItem(NameSpace session) { Session = session; }
        public string Subject { get; set; } = "";
        public string Body { get; set; } = "";
        public string To { get; set; } = "";
        public string CC { get; set; } = "";
        public DateTime ReceivedTime { get; internal set; }
        public string SenderEmailAddress { get; internal set; } = "";
        public NameSpace Session { get; }
        public Account SendUsingAccount { get; set; }
        public AddressEntry Sender { get; set; }
        public Attachments Attachments { get; } = new Attachments();

        /// <summary>Writes the mail, with its attachments, as an .eml file into the local Outbox folder.</summary>
        public void Send()
        {
            var outbox = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Outlook", "Outbox");
            Directory.CreateDirectory(outbox);
            var from = Sender?.Address ?? SendUsingAccount?.SmtpAddress;
            using (var m = new MailMessage { From = new MailAddress(string.IsNullOrEmpty(from) ? "outlook@localhost" : from), Subject = Subject, Body = Body })
            using (var smtp = new SmtpClient { DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory, PickupDirectoryLocation = outbox })
            {
                foreach (var a in (To ?? "").Split(';').Where(x => x.Trim() != "")) m.To.Add(a.Trim());
                foreach (var a in (CC ?? "").Split(';').Where(x => x.Trim() != "")) m.CC.Add(a.Trim());
                foreach (var a in Attachments.List) m.Attachments.Add(new System.Net.Mail.Attachment(a.Source) { Name = a.DisplayName != "" ? a.DisplayName : a.FileName });
                // Nothing reaches a mail server or a Sent Items folder, unlike Outlook's Send.
                smtp.Send(m);
            }
        }
    }
}

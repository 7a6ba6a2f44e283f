// Stand-in for ImapX (ImapClient, Folder, Message) as 008_DocManager calls it: it hands on to
// MailKit's IMAP client, so folders are really searched and messages fetched on the server that the
// settings name.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using MailKit;
using MailKit.Search;
using MailKit.Security;

namespace ImapX
{
    public class ImapClient : IDisposable
    {
        readonly MailKit.Net.Imap.ImapClient client = new MailKit.Net.Imap.ImapClient();
        readonly string host;
        readonly int port;
        readonly bool useSsl;

        public ImapClient(string host, int port, bool useSsl)
        {
            this.host = host;
            this.port = port;
            this.useSsl = useSsl;
        }

        /// <summary>Connects; False when the server can't be reached.</summary>
        public bool Connection()
        {
            try
            {
                client.Connect(host, port, useSsl ? SecureSocketOptions.SslOnConnect : SecureSocketOptions.None);
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        public bool LogIn(string login, string password)
        {
            try
            {
                client.Authenticate(login, password);
                return true;
            }
            catch (MailKit.Security.AuthenticationException)
            {
                return false;
            }
        }

        public FolderCollection Folders
        {
            get
            {
                var all = new List<Folder> { new Folder(client.Inbox) };
                foreach (var ns in client.PersonalNamespaces)
                    foreach (var f in client.GetFolders(ns))
                        if (!f.FullName.Equals("INBOX", StringComparison.OrdinalIgnoreCase)) all.Add(new Folder(f));
                return new FolderCollection(all);
            }
        }

        public void LogOut() { if (client.IsConnected) client.Disconnect(true); }

        public void Disconnect() { if (client.IsConnected) client.Disconnect(true); }

        public void Dispose() { client.Dispose(); }
    }

    public class FolderCollection : IEnumerable<Folder>
    {
        readonly List<Folder> folders;
        internal FolderCollection(List<Folder> folders) { this.folders = folders; }
        public IEnumerator<Folder> GetEnumerator() { return folders.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class Folder
    {
        readonly IMailFolder folder;

        internal Folder(IMailFolder folder) { this.folder = folder; }

        public string Name { get { return folder.Name; } }

        /// <summary>An IMAP search of the form KEY &lt;value&gt; (SUBJECT or FROM).</summary>
        public MessageCollection Search(string query, bool makeProcessed = true)
        {
            if (!folder.IsOpen) folder.Open(FolderAccess.ReadOnly);
            string q = query.Trim();
            int space = q.IndexOf(' ');
            string key = space < 0 ? q : q.Substring(0, space);
            string value = space < 0 ? "" : q.Substring(space + 1).Trim().TrimStart('<').TrimEnd('>');
            SearchQuery sq;
            // Only a single SUBJECT or FROM key is understood by this stub, and any other key
            // throws NotSupportedException, unlike ImapX, which sends the whole query string to
            // the server; for example "SUBJECT <Invoice 12>" becomes a subject-contains search for
            // "Invoice 12".
            if (key.Equals("SUBJECT", StringComparison.OrdinalIgnoreCase)) sq = SearchQuery.SubjectContains(value);
            else if (key.Equals("FROM", StringComparison.OrdinalIgnoreCase)) sq = SearchQuery.FromContains(value);
            else throw new NotSupportedException("IMAP search key " + key);
            var messages = new MessageCollection(folder.Search(sq).Select(uid => new Message(folder, uid)).ToList());
            if (makeProcessed) foreach (var m in messages) m.Process();
            return messages;
        }
    }

    public class MessageCollection : IEnumerable<Message>
    {
        readonly List<Message> messages;
        internal MessageCollection(List<Message> messages) { this.messages = messages; }
        public int Count { get { return messages.Count; } }
        public Message this[int index] { get { return messages[index]; } }
        public IEnumerator<Message> GetEnumerator() { return messages.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class MessageContent
    {
        internal MessageContent(string text) { TextData = text ?? ""; }
        public string TextData { get; private set; }
    }

    public class Message
    {
        readonly IMailFolder folder;
        readonly UniqueId uid;
        MimeKit.MimeMessage message;

        internal Message(IMailFolder folder, UniqueId uid)
        {
            this.folder = folder;
            this.uid = uid;
        }

        /// <summary>Fetches the whole message from the server.</summary>
        public bool Process()
        {
            if (message == null) message = folder.GetMessage(uid);
            return true;
        }

        public MessageContent TextBody { get { Process(); return new MessageContent(message.TextBody); } }

        /// <summary>Writes the message as folder + fileName + ".eml".</summary>
        public void SaveAsEmlToFile(string folderPath, string fileName)
        {
            Process();
            message.WriteTo(Path.Combine(folderPath.Replace('\\', Path.DirectorySeparatorChar), fileName + ".eml"));
        }
    }
}

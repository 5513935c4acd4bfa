// Stands in for the mail program's automation server (ProgId "Outlook.Application"): the members the
// suite calls through late binding. Send writes the mail to <temp>/Outlook/Outbox, Display to
// <temp>/Outlook/Drafts, one .eml text file per mail.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using System.Text;

namespace Outlook
{
    [ProgId("Outlook.Application")]
    public class Application
    {
        /// <summary>0 (olMailItem) is the only item type the suite asks for.</summary>
        public MailItem CreateItem(int itemType)
        {
            if (itemType != 0) throw new ArgumentException("Only mail items (0) can be created.", nameof(itemType));
            return new MailItem();
        }
    }

    public class Attachments
    {
        internal readonly List<string> Files = new List<string>();
        public void Add(object source)
        {
            string file = Convert.ToString(source);
            if (!File.Exists(file)) throw new FileNotFoundException("Attachment not found.", file);
            Files.Add(file);
        }
        public int Count => Files.Count;
    }

    public class MailItem
    {
        public string To { get; set; } = "";
        public string CC { get; set; } = "";
        public string Subject { get; set; } = "";
        public string Body { get; set; } = "";
        public string SentOnBehalfOfName { get; set; } = "";
        public Attachments Attachments { get; } = new Attachments();

        /// <summary>The folder that Send writes to (created when missing).</summary>
        public static string OutboxFolder => Path.Combine(Path.GetTempPath(), "Outlook", "Outbox");
        public static string DraftsFolder => Path.Combine(Path.GetTempPath(), "Outlook", "Drafts");

        public void Send()
        {
            if (To.Trim().Length == 0) throw new InvalidOperationException("The mail has no recipient.");
            Write(OutboxFolder);
        }

        public void Display(object modal = null) => Write(DraftsFolder);

        private string Write(string folder)
        {
            Directory.CreateDirectory(folder);
            var text = new StringBuilder()
                .Append("From: ").AppendLine(SentOnBehalfOfName)
                .Append("To: ").AppendLine(To);
            if (CC.Length > 0) text.Append("Cc: ").AppendLine(CC);
            text.Append("Subject: ").AppendLine(Subject);
            foreach (string file in Attachments.Files) text.Append("X-Attachment: ").AppendLine(file);
            text.AppendLine().Append(Body);
            string path = Path.Combine(folder, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") + "-" + Guid.NewGuid().ToString("N").Substring(0, 6) + ".eml");
            File.WriteAllText(path, text.ToString(), new UTF8Encoding(false));
            return path;
        }
    }
}

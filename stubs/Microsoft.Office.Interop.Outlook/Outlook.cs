// Stand-in for Microsoft Outlook (COM server "Outlook.Application" and the interop types Application, MailItem,
// Attachments) as part 003 calls them (clsSupportFunctions.SendMail and 002 EMail.MAPIWrapper late bound, Vertrieb.VertriebAutomation typed).
// There is no Outlook and no COM here: Mono's CreateObject("Outlook.Application") finds Application by its ProgId
// in the program's folder. Showing a mail (Display) writes it as a draft .eml file into the folder named by the
// environment variable OUTLOOK_OUTBOX (default: <temp>/Outlook/Outbox), where a person or a test can open it.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using System.Text;

namespace Microsoft.Office.Interop.Outlook
{
    public enum OlItemType { olMailItem = 0 }

    [ProgId("Outlook.Application")]
    public class Application
    {
        public object CreateItem(OlItemType ItemType) => new MailItem();
    }

    public class Attachment
    {
        internal Attachment(string pathName, string displayName) { PathName = pathName; DisplayName = displayName; }
        public string PathName { get; }
        public string DisplayName { get; }
    }

    public class Attachments : IEnumerable<Attachment>
    {
        readonly List<Attachment> _items = new List<Attachment>();
        /// <summary>Attaches the file at Source (by value: its bytes are read when the mail is written).</summary>
        public Attachment Add(object Source, object Type = null, object Position = null, object DisplayName = null)
        {
            string path = Convert.ToString(Source);
            if (!File.Exists(path)) throw new FileNotFoundException("Cannot add the attachment; no such file.", path);
            var a = new Attachment(path, DisplayName as string ?? Path.GetFileName(path));
            _items.Add(a);
            return a;
        }
        public int Count => _items.Count;
        public IEnumerator<Attachment> GetEnumerator() => _items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class MailItem
    {
        public string To { get; set; } = "";
        public string Subject { get; set; } = "";
        public string HTMLBody { get; set; } = "";
        public Attachments Attachments { get; } = new Attachments();

        /// <summary>Outlook opens the draft for the user; the stand-in writes it to the outbox folder instead.</summary>
        public void Display(object Modal = null) => WriteEml();

        internal string WriteEml()
        {
            string dir = Environment.GetEnvironmentVariable("OUTLOOK_OUTBOX");
            if (string.IsNullOrEmpty(dir)) dir = Path.Combine(Path.GetTempPath(), "Outlook", "Outbox");
            Directory.CreateDirectory(dir);
            string file = Path.Combine(dir, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") + "-" + Guid.NewGuid().ToString("N").Substring(0, 8) + ".eml");
            string boundary = "----=_Part_" + Guid.NewGuid().ToString("N");
            var sb = new StringBuilder();
            sb.Append("X-Unsent: 1\r\n");
            sb.Append("Date: ").Append(DateTime.UtcNow.ToString("r")).Append("\r\n");
            if (!string.IsNullOrEmpty(To)) sb.Append("To: ").Append(Encoded(To)).Append("\r\n");
            sb.Append("Subject: ").Append(Encoded(Subject)).Append("\r\n");
            sb.Append("MIME-Version: 1.0\r\n");
            sb.Append("Content-Type: multipart/mixed; boundary=\"").Append(boundary).Append("\"\r\n\r\n");
            sb.Append("--").Append(boundary).Append("\r\n");
            sb.Append("Content-Type: text/html; charset=utf-8\r\nContent-Transfer-Encoding: base64\r\n\r\n");
            sb.Append(Base64Lines(Encoding.UTF8.GetBytes(HTMLBody ?? "")));
            foreach (var a in Attachments)
            {
                sb.Append("--").Append(boundary).Append("\r\n");
                sb.Append("Content-Type: application/octet-stream; name=\"").Append(Encoded(a.DisplayName)).Append("\"\r\n");
                sb.Append("Content-Transfer-Encoding: base64\r\n");
                sb.Append("Content-Disposition: attachment; filename=\"").Append(Encoded(a.DisplayName)).Append("\"\r\n\r\n");
                sb.Append(Base64Lines(File.ReadAllBytes(a.PathName)));
            }
            sb.Append("--").Append(boundary).Append("--\r\n");
            File.WriteAllText(file, sb.ToString(), Encoding.ASCII);
            return file;
        }

        static string Encoded(string s)
        {
            s = s ?? "";
            foreach (char c in s) if (c > 126 || c < 32 || c == '"') return "=?utf-8?B?" + Convert.ToBase64String(Encoding.UTF8.GetBytes(s)) + "?=";
            return s;
        }

        static string Base64Lines(byte[] data)
        {
            string b = Convert.ToBase64String(data);
            var sb = new StringBuilder();
            for (int i = 0; i < b.Length; i += 76) sb.Append(b, i, Math.Min(76, b.Length - i)).Append("\r\n");
            return sb.ToString();
        }
    }
}

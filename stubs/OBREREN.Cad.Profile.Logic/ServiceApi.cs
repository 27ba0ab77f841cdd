// Stand-in for the PROFILE PLM web API client (OBREREN.Cad.Profile.Logic: Web.ServiceApi.api and
// Document.definition.DocumentType) as part 003's Vertrieb.VertriebAutomation calls it, and for its
// Document.Document.clsDocument.enumThemeTypes (the theme of files that take no theme, which clsTool names). It talks HTTP to
// http://<hostname>/<website>/ (the settings ProfileHostname, e.g. "127.0.0.1:8091", and ProfileWebsite);
// server.py in this folder is the stand-in server that answers from a folder of documents.
using System;
using System.IO;
using System.Net;
using System.Text;

namespace OBREREN.Cad.Profile.Logic.Document
{
    public static class definition
    {
        public enum DocumentType { Neutraldokument_pdf }
    }
}

namespace OBREREN.Cad.Profile.Logic.Document.Document
{
    public class clsDocument
    {
        public enum enumThemeTypes { notThemeable }
    }
}

namespace OBREREN.Cad.Profile.Logic.Web.ServiceApi
{
    public class api
    {
        readonly string _languageCode;
        readonly Uri _base;
        string _token;

        public api(string languageCode, string hostname, string website)
        {
            _languageCode = languageCode;
            _base = new Uri("http://" + hostname + "/" + (website ?? "").Trim('/') + "/");
        }

        /// <summary>Opens a session; False when the server refuses the user.</summary>
        public bool login(string user, string password)
        {
            string body = "user=" + Uri.EscapeDataString(user ?? "") + "&password=" + Uri.EscapeDataString(password ?? "") + "&lang=" + Uri.EscapeDataString(_languageCode ?? "");
            try
            {
                _token = Encoding.UTF8.GetString(Send("POST", "login", Encoding.UTF8.GetBytes(body)));
                return true;
            }
            catch (WebException ex) when (ex.Response is HttpWebResponse r && r.StatusCode == HttpStatusCode.Unauthorized)
            {
                _token = null;
                return false;
            }
        }

        public void logout()
        {
            if (_token == null) return;
            Send("POST", "logout", new byte[0]);
            _token = null;
        }

        /// <summary>Saves the document of the given type for the article number to targetFile; nothing is written when the PLM has none.</summary>
        public void GetNeutraldokumentPDF(string mnr, string targetFile, Document.definition.DocumentType documentType)
        {
            byte[] data;
            try { data = Send("GET", "documents/" + Uri.EscapeDataString(documentType.ToString()) + "/" + Uri.EscapeDataString(mnr), null); }
            catch (WebException ex) when (ex.Response is HttpWebResponse r && r.StatusCode == HttpStatusCode.NotFound) { return; }
            File.WriteAllBytes(targetFile, data);
        }

        byte[] Send(string method, string path, byte[] body)
        {
            var req = (HttpWebRequest)WebRequest.Create(new Uri(_base, path));
            req.Method = method;
            if (_token != null) req.Headers[HttpRequestHeader.Authorization] = "Bearer " + _token;
            if (body != null)
            {
                req.ContentType = "application/x-www-form-urlencoded";
                req.ContentLength = body.Length;
                using (var s = req.GetRequestStream()) s.Write(body, 0, body.Length);
            }
            using (var resp = (HttpWebResponse)req.GetResponse())
            using (var ms = new MemoryStream())
            {
                resp.GetResponseStream().CopyTo(ms);
                return ms.ToArray();
            }
        }
    }
}

// Stand-in for the online catalogue API client (ewsweb.shared.API: Wrapper.clsObrerenApiWrapper and
// clsToolSearchReturnTypeWS) as part 003's Vertrieb.VertriebAutomation calls it. It asks the catalogue web API at the
// URL of the setting WebInterfaceKatalog (GET <url>api/tools/search?mnr=..&language=..) and reads its JSON answer;
// server.py in this folder is the stand-in server that answers from a catalogue file.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Web.Script.Serialization;

namespace ewsweb.shared.API
{
    public class clsToolSearchReturnTypeWS
    {
        public bool Found { get; set; }
        public string Url { get; set; } = "";
        /// <summary>The server's answer as text (the caller logs it).</summary>
        public string HttpResponse { get; set; } = "";
    }
}

namespace ewsweb.shared.API.Wrapper
{
    public class clsObrerenApiWrapper
    {
        readonly string _url;
        public clsObrerenApiWrapper(string url) { _url = url; }

        /// <summary>Looks the article number up in the online catalogue; the other filters go to the server as given.</summary>
        public clsToolSearchReturnTypeWS SearchToolMnr(string mnr, string ktxt, string category, string language, string theme)
        {
            var result = new clsToolSearchReturnTypeWS();
            string query = "api/tools/search?mnr=" + Uri.EscapeDataString(mnr ?? "") + "&ktxt=" + Uri.EscapeDataString(ktxt ?? "")
                + "&category=" + Uri.EscapeDataString(category ?? "") + "&language=" + Uri.EscapeDataString(language ?? "") + "&theme=" + Uri.EscapeDataString(theme ?? "");
            var req = WebRequest.Create(new Uri(new Uri(_url.EndsWith("/") ? _url : _url + "/"), query));
            try
            {
                using (var resp = (HttpWebResponse)req.GetResponse())
                using (var reader = new StreamReader(resp.GetResponseStream()))
                    result.HttpResponse = reader.ReadToEnd();
            }
            catch (WebException ex) when (ex.Response is HttpWebResponse r)
            {
                result.HttpResponse = ((int)r.StatusCode) + " " + r.StatusDescription;
                return result;
            }
            var answer = new JavaScriptSerializer().Deserialize<Dictionary<string, object>>(result.HttpResponse);
            result.Found = answer.TryGetValue("found", out var found) && found is bool b && b;
            result.Url = answer.TryGetValue("url", out var url) ? Convert.ToString(url) : "";
            return result;
        }
    }
}

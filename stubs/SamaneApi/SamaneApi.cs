// Stand-in for the national accounts system's web API that calriro reaches at calriro.SamaneHost
// (Form_Main_mali_a1: DeleseSanadFensaro on port 8092, ersalsamanekeshvarEdite on 8091). Every
// answer is {Data, StatusCode, Message, IsSuccess} (Form_Main_mali_a1.MyDetail2):
//   POST /api/Auth/PostToken {Username, Password}            -> Data: a bearer token for the calls below
//   POST /api/Financial/PostAddDoc {VillageCode, ParentDocId, FinancialYear, DocDate, Description,
//        DocDetails[{HeadLineCode, Debtor, Creditor, Description}]}  -> Data: the document's number;
//        a ParentDocId that is held is replaced by the new document
//   POST /api/Financial/PostRemoveDoc?orgdocId=N             -> removes document N, when held
// The documents are kept in a JSON file, so they outlive a restart; both ports share them.
// Start: mono SamaneApiStandIn.exe [port ...] [documents file]   (listens on 127.0.0.1; 8091 8092)
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using Newtonsoft.Json.Linq;

namespace SamaneApiStandIn
{
    public class SamaneApi : IDisposable
    {
        readonly List<HttpListener> listeners = new List<HttpListener>();
        readonly HashSet<string> tokens = new HashSet<string>();
        readonly string file;
        readonly JObject docs;

        public SamaneApi(string documentsFile, params int[] ports)
        {
            file = Path.GetFullPath(documentsFile);
            docs = File.Exists(file) ? JObject.Parse(File.ReadAllText(file)) : new JObject();
            foreach (int port in ports)
            {
                var l = new HttpListener();
                l.Prefixes.Add("http://127.0.0.1:" + port + "/");
                l.Start();
                listeners.Add(l);
                l.BeginGetContext(OnRequest, l);
            }
        }

        /// <summary>The documents held, by number.</summary>
        public JObject Documents { get { lock (docs) return (JObject)docs.DeepClone(); } }

        void OnRequest(IAsyncResult ar)
        {
            var l = (HttpListener)ar.AsyncState;
            HttpListenerContext ctx;
            try { ctx = l.EndGetContext(ar); } catch { return; }
            l.BeginGetContext(OnRequest, l);
            JObject answer;
            try { answer = Answer(ctx.Request); }
            catch (Exception ex) { answer = Result(false, "400", ex.Message, null); }
            ctx.Response.StatusCode = int.Parse((string)answer["StatusCode"]);
            byte[] bytes = Encoding.UTF8.GetBytes(answer.ToString());
            ctx.Response.ContentType = "application/json; charset=utf-8";
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.Close();
        }

        JObject Answer(HttpListenerRequest req)
        {
            string path = req.Url.AbsolutePath.TrimEnd('/').ToLowerInvariant();
            string body = new StreamReader(req.InputStream, Encoding.UTF8).ReadToEnd();
            if (req.HttpMethod != "POST") return Result(false, "405", "POST only", null);
            if (path == "/api/auth/posttoken")
            {
                var who = JObject.Parse(body);
                if (string.IsNullOrWhiteSpace((string)who["Username"]) || string.IsNullOrEmpty((string)who["Password"]))
                    return Result(false, "401", "Username and Password are required", null);
                string token = Guid.NewGuid().ToString("N");
                lock (tokens) tokens.Add(token);
                return Result(true, "200", "OK", token);
            }
            string auth = req.Headers["Authorization"] ?? "";
            bool signedIn;
            lock (tokens) signedIn = auth.StartsWith("Bearer ", StringComparison.OrdinalIgnoreCase) && tokens.Contains(auth.Substring(7).Trim());
            if (!signedIn) return Result(false, "401", "token required", null);
            lock (docs)
            {
                if (path == "/api/financial/postadddoc")
                {
                    var doc = JObject.Parse(body);
                    if (string.IsNullOrWhiteSpace((string)doc["VillageCode"]) || string.IsNullOrWhiteSpace((string)doc["FinancialYear"]) || !(doc["DocDetails"] is JArray lines) || lines.Count == 0)
                        return Result(false, "400", "VillageCode, FinancialYear and DocDetails are required", null);
                    string parent = ((int?)doc["ParentDocId"] ?? 0).ToString();
                    docs.Remove(parent);
                    int number = docs.Properties().Select(p => int.Parse(p.Name)).DefaultIfEmpty(0).Max() + 1;
                    docs[number.ToString()] = doc;
                    Save();
                    return Result(true, "200", "OK", number.ToString());
                }
                if (path == "/api/financial/postremovedoc")
                {
                    string id = (req.QueryString["orgdocId"] ?? "").Trim();
                    if (!docs.Remove(id)) return Result(false, "404", "document " + id + " not found", null);
                    Save();
                    return Result(true, "200", "OK", id);
                }
            }
            return Result(false, "404", "not found", null);
        }

        void Save() { File.WriteAllText(file, docs.ToString()); }

        static JObject Result(bool ok, string status, string message, string data)
        {
            return new JObject { ["Data"] = data, ["StatusCode"] = status, ["Message"] = message, ["IsSuccess"] = ok ? "True" : "False" };
        }

        public void Dispose() { foreach (var l in listeners) l.Close(); }

        static void Main(string[] args)
        {
            int[] ports = args.Where(a => a.All(char.IsDigit)).Select(int.Parse).DefaultIfEmpty(8091).ToArray();
            if (ports.Length == 1 && !args.Any(a => a.All(char.IsDigit))) ports = new[] { 8091, 8092 };
            string store = args.FirstOrDefault(a => !a.All(char.IsDigit)) ?? "samane-docs.json";
            using (new SamaneApi(store, ports))
            {
                Console.WriteLine("national accounts system API stand-in on 127.0.0.1:" + string.Join(", ", ports) + ", documents in " + store);
                System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite);
            }
        }
    }
}

// Stand-in for the SMS web service (SOAP 1.1, namespace http://sapack.ir, ISmsService) that Bravara
// sends texts through. It answers SendMessage on 127.0.0.1: each valid recipient gets a new message
// id (seven digits) and one line in the record file (id, sender, recipient, text); an invalid
// recipient or a sign-in without user name or password gets a short error code, as the real
// service answers. Start: mono SmsServiceStandIn.exe [port] [record file]
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml.Linq;

namespace SmsServiceStandIn
{
    public class SmsService : IDisposable
    {
        static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        static readonly XNamespace Sa = "http://sapack.ir";
        readonly HttpListener listener = new HttpListener();
        readonly string record;
        int nextId = 1000000;

        public string Url { get; }

        public SmsService(int port, string recordFile)
        {
            record = recordFile;
            Url = "http://127.0.0.1:" + port + "/SmsService.svc";
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            listener.BeginGetContext(OnRequest, null);
        }

        void OnRequest(IAsyncResult ar)
        {
            HttpListenerContext ctx;
            try { ctx = listener.EndGetContext(ar); } catch { return; }
            listener.BeginGetContext(OnRequest, null);
            string answer;
            try
            {
                XElement call = XDocument.Load(ctx.Request.InputStream).Root.Element(Soap + "Body").Elements().First();
                if (call.Name != Sa + "SendMessage") throw new NotSupportedException(call.Name.LocalName);
                answer = Envelope(new XElement(Sa + "SendMessageResponse",
                    new XElement(Sa + "SendMessageResult", SendMessage(call).Select(r => new XElement(Sa + "string", r)))));
            }
            catch (Exception ex)
            {
                ctx.Response.StatusCode = 500;
                answer = Envelope(new XElement(Soap + "Fault", new XElement("faultcode", "soap:Client"), new XElement("faultstring", ex.Message)));
            }
            byte[] bytes = Encoding.UTF8.GetBytes(answer);
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.Close();
        }

        string[] SendMessage(XElement call)
        {
            string user = (string)call.Element(Sa + "username"), pass = (string)call.Element(Sa + "password");
            string sender = (string)call.Element(Sa + "senderNumber"), text = (string)call.Element(Sa + "message");
            string[] to = call.Element(Sa + "recipientNumbers")?.Elements().Select(e => e.Value.Trim()).ToArray() ?? new string[0];
            if (string.IsNullOrEmpty(user) || string.IsNullOrEmpty(pass)) return new[] { "1" };   // sign-in refused
            if (to.Length == 0 || string.IsNullOrEmpty(text)) return new[] { "2" };                // nothing to send
            lock (this)
            {
                return to.Select(r =>
                {
                    if (r.Length < 10 || !r.All(char.IsDigit)) return "3";                         // bad number
                    string id = (nextId++).ToString();
                    File.AppendAllText(record, string.Join("\t", id, sender, r, text.Replace("\n", "\\n")) + "\n", Encoding.UTF8);
                    return id;
                }).ToArray();
            }
        }

        static string Envelope(XElement body)
        {
            return new XDocument(new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap),
                new XElement(Soap + "Body", body))).ToString(SaveOptions.DisableFormatting);
        }

        public void Dispose() { listener.Close(); }

        static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 8085;
            using (var s = new SmsService(port, args.Length > 1 ? args[1] : "sms-sent.txt"))
            {
                Console.WriteLine("SMS stand-in at " + s.Url);
                System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite);
            }
        }
    }
}

// Stand-in for the tax system's key web API that calriro's village form (Form_Tarif_Deh) calls with
// Bravara.ClassCsr.GenerateCSRViewModel as JSON: POST /api/CSR/Generate answers
// {code, message, Data{privateKey, PublicKey, CSRKey}} (Bravara.ClassCsr.CSRResulAlltModel) with a new
// RSA-2048 key pair (PEM: PKCS#1 private key, SubjectPublicKeyInfo public key) and a PKCS#10 signing
// request for the company (CN latin name, O name, serialNumber national id, C IR), signed SHA-256.
// Start: mono TaxCsrStandIn.exe [port]   (listens on 127.0.0.1)
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Security.Cryptography;
using System.Text;
using Newtonsoft.Json.Linq;

namespace TaxCsrStandIn
{
    public class TaxCsrService : IDisposable
    {
        readonly HttpListener listener = new HttpListener();
        public string Url { get; }

        public TaxCsrService(int port)
        {
            Url = "http://127.0.0.1:" + port + "/api/CSR/Generate";
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            listener.BeginGetContext(OnRequest, null);
        }

        void OnRequest(IAsyncResult ar)
        {
            HttpListenerContext ctx;
            try { ctx = listener.EndGetContext(ar); } catch { return; }
            listener.BeginGetContext(OnRequest, null);
            JObject answer;
            if (ctx.Request.HttpMethod != "POST" || !ctx.Request.Url.AbsolutePath.Equals("/api/CSR/Generate", StringComparison.OrdinalIgnoreCase))
            {
                ctx.Response.StatusCode = 404;
                answer = new JObject { ["code"] = "404", ["message"] = "not found" };
            }
            else
            {
                try { answer = Generate(JObject.Parse(new StreamReader(ctx.Request.InputStream, Encoding.UTF8).ReadToEnd())); }
                catch (Exception ex) { ctx.Response.StatusCode = 400; answer = new JObject { ["code"] = "400", ["message"] = ex.Message }; }
            }
            byte[] bytes = Encoding.UTF8.GetBytes(answer.ToString());
            ctx.Response.ContentType = "application/json; charset=utf-8";
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.Close();
        }

        static JObject Generate(JObject req)
        {
            string name = (string)req["CompanyName"], latin = (string)req["CompanyLatinName"], id = (string)req["CompanyNationalId"];
            if (string.IsNullOrWhiteSpace(name) || string.IsNullOrWhiteSpace(latin) || string.IsNullOrWhiteSpace(id))
                return new JObject { ["code"] = "400", ["message"] = "CompanyName, CompanyLatinName and CompanyNationalId are required" };
            using (var rsa = new RSACryptoServiceProvider(2048))
            {
                RSAParameters k = rsa.ExportParameters(true);
                byte[] rsaPublic = Seq(Int(k.Modulus), Int(k.Exponent));
                byte[] spki = Seq(Seq(Oid("1.2.840.113549.1.1.1"), new byte[] { 5, 0 }), BitString(rsaPublic));
                byte[] subject = Seq(Rdn("2.5.4.6", "IR", 0x13), Rdn("2.5.4.10", name, 0x0C), Rdn("2.5.4.5", id, 0x13), Rdn("2.5.4.3", latin, 0x0C));
                byte[] info = Seq(Int(new byte[] { 0 }), subject, spki, Der(0xA0));
                byte[] signature = rsa.SignData(info, CryptoConfig.MapNameToOID("SHA256"));
                byte[] csr = Seq(info, Seq(Oid("1.2.840.113549.1.1.11"), new byte[] { 5, 0 }), BitString(signature));
                byte[] priv = Seq(Int(new byte[] { 0 }), Int(k.Modulus), Int(k.Exponent), Int(k.D), Int(k.P), Int(k.Q), Int(k.DP), Int(k.DQ), Int(k.InverseQ));
                return new JObject
                {
                    ["code"] = "200",
                    ["message"] = "OK",
                    ["Data"] = new JObject
                    {
                        ["privateKey"] = Pem("RSA PRIVATE KEY", priv),
                        ["PublicKey"] = Pem("PUBLIC KEY", spki),
                        ["CSRKey"] = Pem("CERTIFICATE REQUEST", csr),
                    }
                };
            }
        }

        // DER: tag, length, content.
        static byte[] Der(byte tag, params byte[][] parts)
        {
            byte[] body = parts.SelectMany(p => p).ToArray();
            var o = new MemoryStream();
            o.WriteByte(tag);
            if (body.Length < 128) o.WriteByte((byte)body.Length);
            else
            {
                byte[] len = BitConverter.GetBytes(body.Length).Reverse().SkipWhile(b => b == 0).ToArray();
                o.WriteByte((byte)(0x80 | len.Length));
                o.Write(len, 0, len.Length);
            }
            o.Write(body, 0, body.Length);
            return o.ToArray();
        }
        static byte[] Seq(params byte[][] parts) { return Der(0x30, parts); }
        static byte[] BitString(byte[] b) { return Der(0x03, new byte[] { 0 }, b); }
        static byte[] Int(byte[] unsignedBigEndian)
        {
            byte[] v = unsignedBigEndian.SkipWhile(b => b == 0).ToArray();
            if (v.Length == 0 || v[0] >= 0x80) v = new byte[] { 0 }.Concat(v).ToArray();
            return Der(0x02, v);
        }
        static byte[] Oid(string dotted)
        {
            int[] n = dotted.Split('.').Select(int.Parse).ToArray();
            var o = new MemoryStream();
            o.WriteByte((byte)(40 * n[0] + n[1]));
            foreach (int x in n.Skip(2))
            {
                var groups = new System.Collections.Generic.List<byte> { (byte)(x & 0x7F) };
                for (int v = x >> 7; v > 0; v >>= 7) groups.Insert(0, (byte)(0x80 | (v & 0x7F)));
                o.Write(groups.ToArray(), 0, groups.Count);
            }
            return Der(0x06, o.ToArray());
        }
        static byte[] Rdn(string oid, string value, byte stringTag) { return Der(0x31, Seq(Oid(oid), Der(stringTag, Encoding.UTF8.GetBytes(value)))); }
        static string Pem(string label, byte[] der)
        {
            string b64 = Convert.ToBase64String(der);
            var sb = new StringBuilder("-----BEGIN " + label + "-----\n");
            for (int i = 0; i < b64.Length; i += 64) sb.Append(b64, i, Math.Min(64, b64.Length - i)).Append('\n');
            return sb.Append("-----END " + label + "-----\n").ToString();
        }

        public void Dispose() { listener.Close(); }

        static void Main(string[] args)
        {
            using (var s = new TaxCsrService(args.Length > 0 ? int.Parse(args[0]) : 8903))
            {
                Console.WriteLine("tax key API stand-in at " + s.Url);
                System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite);
            }
        }
    }
}

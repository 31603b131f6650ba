/*
 * Plain property holders for a certificate signing request result: one model carries the request,
 * public key and private key as strings, and a wrapper pairs a code and message with that model as
 * its Data.
 */
using System.Security.Cryptography;

namespace Bravara.ClassCsr
{
    public class CSRResultModel
    {
        private string _csrKey;
        private string _publicKey;

        private string _privateKey;

        public string CSRKey { get => _csrKey; set => _csrKey = value; }
        public string PublicKey { get => _publicKey; set => _publicKey = value; }
        public string privateKey { get => _privateKey; set => _privateKey = value; }

    }

    public class CSRResulAlltModel
    {
        private string _code;
        private string _message;
        private CSRResultModel _Data;

        public string code { get => _code; set => _code = value; }
        public string message { get => _message; set => _message = value; }
        /// <summary>
        /// Data stays null until a caller assigns it, since nothing here builds it from code or
        /// message.
        /// </summary>
        public CSRResultModel Data { get=>_Data; set=>_Data = value; }


    }

    public class aa
    {
        private string _a1;
        private string _a2;
        public string a1 { get => _a1; set => _a1 = value; }
        public string a2 { get => _a2; set => _a2 = value; }

    }

    internal class ClassCsrA
    {
    }
        

    }

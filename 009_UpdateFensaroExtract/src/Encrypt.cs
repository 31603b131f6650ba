using System;
using System.Globalization;
using System.Security.Cryptography;
using System.Text;

namespace UpdateFensaroExtract
{
    /// <summary>
    /// The suite's text cipher (Triple DES keyed by the MD5 of the key text, Base64 text), as the
    /// customer Id in shercat.TIdk is stored, and the Shamsi date of a Gregorian one.
    /// </summary>
    public class Encrypt
    {
        TripleDESCryptoServiceProvider Des(string key)
        {
            using (var md5 = new MD5CryptoServiceProvider())
                return new TripleDESCryptoServiceProvider { Key = md5.ComputeHash(Encoding.UTF8.GetBytes(key)), Mode = CipherMode.ECB };
        }

        public string DecryptText(string text, string key)
        {
            byte[] cipher = Convert.FromBase64String(text);
            using (var des = Des(key))
                return Encoding.UTF8.GetString(des.CreateDecryptor().TransformFinalBlock(cipher, 0, cipher.Length));
        }

        /// <summary>"yyyy/mm/dd" in the Persian calendar for the Gregorian year, month and day.</summary>
        public string MiladiToShamsi(string year, string month, string day)
        {
            var date = new DateTime(int.Parse(year), int.Parse(month), int.Parse(day));
            var pc = new PersianCalendar();
            return pc.GetYear(date).ToString("0000") + "/" + pc.GetMonth(date).ToString("00") + "/" + pc.GetDayOfMonth(date).ToString("00");
        }
    }
}

using System;
using System.IO;
using System.Security.Cryptography;
using System.Text;

namespace PrideTor
{
    public static class TPCrypto
    {
        /// <summary>
        /// Convert Base64 Encrypted string to a decrypted string.
        /// </summary>
        /// <param name="respLoad">Base64 string to be decrypted.</param>
        /// <param name="key">Base64 string of Key</param>
        public static string AesDecryptBase64ToUTF8(string respLoad, string key)
        {
            using (AesManaged tdes = new AesManaged())
            {
                tdes.Padding = PaddingMode.PKCS7;
                tdes.Mode = CipherMode.ECB;
                byte[] toDecrypt = Convert.FromBase64String(respLoad);
                ICryptoTransform crypt;
                crypt = tdes.CreateDecryptor(Convert.FromBase64String(key), null);
                string Reponse = UTF8Encoding.UTF8.GetString(crypt.TransformFinalBlock(toDecrypt, 0, toDecrypt.Length));
                return Reponse;
            }
        }

        /// <summary>
        /// Hash a key using the data provided. Key can not be recovered from Hash.
        /// </summary>
        public static string GetHashKey(string data)
        {
            using (SHA256 sha256 = SHA256.Create())
            {
                return Convert.ToBase64String(sha256.ComputeHash(Encoding.UTF8.GetBytes(data)));
            }
        }

    }
}

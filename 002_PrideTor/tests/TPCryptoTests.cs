/*
 * Encrypts UTF-8 sample text that includes non-ASCII characters with AES in ECB mode with PKCS7
 * padding, under the key from TPCrypto.GetHashKey. It then checks that the key is 256 bits and
 * that TPCrypto.AesDecryptBase64ToUTF8 recovers the exact text.
 */
using System;
using System.Security.Cryptography;
using System.Text;
using Xunit;

namespace PrideTor.Tests
{
    public class TPCryptoTests
    {
        [Fact]
        public void AesDecryptBase64ToUTF8_ReadsBackWhatAes256EcbWrote()
        {
            // A 256-bit key in the Base64 form that GetHashKey gives; the text is plain sample text.
            string key = TPCrypto.GetHashKey("sample site");
            string text = "Sample text, रुपये 100";
            string cipher;
            using (var aes = new AesManaged { Mode = CipherMode.ECB, Padding = PaddingMode.PKCS7 })
            using (var enc = aes.CreateEncryptor(Convert.FromBase64String(key), null))
            {
                byte[] plain = Encoding.UTF8.GetBytes(text);
                cipher = Convert.ToBase64String(enc.TransformFinalBlock(plain, 0, plain.Length));
            }

            Assert.Equal(32, Convert.FromBase64String(key).Length);
            Assert.Equal(text, TPCrypto.AesDecryptBase64ToUTF8(cipher, key));
        }
    }
}

using System;
using System.Security.Cryptography;
using System.Text;

namespace Common
{
    /// <summary>
    /// Decrypts the values of the XML catalogue (Triple DES, Base64 text). The key is not part of
    /// this code: the program's start sets SecurityKey.
    /// </summary>
    public static class CryptorEngine
    {
        public static string SecurityKey;

        public static string Decrypt(string cipherText, bool useHashing)
        {
            if (string.IsNullOrEmpty(SecurityKey))
                throw new InvalidOperationException("CryptorEngine.SecurityKey is not set.");
            byte[] data = Convert.FromBase64String(cipherText);
            byte[] key;
            if (useHashing)
            {
                using (MD5CryptoServiceProvider md5 = new MD5CryptoServiceProvider())
                    key = md5.ComputeHash(Encoding.UTF8.GetBytes(SecurityKey));
            }
            else
                key = Encoding.UTF8.GetBytes(SecurityKey);
            using (TripleDESCryptoServiceProvider des = new TripleDESCryptoServiceProvider())
            {
                des.Key = key;
                des.Mode = CipherMode.ECB;
                des.Padding = PaddingMode.PKCS7;
                using (ICryptoTransform transform = des.CreateDecryptor())
                    return Encoding.UTF8.GetString(transform.TransformFinalBlock(data, 0, data.Length));
            }
        }
    }
}

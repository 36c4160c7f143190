// Stand-in for the Xceed Encryption COM library (XceedEncryptionLib), not the vendor's code.
// It holds only the members the business layer's HTCrypto calls. Files are encrypted for real: a fresh AES
// key is made for each file, the file is encrypted with it, and the AES key is sealed with the
// RSA public key (a CSP key blob, as the key files hold it in hex); decryption opens the AES key
// with the RSA private key blob.
using System;
using System.IO;
using System.Security.Cryptography;

namespace XceedEncryptionLib
{
    public enum EXEFileProcessing
    {
        efpEncrypt = 0,
        efpDecrypt = 1
    }

    /// <summary>Public-key method: PublicKey is needed to encrypt, PrivateKey to decrypt (byte arrays).</summary>
    public class XceedRSAEncryptionMethod
    {
        public object PublicKey { get; set; }
        public object PrivateKey { get; set; }
    }

    public interface XceedEncryption
    {
        object EncryptionMethod { get; set; }
        void License(string licenseKey);
        object ProcessFile(string sSourceFilename, int lSourceOffset, int lSourceSize, EXEFileProcessing eEffect,
                           bool bEndOfData, string sDestFilename, bool bAppend, ref object vaBytesWritten);
        void Reset();
    }

    public class XceedEncryptionClass : XceedEncryption
    {
        private static readonly byte[] Magic = { (byte)'H', (byte)'X', (byte)'E', (byte)'1' };

        public object EncryptionMethod { get; set; }

        // The stand-in has no licensing of its own; the key is kept only as the COM object would.
        public void License(string licenseKey) { }

        public void Reset() { }

        public object ProcessFile(string sSourceFilename, int lSourceOffset, int lSourceSize, EXEFileProcessing eEffect,
                                  bool bEndOfData, string sDestFilename, bool bAppend, ref object vaBytesWritten)
        {
            var method = EncryptionMethod as XceedRSAEncryptionMethod;
            if (method == null)
                throw new InvalidOperationException("No encryption method has been set.");

            byte[] source = File.ReadAllBytes(sSourceFilename);
            if (lSourceOffset > 0 || lSourceSize > 0)
            {
                int size = lSourceSize > 0 ? Math.Min(lSourceSize, source.Length - lSourceOffset) : source.Length - lSourceOffset;
                byte[] part = new byte[size];
                Array.Copy(source, lSourceOffset, part, 0, size);
                source = part;
            }

            byte[] result = eEffect == EXEFileProcessing.efpEncrypt
                ? Encrypt(source, KeyBytes(method.PublicKey, "public"))
                : Decrypt(source, KeyBytes(method.PrivateKey, "private"));

            using (var fs = new FileStream(sDestFilename, bAppend ? FileMode.Append : FileMode.Create, FileAccess.Write))
                fs.Write(result, 0, result.Length);
            vaBytesWritten = result.Length;
            return result.Length;
        }

        private static byte[] KeyBytes(object key, string kind)
        {
            var bytes = key as byte[];
            if (bytes == null || bytes.Length == 0)
                throw new InvalidOperationException("The " + kind + " key has not been set.");
            return bytes;
        }

        private static byte[] Encrypt(byte[] plain, byte[] publicKeyBlob)
        {
            using (var rsa = new RSACryptoServiceProvider())
            using (var aes = Aes.Create())
            {
                rsa.ImportCspBlob(publicKeyBlob);
                aes.GenerateKey();
                aes.GenerateIV();
                byte[] sealedKey = rsa.Encrypt(aes.Key, true);
                byte[] cipher;
                using (var enc = aes.CreateEncryptor())
                    cipher = enc.TransformFinalBlock(plain, 0, plain.Length);

                using (var ms = new MemoryStream())
                using (var w = new BinaryWriter(ms))
                {
                    w.Write(Magic);
                    w.Write(sealedKey.Length);
                    w.Write(sealedKey);
                    w.Write(aes.IV.Length);
                    w.Write(aes.IV);
                    w.Write(cipher);
                    w.Flush();
                    return ms.ToArray();
                }
            }
        }

        private static byte[] Decrypt(byte[] data, byte[] privateKeyBlob)
        {
            using (var r = new BinaryReader(new MemoryStream(data)))
            using (var rsa = new RSACryptoServiceProvider())
            using (var aes = Aes.Create())
            {
                byte[] magic = r.ReadBytes(4);
                if (magic.Length != 4 || magic[0] != Magic[0] || magic[1] != Magic[1] || magic[2] != Magic[2] || magic[3] != Magic[3])
                    throw new CryptographicException("The file is not an encrypted file.");
                byte[] sealedKey = r.ReadBytes(r.ReadInt32());
                byte[] iv = r.ReadBytes(r.ReadInt32());
                byte[] cipher = r.ReadBytes(data.Length - (int)r.BaseStream.Position);

                rsa.ImportCspBlob(privateKeyBlob);
                aes.Key = rsa.Decrypt(sealedKey, true);
                aes.IV = iv;
                using (var dec = aes.CreateDecryptor())
                    return dec.TransformFinalBlock(cipher, 0, cipher.Length);
            }
        }
    }
}

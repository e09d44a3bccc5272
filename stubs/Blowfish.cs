// Stand-in for org.jivesoftware.util.Blowfish, which can't be had here. It does real Blowfish through
// BouncyCastle's BlowfishEngine: the key is the SHA-256 of the key string's UTF-8 bytes (256 bits),
// the text's UTF-8 bytes are encrypted in CBC mode with PKCS#7 padding under a random 8-byte IV, and
// the result is IV followed by ciphertext as one line of lowercase hex. decryptString undoes that and
// throws on text it cannot read (bad hex, wrong key, cut short).
using System;
using System.Text;
using Org.BouncyCastle.Crypto.Digests;
using Org.BouncyCastle.Crypto.Engines;
using Org.BouncyCastle.Crypto.Modes;
using Org.BouncyCastle.Crypto.Paddings;
using Org.BouncyCastle.Crypto.Parameters;
using Org.BouncyCastle.Security;
using Org.BouncyCastle.Utilities.Encoders;

namespace org.jivesoftware.util
{
    public class Blowfish
    {
        private readonly KeyParameter key;

        public Blowfish(string password)
        {
            var bytes = Encoding.UTF8.GetBytes(password);
            var digest = new Sha256Digest();
            var hash = new byte[digest.GetDigestSize()];
            digest.BlockUpdate(bytes, 0, bytes.Length);
            digest.DoFinal(hash, 0);
            key = new KeyParameter(hash);
        }

        public string encryptString(string text)
        {
            var iv = new byte[8];
            new SecureRandom().NextBytes(iv);
            var output = Run(true, iv, Encoding.UTF8.GetBytes(text), 0);
            var all = new byte[iv.Length + output.Length];
            iv.CopyTo(all, 0);
            output.CopyTo(all, iv.Length);
            return Hex.ToHexString(all);
        }

        public string decryptString(string hex)
        {
            var all = Hex.Decode(hex.Trim());
            if (all.Length < 16 || all.Length % 8 != 0) throw new ArgumentException("Not a Blowfish encrypted string.");
            var iv = new byte[8];
            Array.Copy(all, iv, 8);
            return Encoding.UTF8.GetString(Run(false, iv, all, 8));
        }

        private byte[] Run(bool encrypt, byte[] iv, byte[] input, int offset)
        {
            var cipher = new PaddedBufferedBlockCipher(new CbcBlockCipher(new BlowfishEngine()));
            cipher.Init(encrypt, new ParametersWithIV(key, iv));
            return cipher.DoFinal(input, offset, input.Length - offset);
        }
    }
}

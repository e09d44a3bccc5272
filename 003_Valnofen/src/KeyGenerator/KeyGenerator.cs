/*
 * Turns an input of bytes or text plus a salt into large blocks of key material by repeated salted
 * hashing, followed by 2049 calls to each of a set of round methods. The digest is picked by a
 * numeric code in ReturnHashValue. InitializeKey works in place on a byte-array input of at least
 * 2048 bytes and returns a 1024-byte key and a 1024-byte iv. GenerateKey builds a 4352-byte hash
 * chain from the salted input, returns a 2304-byte block and fills a 2048-byte key_iv. Both paths
 * share the _ctr counters with the round methods, and InitializeKey overwrites the caller's input
 * array.
 */
using Org.BouncyCastle.Crypto.Digests;
using System;
using System.Text;

namespace KeyGenerator
{
    partial class KeyGenerator
    {
        private object _input;                                              
        private short _hashalgorithm;                                       
        private byte[] _salt;                                               
        private UInt32 _iterations;                                         
        private byte[] seed;
        /// <summary>
        /// Three counters shared across calls on one instance; the key methods zero individual
        /// slots before or after their round loops rather than all at once.
        /// </summary>
        private int[] _ctr = new int[3];
        /// <summary>
        /// Input is kept as object: InitializeKey casts it to byte[], while GetSeed also accepts a
        /// string. A HashAlgorithm code outside 0–13, such as the default 16, selects Whirlpool.
        /// The default 10000 iterations give 10001 hash passes.
        /// </summary>
        public KeyGenerator(object Input, short HashAlgorithm = 16, byte[] Salt = null, UInt32 Iterations = 10000)
        {
            if (Salt == null)
            {
                // SALT_PLACEHOLDER: 256 bytes of application salt
                Salt = new byte[256];
            }
            _input = Input;
            _hashalgorithm = HashAlgorithm;
            _salt = Salt;
            _iterations = Iterations;
        }
        public void InitializeKey(ref byte[] key, ref byte[] iv)
        {
            key = new byte[1024];
            iv = new byte[1024];
            // This is the same array the caller passed in, so the derived bytes written back below
            // replace the caller's input, and a second call starts from the first call's output.
            byte[] Input = (byte[])_input;
            int hashLength = GetHashLength();
            int offset = 0;
            do
            {
                byte[] tc = null;
                // The two-part branch is taken only for the first chunk, because offset starts at
                // 0 and is never below hashLength afterwards. It makes that chunk hashLength plus
                // the remainder, so the later chunks fill 2048 bytes exactly. With SHA-1 (20
                // bytes), 2048 % 20 = 8, so the first chunk is 28 bytes and then 101 chunks of 20
                // reach offset 2048.
                if (((2 * 1024) % hashLength != 0) && (offset < hashLength))
                {
                    tc = new byte[hashLength + (2 * 1024) % hashLength];
                    for (int i = offset; i < offset + hashLength + (2 * 1024) % hashLength; i++)
                    {
                        tc[i - offset] = Input[i];
                    }
                    // Advancing by the remainder here, plus hashLength at the end of the pass,
                    // moves offset past the whole oversized first chunk. For SHA-1 that is 8 + 20
                    // = 28.
                    offset += (2 * 1024) % hashLength;
                }
                else
                {
                    tc = new byte[hashLength];
                    for (int i = offset; i < offset + hashLength; i++)
                    {
                        tc[i - offset] = Input[i];
                    }
                }
                byte[] tc1 = null;
                byte[] tc2 = null;
                // After the shift above, offset equals the remainder, which is below hashLength,
                // so this test and the two later ones still pick the split path for the same
                // chunk.
                if (((2 * 1024) % hashLength != 0) && (offset < hashLength))
                {
                    tc1 = new byte[hashLength];
                    tc2 = new byte[(2 * 1024) % hashLength];
                    for (int i = 0; i < hashLength; i++)
                    {
                        tc1[i] = tc[i];
                    }
                    for (int i = hashLength; i < hashLength + (2 * 1024) % hashLength; i++)
                    {
                        tc2[i - hashLength] = tc[i];
                    }
                }
                // Runs _iterations + 1 times. Each pass appends the salt and rehashes.
                for (uint i = 0; i != _iterations + 1; i++)
                {
                    if (((2 * 1024) % hashLength != 0) && (offset < hashLength))
                    {
                        tc1 = ReturnHashValue(_hashalgorithm, CreateKey(tc1));
                        // tc2 is derived from the freshly hashed tc1 rather than from its own
                        // previous value, and only its first remainder bytes are copied back.
                        tc2 = ReturnHashValue(_hashalgorithm, CreateKey(tc1));
                    }
                    else
                    {
                        tc = ReturnHashValue(_hashalgorithm, CreateKey(tc));
                    }
                }
                if (((2 * 1024) % hashLength != 0) && (offset < hashLength))
                {
                    for (int i = 0; i < hashLength; i++)
                    {
                        // Writes start at index 0 rather than at offset, which is correct only
                        // because the split chunk is always the first one.
                        Input[i] = tc1[i];
                    }
                    for (int i = hashLength; i < hashLength + (2 * 1024) % hashLength; i++)
                    {
                        Input[i] = tc2[i - hashLength];
                    }
                }
                else
                {
                    for (int i = offset; i < offset + hashLength; i++)
                    {
                        Input[i] = tc[i - offset];
                    }
                }
                offset += hashLength;
            } while (offset != 2 * 1024);
            // Only slot 2 is cleared before the rounds that pass 2. Slots 0 and 1 are cleared
            // further down, before the key and iv rounds.
            _ctr[2] = 0;
            for (int i = 0; i != 2 * 1024 + 1; i++)
            {
                PerformKS_Rounds_2048(ref Input, 2);
            }
            // The first 1024 processed bytes become the key and the last 1024 become the iv, each
            // replacing the array passed by ref.
            for (int i = 0; i < 1024; i++)
            {
                key[i] = Input[i];
            }
            for (int i = 1024; i < 2 * 1024; i++)
            {
                iv[i - 1024] = Input[i];
            }
            _ctr[0] = 0;
            _ctr[1] = 0;
            for (int i = 0; i != 2 * 1024 + 1; i++)
            {
                PerformKS_Rounds_1024(ref key, 0);
                PerformKS_Rounds_1024(ref iv, 1);
            }
        }
        public int GetHashLength()
        {
            byte[] test = new byte[8];
            // The length is learned by hashing a dummy 8-byte buffer. The codes give 16 bytes for
            // MD2, MD4, MD5 and RipeMD128, 20 for RipeMD160 and SHA-1, 24 for Tiger, 28 for
            // SHA-224, 32 for RipeMD256, SHA-256 and GOST, 40 for RipeMD320, 48 for SHA-384 and 64
            // for SHA-512 and Whirlpool.
            return ReturnHashValue(_hashalgorithm, test).Length;
        }
        public byte[] GenerateKey(ref byte[] key_iv)
        {
            var K = new byte[2176 * 2];
            var S = new byte[2176 + 128];
            key_iv = new byte[1024 * 2];
            // If the input is neither a byte[] nor a string, GetSeed returns null and the first
            // hash call throws when it reads Input.Length.
            seed = GetSeed();
            for (uint i = 0; i != _iterations + 1; i++)
            {
                seed = ReturnHashValue(_hashalgorithm, seed);
            }
            int j = 0;
            // Fills K with consecutive links of the hash chain. With a 64-byte digest, 4352 / 64 =
            // 68 whole blocks. With SHA-1, 218 blocks are needed and only 12 bytes of the last one
            // are used.
            while (true)
            {
                foreach (byte b in seed)
                {
                    if (j == 2176 * 2)
                    {
                        break;
                    }
                    K[j] = b;
                    j++;
                }
                // The seed is rehashed even after K is full, so the seed field ends one link past
                // the last block used.
                seed = ReturnHashValue(_hashalgorithm, seed);
                if (j >= 2176 * 2)
                {
                    break;
                }
            }
            for (int i = 0; i != 2 * 1024 + 1; i++)
            {
                PerformKS_Rounds_4352(ref K, 0);
            }
            // Slot 0 is cleared only after the K rounds, while slots 1 and 2 are not reset in this
            // method, so the S and key_iv rounds start from whatever earlier calls on this
            // instance left there.
            _ctr[0] = 0;
            // Splits K into 2304 bytes for S and the remaining 4352 − 2304 = 2048 bytes for
            // key_iv.
            for (int i = 0; i < (2176 + 128); i++)
            {
                S[i] = K[i];
            }
            for (int i = (2176 + 128); i < (2176 * 2); i++)
            {
                key_iv[i - (2176 + 128)] = K[i];
            }
            for (int i = 0; i != 2 * 1024 + 1; i++)
            {
                PerformKS_Rounds_2048(ref key_iv, 2);
                PerformKS_Rounds_2304(ref S, 1);
            }
            return S;
        }
        /// <summary>
        /// Returns b followed by the salt. For example, a 20-byte digest with the 256-byte salt
        /// gives 276 bytes. Neither argument is changed.
        /// </summary>
        public byte[] CreateKey(byte[] b)
        {
            var bandsalt = new byte[b.Length + _salt.Length];
            int i = 0;
            foreach (var by in b)
            {
                bandsalt[i] = by;
                i++;
            }
            foreach (var sa in _salt)
            {
                bandsalt[i] = sa;
                i++;
            }
            return bandsalt;
        }
        public byte[] GetSeed()
        {
            // The exact runtime type is compared, so only byte[] and string inputs give a seed.
            if (_input.GetType() == typeof(byte[]))
            {
                byte[] b = (byte[])_input;
                var bandsalt = new byte[b.Length + _salt.Length];
                int i = 0;
                foreach (var by in b)
                {
                    bandsalt[i] = by;
                    i++;
                }
                foreach (var sa in _salt)
                {
                    bandsalt[i] = sa;
                    i++;
                }
                return bandsalt;
            }
            else if (_input.GetType() == typeof(string))
            {
                // Encoding.Default depends on the platform: UTF-8 on .NET Core and later, and the
                // system ANSI code page on .NET Framework. The same string can therefore give
                // different seeds on different runtimes.
                byte[] b = Encoding.Default.GetBytes((string)_input);
                var bandsalt = new byte[b.Length + _salt.Length];
                int i = 0;
                foreach (var by in b)
                {
                    bandsalt[i] = by;
                    i++;
                }
                foreach (var sa in _salt)
                {
                    bandsalt[i] = sa;
                    i++;
                }
                return bandsalt;
            }
            return null;
        }
        public byte[] ReturnHashValue(short HashAlgorithm, byte[] Input)
        {
            byte[] outBytes;
            // A new digest object is created on every call, so calls share no hashing state.
            switch (HashAlgorithm)
            {
                case 0: var MD2 = new MD2Digest();
                    MD2.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[MD2.GetDigestSize()];
                    MD2.DoFinal(outBytes, 0);
                    return outBytes;
                case 1: var MD4 = new MD4Digest();
                    MD4.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[MD4.GetDigestSize()];
                    MD4.DoFinal(outBytes, 0);
                    return outBytes;
                case 2: var MD5 = new MD5Digest();
                    MD5.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[MD5.GetDigestSize()];
                    MD5.DoFinal(outBytes, 0);
                    return outBytes;
                case 3: var RipeMD128 = new RipeMD128Digest();
                    RipeMD128.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[RipeMD128.GetDigestSize()];
                    RipeMD128.DoFinal(outBytes, 0);
                    return outBytes;
                case 4: var RipeMD160 = new RipeMD160Digest();
                    RipeMD160.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[RipeMD160.GetDigestSize()];
                    RipeMD160.DoFinal(outBytes, 0);
                    return outBytes;
                case 5: var RipeMD256 = new RipeMD256Digest();
                    RipeMD256.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[RipeMD256.GetDigestSize()];
                    RipeMD256.DoFinal(outBytes, 0);
                    return outBytes;
                case 6: var RipeMD320 = new RipeMD320Digest();
                    RipeMD320.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[RipeMD320.GetDigestSize()];
                    RipeMD320.DoFinal(outBytes, 0);
                    return outBytes;
                case 7: var SHA1 = new Sha1Digest();
                    SHA1.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[SHA1.GetDigestSize()];
                    SHA1.DoFinal(outBytes, 0);
                    return outBytes;
                case 8: var SHA224 = new Sha224Digest();
                    SHA224.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[SHA224.GetDigestSize()];
                    SHA224.DoFinal(outBytes, 0);
                    return outBytes;
                case 9: var SHA256 = new Sha256Digest();
                    SHA256.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[SHA256.GetDigestSize()];
                    SHA256.DoFinal(outBytes, 0);
                    return outBytes;
                case 10: var SHA384 = new Sha384Digest();
                    SHA384.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[SHA384.GetDigestSize()];
                    SHA384.DoFinal(outBytes, 0);
                    return outBytes;
                case 11: var SHA512 = new Sha512Digest();
                    SHA512.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[SHA512.GetDigestSize()];
                    SHA512.DoFinal(outBytes, 0);
                    return outBytes;
                case 12: var Tiger = new TigerDigest();
                    Tiger.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[Tiger.GetDigestSize()];
                    Tiger.DoFinal(outBytes, 0);
                    return outBytes;
                case 13: var GOST3411 = new Gost3411Digest();
                    GOST3411.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[GOST3411.GetDigestSize()];
                    GOST3411.DoFinal(outBytes, 0);
                    return outBytes;
                default: var Whirlpool = new WhirlpoolDigest();
                    Whirlpool.BlockUpdate(Input, 0, Input.Length);
                    outBytes = new byte[Whirlpool.GetDigestSize()];
                    Whirlpool.DoFinal(outBytes, 0);
                    return outBytes;
            }
        }
    }
}

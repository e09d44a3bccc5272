using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using KeyGenerator;
using System.IO.Compression;
using System.IO;

namespace CDBDecompiler
{
    class CDBDecompiler
    {
        private byte[] _cdb;
        private object _password;

        public CDBDecompiler(byte[] CDB, object Password)
        {
            _cdb = CDB;
            _password = Password;
        }
        private void DecompressAssembly(ref byte[] b, int rounds)
        {
            byte[] buffer = new byte[4096];
            int rc = 0;
            do
            {
                using (GZipStream gs = new GZipStream(new MemoryStream(b), CompressionMode.Decompress))
                {
                    using (MemoryStream ms = new MemoryStream())
                    {
                        int read = 0;
                        do
                        {
                            read = gs.Read(buffer, 0, 4096);
                            if (read > 0)
                                ms.Write(buffer, 0, read);

                        } while (read > 0);
                        b = ms.ToArray();
                    }
                }
                rc++;
            } while (rc != rounds);
        }
        private void ProcessEncryption(ref byte[] b, ref byte[] key_iv)
        {
            KeyGenerator.KeyGenerator genkey = new KeyGenerator.KeyGenerator(_password, 16, null, 10000);

            byte[] KEY = genkey.GenerateKey(ref key_iv);

            byte[] RC4_KEY = new byte[256];
            byte[] HC_KEY = new byte[32];
            byte[] HC_IV = new byte[56];
            byte[] VMPC_KEY = new byte[768];
            byte[] VMPC_IV = new byte[128];
            byte[] ISA_KEY = new byte[1024];
            byte[] SLS_KEY = new byte[32];
            byte[] SLS_IV = new byte[8];

            int j = 0;

            for (int i = 0; i != RC4_KEY.Length; i++)
            {
                RC4_KEY[i] = KEY[j];
                j++;

            }
            for (int i = 0; i != HC_KEY.Length; i++)
            {
                HC_KEY[i] = KEY[j];
                j++;
            }
            for (int i = 0; i != HC_IV.Length; i++)
            {
                HC_IV[i] = KEY[j];
                j++;
            }
            for (int i = 0; i != VMPC_KEY.Length; i++)
            {
                VMPC_KEY[i] = KEY[j];
                j++;
            }
            for (int i = 0; i != VMPC_IV.Length; i++)
            {
                VMPC_IV[i] = KEY[j];
                j++;
            }
            for (int i = 0; i != ISA_KEY.Length; i++)
            {
                ISA_KEY[i] = KEY[j];
                j++;
            }
            for (int i = 0; i != SLS_KEY.Length; i++)
            {
                SLS_KEY[i] = KEY[j];
                j++;
            }
            for (int i = 0; i != SLS_IV.Length; i++)
            {
                SLS_IV[i] = KEY[j];
                j++;
            }

            Org.BouncyCastle.Crypto.Engines.RC4Engine rc4 = new Org.BouncyCastle.Crypto.Engines.RC4Engine();
            Org.BouncyCastle.Crypto.Engines.HC256Engine hc = new Org.BouncyCastle.Crypto.Engines.HC256Engine();
            Org.BouncyCastle.Crypto.Engines.VmpcKsa3Engine vmpc = new Org.BouncyCastle.Crypto.Engines.VmpcKsa3Engine();
            Org.BouncyCastle.Crypto.Engines.IsaacEngine isaac = new Org.BouncyCastle.Crypto.Engines.IsaacEngine();
            Org.BouncyCastle.Crypto.Engines.Salsa20Engine sls = new Org.BouncyCastle.Crypto.Engines.Salsa20Engine();

            rc4.Init(true, new Org.BouncyCastle.Crypto.Parameters.KeyParameter(RC4_KEY));
            hc.Init(true, new Org.BouncyCastle.Crypto.Parameters.ParametersWithIV(new Org.BouncyCastle.Crypto.Parameters.KeyParameter(HC_KEY), HC_IV));
            vmpc.Init(true, new Org.BouncyCastle.Crypto.Parameters.ParametersWithIV(new Org.BouncyCastle.Crypto.Parameters.KeyParameter(VMPC_KEY), VMPC_IV));
            isaac.Init(true, new Org.BouncyCastle.Crypto.Parameters.KeyParameter(ISA_KEY));
            sls.Init(true, new Org.BouncyCastle.Crypto.Parameters.ParametersWithIV(new Org.BouncyCastle.Crypto.Parameters.KeyParameter(SLS_KEY), SLS_IV));

            j = 0;

            foreach (byte bb in b)
            {
                byte r = rc4.ReturnByte(0x00);
                byte h = hc.ReturnByte(0x00);
                byte v = vmpc.ReturnByte(0x00);
                byte s = isaac.ReturnByte(0x00);
                byte ss = sls.ReturnByte(0x00);

                byte cipher = (byte)(r ^ h ^ v ^ s ^ ss);

                b[j] = (byte)(bb ^ cipher);
                j++;
            }
        }
        public byte[] Decompile(ref byte bc, ref byte cm, ref byte ps, ref UInt16 kl, ref byte[] KEY, ref byte[] IV)
        {
            UInt32 iterations = 0;
            byte[] key_iv = null;
            byte[] decompstream = null;

            byte keyGenerator = 0x00;

            byte[] transformation = new byte[1024];

            kl = 0;

            int cursor = 0;
            int dataLength = 0;
            int paddingLength = 0;

            Array.Reverse(_cdb);

            do
            {
                dataLength += _cdb[cursor];
                cursor++;

            } while (_cdb[cursor] != 0x80);
            cursor++;
            for (; _cdb[cursor] != 0x80; cursor++)
            {
                paddingLength += _cdb[cursor];

            }
            decompstream = new byte[dataLength];
            int start = _cdb.Length - dataLength;
            for (int i = start; i < _cdb.Length; i++)
            {
                decompstream[i - start] = _cdb[i];
            }
            Array.Reverse(decompstream);

            ProcessEncryption(ref decompstream, ref key_iv);

            TransposeBits(ref decompstream);

            bc = (byte)(decompstream[0] - 129);
            cm = (byte)(decompstream[1] - 155);
            keyGenerator = (byte)(decompstream[2] - 167);
            ps = (byte)(decompstream[3] - 185);

            int saltLength = 0;

            int j = 4;

            do
            {
                if (decompstream[j] == 0x80)
                    break;

                iterations += decompstream[j];
                j++;
            } while (true);
            j++;

            do
            {
                if (decompstream[j] == 0x80)
                    break;

                saltLength += decompstream[j];
                j++;
            } while (true);
            j++;

            do
            {
                if (decompstream[j] == 0x80)
                    break;

                kl += decompstream[j];
                j++;
            } while (true);
            j++;

            int end = j;
            byte[] salt = new byte[saltLength];
            for (int i1 = end; i1 < saltLength + end; i1++)
            {
                salt[i1 - end] = decompstream[i1];
                j++;
            }
            end = j;
            for (int i1 = end; i1 < transformation.Length + end; i1++)
            {
                transformation[i1 - end] = decompstream[i1];
                j++;
            }
            KeyGenerator.KeyGenerator generator = new KeyGenerator.KeyGenerator(key_iv, keyGenerator, salt, iterations);

            generator.InitializeKey(ref KEY, ref IV);

            XorIV(transformation, ref IV);

            return decompstream;
        }
        public void XorIV(byte[] iv1, ref byte[] iv2)
        {
            if (iv1.Length == iv2.Length)
            {
                int i = 0;

                foreach (byte bb in iv1)
                {
                    iv2[i] ^= bb;
                    i++;
                }
            }
        }
        public void TransposeBits(ref byte[] b)
        {
            bool[] bits = new bool[b.Length * 8];

            bool[] transposed = new bool[b.Length * 8];

            bool[,] matrix = new bool[32, bits.Length / 32];

            int i = 0;
            int j = 0;
            int c = 0;

            foreach (byte bb in b)
            {
                bits[i] = (bb & 0x1) != 0;
                bits[i + 1] = (bb & 0x2) != 0;
                bits[i + 2] = (bb & 0x4) != 0;
                bits[i + 3] = (bb & 0x8) != 0;
                bits[i + 4] = (bb & 0x10) != 0;
                bits[i + 5] = (bb & 0x20) != 0;
                bits[i + 6] = (bb & 0x40) != 0;
                bits[i + 7] = (bb & 0x80) != 0;
                i += 8;
            }

            c = 0;
            i = 0;
            j = 0;
            foreach (bool bit in bits)
            {
                matrix[i, j] = bits[c];
                c++;
                j++;
                if (j == bits.Length / 32)
                {
                    i++;
                    j = 0;
                }
            }

            i = 0;
            j = 0;
            c = 0;
            foreach (bool bit in bits)
            {
                transposed[c] = matrix[i, j];
                i++;
                c++;
                if (i == 32)
                {
                    j++;
                    i = 0;
                }
            }


            BitArray barray = new BitArray(transposed);

            byte[] data = new byte[barray.Length / 8];
            barray.CopyTo(data, 0);

            b = data;
        }
    }
}

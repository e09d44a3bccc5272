using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.IO;
using System.IO.Compression;

namespace CDBCompiler
{
    public class CDBCompiler
    {
        private byte _blockcipher;
        private byte _ciphermode;
        private byte _keygenerator;
        private byte _paddingscheme;
        private UInt16 _keylength;
        private UInt32 _iterations;
        private UInt32 _saltlength;
        private object _password;

        Random rnd = new Random();

        public CDBCompiler(byte BlockCipher, byte CipherMode, byte KeyGenerator, byte PaddingScheme, UInt16 KeyLength, UInt32 Iterations, UInt32 SaltLength, object Password)
        {
            _blockcipher = BlockCipher;
            _ciphermode = CipherMode;
            _keygenerator = KeyGenerator;
            _paddingscheme = PaddingScheme;
            _keylength = KeyLength;
            _iterations = Iterations;
            _saltlength = SaltLength;
            _password = Password;
        }
        private int PadToMultipleOf32(ref byte[] b)
        {
            List<byte> file = new List<byte>(b);

            int rounds = 0;
            //Pad the data with random bytes until its length is divisible by 32.
            do
            {
                if (file.Count % 32 == 0)
                    break;

                file.Add((byte)rnd.Next());

                rounds++;

            } while (file.Count % 32 != 0);

            b = file.ToArray();

            return rounds;
        }
        private byte[] AppendCDBReader(byte[] b, int paddingLength, int dataLength)
        {
            byte[] rounds = new byte[32767];
            byte[] decompresslength = new byte[32767];

            int tround = 0;
            int cc = 0;
            byte buffer = 255;
            do
            {
                if ((tround + buffer > paddingLength) || buffer == 0x80)
                {
                    buffer--;
                    continue;
                }

                rounds[cc] = buffer;
                tround += buffer;

                cc++;
            } while (tround != paddingLength);

            int dround = 0;
            int dcc = 0;
            byte dbuffer = 255;
            do
            {
                if ((dround + dbuffer > dataLength) || dbuffer == 0x80)
                {
                    dbuffer--;
                    continue;
                }

                decompresslength[dcc] = dbuffer;
                dround += dbuffer;

                dcc++;
            } while ((dround != dataLength) || dcc == 0);

            byte[] rounds1 = new byte[cc];
            byte[] declength1 = new byte[dcc];

            for (int ccc = 0; ccc != cc; ccc++)
                rounds1[ccc] = rounds[ccc];

            for (int dccc = 0; dccc != dcc; dccc++)
                declength1[dccc] = decompresslength[dccc];

            int ndlength = b.Length + rounds1.Length + declength1.Length + 2;

            byte[] newdata = new byte[ndlength];
            int i = 0;

            foreach (byte bb in b)
            {
                newdata[i] = bb;
                i++;
            }

            newdata[i] = 0x80;
            i++;

            Array.Reverse(rounds1);
            foreach (byte bb in rounds1)
            {
                newdata[i] = bb;
                i++;
            }

            newdata[i] = 0x80;
            i++;

            Array.Reverse(declength1);
            foreach (byte bb in declength1)
            {
                newdata[i] = bb;
                i++;
            }
            return newdata;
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
        public byte[] Compile(ref byte[] IV, ref byte[] KEY)
        {
            int i = 0;
            int paddingLength = 0;

            byte block = _blockcipher;
            byte cipher = _ciphermode;
            byte gen = _keygenerator;
            byte pad = _paddingscheme;
            UInt16 klength = _keylength;
            UInt32 round = _iterations;
            byte[] salt = new byte[_saltlength];

            byte[] transformation = new byte[1024];
            block += 0x81;
            cipher += 0x9B;
            gen += 0xA7;
            pad += 0xB9;

            byte[] salt1 = new byte[32767];
            byte[] iter1 = new byte[32767];
            byte[] klength1 = new byte[32767];

            int sround = 0;
            int sc = 0;
            byte sbuffer = 255;
            do
            {
                if ((sround + sbuffer > salt.Length) || sbuffer == 0x80)
                {
                    sbuffer--;
                    continue;
                }

                salt1[sc] = sbuffer;
                sround += sbuffer;

                sc++;
            } while (sround != salt.Length);

            int tround = 0;
            int tc = 0;
            byte tbuffer = 255;
            do
            {
                if ((tround + tbuffer > round) || tbuffer == 0x80)
                {
                    tbuffer--;
                    continue;
                }

                iter1[tc] = tbuffer;
                tround += tbuffer;

                tc++;
            } while ((tround != round) || tc == 0);

            int kround = 0;
            int kc = 0;
            byte kbuffer = 255;
            do
            {
                if ((kround + kbuffer > klength / 8) || kbuffer == 0x80)
                {
                    kbuffer--;
                    continue;
                }

                klength1[kc] = kbuffer;
                kround += kbuffer;

                kc++;
            } while (kround != klength / 8);

            byte[] salt2 = new byte[sc];
            byte[] iterations2 = new byte[tc];
            byte[] klength2 = new byte[kc];

            for (int sc1 = 0; sc1 != sc; sc1++)
                salt2[sc1] = salt1[sc1];

            for (int tc1 = 0; tc1 != tc; tc1++)
                iterations2[tc1] = iter1[tc1];

            for (int kc1 = 0; kc1 != kc; kc1++)
                klength2[kc1] = klength1[kc1];

            int ndc = 12 + iterations2.Length + 1 + salt2.Length + 1 + klength2.Length + 1 + salt.Length + 1 + transformation.Length;

            System.Security.Cryptography.RandomNumberGenerator rand = System.Security.Cryptography.RandomNumberGenerator.Create();
            rand.GetBytes(salt);
            rand.GetBytes(transformation);

            byte[] newdata2 = new byte[ndc];

            newdata2[0] = block;
            newdata2[1] = cipher;
            newdata2[2] = gen;
            newdata2[3] = pad;

            i = 4;

            foreach (byte bb in iterations2)
            {
                newdata2[i] = bb;
                i++;
            }

            newdata2[i] = 0x80;
            i++;

            foreach (byte bb in salt2)
            {
                newdata2[i] = bb;
                i++;
            }

            newdata2[i] = 0x80;
            i++;

            foreach (byte bb in klength2)
            {
                newdata2[i] = bb;
                i++;
            }

            newdata2[i] = 0x80;
            i++;

            foreach (byte bb in salt)
            {
                newdata2[i] = bb;
                i++;
            }

            foreach (byte bb in transformation)
            {
                newdata2[i] = bb;
                i++;
            }

            paddingLength = PadToMultipleOf32(ref newdata2);

            TransposeBits(ref newdata2);

            byte[] key_dat = null;

            ProcessEncryption(ref newdata2, ref key_dat);

            KeyGenerator.KeyGenerator generator = new KeyGenerator.KeyGenerator(key_dat, _keygenerator, salt, _iterations);

            generator.InitializeKey(ref KEY, ref IV);

            XorIV(transformation, ref IV);

            byte[] fin = AppendCDBReader(newdata2, paddingLength, newdata2.Length);

            return fin;
        }
        private void XorIV(byte[] iv1, ref byte[] iv2)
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

        private void TransposeBits(ref byte[] b)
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
            i = 0;
            j = 0;
            foreach (bool bit in bits)
            {
                matrix[i, j] = bit;
                i++;
                if (i == 32)
                {
                    j++;
                    i = 0;
                }
            }

            c = 0;
            i = 0;
            j = 0;
            foreach (bool bit in bits)
            {
                transposed[c] = matrix[i, j];
                c++;
                j++;
                if (j == bits.Length / 32)
                {
                    i++;
                    j = 0;
                }
            }

            BitArray barray = new BitArray(transposed);

            byte[] data = new byte[barray.Length / 8];
            barray.CopyTo(data, 0);

            b = data;
        }
    }
}

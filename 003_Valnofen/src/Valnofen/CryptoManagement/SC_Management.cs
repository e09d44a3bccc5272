using StreamCipher;
using System;
using System.IO;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;

namespace Valnofen.CryptoManagement
{
    /// <summary>
    /// Provides high-level access to symmetric stream encryption functions.
    /// </summary>
    public class SC_Management
    {
        private object _key;
        private byte[] IV;
        private byte[] Key;
        private byte[] _iv;
        private ushort _keylength;
        private byte[] _cdb;
        private SCSK_Cryptography.SCSK_Cryptography scEngine;
        private FileInfo _output;
        /// <summary>
        /// Gets or sets the stream cipher algorithm for use when encrypting or decrypting.
        /// </summary>
        public StreamCipherEngine EncryptionAlgorithm = StreamCipherEngine.Salsa20;
        /// <summary>
        /// Initializes a new instance of the SC_Management class and sets the user password or key.
        /// </summary>
        /// <param name="Key">Specify the key or password to use for securing the data. This value may be a byte array (byte[] type) or a string (String type).</param>
        public SC_Management(object Key, byte[] IV = null)
        {
            if (Key.GetType() != typeof(byte[]) && Key.GetType() != typeof(string))
            {
                throw new Org.BouncyCastle.Security.InvalidParameterException("The \"Key\" parameter must be a string or a byte[] data type.");
            }
            _key = Key;
            if (IV == null)
            {
                IV = new byte[8];
            }
            _iv = IV;
        }

        public void GenerateKey(HashAlgorithm KeyGenerator, uint Iterations, uint SaltLength, ushort KeyLength)
        {
            if (SaltLength > 2048)
            {
                throw new CryptographyException("The salt length must not be larger than 2048 bytes long.");
            }
            byte ciphermode = 0;
            byte paddingscheme = 0;
            _keylength = KeyLength;
            var compiler = new CDBCompiler.CDBCompiler((byte)(EncryptionAlgorithm + 20), ciphermode, (byte)KeyGenerator, paddingscheme, _keylength, Iterations, SaltLength, _key);
            _cdb = compiler.Compile(ref IV, ref Key);
        }

        /// <summary>
        /// Cuts the Key and IV bytes down to the specified lengths.
        /// </summary>
        private void AdjustKey(ushort KeyLength, ushort IVLength)
        {
            var operationKey = new byte[KeyLength];
            int x;
            for (x = 0; x < KeyLength; x++)
            {
                operationKey[x] = Key[x];
            }
            Key = operationKey;
            var operationIV = new byte[IVLength];
            for (int x2 = 0; x2 < IVLength; x2++)
            {
                operationIV[x2] = IV[x2];
            }

            IV = operationIV;
        }

        private void XorIVs()
        {
            for (int i = 0; i < IV.Length; i++)
            {
                IV[i] = (byte)(IV[i] ^ _iv[i % _iv.Length]);
            }
        }

        private bool KeySizeValid()
        {
            switch (EncryptionAlgorithm)
            {
                case StreamCipherEngine.RC4:
                    if (_keylength <= 2048 && _keylength >= 40 && _keylength % 8 == 0)
                        return true;
                    else
                        return false;
                case StreamCipherEngine.HC128:
                    if (_keylength == 128)
                        return true;
                    else
                        return false;
                case StreamCipherEngine.HC256:
                    if (_keylength == 256)
                        return true;
                    else
                        return false;
                case StreamCipherEngine.VmpcKsa3:
                    if (_keylength <= 6144 && _keylength >= 8 && _keylength % 8 == 0)
                        return true;
                    else
                        return false;
                case StreamCipherEngine.Vmpc:
                    if (_keylength <= 6144 && _keylength >= 8 && _keylength % 8 == 0)
                        return true;
                    else
                        return false;
                case StreamCipherEngine.Isaac:
                    if (_keylength <= 8192 && _keylength >= 32 && _keylength % 8 == 0)
                        return true;
                    else
                        return false;
                default: //Salsa20
                    if (_keylength == 128 || _keylength == 256)
                        return true;
                    else
                        return false;
            }
        }

        /// <summary>
        /// Initializes the encryption engine.
        /// </summary>
        public void Initialize()
        {
            if (!KeySizeValid()) {
                throw new CryptographyException("The specified key size requested is not valid. Please read the documentation for information on legal keysizes.");
            }
            var sc = new StreamCipher.StreamCipher((byte)EncryptionAlgorithm);
            var cipher = sc.CreateCipher();
            scEngine = new SCSK_Cryptography.SCSK_Cryptography(cipher, _cdb);
            AdjustKey((ushort)(_keylength / 8), GetIVSize(cipher));
            XorIVs();
            scEngine.InitializeKey(true, Key, IV);
        }

        /// <summary>
        /// Runs the encryption operation using the chosen settings.
        /// </summary>
        /// <param name="Input">Input target</param>
        /// <param name="Output">Output target</param>
        public void RunOperation(FileInfo Input, FileInfo Output)
        {
            _output = Output;
            scEngine.PerformCipher(Input, Output, 0);
        }

        private ushort GetIVSize(Org.BouncyCastle.Crypto.IStreamCipher sc)
        {
            switch (sc.AlgorithmName)
            {
                case "HC-128":
                    return 1024;
                case "HC-256":
                    return 1024;
                case "RC4":
                    return 0;
                case "VMPC":
                    return 768;
                case "VMPC-KSA3":
                    return 768;
                case "ISAAC":
                    return 0;
                case "Salsa20":
                    return 8;
                default:
                    return 0;
            }
        }

        private uint RetrieveCDB(ref byte bc, ref byte cm, ref byte ps, ref ushort kl, ref byte[] key, ref byte[] iv, object pw, string filename)
        {
            var f = new FileInfo(filename);
            int blocksize = 4096;
            var cdb = new byte[blocksize];
            int readblock;
            using (var fs = new FileStream(filename, FileMode.Open))
            {
                if (blocksize > f.Length)
                {
                    blocksize = (int)f.Length;
                    cdb = new byte[blocksize];
                }
                fs.Position = f.Length - blocksize;
                readblock = 0;

                do
                {
                    readblock = readblock + fs.Read(cdb, readblock, blocksize - readblock);
                } while (readblock != blocksize && fs.Position != fs.Length);
            }

            Array.Reverse(cdb);
            int dataLength = 0; int cursor = 0;
            while (true)
            {
                if (cdb[cursor] == 128)
                    break;

                dataLength = dataLength + cdb[cursor];
                cursor++;
            }

            cursor++;
            while (true)
            {
                if (cdb[cursor] == 128)
                    break;
                cursor++;
            }
            cursor++;
            long length = dataLength + cursor;
            var temp = new byte[length];
            int i;
            for (i = 0; i < temp.Length; i++)
            {
                temp[i] = cdb[i];
            }

            cdb = temp;
            Array.Reverse(cdb);
            var decompiler = new CDBDecompiler.CDBDecompiler(cdb, pw);
            decompiler.Decompile(ref bc, ref cm, ref ps, ref kl, ref key, ref iv);
            return (uint)length;
        }
    }
}

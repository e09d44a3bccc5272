using System;
using System.IO;
using Org.BouncyCastle.Security;
using CDBCompiler;
using BCSK_Cryptography;
using BlockCipher;
using CDBDecompiler;
using Org.BouncyCastle.Crypto.Paddings;

namespace Valnofen.CryptoManagement
{
    /// <summary>
    ///     Contains the API methods for encryption and decryption.
    /// </summary>
    public class BC_Management
    {     
        public BlockCipherMode CipherMode;
        public BlockCipherPadding Padding;
        public BlockCipherEngine EncryptionAlgorithm = BlockCipherEngine.Serpent;

        Object _key;
        byte[] IV, Key;
        ushort _keylength;
        byte[] _cdb;
        BCSK_Cryptography.BCSK_Cryptography bcEngine;
        FileInfo _output;

        /// <summary>
        ///     Block cipher constructor.
        /// </summary>
        /// <param name="Key">Either a byte[] or a string containing the encryption key value.</param>             
        public BC_Management(Object Key)
        {
            if (Key.GetType() != typeof(byte[]) && Key.GetType() != typeof(string))
                throw new InvalidParameterException("The \"Key\" parameter must be a string or a byte[] data type.");

            _key = Key;
        }

        /// <summary>
        ///     Generates key with current cipher configurations.
        /// </summary>
        /// <param name="Iterations">Number of times to iterate through the hashing function.</param>
        /// <param name="SaltLength">Length of salt in bytes. Less than 2048 bytes is recommended.</param>
        /// <param name="KeyLength">Key length in bits.</param>
        /// <param name="KeyGenerator">Message digest to use when hashing the key.</param>
        public void GenerateKey(HashAlgorithm KeyGenerator, uint Iterations, uint SaltLength, ushort KeyLength)
        {
            if(SaltLength > 2048)
                throw new CryptographyException("The salt length must not be larger than 2048 bytes long.");

            _keylength = KeyLength;
            CDBCompiler.CDBCompiler cm =
                new CDBCompiler.CDBCompiler((byte)EncryptionAlgorithm, (byte)CipherMode, (byte)KeyGenerator, (byte)Padding, _keylength, Iterations, SaltLength, _key);
            _cdb = cm.Compile(ref IV, ref Key);           
        }

        void AdjustKey(ushort KeyLength, ushort IVLength)
        {
            byte[] operationKey = new byte[KeyLength];          
            for (int i = 0; i < KeyLength; i++) operationKey[i] = Key[i];
            Key = operationKey;
            byte[] operationIV = new byte[IVLength];
            for (int i = 0; i < IVLength; i++) operationIV[i] = IV[i];
            IV = operationIV;           
        }

        /// <summary>
        ///     Initializes block cipher management system.
        /// </summary>
        public void Initialize()
        {
            if (!KeySizeValid())
                throw new CryptographyException("The specified key size requested is not valid. Please read the documentation for information on legal keysizes.");

            if (!CipherModeValid((byte)EncryptionAlgorithm))
                throw new CryptographyException("Please make sure that the block cipher uses a 64-bit block size when running GOFB.");
           
            BlockCipher.BlockCipher bc = new BlockCipher.BlockCipher((byte)EncryptionAlgorithm, (byte)CipherMode, (byte)Padding);
            var blockcipher = bc.CreateCipher();
            bcEngine = new BCSK_Cryptography.BCSK_Cryptography(blockcipher, _cdb);
            AdjustKey((ushort)(_keylength/8), (ushort)blockcipher.GetBlockSize());
            bcEngine.InitializeKey(true, Key, IV);
        }

        bool CipherModeValid(byte b)
        {
            if (b == (byte)BlockCipherEngine.AES || b == (byte)BlockCipherEngine.AESLite || b == (byte)BlockCipherEngine.Camellia || b == (byte)BlockCipherEngine.CamelliaLite || b == (byte)BlockCipherEngine.CAST6 || b == (byte)BlockCipherEngine.Noekeon || b == (byte)BlockCipherEngine.RC6 || b == (byte)BlockCipherEngine.SEED || b == (byte)BlockCipherEngine.Serpent || b == (byte)BlockCipherEngine.Twofish)

                if ((byte)BlockCipherMode.GOFB == (byte)CipherMode)
                    return false;

            return true;
        }

        bool KeySizeValid()
        {
            switch (EncryptionAlgorithm) // Supported Key Size(s) in bits.
            {
                case BlockCipherEngine.AES:
                    if (_keylength == 128 || _keylength == 192 || _keylength == 256)
                        return true; //AES Rijndael

                    else return false;

                case BlockCipherEngine.AESLite:
                    if (_keylength == 128 || _keylength == 192 || _keylength == 256)
                        return true;
                    else return false;
                case BlockCipherEngine.Blowfish:
                    if (_keylength <= 448 && _keylength >= 8 && (_keylength % 8 == 0))
                        return true;
                    else return false;
                case BlockCipherEngine.Camellia:
                    if (_keylength == 128 || _keylength == 192 || _keylength == 256)
                        return true;
                    else return false;
                case BlockCipherEngine.CamelliaLite:
                    if (_keylength == 128 || _keylength == 192 || _keylength == 256)
                        return true;
                    else return false;
                case BlockCipherEngine.CAST5:
                    if (_keylength == 128)
                        return true;
                    else return false;
                case BlockCipherEngine.CAST6:
                    if (_keylength == 256)
                        return true;
                    else return false;
                case BlockCipherEngine.DES:
                    if (_keylength == 64)
                        return true;
                    else return false;
                case BlockCipherEngine.TripleDES:
                    if (_keylength == 128 || _keylength == 192)
                        return true;
                    else return false;
                case BlockCipherEngine.GOST28147:
                    if (_keylength == 256)
                        return true;
                    else return false;
                case BlockCipherEngine.Noekeon:
                    if (_keylength == 128)
                        return true;
                    else return false;
                case BlockCipherEngine.RC2:
                    if (_keylength <= 1024 && _keylength >= 8 && (_keylength % 8 == 0))
                        return true;
                    else return false;
                case BlockCipherEngine.RC532:
                    if (_keylength == 128)
                        return true;
                    else return false;
                case BlockCipherEngine.RC6:
                    if (_keylength <= 2048 && _keylength >= 8 && (_keylength % 8 == 0))
                        return true;
                    else return false;
                case BlockCipherEngine.SEED:
                    if (_keylength == 128)
                        return true;
                    else return false;
                default:
                    if (_keylength == 128 || _keylength == 192 || _keylength == 256)
                        return true;
                    else return false;
                case BlockCipherEngine.Skipjack:
                    if (_keylength == 128 || _keylength == 80)
                        return true;
                    else return false;
                case BlockCipherEngine.TEA:
                    if (_keylength == 128)
                        return true;
                    else return false;
                case BlockCipherEngine.XTEA:
                    if (_keylength == 128)
                        return true;
                    else return false;
                case BlockCipherEngine.Twofish:
                    if (_keylength == 128 || _keylength == 192 || _keylength == 256)
                        return true;
                    else return false;
            }
        }

        /// <summary>
        ///     Asynchronously encrypts plaintext to ciphertext or decrypts ciphertext to plaintext.
        /// </summary>    
        /// <param name="Input">The file to encrypt or decrypt.</param>
        /// <param name="Output">The file result path.</param>
        public void RunOperation(FileInfo Input, FileInfo Output)
        {
            _output = Output;
            bcEngine.PerformCipher(Input, Output, 0);
        }

        /// <summary>
        ///     Makes an encrypted file readable.
        /// </summary>
        public void MakeReadable()
        {
            using (var file2 = new FileStream(_output.FullName, FileMode.Append))
            {
                file2.Write(_cdb, 0, _cdb.Length);
            }
        }

        uint RetrieveCDB(ref byte bc, ref byte cm, ref byte ps, ref ushort kl, ref byte[] key, ref byte[] iv, Object pw, string filename)
        {
            FileInfo f = new FileInfo(filename);
            int bufsize = 4096;
            byte[] cdb = new byte[bufsize];
            using (var fs = new FileStream(filename, FileMode.Open))
            {
                if (bufsize > f.Length)
                {
                    bufsize = (int)f.Length;
                    cdb = new byte[bufsize];
                }

                fs.Position = (f.Length - bufsize);
                int numBytesToRead = bufsize;
                int numBytesRead = 0;
                do
                {
                    int n = fs.Read(cdb, numBytesRead, bufsize - numBytesRead);
                    numBytesRead += n;
                    numBytesToRead -= n;
                } while (numBytesToRead > 0 && fs.Position != fs.Length);
            }

            Array.Reverse(cdb);

            int dataLength = 0;
            int cursor = 0;
            while (true)
            {
                if (cdb[cursor] == 0x80) break;
                dataLength = dataLength + (cdb[cursor]);
                cursor++;
            }

            cursor++;
            while (true)
            {
                if (cdb[cursor] == 0x80) break;
                cursor++;
            }

            cursor++;
            long length = dataLength + cursor;
            byte[] temp = new byte[length];
            for (int i = 0; i < temp.Length; i++) temp[i] = cdb[i];
            cdb = temp;
            Array.Reverse(cdb);

            CDBDecompiler.CDBDecompiler ddm = new CDBDecompiler.CDBDecompiler(cdb, pw);
            ddm.Decompile(ref bc, ref cm, ref ps, ref kl, ref key, ref iv);

            return (uint)length;
        }        
    }
}

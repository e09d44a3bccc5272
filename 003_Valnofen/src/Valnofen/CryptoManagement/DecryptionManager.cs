using System;
using System.IO;
using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Crypto.Engines;
using BlockCipher;
using BCSK_Cryptography;
using SCSK_Cryptography;
using Org.BouncyCastle.Crypto.Paddings;
using CDBDecompiler;

namespace Valnofen.CryptoManagement
{
    /// <summary>
    ///     Contains the API methods for encryption and decryption.
    /// </summary>
    public class DecryptionManager
    {
        string _filename;
        Object _key;
        uint _cdbl;
        BCSK_Cryptography.BCSK_Cryptography bcEngine;
        SCSK_Cryptography.SCSK_Cryptography scEngine;
        bool _blockcipher = true;

        /// <summary>
        ///     Constructor for decryptor object.
        /// </summary>
        /// <param name="Key">Either a byte[] or a string containing the key to use for encryption.</param>
        public DecryptionManager(Object Key)
        {
            _key = Key;
        }

        void AdjustKey(ref byte[] Key, ref byte[] IV, ushort KeyLength, ushort IVLength)
        {
            byte[] operationKey = new byte[KeyLength];
            for (int i = 0; i < KeyLength; i++) operationKey[i] = Key[i];
            Key = operationKey;
            byte[] operationIV = new byte[IVLength];
            for (int i = 0; i < IVLength; i++) operationIV[i] = IV[i];
            IV = operationIV;
        }

        /// <summary>
        ///     Synchronously Initializes the ciphertext for decryption.
        /// </summary>
        /// <param name="Filename">Source file path to initialize.</param>
        public void Initialize(FileInfo Filename)
        {
            _filename = Filename.FullName;

            byte bc = 0, cm = 0, ps = 0;
            ushort kl = 0;
            byte[] key = null, iv = null;
            _cdbl = RetrieveCDB(ref bc, ref cm, ref ps, ref kl, ref key, ref iv, _key, _filename);

            _blockcipher = DetermineEngineType(bc);

            if (_blockcipher)
            {
                BlockCipher.BlockCipher blockCipher = new BlockCipher.BlockCipher(bc, cm, ps);
                var engine = blockCipher.CreateCipher();
                bcEngine = new BCSK_Cryptography.BCSK_Cryptography(engine);
                AdjustKey(ref key, ref iv, kl, (ushort) engine.GetBlockSize());
                bcEngine.InitializeKey(false, key, iv);
            }
            else
            {
                bc = (byte)(bc - 20);
                StreamCipher.StreamCipher streamCipher = new StreamCipher.StreamCipher(bc);
                var engine = streamCipher.CreateCipher();
                scEngine = new SCSK_Cryptography.SCSK_Cryptography(engine);
                AdjustKey(ref key, ref iv, kl, GetIVSize(engine));
                scEngine.InitializeKey(false, key, iv);
            }
        }

        ushort GetIVSize(IStreamCipher sc)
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

        bool DetermineEngineType(byte cipher)
        {
            if (cipher > 19) return false;
            return true;
        }

        /// <summary>
        ///     Asynchronously decrypts a ciphertext in a CDB compatible file.
        /// </summary>
        /// <param name="Output">Destination output file.</param>
        public void RunOperation(FileInfo Output)
        {
            FileInfo encryptedfile = new FileInfo(_filename);

            if (_blockcipher)
            {
                bcEngine.PerformCipher(encryptedfile, Output, _cdbl);
            }
            if (!_blockcipher)
            {
                scEngine.PerformCipher(encryptedfile, Output, _cdbl);
            }
        }

        uint RetrieveCDB(ref byte bc, ref byte cm, ref byte ps, ref ushort kl, ref byte[] key, ref byte[] iv, Object pw, string filename)
        {
            FileInfo f = new FileInfo(filename);
            int bufsize = (1024 * 8);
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

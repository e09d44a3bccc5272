using System;
using System.IO;
using System.Text;
using Org.BouncyCastle.Crypto;
using Valnofen.CryptoManagement;
using Org.BouncyCastle.Crypto.Parameters;
using Org.BouncyCastle.Crypto.Paddings;
using System.Threading;

namespace BCSK_Cryptography
{
    /// <summary>
    ///     Contains Block Cipher Cryptography methods.
    /// </summary>
    public class BCSK_Cryptography
    {
        private readonly PaddedBufferedBlockCipher _cipher;
        private readonly Encoding _encoding = Encoding.ASCII;
        private BinaryReader _binaryReader;
        private FileStream _filewriter;
        private readonly byte[] _cdb;


        /// <summary>
        ///     Initializes the requested block cipher grand manager.
        /// </summary>
        /// <param name="cipher">Block cipher</param>
        public BCSK_Cryptography(PaddedBufferedBlockCipher cipher, byte[] CDB = null)
        {
            _cipher = cipher;
            _cdb = CDB;
        }


        /// <summary>
        ///     Initializes the cipher with the intended algorithm and key to use.
        /// </summary>
        /// <param name="action">Encryption or decryption operation</param>
        /// <param name="key">Encryption key</param>
        /// <param name="iv">Initialization Vector</param>
        public void InitializeKey(bool action, byte[] key, byte[] iv)
        {
            try
            {
                try
                {
                    _cipher.Init(action, new ParametersWithIV(new KeyParameter(key), iv));
                }
                catch (Exception)
                {
                    _cipher.Init(action, new KeyParameter(key));
                }
            }
            catch (Exception e)
            {
                throw new CryptographyException(e.Message);
            }
        }

        /// <summary>
        ///     Begins encryption or decryption process.
        /// </summary>
        /// <param name="input">Path to input file</param>
        /// <param name="output">Path to output file</param>
        /// <param name="cdbLength">length of CDB for this file</param>
        public void PerformCipher(FileInfo input, FileInfo output, uint cdbLength)
        {
            string exceptionmessage = null;

            StatusManager.ProgressValue = 0;
            StatusManager.Status = "Encrypting Data";
            StatusManager.Complete = false;
            var encryption = new Thread(delegate()
            {
                try
                {

                    var bufSize = 4*1024; // Buffer size, import to test speed.
                    var bufByte = new byte[bufSize];

                    var ofile = output.FullName;
                    var ifile = input.FullName;

                    using (
                        var fs = new FileStream(ifile,
                            FileMode.Open,
                            FileAccess.Read))
                    {
                        _filewriter = new FileStream(ofile,
                            FileMode.Create,
                            FileAccess.ReadWrite);

                        _binaryReader = new BinaryReader(fs);

                        var totalfilesize = input.Length - cdbLength;
                        var filesize = (input.Length - cdbLength);
                        var blocksize = _cipher.GetBlockSize() + 1;
                        do
                        {
                            if (filesize <= bufSize)
                            {
                                do
                                {
                                    if (filesize <= blocksize)
                                    {
                                        bufByte = _binaryReader.ReadBytes((int) filesize);
                                        var b = _cipher.DoFinal(bufByte);
                                        _filewriter.Write(b, 0, b.Length);
                                        filesize = 0;
                                    }
                                    else
                                    {
                                        bufByte = _binaryReader.ReadBytes(blocksize);
                                        var b = _cipher.ProcessBytes(bufByte);
                                        _filewriter.Write(b, 0, b.Length);
                                        filesize -= blocksize;
                                    }
                                } while (filesize > 0);
                            }
                            else
                            {
                                bufByte = _binaryReader.ReadBytes(bufSize);
                                var b = _cipher.ProcessBytes(bufByte);
                                _filewriter.Write(b, 0, b.Length);
                                filesize -= bufSize;
                            }

                            StatusManager.ProgressValue = (double) (totalfilesize - filesize)/totalfilesize;
                        } while (filesize > 0);

                        _filewriter.Close();
                        _binaryReader.Close();

                        /*
                     *  Make readable
                     */
                        if (cdbLength == 0)
                        {
                            using (var file2 = new FileStream(output.FullName, FileMode.Append))
                            {
                                file2.Write(_cdb, 0, _cdb.Length);
                            }
                        }

                        StatusManager.ProgressValue = 1;
                        StatusManager.Status = "Complete";
                        StatusManager.Complete = true;
                    }
                }
                catch (Exception)
                {
                    try
                    {
                        _filewriter.Close();
                        _binaryReader.Close();
                    }
                    catch (Exception)
                    {
                    }

                    StatusManager.ProgressValue = 0;
                    StatusManager.Status = "Incomplete";
                    StatusManager.Complete = true;
                }
            });

            encryption.Start();

            if (exceptionmessage != null)
            {
                StatusManager.Complete = true;
                StatusManager.ProgressValue = 0;
                throw new IOException(exceptionmessage);
            }
        }
    }
}

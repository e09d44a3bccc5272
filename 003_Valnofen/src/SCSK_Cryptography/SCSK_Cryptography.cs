using System;
using System.IO;
using System.Text;
using Org.BouncyCastle.Crypto;
using Valnofen.CryptoManagement;
using Org.BouncyCastle.Crypto.Parameters;
using System.Threading;

namespace SCSK_Cryptography
{
    /// <summary>
    ///     A stream cipher and the handler for inputting data to the cipher and retrieving its byte output.
    /// </summary>
    public class SCSK_Cryptography
    {
        readonly IStreamCipher _cipher;
        readonly Encoding _encoding = Encoding.ASCII;
        BinaryReader _binaryReader;
        FileStream _filewriter;
        readonly byte[] _cdb;


        /// <summary>
        ///     Initializes the requested stream cipher manager.
        /// </summary>
        /// <param name="cipher">Stream cipher</param>
        public SCSK_Cryptography(IStreamCipher cipher, byte[] CDB = null)
        {
            _cipher = cipher;
            _cdb = CDB;
        }
       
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
        ///     Processes each byte of the input through the stream cipher.
        /// </summary>
        /// <returns>The processed block of input.</returns>        
        byte[] ProcessBytes(byte[] b)
        {
            byte[] output = new byte[b.Length];
            int index = 0;

            foreach (var item in b)
            {
                output[index] = _cipher.ReturnByte(item);
                index++;
            }

            return output;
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
            Thread encryption = new Thread(delegate()
            {
                try
                {

                    const int bufSize = 1024 * 4; // Buffer size, import to test speed.
                    byte[] bufByte = new byte[bufSize];

                    string ofile = output.FullName;
                    string ifile = input.FullName;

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
                        var blocksize = 16 + 1;
                        do
                        {
                            if (filesize <= bufSize)
                            {
                                do
                                {
                                    if (filesize <= blocksize)
                                    {
                                        bufByte = _binaryReader.ReadBytes((int) filesize);
                                        byte[] b = ProcessBytes(bufByte);
                                        _filewriter.Write(b, 0, b.Length);
                                        filesize = 0;
                                    }
                                    else
                                    {
                                        bufByte = _binaryReader.ReadBytes(blocksize);
                                        byte[] b = ProcessBytes(bufByte);
                                        _filewriter.Write(b, 0, b.Length);
                                        filesize -= blocksize;
                                    }
                                } while (filesize > 0);
                            }
                            else
                            {
                                bufByte = _binaryReader.ReadBytes(bufSize);
                                byte[] b = ProcessBytes(bufByte);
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

using System;
using System.IO;

namespace Valnofen.CryptoManagement
{
    public class CryptographyException : IOException
    {
        public CryptographyException(string message) : base(message)
        {
        }

        public CryptographyException(string message, Exception exception) : base(message, exception)
        {
        }
    }
}

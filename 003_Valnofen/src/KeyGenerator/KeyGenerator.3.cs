using Org.BouncyCastle.Security;

namespace KeyGenerator
{
    class KeyGenerator
    {
        public byte ToByte(int value) { return (byte)value; }
    }
}

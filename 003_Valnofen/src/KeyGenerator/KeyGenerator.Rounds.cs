using Org.BouncyCastle.Security;

namespace KeyGenerator
{
    partial class KeyGenerator
    {
        public byte r(int value) { return (byte)value; }

        public void PerformKS_Rounds_1024(ref byte[] b, int i) { PerformKS_Rounds(b, 1024, i); }

        public void PerformKS_Rounds_2304(ref byte[] b, int i) { PerformKS_Rounds(b, 2304, i); }

        public void PerformKS_Rounds_4352(ref byte[] b, int i) { PerformKS_Rounds(b, 4352, i); }

        /// <summary>
        /// One round over the first n bytes of b, in the manner of PerformKS_Rounds_2048: every byte b[x]
        /// is replaced once, in a fixed scrambled order (1237 is prime, so x visits each index), with
        /// r(b[x] ^ b[y] + b[z] + b[x] ^ _ctr[i]); the counter slot _ctr[i] is advanced at the end.
        /// </summary>
        void PerformKS_Rounds(byte[] b, int n, int i)
        {
            for (int k = 0; k < n; k++)
            {
                int x = (k * 1237 + 666) % n, y = (x * 7 + 1328) % n, z = (x * 13 + 471) % n;
                b[x] = r(b[x] ^ b[y] + b[z] + b[x] ^ _ctr[i]);
            }
            _ctr[i]++;
        }
    }
}

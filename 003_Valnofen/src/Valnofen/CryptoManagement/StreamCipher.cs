using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Crypto.Engines;

namespace Valnofen.CryptoManagement
{
    /// <summary>
    /// Stream cipher encryption and decryption operator.
    /// </summary>
    public enum StreamCipherEngine
    {
        /// <summary>
        /// RC4 algorithm
        /// </summary>
        RC4,
        /// <summary>
        /// HC-128 algorithm
        /// </summary>
        HC128,
        /// <summary>
        /// HC-256 algorithm
        /// </summary>
        HC256,
        /// <summary>
        /// VMPC-KSA3 algorithm
        /// </summary>
        VmpcKsa3,
        /// <summary>
        /// VMPC algorithm
        /// </summary>
        Vmpc,
        /// <summary>
        /// ISAAC algorithm
        /// </summary>
        Isaac,
        /// <summary>
        /// Salsa20 algorithm
        /// </summary>
        Salsa20
    }
}
namespace StreamCipher
{
    public class StreamCipher
    {
        private int _streamcipher;
        public StreamCipher(int StreamCipher)
        {
            _streamcipher = StreamCipher;
        }

        public IStreamCipher CreateCipher()
        {
            IStreamCipher c = null;
            switch (_streamcipher)
            {
                case 0:
                    c = new RC4Engine();
                    break;
                case 1:
                    c = new HC128Engine();
                    break;
                case 2:
                    c = new HC256Engine();
                    break;
                case 3:
                    c = new VmpcKsa3Engine();
                    break;
                case 4:
                    c = new VmpcEngine();
                    break;
                case 5:
                    c = new IsaacEngine();
                    break;
                default:
                    c = new Salsa20Engine();
                    break;
            }
            return c;
        }


    }

}

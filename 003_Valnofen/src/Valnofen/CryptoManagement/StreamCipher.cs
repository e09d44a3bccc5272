using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Crypto.Engines;
using Valnofen.CryptoManagement;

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
            switch ((StreamCipherEngine)_streamcipher)
            {
                case StreamCipherEngine.RC4:
                    c = new RC4Engine();
                    break;
                case StreamCipherEngine.HC128:
                    c = new HC128Engine();
                    break;
                case StreamCipherEngine.HC256:
                    c = new HC256Engine();
                    break;
                case StreamCipherEngine.VmpcKsa3:
                    c = new VmpcKsa3Engine();
                    break;
                case StreamCipherEngine.Vmpc:
                    c = new VmpcEngine();
                    break;
                case StreamCipherEngine.Isaac:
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

using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Crypto.Engines;
using Org.BouncyCastle.Crypto.Modes;
using Org.BouncyCastle.Crypto.Paddings;

namespace BlockCipher
{
    /// <summary>
    ///     Block cipher configuration, padding requirements and active operation.
    /// </summary>
    public class BlockCipher
    {
        private int _blockcipher;
        private int _ciphermode;
        private int _paddingscheme;

        /// <summary>
        ///     Constructor for the cipher.
        /// </summary>
        /// <param name="BlockCipher">Block cipher algorithm.</param>
        /// <param name="CipherMode">Cipher operation mode.</param>
        /// <param name="PaddingScheme">Last block padding scheme.</param>
        public BlockCipher(int BlockCipher, int CipherMode, int PaddingScheme)
        {
            _blockcipher = BlockCipher;
            _ciphermode = CipherMode;
            _paddingscheme = PaddingScheme;
        }


        /// <summary>
        ///     Creates a block cipher base upon user settings.
        /// </summary>
        /// <returns>An initalized block cipher that is ready to encrypt/decrypt.</returns>
        public PaddedBufferedBlockCipher CreateCipher()
        {
            PaddedBufferedBlockCipher cipher = null;

            IBlockCipher BlockCipherMethod = null;
            IBlockCipherPadding CipherPaddingMethod = null;

            int feedbackblocksize = 8; // In bits.

            switch (_blockcipher) // Block Cipher Selection
            {
                case 0: // AES Block Cipher
                    BlockCipherMethod = new AesEngine();
                    break;

                case 1: // AES Light-Weight Block Cipher
                    BlockCipherMethod = new AesLightEngine();
                    break;

                case 2: //Blowfish Block Cipher
                    BlockCipherMethod = new BlowfishEngine();
                    break;

                case 3: // Camellia Block Cipher
                    BlockCipherMethod = new CamelliaEngine();
                    break;

                case 4: // Camellia Light-Weight Block Cipher
                    BlockCipherMethod = new CamelliaLightEngine();
                    break;

                case 5: // Cast5 Block Cipher
                    BlockCipherMethod = new Cast5Engine();
                    break;

                case 6: // Cast6 Block Cipher
                    BlockCipherMethod = new Cast6Engine();
                    break;

                case 7: // DES Block Cipher using Single Key Block.
                    BlockCipherMethod = new DesEngine();
                    break;

                case 8: // DES Block Cipher using Multiple Key Blocks.
                    BlockCipherMethod = new DesEdeEngine();
                    break;

                case 9: // GOST28147 Block Cipher 
                    BlockCipherMethod = new Gost28147Engine();
                    break;

                case 10: // NOEKEON Block Cipher 
                    BlockCipherMethod = new NoekeonEngine();
                    break;

                case 11: // RC2 Block Cipher 
                    BlockCipherMethod = new RC2Engine();
                    break;

                case 12: // RC5-32 Block Cipher 
                    BlockCipherMethod = new RC532Engine();
                    break;

                case 13: // RC6 Block Cipher 
                    BlockCipherMethod = new RC6Engine();
                    break;

                case 14: // SEED Block Cipher 
                    BlockCipherMethod = new SeedEngine();
                    break;

                case 15: // Serpent Block Cipher 
                    BlockCipherMethod = new SerpentEngine();
                    break;

                case 16: // Skipjack Block Cipher 
                    BlockCipherMethod = new SkipjackEngine();
                    break;
             
                case 17: // TEA Block Cipher 
                    BlockCipherMethod = new TeaEngine();
                    break;
             
                case 18: // XTEA Block Cipher 
                    BlockCipherMethod = new XteaEngine();
                    break;


                case 19: // Twofish Block Cipher 
                    BlockCipherMethod = new TwofishEngine();
                    break;

                default: // Serpent Block Cipher
                    BlockCipherMethod = new SerpentEngine();
                    break;
            }

            switch (_paddingscheme) // Padding Selection
            {
                default:
                    CipherPaddingMethod = new Pkcs7Padding();
                    break;

                case 1:
                    CipherPaddingMethod = new ISO10126d2Padding();
                    break;

                case 2:
                    CipherPaddingMethod = new ISO7816d4Padding();
                    break;

                case 3:
                    CipherPaddingMethod = new X923Padding();
                    break;

                case 4:
                    CipherPaddingMethod = new TbcPadding();
                    break;

                case 5:
                    CipherPaddingMethod = new ZeroBytePadding();
                    break;
            }

            feedbackblocksize = BlockCipherMethod.GetBlockSize()*8;

            switch (_ciphermode) // Cipher Mode Selection
            {
                case 0:
                    cipher = new PaddedBufferedBlockCipher(new CbcBlockCipher(BlockCipherMethod), CipherPaddingMethod);
                    break;

                case 1:
                    cipher = new PaddedBufferedBlockCipher(new CfbBlockCipher(BlockCipherMethod, feedbackblocksize), CipherPaddingMethod);
                    break;

                case 2:
                    cipher = new PaddedBufferedBlockCipher(new OfbBlockCipher(BlockCipherMethod, feedbackblocksize), CipherPaddingMethod);
                    break;

                case 3:
                    cipher = new PaddedBufferedBlockCipher(new SicBlockCipher(BlockCipherMethod), CipherPaddingMethod);
                    break;

                case 4:
                    cipher = new PaddedBufferedBlockCipher(new OpenPgpCfbBlockCipher(BlockCipherMethod), CipherPaddingMethod);
                    break;

                case 5:
                    cipher = new PaddedBufferedBlockCipher(new GOfbBlockCipher(BlockCipherMethod), CipherPaddingMethod);
                    break;

                default:
                    cipher = new PaddedBufferedBlockCipher(new CbcBlockCipher(BlockCipherMethod), CipherPaddingMethod);
                    break;
            }
 
            return cipher;
        }
    }
}

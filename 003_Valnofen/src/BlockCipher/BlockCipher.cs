using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Crypto.Engines;
using Org.BouncyCastle.Crypto.Modes;
using Org.BouncyCastle.Crypto.Paddings;
using Valnofen.CryptoManagement;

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

            switch ((BlockCipherEngine)_blockcipher) // Block Cipher Selection
            {
                case BlockCipherEngine.AES: // AES Block Cipher
                    BlockCipherMethod = new AesEngine();
                    break;

                case BlockCipherEngine.AESLite: // AES Light-Weight Block Cipher
                    BlockCipherMethod = new AesLightEngine();
                    break;

                case BlockCipherEngine.Blowfish: //Blowfish Block Cipher
                    BlockCipherMethod = new BlowfishEngine();
                    break;

                case BlockCipherEngine.Camellia: // Camellia Block Cipher
                    BlockCipherMethod = new CamelliaEngine();
                    break;

                case BlockCipherEngine.CamelliaLite: // Camellia Light-Weight Block Cipher
                    BlockCipherMethod = new CamelliaLightEngine();
                    break;

                case BlockCipherEngine.CAST5: // Cast5 Block Cipher
                    BlockCipherMethod = new Cast5Engine();
                    break;

                case BlockCipherEngine.CAST6: // Cast6 Block Cipher
                    BlockCipherMethod = new Cast6Engine();
                    break;

                case BlockCipherEngine.DES: // DES Block Cipher using Single Key Block.
                    BlockCipherMethod = new DesEngine();
                    break;

                case BlockCipherEngine.TripleDES: // DES Block Cipher using Multiple Key Blocks.
                    BlockCipherMethod = new DesEdeEngine();
                    break;

                case BlockCipherEngine.GOST28147: // GOST28147 Block Cipher 
                    BlockCipherMethod = new Gost28147Engine();
                    break;

                case BlockCipherEngine.Noekeon: // NOEKEON Block Cipher 
                    BlockCipherMethod = new NoekeonEngine();
                    break;

                case BlockCipherEngine.RC2: // RC2 Block Cipher 
                    BlockCipherMethod = new RC2Engine();
                    break;

                case BlockCipherEngine.RC532: // RC5-32 Block Cipher 
                    BlockCipherMethod = new RC532Engine();
                    break;

                case BlockCipherEngine.RC6: // RC6 Block Cipher 
                    BlockCipherMethod = new RC6Engine();
                    break;

                case BlockCipherEngine.SEED: // SEED Block Cipher 
                    BlockCipherMethod = new SeedEngine();
                    break;

                case BlockCipherEngine.Serpent: // Serpent Block Cipher 
                    BlockCipherMethod = new SerpentEngine();
                    break;

                case BlockCipherEngine.Skipjack: // Skipjack Block Cipher 
                    BlockCipherMethod = new SkipjackEngine();
                    break;
             
                case BlockCipherEngine.TEA: // TEA Block Cipher 
                    BlockCipherMethod = new TeaEngine();
                    break;
             
                case BlockCipherEngine.XTEA: // XTEA Block Cipher 
                    BlockCipherMethod = new XteaEngine();
                    break;


                case BlockCipherEngine.Twofish: // Twofish Block Cipher 
                    BlockCipherMethod = new TwofishEngine();
                    break;

                default: // Serpent Block Cipher
                    BlockCipherMethod = new SerpentEngine();
                    break;
            }

            switch ((BlockCipherPadding)_paddingscheme) // Padding Selection
            {
                default:
                    CipherPaddingMethod = new Pkcs7Padding();
                    break;

                case BlockCipherPadding.ISO10126D2:
                    CipherPaddingMethod = new ISO10126d2Padding();
                    break;

                case BlockCipherPadding.ISO7816D4:
                    CipherPaddingMethod = new ISO7816d4Padding();
                    break;

                case BlockCipherPadding.X923:
                    CipherPaddingMethod = new X923Padding();
                    break;

                case BlockCipherPadding.TBC:
                    CipherPaddingMethod = new TbcPadding();
                    break;

                case BlockCipherPadding.ZeroByte:
                    CipherPaddingMethod = new ZeroBytePadding();
                    break;
            }

            feedbackblocksize = BlockCipherMethod.GetBlockSize()*8;

            switch ((BlockCipherMode)_ciphermode) // Cipher Mode Selection
            {
                case BlockCipherMode.CBC:
                    cipher = new PaddedBufferedBlockCipher(new CbcBlockCipher(BlockCipherMethod), CipherPaddingMethod);
                    break;

                case BlockCipherMode.CFB:
                    cipher = new PaddedBufferedBlockCipher(new CfbBlockCipher(BlockCipherMethod, feedbackblocksize), CipherPaddingMethod);
                    break;

                case BlockCipherMode.OFB:
                    cipher = new PaddedBufferedBlockCipher(new OfbBlockCipher(BlockCipherMethod, feedbackblocksize), CipherPaddingMethod);
                    break;

                case BlockCipherMode.SIC:
                    cipher = new PaddedBufferedBlockCipher(new SicBlockCipher(BlockCipherMethod), CipherPaddingMethod);
                    break;

                case BlockCipherMode.OpenPGPCFB:
                    cipher = new PaddedBufferedBlockCipher(new OpenPgpCfbBlockCipher(BlockCipherMethod), CipherPaddingMethod);
                    break;

                case BlockCipherMode.GOFB:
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

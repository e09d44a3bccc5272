namespace Valnofen.CryptoManagement
{
    /// <summary>
    /// Block cipher encryption and decryption operator.
    /// </summary>
    public enum BlockCipherEngine
    {
        /// <summary>
        /// AES algorithm
        /// </summary>
        AES,
        /// <summary>
        /// AESLite algorithm
        /// </summary>
        AESLite,
        /// <summary>
        /// Blowfish algorithm
        /// </summary>
        Blowfish,
        /// <summary>
        /// Camellia algorithm
        /// </summary>
        Camellia,
        /// <summary>
        /// CamelliaLite algorithm
        /// </summary>
        CamelliaLite,
        /// <summary>
        /// CAST5 algorithm
        /// </summary>
        CAST5,
        /// <summary>
        /// CAST6 algorithm
        /// </summary>
        CAST6,
        /// <summary>
        /// DES algorithm
        /// </summary>
        DES,
        /// <summary>
        /// Triple-DES algorithm
        /// </summary>
        TripleDES,
        /// <summary>
        /// Gost28147 algorithm
        /// </summary>
        GOST28147,
        /// <summary>
        /// Noekeon algorithm
        /// </summary>
        Noekeon,
        /// <summary>
        /// RC2 algorithm
        /// </summary>
        RC2,
        /// <summary>
        /// RC532 algorithm
        /// </summary>
        RC532,
        /// <summary>
        /// RC6 algorithm
        /// </summary>
        RC6,
        /// <summary>
        /// SEED algorithm
        /// </summary>
        SEED,
        /// <summary>
        /// Serpent algorithm
        /// </summary>
        Serpent,
        /// <summary>
        /// Skipjack algorithm
        /// </summary>
        Skipjack,
        /// <summary>
        /// TEA algorithm
        /// </summary>
        TEA,
        /// <summary>
        /// XTEA algorithm
        /// </summary>
        XTEA,
        /// <summary>
        /// Twofish algorithm
        /// </summary>
        Twofish
    }
}

namespace Valnofen.CryptoManagement
{
    /// <summary>
    /// Block cipher encryption and decryption modes used by the default encryption classes.
    /// </summary>
    public enum BlockCipherMode
    {
        /// <summary>
        /// Sets the encryption mode to CBC, which is fast, secure, and effective. Requires a salt value and IV value.
        /// </summary>
        CBC,
        /// <summary>
        /// Sets the encryption mode to CFB, which is insecure. Requires an IV value.
        /// </summary>
        CFB,
        /// <summary>
        /// Sets the encryption mode to OFB, which is less insecure than CFB. Requires an IV value.
        /// </summary>
        OFB,
        /// <summary>
        /// Sets the encryption mode to SIC, a stream cipher mode. Requires an IV value.
        /// </summary>
        SIC,
        /// <summary>
        /// Sets the encryption mode to OpenPGPCFB, which is fast and secure. However, since CFB is used, a more secure mode is recommended.
        /// </summary>
        OpenPGPCFB,
        /// <summary>
        /// Sets the encryption mode to GOFB, which is slower than OFB and offers very little security improvements. It is not recommended as a substitute. Requires IV value.
        /// </summary>
        GOFB,
    }
    /// <summary>
    /// Padding modes available for block cipher encryption using the default encryption classes.
    /// </summary>
    public enum BlockCipherPadding
    {
        /// <summary>
        /// Sets the padding mode to PKCS7, which is a proven algorithm in general usage.
        /// </summary>
        PKCS7,
        /// <summary>
        /// Sets the padding mode to ISO10126, which is an algorithm from the International Standards Organization (ISO).
        /// </summary>
        ISO10126D2,
        /// <summary>
        /// Sets the padding mode to ISO7816, which is similar to ISO10126 in practice.
        /// </summary>
        ISO7816D4,
        /// <summary>
        /// Sets the padding mode to X923, which is a proven algorithm and effective for use in some environments.
        /// </summary>
        X923,
        /// <summary>
        /// Sets the padding mode to TBC, which is an unknown algorithm and not recommended for use.
        /// </summary>
        TBC,
        /// <summary>
        /// Sets the padding mode to a block of zeros.
        /// </summary>
        ZeroByte
    }

    /// <summary>
    /// Hash algorithms available for use with encryption.
    /// </summary>
    public enum HashAlgorithm
    {
        /// <summary>
        /// MD2 hash algorithm (not recommended)
        /// </summary>
        MD2,
        /// <summary>
        /// MD4 hash algorithm
        /// </summary>
        MD4,
        /// <summary>
        /// MD5 hash algorithm
        /// </summary>
        MD5,
        /// <summary>
        /// RipeMD-128 hash algorithm
        /// </summary>
        RipeMD128,
        /// <summary>
        /// RipeMD-160 hash algorithm
        /// </summary>
        RipeMD160,
        /// <summary>
        /// RipeMD-256 hash algorithm
        /// </summary>
        RipeMD256,
        /// <summary>
        /// RipeMD-320 hash algorithm
        /// </summary>
        RipeMD320,
        /// <summary>
        /// SHA-1 hash algorithm (not recommended, other SHA2 algorithms preferred)
        /// </summary>
        SHA1,
        /// <summary>
        /// SHA-224 hash algorithm
        /// </summary>
        SHA224,
        /// <summary>
        /// SHA-256 hash algorithm
        /// </summary>
        SHA256,
        /// <summary>
        /// SHA-384 hash algorithm
        /// </summary>
        SHA384,
        /// <summary>
        /// SHA-512 hash algorithm
        /// </summary>
        SHA512,
        /// <summary>
        /// Tiger hash algorithm
        /// </summary>
        Tiger,
        /// <summary>
        /// GOST3411 hash algorithm
        /// </summary>
        Gost3411,
        /// <summary>
        /// Whirlpool hash algorithm
        /// </summary>
        Whirlpool
    }
}

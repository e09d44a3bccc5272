using System;
using System.IO;
using System.Threading;
using Valnofen.CryptoManagement;
using Xunit;

namespace Valnofen.Tests
{
    public class CipherTests : IDisposable
    {
        readonly string _dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName;
        readonly byte[] _plain = new byte[10000];

        public CipherTests() { new Random(7).NextBytes(_plain); }

        public void Dispose() { Directory.Delete(_dir, true); }

        static void Wait()
        {
            while (!StatusManager.Complete) Thread.Sleep(10);
            Assert.Equal("Complete", StatusManager.Status);
        }

        string Plain()
        {
            var p = Path.Combine(_dir, "plain.bin");
            File.WriteAllBytes(p, _plain);
            return p;
        }

        byte[] Decrypt(string encrypted, object key)
        {
            var output = Path.Combine(_dir, "back.bin");
            var dm = new DecryptionManager(key);
            dm.Initialize(new FileInfo(encrypted));
            dm.RunOperation(new FileInfo(output));
            Wait();
            return File.ReadAllBytes(output);
        }

        string EncryptBlock(BlockCipherEngine engine, BlockCipherMode mode, BlockCipherPadding padding, ushort keyLength, object key)
        {
            var output = Path.Combine(_dir, "out.afe");
            var bc = new BC_Management(key) { EncryptionAlgorithm = engine, CipherMode = mode, Padding = padding };
            bc.GenerateKey(HashAlgorithm.SHA256, 2, 16, keyLength);
            bc.Initialize();
            bc.RunOperation(new FileInfo(Plain()), new FileInfo(output));
            Wait();
            return output;
        }

        [Theory]
        [InlineData(BlockCipherEngine.AES, 256), InlineData(BlockCipherEngine.AESLite, 192), InlineData(BlockCipherEngine.Blowfish, 448)]
        [InlineData(BlockCipherEngine.Camellia, 128), InlineData(BlockCipherEngine.CamelliaLite, 256), InlineData(BlockCipherEngine.CAST5, 128)]
        [InlineData(BlockCipherEngine.CAST6, 256), InlineData(BlockCipherEngine.DES, 64), InlineData(BlockCipherEngine.TripleDES, 192)]
        [InlineData(BlockCipherEngine.GOST28147, 256), InlineData(BlockCipherEngine.Noekeon, 128), InlineData(BlockCipherEngine.RC2, 128)]
        [InlineData(BlockCipherEngine.RC532, 128), InlineData(BlockCipherEngine.RC6, 128), InlineData(BlockCipherEngine.SEED, 128)]
        [InlineData(BlockCipherEngine.Serpent, 256), InlineData(BlockCipherEngine.Skipjack, 128), InlineData(BlockCipherEngine.TEA, 128)]
        [InlineData(BlockCipherEngine.XTEA, 128), InlineData(BlockCipherEngine.Twofish, 256)]
        [InlineData(BlockCipherEngine.AES, 128, BlockCipherMode.CFB, BlockCipherPadding.ISO10126D2)]
        [InlineData(BlockCipherEngine.AES, 128, BlockCipherMode.OFB, BlockCipherPadding.ISO7816D4)]
        [InlineData(BlockCipherEngine.AES, 128, BlockCipherMode.SIC, BlockCipherPadding.X923)]
        [InlineData(BlockCipherEngine.AES, 128, BlockCipherMode.OpenPGPCFB, BlockCipherPadding.TBC)]
        [InlineData(BlockCipherEngine.Blowfish, 128, BlockCipherMode.GOFB, BlockCipherPadding.ZeroByte)]
        public void BlockCipherRoundTrips(BlockCipherEngine engine, int keyLength, BlockCipherMode mode = BlockCipherMode.CBC, BlockCipherPadding padding = BlockCipherPadding.PKCS7)
        {
            var encrypted = EncryptBlock(engine, mode, padding, (ushort)keyLength, "secret");
            Assert.NotEqual(_plain, File.ReadAllBytes(encrypted));
            Assert.Equal(_plain, Decrypt(encrypted, "secret"));
        }

        [Theory]
        [InlineData(StreamCipherEngine.RC4, 128), InlineData(StreamCipherEngine.HC128, 128), InlineData(StreamCipherEngine.HC256, 256)]
        [InlineData(StreamCipherEngine.VmpcKsa3, 256), InlineData(StreamCipherEngine.Vmpc, 256), InlineData(StreamCipherEngine.Isaac, 256)]
        [InlineData(StreamCipherEngine.Salsa20, 256)]
        public void StreamCipherRoundTrips(StreamCipherEngine engine, int keyLength)
        {
            var output = Path.Combine(_dir, "out.afe");
            var sc = new SC_Management(new byte[] { 1, 2, 3 }) { EncryptionAlgorithm = engine };
            sc.GenerateKey(HashAlgorithm.SHA512, 2, 64, (ushort)keyLength);
            sc.Initialize();
            sc.RunOperation(new FileInfo(Plain()), new FileInfo(output));
            Wait();
            Assert.NotEqual(_plain, File.ReadAllBytes(output));
            Assert.Equal(_plain, Decrypt(output, new byte[] { 1, 2, 3 }));
        }

        [Theory]
        [InlineData(StreamCipherEngine.VmpcKsa3, "VMPC-KSA3"), InlineData(StreamCipherEngine.Vmpc, "VMPC")]
        public void StreamCipherBuildsTheChosenEngine(StreamCipherEngine engine, string name)
        {
            Assert.Equal(name, new global::StreamCipher.StreamCipher((int)engine).CreateCipher().AlgorithmName);
        }

        [Fact]
        public void WrongPasswordDoesNotGiveThePlaintextBack()
        {
            var encrypted = EncryptBlock(BlockCipherEngine.Serpent, BlockCipherMode.CBC, BlockCipherPadding.PKCS7, 256, "secret");
            byte[] back = null;
            try { back = Decrypt(encrypted, "Secret"); } catch (Exception) { }
            Assert.NotEqual(_plain, back);
        }

        [Fact]
        public void KeySizeTheRulesRefuseRaises()
        {
            var bc = new BC_Management("secret") { EncryptionAlgorithm = BlockCipherEngine.DES };
            bc.GenerateKey(HashAlgorithm.SHA256, 2, 16, 128);
            Assert.Throws<CryptographyException>(() => bc.Initialize());
            var sc = new SC_Management("secret") { EncryptionAlgorithm = StreamCipherEngine.HC256 };
            sc.GenerateKey(HashAlgorithm.SHA256, 2, 16, 128);
            Assert.Throws<CryptographyException>(() => sc.Initialize());
        }

        [Fact]
        public void SaltOver2048BytesRaises()
        {
            Assert.Throws<CryptographyException>(() => new BC_Management("secret").GenerateKey(HashAlgorithm.SHA256, 2, 2049, 256));
            Assert.Throws<CryptographyException>(() => new SC_Management("secret").GenerateKey(HashAlgorithm.SHA256, 2, 2049, 256));
        }
    }
}

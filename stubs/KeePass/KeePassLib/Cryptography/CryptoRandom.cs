// Stand-in for KeePassLib.Cryptography (KeePass): an empty class that only keeps the namespace,
// which 001_KeePassLib/src/test.cs imports.
namespace KeePassLib.Cryptography
{
    public static class CryptoRandom
    {
    }
}

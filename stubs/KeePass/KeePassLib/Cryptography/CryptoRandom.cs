// Stand-in for KeePassLib.Cryptography (KeePass): the random source that ProtectedString uses for
// its in-memory pad; System.Security.Cryptography does the work.
using System.Security.Cryptography;

namespace KeePassLib.Cryptography
{
    public static class CryptoRandom
    {
        public static byte[] GetRandomBytes(int count)
        {
            byte[] pb = new byte[count];
            using (RandomNumberGenerator rng = RandomNumberGenerator.Create())
                rng.GetBytes(pb);
            return pb;
        }
    }
}

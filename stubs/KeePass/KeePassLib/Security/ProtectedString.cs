// Stand-in for KeePassLib.Security.ProtectedString (KeePass): a string kept in memory XOR-ed with
// a random pad, read back with ReadString.
using System.Text;
using KeePassLib.Cryptography;

namespace KeePassLib.Security
{
    public sealed class ProtectedString
    {
        private readonly byte[] m_pbData;
        private readonly byte[] m_pbPad;

        public ProtectedString(string strValue)
        {
            byte[] pb = Encoding.UTF8.GetBytes(strValue ?? string.Empty);
            m_pbPad = CryptoRandom.GetRandomBytes(pb.Length);
            for (int i = 0; i < pb.Length; ++i) pb[i] ^= m_pbPad[i];
            m_pbData = pb;
        }

        public string ReadString()
        {
            byte[] pb = new byte[m_pbData.Length];
            for (int i = 0; i < pb.Length; ++i) pb[i] = (byte)(m_pbData[i] ^ m_pbPad[i]);
            return Encoding.UTF8.GetString(pb);
        }
    }
}

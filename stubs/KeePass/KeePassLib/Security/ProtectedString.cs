// Stand-in for KeePassLib.Security.ProtectedString (KeePass): holds a field's string as it is,
// read back with ReadString.
namespace KeePassLib.Security
{
    public sealed class ProtectedString
    {
        private readonly string m_str;

        public ProtectedString(string strValue)
        {
            m_str = strValue ?? string.Empty;
        }

        public string ReadString()
        {
            return m_str;
        }
    }
}

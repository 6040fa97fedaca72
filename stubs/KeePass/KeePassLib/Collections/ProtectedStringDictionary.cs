// Stand-in for KeePassLib.Collections.ProtectedStringDictionary (KeePass): the named fields of an
// entry ("UserName", "Password", ...), as PwEntry.Strings.
using System;
using System.Collections.Generic;
using KeePassLib.Security;

namespace KeePassLib.Collections
{
    public sealed class ProtectedStringDictionary
    {
        private readonly Dictionary<string, ProtectedString> m_d =
            new Dictionary<string, ProtectedString>(StringComparer.Ordinal);

        public void Set(string strField, ProtectedString psNewValue)
        {
            if (strField == null) throw new ArgumentNullException("strField");
            if (psNewValue == null) throw new ArgumentNullException("psNewValue");
            m_d[strField] = psNewValue;
        }

        /// <summary>The field's text, or "" when the entry has no such field.</summary>
        public string ReadSafe(string strField)
        {
            ProtectedString ps;
            return m_d.TryGetValue(strField, out ps) ? ps.ReadString() : string.Empty;
        }
    }
}

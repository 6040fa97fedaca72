// Stand-in for KeePassLib.PwEntry (KeePass), the password entry:
// the auto-type sequence and the named fields auto-type reads.
using KeePassLib.Collections;

namespace KeePassLib
{
    public sealed class PwEntry
    {
        /// <summary>Keystroke sequence; empty means AutoType.DefaultSequence.</summary>
        public string AutoTypeSequence { get; set; } = string.Empty;

        public ProtectedStringDictionary Strings { get; } = new ProtectedStringDictionary();
    }
}

// Stand-in for KeePassLib's password entry (KeePass), named PwEntryObj as the program calls it:
// the auto-type sequence and the named fields auto-type reads.
using KeePassLib.Collections;

namespace KeePassLib
{
    public sealed class PwEntryObj
    {
        /// <summary>Keystroke sequence; empty means AutoType.DefaultSequence.</summary>
        public string AutoTypeSequence { get; set; } = string.Empty;

        public ProtectedStringDictionary Strings { get; } = new ProtectedStringDictionary();
    }
}

// Stand-in for KeePass.Util.HotKeyManager (KeePass): only Initialize(Form), which the program calls
// before auto-type. It records the program's main window, the one auto-type steps away from.
using System;
using System.Windows.Forms;

namespace KeePass.Util
{
    public static class HotKeyManager
    {
        /// <summary>The window given to Initialize; null before.</summary>
        internal static Form MainForm { get; private set; }

        public static bool Initialize(Form fParent)
        {
            if (fParent == null) throw new ArgumentNullException("fParent");
            MainForm = fParent;
            return true;
        }
    }
}

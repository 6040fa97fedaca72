// Stand-in for SharpShell's SharpShell.SharpContextMenu.SharpContextMenu: base of a context-menu
// server. The shell (here a host program) sets the selected paths, asks CanShowMenu and shows the
// menu CreateMenu builds; HostCanShowMenu/HostCreateMenu are the public entry the shell's COM calls
// would be.
using System.Collections.Generic;
using System.Windows.Forms;

namespace SharpShell.SharpContextMenu
{
    public abstract class SharpContextMenu
    {
        /// <summary>Paths of the items the user selected, set by the host before it asks for the menu.</summary>
        public IEnumerable<string> SelectedItemPaths { get; set; }

        protected abstract bool CanShowMenu();

        protected abstract ContextMenuStrip CreateMenu();

        public bool HostCanShowMenu()
        {
            return CanShowMenu();
        }

        public ContextMenuStrip HostCreateMenu()
        {
            return CreateMenu();
        }
    }
}

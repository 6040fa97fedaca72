// Stand-in for SharpShell's SharpShell.SharpIconHandler.SharpIconHandler: base of an icon-handler
// server. The shell (here a host program) asks GetIcon for the icon of a file of an associated
// class; HostGetIcon is the public entry the shell's COM call would be.
using System.Drawing;

namespace SharpShell.SharpIconHandler
{
    public abstract class SharpIconHandler
    {
        protected abstract Icon GetIcon(bool smallIcon, uint iconSize);

        public Icon HostGetIcon(bool smallIcon, uint iconSize)
        {
            return GetIcon(smallIcon, iconSize);
        }

        /// <summary>
        /// The image of the icon that best fits the size; scaled to the size when the icon holds
        /// no image of that size.
        /// </summary>
        protected static Icon GetIconSpecificSize(Icon icon, Size size)
        {
            var best = new Icon(icon, size);
            if (best.Size == size)
                return best;
            using (var source = best.ToBitmap())
            using (var scaled = new Bitmap(source, size))
            {
                return Icon.FromHandle(scaled.GetHicon());
            }
        }
    }
}

// Stand-in for ExpTreeLib.ShellDll.ShellAPI: the shell icon call SHGetFileInfo, answered from the
// image list that SystemImageListManager keeps (one icon per file type, drawn on first request).
using System.IO;
using System.Runtime.InteropServices;

namespace ExpTreeLib.ShellDll
{
    public static class ShellAPI
    {
        [StructLayout(LayoutKind.Sequential)]
        public struct SHFILEINFO
        {
            public int iIcon;
        }

        public static readonly int cbFileInfo = Marshal.SizeOf(typeof(SHFILEINFO));

        private const int FILE_ATTRIBUTE_DIRECTORY = 0x10;
        private const int SHGFI_USEFILEATTRIBUTES = 0x10;
        private const int SHGFI_SYSICONINDEX = 0x4000;

        // With SHGFI_USEFILEATTRIBUTES the path need not exist: dwFileAttributes says whether it is
        // a folder and the extension gives the type. Otherwise the path is looked at on disk.
        public static void SHGetFileInfo(string pszPath, int dwFileAttributes, ref SHFILEINFO psfi, int cbFileInfo, int uFlags)
        {
            if ((uFlags & SHGFI_SYSICONINDEX) == 0) return;
            bool folder;
            if ((uFlags & SHGFI_USEFILEATTRIBUTES) != 0)
                folder = (dwFileAttributes & FILE_ATTRIBUTE_DIRECTORY) != 0;
            else
                folder = Directory.Exists(pszPath);
            psfi.iIcon = folder ? SystemImageListManager.FolderIndex
                                : SystemImageListManager.IndexForExtension(Path.GetExtension(pszPath ?? ""));
        }
    }
}

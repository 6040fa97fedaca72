// Stand-in for ExpTreeLib.SystemImageListManager: the "system image list" shared by the tree and by
// list views. Here it is a pair of ImageLists (16 and 32 pixels) holding a folder icon and one icon
// per file extension, drawn when an extension is first asked for.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace ExpTreeLib
{
    public static class SystemImageListManager
    {
        private static readonly object sync = new object();
        private static readonly ImageList small = NewList(16);
        private static readonly ImageList large = NewList(32);
        private static readonly Dictionary<string, int> byExtension = new Dictionary<string, int>(StringComparer.OrdinalIgnoreCase);
        private static int folderIndex = -1;

        private static ImageList NewList(int size)
        {
            var il = new ImageList();
            il.ColorDepth = ColorDepth.Depth32Bit;
            il.ImageSize = new Size(size, size);
            return il;
        }

        /// <summary>
        /// This stub sets one of its own drawn ImageLists on the ListView, with forLargeIcons
        /// choosing the 16 or 32 pixel list even for state images, unlike ExpTreeLib, which gives
        /// the list view the Windows system image list.
        /// </summary>
        public static void SetListViewImageList(ListView listView, bool forLargeIcons, bool forStateImages)
        {
            ImageList il = forLargeIcons ? large : small;
            if (forStateImages) listView.StateImageList = il;
            else if (forLargeIcons) listView.LargeImageList = il;
            else listView.SmallImageList = il;
        }

        internal static ImageList SmallImageList
        {
            get { return small; }
        }

        internal static int FolderIndex
        {
            get
            {
                lock (sync)
                {
                    if (folderIndex < 0) folderIndex = Add(DrawFolder(16), DrawFolder(32));
                    return folderIndex;
                }
            }
        }

        internal static int IndexForExtension(string extension)
        {
            string key = (extension ?? "").TrimStart('.');
            lock (sync)
            {
                int index;
                if (!byExtension.TryGetValue(key, out index))
                {
                    index = Add(DrawDocument(16, key), DrawDocument(32, key));
                    byExtension[key] = index;
                }
                return index;
            }
        }

        private static int Add(Bitmap s, Bitmap l)
        {
            small.Images.Add(s);
            large.Images.Add(l);
            return small.Images.Count - 1;
        }

        private static Bitmap DrawFolder(int size)
        {
            var bmp = new Bitmap(size, size);
            using (Graphics g = Graphics.FromImage(bmp))
            {
                float u = size / 16f;
                g.FillRectangle(Brushes.Goldenrod, 1 * u, 3 * u, 6 * u, 2 * u);
                g.FillRectangle(Brushes.Gold, 1 * u, 4 * u, 14 * u, 10 * u);
                g.DrawRectangle(Pens.DarkGoldenrod, 1 * u, 4 * u, 14 * u - 1, 10 * u - 1);
            }
            return bmp;
        }

        // A page with a band whose colour follows the extension, so each type looks different.
        private static Bitmap DrawDocument(int size, string extension)
        {
            int h = 17;
            foreach (char c in extension.ToLowerInvariant()) h = h * 31 + c;
            Color band = extension.Length == 0 ? Color.Gray
                : Color.FromArgb(255, 60 + (h & 0x7F), 60 + ((h >> 7) & 0x7F), 60 + ((h >> 14) & 0x7F));
            var bmp = new Bitmap(size, size);
            using (Graphics g = Graphics.FromImage(bmp))
            using (var brush = new SolidBrush(band))
            {
                float u = size / 16f;
                g.FillRectangle(Brushes.White, 3 * u, 1 * u, 10 * u, 14 * u);
                g.DrawRectangle(Pens.DimGray, 3 * u, 1 * u, 10 * u - 1, 14 * u - 1);
                g.FillRectangle(brush, 3 * u, 9 * u, 10 * u, 4 * u);
            }
            return bmp;
        }
    }
}

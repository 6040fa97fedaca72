// Stand-in for ExpTreeLib.CShItem: one item of the shell namespace (here a real file system path),
// as the ExpTree hands it to ExpTreeNodeSelected handlers.
using System.IO;

namespace ExpTreeLib
{
    public class CShItem
    {
        private readonly string path;

        internal CShItem(string path)
        {
            this.path = path;
        }

        // Read from the file system each time, as the item can change on disk.
        public FileAttributes Attributes
        {
            get { return File.GetAttributes(path); }
        }

        // A folder that can be written to takes dropped files.
        public bool IsDropTarget
        {
            get
            {
                if (!Directory.Exists(path)) return false;
                return (File.GetAttributes(path) & FileAttributes.ReadOnly) == 0;
            }
        }
    }
}

// Stand-in for ExpTreeLib.ExpTree: a folder tree over the real file system, expanded lazily,
// raising ExpTreeNodeSelected(pathName, CShItem) when a folder is selected; a dragged folder
// goes as a FileDrop of its path.
using System;
using System.IO;
using System.Windows.Forms;

namespace ExpTreeLib
{
    public delegate void ExpTreeNodeSelectedEventHandler(string pathName, CShItem CSI);

    public class ExpTree : UserControl
    {
        /// <summary>
        /// This stub defines only Desktop, unlike ExpTreeLib, whose StartDir also names other shell
        /// special folders to start from; BuildRoot never reads the chosen value and always builds
        /// the Desktop root.
        /// </summary>
        public enum StartDir
        {
            Desktop = 0
        }

        private const string Placeholder = "\0";
        private readonly TreeView tv = new TreeView();
        private StartDir startUpDirectory = StartDir.Desktop;

        public event ExpTreeNodeSelectedEventHandler ExpTreeNodeSelected;

        public ExpTree()
        {
            tv.Dock = DockStyle.Fill;
            tv.HideSelection = false;
            tv.ImageList = SystemImageListManager.SmallImageList;
            tv.BeforeExpand += Tv_BeforeExpand;
            tv.AfterSelect += Tv_AfterSelect;
            tv.ItemDrag += Tv_ItemDrag;
            tv.BeforeLabelEdit += Tv_BeforeLabelEdit;
            tv.AfterLabelEdit += Tv_AfterLabelEdit;
            Controls.Add(tv);
            BuildRoot();
        }

        public bool AllowFolderRename
        {
            get { return tv.LabelEdit; }
            set { tv.LabelEdit = value; }
        }

        public bool ShowRootLines
        {
            get { return tv.ShowRootLines; }
            set { tv.ShowRootLines = value; }
        }

        public StartDir StartUpDirectory
        {
            get { return startUpDirectory; }
            set
            {
                startUpDirectory = value;
                BuildRoot();
            }
        }

        // The Desktop root holds the desktop's folders, then the home folder and the file system
        // roots, as the shell's Desktop holds the user's folder and the computer's drives.
        private void BuildRoot()
        {
            string desktop = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory);
            string home = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile);
            if (string.IsNullOrEmpty(desktop) || !Directory.Exists(desktop)) desktop = home;
            tv.BeginUpdate();
            tv.Nodes.Clear();
            TreeNode root = NewNode(desktop, "Desktop", true);
            tv.Nodes.Add(root);
            root.Nodes.Clear();
            AddSubFolders(root);
            if (!string.IsNullOrEmpty(home) && home != desktop && Directory.Exists(home))
                root.Nodes.Add(NewNode(home, null, true));
            foreach (string drive in Directory.GetLogicalDrives())
                root.Nodes.Add(NewNode(drive, drive, true));
            root.Expand();
            tv.EndUpdate();
        }

        // Tag is the folder path; Name "fixed" marks nodes that cannot be renamed.
        private static TreeNode NewNode(string path, string text, bool isFixed)
        {
            var node = new TreeNode(text ?? Path.GetFileName(path.TrimEnd(Path.DirectorySeparatorChar)));
            node.Tag = path;
            node.Name = isFixed ? "fixed" : "";
            node.ImageIndex = SystemImageListManager.FolderIndex;
            node.SelectedImageIndex = node.ImageIndex;
            node.Nodes.Add(Placeholder);
            return node;
        }

        private static void AddSubFolders(TreeNode node)
        {
            try
            {
                var dirs = new DirectoryInfo((string)node.Tag).GetDirectories();
                Array.Sort(dirs, (a, b) => string.Compare(a.Name, b.Name, StringComparison.OrdinalIgnoreCase));
                foreach (DirectoryInfo di in dirs)
                {
                    if ((di.Attributes & FileAttributes.Hidden) != 0) continue;
                    node.Nodes.Add(NewNode(di.FullName, di.Name, false));
                }
            }
            catch (UnauthorizedAccessException) { }
            catch (IOException) { }
        }

        private void Tv_BeforeExpand(object sender, TreeViewCancelEventArgs e)
        {
            FillNode(e.Node);
        }

        // Reads a node's subfolders the first time it is opened.
        private void FillNode(TreeNode node)
        {
            if (node.Nodes.Count == 1 && node.Nodes[0].Text == Placeholder)
            {
                tv.BeginUpdate();
                node.Nodes.Clear();
                AddSubFolders(node);
                tv.EndUpdate();
            }
        }

        /// <summary>
        /// Expands the tree from its root down to the folder and selects it, which raises
        /// ExpTreeNodeSelected; false when the tree holds no such folder.
        /// </summary>
        public bool ExpandANode(string path)
        {
            if (string.IsNullOrEmpty(path) || !Directory.Exists(path)) return false;
            string target = Path.GetFullPath(path).TrimEnd(Path.DirectorySeparatorChar);
            TreeNode node = tv.Nodes[0];
            while (((string)node.Tag).TrimEnd(Path.DirectorySeparatorChar) != target)
            {
                FillNode(node);
                node.Expand();
                // The child on the way down is the one with the longest path that holds the folder
                TreeNode next = null;
                foreach (TreeNode child in node.Nodes)
                {
                    if (child.Tag == null) continue;
                    string p = ((string)child.Tag).TrimEnd(Path.DirectorySeparatorChar);
                    if ((p == target || target.StartsWith(p + Path.DirectorySeparatorChar))
                        && (next == null || p.Length > ((string)next.Tag).TrimEnd(Path.DirectorySeparatorChar).Length))
                        next = child;
                }
                if (next == null) return false;
                node = next;
            }
            tv.SelectedNode = node;
            return true;
        }

        private void Tv_AfterSelect(object sender, TreeViewEventArgs e)
        {
            var handler = ExpTreeNodeSelected;
            if (handler != null && e.Node != null)
            {
                string path = (string)e.Node.Tag;
                handler(path, new CShItem(path));
            }
        }

        private void Tv_ItemDrag(object sender, ItemDragEventArgs e)
        {
            var node = e.Item as TreeNode;
            if (node == null || node.Tag == null) return;
            tv.DoDragDrop(new DataObject(DataFormats.FileDrop, new[] { (string)node.Tag }), DragDropEffects.Copy);
        }

        private void Tv_BeforeLabelEdit(object sender, NodeLabelEditEventArgs e)
        {
            if (e.Node.Name == "fixed") e.CancelEdit = true;
        }

        // Renames the folder on disk; its subtree is read again when next expanded.
        private void Tv_AfterLabelEdit(object sender, NodeLabelEditEventArgs e)
        {
            if (string.IsNullOrEmpty(e.Label) || e.Label == e.Node.Text) return;
            string oldPath = (string)e.Node.Tag;
            string newPath = Path.Combine(Path.GetDirectoryName(oldPath), e.Label);
            try
            {
                Directory.Move(oldPath, newPath);
            }
            catch (Exception ex)
            {
                e.CancelEdit = true;
                MessageBox.Show(ex.Message, e.Label, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            e.Node.Tag = newPath;
            e.Node.Collapse();
            e.Node.Nodes.Clear();
            e.Node.Nodes.Add(Placeholder);
            if (tv.SelectedNode == e.Node) Tv_AfterSelect(tv, new TreeViewEventArgs(e.Node));
        }
    }
}

// Stands in for ExpTreeLib (ExpTree, CShItem, SystemImageListManager), the shell folder tree of
// NewForm and ExtractForm. Here it is a folder tree over the file system, rooted at "\" (the
// file system root); paths are handed out Windows-style, with "\" as separator.
using System;
using System.Collections;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace ExpTreeLib
{
    public delegate void ExpTreeNodeSelectedEventHandler(string SelPath, CShItem Item);

    public class ExpTree : UserControl
    {
        public enum StartDir { Desktop }

        public event ExpTreeNodeSelectedEventHandler ExpTreeNodeSelected;

        private readonly TreeView tv = new TreeView { Dock = DockStyle.Fill, HideSelection = false };

        public ExpTree()
        {
            tv.BeforeExpand += (s, e) => Fill(e.Node);
            tv.AfterSelect += (s, e) => ExpTreeNodeSelected?.Invoke(((CShItem)e.Node.Tag).Path, (CShItem)e.Node.Tag);
            tv.Click += (s, e) => OnClick(e);
            Controls.Add(tv);
            RefreshTree(null);
        }

        public StartDir StartUpDirectory { get; set; }

        public void RefreshTree(object rootCSI)
        {
            tv.Nodes.Clear();
            tv.Nodes.Add(Node(new CShItem("\\")));
            Fill(tv.Nodes[0]);
            tv.Nodes[0].Expand();
        }

        public bool ExpandANode(CShItem item)
        {
            return ExpandANode(item.Path);
        }

        // Walks down from the root, one folder name at a time (case-insensitive, a drive letter
        // is ignored), and selects the deepest folder reached.
        public bool ExpandANode(string path)
        {
            TreeNode node = tv.Nodes[0];
            bool found = true;
            foreach (string name in path.Replace('/', '\\').Substring(path.Length > 1 && path[1] == ':' ? 2 : 0).Split(new[] { '\\' }, StringSplitOptions.RemoveEmptyEntries))
            {
                Fill(node);
                node.Expand();
                TreeNode next = null;
                foreach (TreeNode child in node.Nodes)
                    if (string.Equals(child.Text, name, StringComparison.OrdinalIgnoreCase)) next = child;
                if (next == null) { found = false; break; }
                node = next;
            }
            node.Expand();
            tv.SelectedNode = node;
            return found;
        }

        private static TreeNode Node(CShItem item)
        {
            TreeNode node = new TreeNode(item.DisplayName) { Tag = item };
            node.Nodes.Add(new TreeNode());
            return node;
        }

        private static void Fill(TreeNode node)
        {
            if (node.Nodes.Count != 1 || node.Nodes[0].Tag != null) return;
            node.Nodes.Clear();
            ArrayList dirs = ((CShItem)node.Tag).GetDirectories(true);
            dirs.Sort();
            foreach (CShItem dir in dirs) node.Nodes.Add(Node(dir));
        }
    }

    public class CShItem : IComparable
    {
        public static string strMyComputer = "My Computer";

        private readonly FileSystemInfo info;

        public CShItem(string path)
        {
            Path = path;
            string unix = path.Replace('\\', '/');
            info = Directory.Exists(unix) ? (FileSystemInfo)new DirectoryInfo(unix) : new FileInfo(unix);
        }

        public string Path { get; private set; }
        public string DisplayName { get { return Path == "\\" ? Path : info.Name; } }
        public bool IsDisk { get { return Path == "\\"; } }
        public bool IsFileSystem { get { return true; } }
        public bool IsFolder { get { return info is DirectoryInfo; } }
        public long Length { get { return IsFolder ? 0 : ((FileInfo)info).Length; } }
        public DateTime LastWriteTime { get { return info.LastWriteTime; } }
        public string TypeName
        {
            get { return IsFolder ? "File Folder" : info.Extension.Length > 1 ? info.Extension.Substring(1).ToUpper() + " File" : "File"; }
        }

        public ArrayList GetDirectories(bool doRefresh)
        {
            return List(true);
        }

        public ArrayList GetFiles()
        {
            return List(false);
        }

        private ArrayList List(bool folders)
        {
            ArrayList list = new ArrayList();
            try
            {
                DirectoryInfo dir = (DirectoryInfo)info;
                foreach (FileSystemInfo entry in folders ? (FileSystemInfo[])dir.GetDirectories() : dir.GetFiles())
                    list.Add(new CShItem(Path.TrimEnd('\\') + "\\" + entry.Name));
            }
            catch (Exception e) when (e is IOException || e is UnauthorizedAccessException || e is InvalidCastException) { }
            return list;
        }

        public int CompareTo(object obj)
        {
            CShItem other = (CShItem)obj;
            return IsFolder != other.IsFolder ? (IsFolder ? -1 : 1) : string.Compare(DisplayName, other.DisplayName, StringComparison.OrdinalIgnoreCase);
        }
    }

    public static class SystemImageListManager
    {
        private static readonly ImageList small = Images(16), large = Images(32);

        // Index 0 is a folder, 1 a file: plain drawn placeholders for the system icons.
        private static ImageList Images(int size)
        {
            ImageList list = new ImageList { ImageSize = new Size(size, size), ColorDepth = ColorDepth.Depth32Bit };
            foreach (Brush brush in new[] { Brushes.Goldenrod, Brushes.White })
            {
                Bitmap bmp = new Bitmap(size, size);
                using (Graphics g = Graphics.FromImage(bmp))
                {
                    g.FillRectangle(brush, size / 8, size / 4, size * 3 / 4, size * 5 / 8);
                    g.DrawRectangle(Pens.Gray, size / 8, size / 4, size * 3 / 4, size * 5 / 8);
                }
                list.Images.Add(bmp);
            }
            return list;
        }

        public static void SetListViewImageList(ListView listView, bool forLargeIcons, bool forceLoad)
        {
            if (forLargeIcons) listView.LargeImageList = large; else listView.SmallImageList = small;
        }

        public static int GetIconIndex(CShItem item, bool getOpenIcon)
        {
            return item.IsFolder ? 0 : 1;
        }
    }
}

// Stand-in for ExpTreeLib (an Explorer-style folder tree control, not served by any registry): a
// TreeView over the real file system below RootItem, with only the members that the program uses.
using System;
using System.ComponentModel;
using System.IO;
using System.Windows.Forms;

namespace ExpTreeLib
{
    /// <summary>A file or folder of the file system, built from its path.</summary>
    public class CShItem
    {
        public CShItem(string path) { Path = ExpTree.Normalize(path); }
        public string Path { get; }
        public string DisplayName => System.IO.Path.GetFileName(Path.TrimEnd('/')) is var n && n != "" ? n : Path;
        public override string ToString() => Path;
    }

    public delegate void ExpTreeNodeSelectedEventHandler(string SelPath, CShItem Item);

    /// <summary>The folders below RootItem; a selected folder raises ExpTreeNodeSelected.</summary>
    public class ExpTree : UserControl
    {
        private const string Dummy = "\0";
        private readonly TreeView _tree = new TreeView { Dock = DockStyle.Fill, HideSelection = false };
        private CShItem _root;

        public ExpTree()
        {
            Controls.Add(_tree);
            _tree.BeforeExpand += (s, e) => Fill(e.Node);
            _tree.AfterSelect += (s, e) => { if (EnableEventPost) ExpTreeNodeSelected?.Invoke(NodeToPath(e.Node), SelectedItem); };
            _tree.DragEnter += (s, e) => OnDragEnter(e);
            _tree.DragOver += (s, e) => OnDragOver(e);
            _tree.DragDrop += (s, e) => OnDragDrop(e);
            _tree.MouseUp += (s, e) => OnMouseUp(e);
        }

        /// <summary>Paths as this machine writes them: the program's backslashes become slashes.</summary>
        internal static string Normalize(string path)
        {
            if (string.IsNullOrEmpty(path)) return path;
            if (System.IO.Path.DirectorySeparatorChar == '/') path = path.Replace('\\', '/');
            return path.Length > 1 ? path.TrimEnd('/') : path;
        }

        public event ExpTreeNodeSelectedEventHandler ExpTreeNodeSelected;
        public TreeView TreeView => _tree;
        public bool EnableEventPost { get; set; } = true;
        public bool AllowDrag { get; set; }
        public bool ShowRootLines { get => _tree.ShowRootLines; set => _tree.ShowRootLines = value; }
        public override bool AllowDrop { get => _tree.AllowDrop; set => _tree.AllowDrop = value; }

        public CShItem RootItem
        {
            get => _root;
            set { _root = value; RefreshTree(null); }
        }

        public CShItem SelectedItem => _tree.SelectedNode == null ? null : new CShItem(NodeToPath(_tree.SelectedNode));

        public TreeNode SelectedNode
        {
            get => _tree.SelectedNode;
            set { if (value == null || value.TreeView == _tree) _tree.SelectedNode = value; }
        }

        /// <summary>The selected folder's path; setting it opens the tree down to that folder.</summary>
        [DefaultValue("")]
        public string SelectPath
        {
            get => _tree.SelectedNode == null ? _root?.Path ?? "" : NodeToPath(_tree.SelectedNode);
            set
            {
                var path = Normalize(value);
                if (_root == null || string.IsNullOrEmpty(path) || _tree.Nodes.Count == 0) return;
                var node = _tree.Nodes[0];
                if (!path.StartsWith(_root.Path, StringComparison.OrdinalIgnoreCase)) return;
                foreach (var part in path.Substring(_root.Path.Length).Split(new[] { '/', '\\' }, StringSplitOptions.RemoveEmptyEntries))
                {
                    Fill(node);
                    TreeNode next = null;
                    foreach (TreeNode child in node.Nodes)
                        if (string.Equals(child.Text, part, StringComparison.OrdinalIgnoreCase)) next = child;
                    if (next == null) break;
                    node.Expand();
                    node = next;
                }
                _tree.SelectedNode = node;
            }
        }

        public string NodeToPath(TreeNode node) => node?.Tag as string ?? "";

        public TreeNode GetNodeAt(int x, int y) => _tree.GetNodeAt(_tree.PointToClient(PointToScreen(new System.Drawing.Point(x, y))));

        /// <summary>Reads the folders again, keeping the selected one.</summary>
        public void RefreshTree(CShItem item)
        {
            var selected = _tree.SelectedNode == null ? null : NodeToPath(_tree.SelectedNode);
            _tree.BeginUpdate();
            _tree.Nodes.Clear();
            if (_root != null)
            {
                var top = NewNode(_root.Path, _root.DisplayName);
                _tree.Nodes.Add(top);
                Fill(top);
                top.Expand();
            }
            _tree.EndUpdate();
            if (selected != null) SelectPath = selected;
        }

        public void RecalcSize() => PerformLayout();

        private static TreeNode NewNode(string path, string text)
        {
            var node = new TreeNode(text) { Tag = path };
            node.Nodes.Add(Dummy);
            return node;
        }

        private static void Fill(TreeNode node)
        {
            if (node.Nodes.Count != 1 || node.Nodes[0].Text != Dummy) return;
            node.Nodes.Clear();
            try
            {
                var dirs = Directory.GetDirectories((string)node.Tag);
                Array.Sort(dirs, StringComparer.OrdinalIgnoreCase);
                foreach (var d in dirs) node.Nodes.Add(NewNode(d, System.IO.Path.GetFileName(d)));
            }
            catch (Exception) { }
        }
    }
}

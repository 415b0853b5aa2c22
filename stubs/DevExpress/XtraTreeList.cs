// Stand-in for DevExpress XtraTreeList: a tree list as a plain WinForms TreeView, with only the members this program calls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;

namespace DevExpress.XtraTreeList
{
    public class FocusedNodeChangedEventArgs : EventArgs
    {
        public FocusedNodeChangedEventArgs(TreeListNode oldNode, TreeListNode node) { OldNode = oldNode; Node = node; }
        public TreeListNode OldNode { get; private set; }
        public TreeListNode Node { get; private set; }
    }
    public delegate void FocusedNodeChangedEventHandler(object sender, FocusedNodeChangedEventArgs e);

    /// <summary>
    /// None of these appearances is read anywhere in this stub, so setting their colors or fonts
    /// changes nothing on screen, unlike DevExpress, where each one styles its own part of the tree
    /// list.
    /// </summary>
    public class TreeListAppearanceCollection
    {
        public AppearanceObject Empty { get; } = new AppearanceObject();
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject FooterPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupButton { get; } = new AppearanceObject();
        public AppearanceObject GroupFooter { get; } = new AppearanceObject();
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject HideSelectionRow { get; } = new AppearanceObject();
        public AppearanceObject HorzLine { get; } = new AppearanceObject();
        public AppearanceObject OddRow { get; } = new AppearanceObject();
        public AppearanceObject Preview { get; } = new AppearanceObject();
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
        public AppearanceObject TreeLine { get; } = new AppearanceObject();
        public AppearanceObject VertLine { get; } = new AppearanceObject();
    }

    /// <summary>
    /// Editable is never read, and cells cannot be edited in this stub, unlike DevExpress, where
    /// Editable set to true lets the user edit cells in place.
    /// </summary>
    public class TreeListOptionsBehavior { public bool Editable { get; set; } = true; }
    /// <summary>
    /// MultiSelect is never read, and the underlying TreeView selects one node at a time, unlike
    /// DevExpress, where MultiSelect set to true lets the user select several nodes.
    /// </summary>
    public class TreeListOptionsSelection { public bool EnableAppearanceFocusedCell { get; set; } = true; public bool MultiSelect { get; set; } }
    /// <summary>
    /// AutoWidth and the even and odd row switches are never read here, so they change neither
    /// column widths nor row colors, unlike DevExpress.
    /// </summary>
    public class TreeListOptionsView
    {
        public bool AutoWidth { get; set; } = true;
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
    }

    /// <summary>
    /// A tree of nodes whose cells are read by column (GetValue). Shown in a TreeView: each node's text is its cells for the
    /// visible columns (in VisibleIndex order) joined by " | ". Selecting a node raises FocusedNodeChanged.
    /// </summary>
    public class TreeList : Control, ISupportInitialize
    {
        private readonly TreeView tree = new TreeView();
        private readonly TreeListColumnCollection columns;
        private readonly TreeListNodes nodes;
        private readonly UserLookAndFeel lookAndFeel = new UserLookAndFeel();
        private TreeListNode focusedNode;
        private object selectImageList;
        private int updateCount;
        private int nextId;

        public TreeList()
        {
            columns = new TreeListColumnCollection(this);
            nodes = new TreeListNodes(this, null);
            Appearance = new TreeListAppearanceCollection();
            OptionsBehavior = new TreeListOptionsBehavior();
            OptionsSelection = new TreeListOptionsSelection();
            OptionsView = new TreeListOptionsView();
            tree.Dock = DockStyle.Fill;
            tree.HideSelection = false;
            tree.FullRowSelect = true;
            tree.AfterSelect += (s, e) => SetFocused(e.Node != null ? (TreeListNode)e.Node.Tag : null);
            tree.NodeMouseClick += (s, e) => { if (e.Button == MouseButtons.Right) tree.SelectedNode = e.Node; };
            tree.Click += (s, e) => OnClick(e);
            tree.DoubleClick += (s, e) => OnDoubleClick(e);
            tree.MouseDown += (s, e) => OnMouseDown(e);
            tree.MouseUp += (s, e) => OnMouseUp(e);
            tree.KeyDown += (s, e) => OnKeyDown(e);
            Controls.Add(tree);
            Size = new Size(200, 200);
        }

        public event FocusedNodeChangedEventHandler FocusedNodeChanged;

        public TreeListColumnCollection Columns { get { return columns; } }
        public TreeListNodes Nodes { get { return nodes; } }
        public TreeListAppearanceCollection Appearance { get; private set; }
        public TreeListOptionsBehavior OptionsBehavior { get; private set; }
        public TreeListOptionsSelection OptionsSelection { get; private set; }
        public TreeListOptionsView OptionsView { get; private set; }
        public UserLookAndFeel LookAndFeel { get { return lookAndFeel; } }
        internal TreeView View { get { return tree; } }

        /// <summary>An ImageList for the nodes' ImageIndex.</summary>
        public object SelectImageList
        {
            get { return selectImageList; }
            // Only a WinForms ImageList shows images; any other image source, such as a DevExpress
            // image collection, is stored but leaves the nodes without images, unlike DevExpress,
            // which accepts both kinds.
            set { selectImageList = value; tree.ImageList = value as ImageList; }
        }

        public TreeListNode FocusedNode
        {
            get { return focusedNode; }
            set
            {
                if (value != null && value.TreeNode.TreeView == tree) tree.SelectedNode = value.TreeNode;
                else SetFocused(value);
            }
        }

        private void SetFocused(TreeListNode node)
        {
            if (focusedNode == node) return;
            var old = focusedNode;
            focusedNode = node;
            var h = FocusedNodeChanged;
            if (h != null) h(this, new FocusedNodeChangedEventArgs(old, node));
        }

        internal void OnNodeRemoved(TreeListNode node)
        {
            if (focusedNode != null && (focusedNode == node || focusedNode.HasAncestor(node)))
            {
                var sel = tree.SelectedNode;
                SetFocused(sel != null ? (TreeListNode)sel.Tag : null);
            }
        }

        internal int NextId() { return nextId++; }

        /// <summary>Adds a node (nodeData: an object[] of cell values in column order, or a single value) under parentNode (null for a root).</summary>
        public TreeListNode AppendNode(object nodeData, TreeListNode parentNode)
        {
            var target = parentNode != null ? parentNode.Nodes : nodes;
            var node = new TreeListNode(this, ToValues(nodeData));
            target.Add(node);
            return node;
        }

        public TreeListNode FindNodeByFieldValue(string fieldName, object value)
        {
            return Find(nodes, n => Equals(n.GetValue(fieldName), value));
        }

        private static TreeListNode Find(TreeListNodes list, Predicate<TreeListNode> match)
        {
            foreach (TreeListNode n in list)
            {
                if (match(n)) return n;
                var c = Find(n.Nodes, match);
                if (c != null) return c;
            }
            return null;
        }

        private static object[] ToValues(object nodeData)
        {
            if (nodeData == null) return new object[0];
            var arr = nodeData as object[];
            if (arr != null) return (object[])arr.Clone();
            return new[] { nodeData };
        }

        public void BeginUpdate() { updateCount++; tree.BeginUpdate(); }
        public void EndUpdate() { if (updateCount > 0) { updateCount--; tree.EndUpdate(); } }
        public void ExpandAll() { tree.ExpandAll(); }

        /// <summary>Re-reads every node's text after a column change.</summary>
        internal void RefreshTexts()
        {
            tree.BeginUpdate();
            RefreshTexts(nodes);
            tree.EndUpdate();
        }

        private static void RefreshTexts(TreeListNodes list)
        {
            foreach (TreeListNode n in list) { n.UpdateText(); RefreshTexts(n.Nodes); }
        }

        internal string TextOf(TreeListNode node)
        {
            var shown = new List<TreeListColumn>();
            foreach (TreeListColumn c in columns) if (c.Visible && c.VisibleIndex >= 0) shown.Add(c);
            shown.Sort((a, b) => a.VisibleIndex.CompareTo(b.VisibleIndex));
            var parts = new List<string>();
            if (shown.Count == 0)
            {
                foreach (var v in node.Values) if (v != null && !(v is DBNull)) parts.Add(Convert.ToString(v));
            }
            else
            {
                foreach (var c in shown)
                {
                    var v = node.GetValue(c);
                    var s = v == null || v is DBNull ? "" : Convert.ToString(v);
                    if (s.Length > 0) parts.Add(s);
                }
            }
            return string.Join(" | ", parts.ToArray());
        }

        public void BeginInit() { }
        public void EndInit() { RefreshTexts(); }
    }
}

namespace DevExpress.XtraTreeList.Columns
{
    /// <summary>One column of a TreeList: FieldName names the cell that GetValue reads.</summary>
    public class TreeListColumn
    {
        private string caption, fieldName;
        private bool visible;
        private int visibleIndex = -1;
        internal event EventHandler Changed;

        private void OnChanged() { var h = Changed; if (h != null) h(this, EventArgs.Empty); }

        /// <summary>
        /// Caption is stored and triggers a text refresh but is never displayed, since this stub
        /// draws no column headers, unlike DevExpress, which shows the caption in the column
        /// header.
        /// </summary>
        public string Caption { get { return caption; } set { caption = value; OnChanged(); } }
        public string FieldName { get { return fieldName; } set { fieldName = value; OnChanged(); } }
        public string Name { get; set; }
        /// <summary>
        /// Width and MinWidth are only stored; with no columns drawn they size nothing, unlike
        /// DevExpress, where they set how wide a column is shown.
        /// </summary>
        public int Width { get; set; }
        public int MinWidth { get; set; }
        public TreeList TreeList { get; internal set; }

        public bool Visible
        {
            get { return visible; }
            set { visible = value; if (!value) visibleIndex = -1; else if (visibleIndex < 0) visibleIndex = 0; OnChanged(); }
        }

        public int VisibleIndex
        {
            get { return visibleIndex; }
            set { visibleIndex = value; visible = value >= 0; OnChanged(); }
        }
    }

    public class TreeListColumnCollection : CollectionBase
    {
        private readonly TreeList owner;
        internal TreeListColumnCollection(TreeList owner) { this.owner = owner; }
        public TreeListColumn this[int index] { get { return (TreeListColumn)List[index]; } }
        public TreeListColumn this[string fieldName]
        {
            get { foreach (TreeListColumn c in List) if (c.FieldName == fieldName) return c; return null; }
        }
        public TreeListColumn ColumnByFieldName(string fieldName) { return this[fieldName]; }
        public int Add(TreeListColumn column) { return List.Add(column); }
        public TreeListColumn Add() { var c = new TreeListColumn(); Add(c); return c; }
        public void AddRange(TreeListColumn[] columns) { foreach (var c in columns) List.Add(c); }
        public int IndexOf(TreeListColumn column) { return List.IndexOf(column); }
        protected override void OnInsertComplete(int index, object value)
        {
            var c = (TreeListColumn)value;
            c.TreeList = owner;
            c.Changed += delegate { owner.RefreshTexts(); };
            owner.RefreshTexts();
        }
    }
}

namespace DevExpress.XtraTreeList.Nodes
{
    /// <summary>One node: cell values by column, child Nodes, Tag, images.</summary>
    public class TreeListNode
    {
        private readonly TreeList owner;
        private object[] values;
        internal readonly TreeNode TreeNode = new TreeNode();

        internal TreeListNode(TreeList owner, object[] values)
        {
            this.owner = owner;
            this.values = values;
            Id = owner.NextId();
            TreeNode.Tag = this;
            Nodes = new TreeListNodes(owner, this);
            UpdateText();
        }

        public int Id { get; private set; }
        public TreeListNodes Nodes { get; private set; }
        public TreeListNode ParentNode { get; internal set; }
        internal object[] Values { get { return values; } }

        public int ImageIndex { get { return TreeNode.ImageIndex; } set { TreeNode.ImageIndex = value; } }

        private int IndexOf(object column)
        {
            if (column == null) return -1;
            var c = column as TreeListColumn;
            if (c != null) return owner.Columns.IndexOf(c);
            if (column is int) return (int)column;
            var name = column as string;
            if (name != null)
            {
                for (int i = 0; i < owner.Columns.Count; i++)
                    if (owner.Columns[i].FieldName == name || owner.Columns[i].Name == name) return i;
            }
            return -1;
        }

        /// <summary>The cell for a column (a TreeListColumn, its FieldName, or its index); null when there is none.</summary>
        public object GetValue(object column)
        {
            int i = IndexOf(column);
            return i >= 0 && i < values.Length ? values[i] : null;
        }

        public void SetValue(object column, object value)
        {
            int i = IndexOf(column);
            if (i < 0) return;
            if (i >= values.Length) Array.Resize(ref values, i + 1);
            values[i] = value;
            UpdateText();
        }

        internal bool HasAncestor(TreeListNode node)
        {
            for (var p = ParentNode; p != null; p = p.ParentNode) if (p == node) return true;
            return false;
        }

        internal void UpdateText() { TreeNode.Text = owner.TextOf(this); }
    }

    public class TreeListNodes : IEnumerable
    {
        private readonly TreeList owner;
        private readonly TreeListNode parent;
        private readonly List<TreeListNode> list = new List<TreeListNode>();

        internal TreeListNodes(TreeList owner, TreeListNode parent) { this.owner = owner; this.parent = parent; }

        private TreeNodeCollection Target { get { return parent != null ? parent.TreeNode.Nodes : owner.View.Nodes; } }

        public int Count { get { return list.Count; } }
        public TreeListNode this[int index] { get { return list[index]; } }

        internal void Add(TreeListNode node)
        {
            node.ParentNode = parent;
            list.Add(node);
            Target.Add(node.TreeNode);
        }

        public void Remove(TreeListNode node)
        {
            if (node == null || !list.Remove(node)) return;
            node.TreeNode.Remove();
            owner.OnNodeRemoved(node);
        }

        public void Clear()
        {
            var all = list.ToArray();
            list.Clear();
            Target.Clear();
            foreach (var n in all) owner.OnNodeRemoved(n);
        }

        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }
}

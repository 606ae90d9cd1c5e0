// Stand-in for DevExpress.XtraTreeList (added for 014 DorraLor's SQL window): a TreeList bound to a
// DataTable whose rows name their parent (KeyFieldName, ParentFieldName), shown in a Windows Forms
// TreeView with the visible columns' values as each node's text; nodes can be dragged onto others.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;

namespace DevExpress.XtraTreeList.Columns
{
    public partial class TreeListColumn
    {
        public string FieldName { get; set; } = "";
        public string Caption { get; set; } = "";
        public bool Visible { get; set; } = true;
        public int VisibleIndex { get; set; }
        public int Width { get; set; } = 75;
    }
    public partial class TreeListColumnCollection : CollectionBase
    {
        public TreeListColumn this[int index] => (TreeListColumn)List[index];
        public TreeListColumn this[string fieldName] => List.Cast<TreeListColumn>().FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase));
        public TreeListColumn ColumnByFieldName(string fieldName) => this[fieldName];
        public TreeListColumn Add() { var c = new TreeListColumn(); List.Add(c); return c; }
        public void AddRange(TreeListColumn[] columns) { foreach (var c in columns) List.Add(c); }
    }
}

namespace DevExpress.XtraTreeList.Nodes
{
    public partial class TreeListNode
    {
        internal TreeListNode(TreeList tree, DataRow row, TreeListNode parent) { TreeList = tree; Row = row; ParentNode = parent; Nodes = new TreeListNodes(); }
        internal readonly DataRow Row;
        internal TreeNode View;
        public TreeList TreeList { get; }
        public TreeListNode ParentNode { get; internal set; }
        public TreeListNodes Nodes { get; }
        public int Level => ParentNode == null ? 0 : ParentNode.Level + 1;
        public int Id => TreeList.AllNodes.IndexOf(this);
        public bool Expanded { get => View?.IsExpanded ?? false; set { if (value) View?.Expand(); else View?.Collapse(); } }
        public object this[string fieldName] => Row.Table.Columns.Contains(fieldName) ? Row[fieldName] : null;
        public object this[TreeListColumn column] => this[column.FieldName];
        public object GetValue(string fieldName) => this[fieldName];
        public string GetDisplayText(string fieldName) => Convert.ToString(this[fieldName]);
    }
    public partial class TreeListNodes : IEnumerable<TreeListNode>
    {
        internal readonly List<TreeListNode> List = new List<TreeListNode>();
        public int Count => List.Count;
        public TreeListNode this[int index] => List[index];
        public TreeListNode FirstNode => List.FirstOrDefault();
        public IEnumerator<TreeListNode> GetEnumerator() => List.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => List.GetEnumerator();
    }
}

namespace DevExpress.XtraTreeList
{
    public enum DragNodesMode { None, Single, Multiple, Standard, Advanced }
    public partial class TreeListOptionsBehavior { public bool Editable { get; set; } = true; public bool ReadOnly { get; set; } }
    public partial class TreeListOptionsDragAndDrop { public DragNodesMode DragNodesMode { get; set; } }
    public partial class TreeListOptionsView { public bool ShowIndicator { get; set; } = true; public bool ShowColumns { get; set; } = true; }

    public partial class FocusedNodeChangedEventArgs : EventArgs
    {
        public FocusedNodeChangedEventArgs(TreeListNode oldNode, TreeListNode node) { OldNode = oldNode; Node = node; }
        public TreeListNode OldNode { get; }
        public TreeListNode Node { get; }
    }
    public delegate void FocusedNodeChangedEventHandler(object sender, FocusedNodeChangedEventArgs e);
    public partial class AfterDropNodeEventArgs : EventArgs
    {
        public AfterDropNodeEventArgs(TreeListNode node, TreeListNode destinationNode) { Node = node; DestinationNode = destinationNode; }
        public TreeListNode Node { get; }
        public TreeListNode DestinationNode { get; }
    }
    public delegate void AfterDropNodeEventHandler(object sender, AfterDropNodeEventArgs e);

    public partial class TreeList : Control, ISupportInitialize
    {
        readonly TreeView tree = new TreeView { Dock = DockStyle.Fill, HideSelection = false };
        object dataSource; TreeListNode focused; int init;
        internal readonly List<TreeListNode> AllNodes = new List<TreeListNode>();

        public TreeList()
        {
            Controls.Add(tree);
            Size = new Size(200, 200);
            tree.AfterSelect += (s, e) => Focus((TreeListNode)e.Node.Tag);
            tree.ItemDrag += (s, e) => { if (OptionsDragAndDrop.DragNodesMode != DragNodesMode.None) tree.DoDragDrop(e.Item, DragDropEffects.Move); };
            tree.DragOver += (s, e) => e.Effect = e.Data.GetDataPresent(typeof(TreeNode)) ? DragDropEffects.Move : DragDropEffects.None;
            tree.DragDrop += (s, e) =>
            {
                var dragged = (e.Data.GetData(typeof(TreeNode)) as TreeNode)?.Tag as TreeListNode;
                var target = tree.GetNodeAt(tree.PointToClient(new Point(e.X, e.Y)))?.Tag as TreeListNode;
                if (dragged == null || dragged == target) return;
                AfterDropNode?.Invoke(this, new AfterDropNodeEventArgs(dragged, target));
            };
        }

        public string KeyFieldName { get; set; } = "ID";
        public string ParentFieldName { get; set; } = "ParentID";
        public TreeListColumnCollection Columns { get; } = new TreeListColumnCollection();
        public TreeListNodes Nodes { get; } = new TreeListNodes();
        public TreeListOptionsBehavior OptionsBehavior { get; } = new TreeListOptionsBehavior();
        public TreeListOptionsDragAndDrop OptionsDragAndDrop { get; } = new TreeListOptionsDragAndDrop();
        public TreeListOptionsView OptionsView { get; } = new TreeListOptionsView();
        public override bool AllowDrop { get => tree.AllowDrop; set => tree.AllowDrop = value; }
        public event FocusedNodeChangedEventHandler FocusedNodeChanged;
        public event AfterDropNodeEventHandler AfterDropNode;

        public object DataSource { get => dataSource; set { dataSource = value; Bind(); } }
        public TreeListNode FocusedNode
        {
            get => focused;
            set { if (value?.View != null) tree.SelectedNode = value.View; else Focus(value); }
        }
        public TreeListNode[] Selection => focused == null ? new TreeListNode[0] : new[] { focused };
        public void ExpandAll() => tree.ExpandAll();
        public void CollapseAll() => tree.CollapseAll();
        public void BeginInit() => init++;
        public void EndInit() { if (init > 0) init--; }
        public void BeginUpdate() => tree.BeginUpdate();
        public void EndUpdate() => tree.EndUpdate();
        public void PopulateColumns() => Bind();
        public void RefreshDataSource() => Bind();

        void Focus(TreeListNode node)
        {
            if (node == focused) return;
            var old = focused; focused = node;
            FocusedNodeChanged?.Invoke(this, new FocusedNodeChangedEventArgs(old, node));
        }

        /// <summary>Builds the nodes: a row hangs from the row whose key equals its parent value, or is a root.</summary>
        void Bind()
        {
            tree.BeginUpdate();
            tree.Nodes.Clear(); Nodes.List.Clear(); AllNodes.Clear();
            focused = null;
            var table = dataSource as DataTable ?? (dataSource as DataView)?.ToTable();
            if (table != null)
            {
                foreach (DataColumn c in table.Columns)
                    if (Columns[c.ColumnName] == null) { var col = Columns.Add(); col.FieldName = c.ColumnName; col.Caption = c.ColumnName; }
                var porClave = new Dictionary<string, TreeListNode>();
                var pendientes = new List<TreeListNode>();
                foreach (DataRow r in table.Rows)
                {
                    var n = new TreeListNode(this, r, null);
                    AllNodes.Add(n);
                    string k = table.Columns.Contains(KeyFieldName) ? Convert.ToString(r[KeyFieldName]) : "";
                    if (k != "" && !porClave.ContainsKey(k)) porClave[k] = n;
                }
                foreach (var n in AllNodes)
                {
                    string p = table.Columns.Contains(ParentFieldName) ? Convert.ToString(n.Row[ParentFieldName]) : "";
                    if (p != "" && porClave.TryGetValue(p, out var padre) && padre != n) { n.ParentNode = padre; padre.Nodes.List.Add(n); }
                    else Nodes.List.Add(n);
                }
                foreach (var n in Nodes) tree.Nodes.Add(Vista(n));
            }
            tree.EndUpdate();
        }

        TreeNode Vista(TreeListNode n)
        {
            var textos = Columns.Cast<TreeListColumn>().Where(c => c.Visible).Select(c => Convert.ToString(n[c.FieldName])).Where(t => t != "");
            var v = new TreeNode(string.Join("  ", textos)) { Tag = n };
            n.View = v;
            foreach (var h in n.Nodes) v.Nodes.Add(Vista(h));
            return v;
        }
    }
}

// Stand-in for DevExpress.XtraTreeList: a TreeList holds nodes with one value per column and shows them in a Windows Forms TreeView
// (the text of a node is its visible columns' values; a check-box column shows as the node's check box).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;

namespace DevExpress.XtraTreeList
{
    /// <summary>
    /// Shows tree list data in a Windows Forms TreeView that fills the control, unlike DevExpress,
    /// which draws a grid with one cell per column. Each node is one line of its visible columns'
    /// texts joined by a bar, and the first visible column edited by a check edit drives the node's
    /// check box. A node reads its values from its data-source row, or else from a value array by
    /// column position, with a per-column map for the rest. Changes to nodes, columns or check-box
    /// options rebuild the TreeView, or only the changed node's line, unless an update or init is
    /// open.
    /// </summary>
    public enum DragNodesMode { None, Single, Multiple, Standard, Advanced }

    public partial class FocusedNodeChangedEventArgs : EventArgs
    {
        public FocusedNodeChangedEventArgs(TreeListNode oldNode, TreeListNode node) { OldNode = oldNode; Node = node; }
        public TreeListNode OldNode { get; }
        public TreeListNode Node { get; }
    }
    public delegate void FocusedNodeChangedEventHandler(object sender, FocusedNodeChangedEventArgs e);

    public partial class NodeEventArgs : EventArgs
    {
        public NodeEventArgs(TreeListNode node) { Node = node; }
        public TreeListNode Node { get; }
    }
    public delegate void NodeEventHandler(object sender, NodeEventArgs e);

    public partial class AfterDropNodeEventArgs : NodeEventArgs
    {
        public AfterDropNodeEventArgs(TreeListNode node, TreeListNode destinationNode) : base(node) { DestinationNode = destinationNode; }
        public TreeListNode DestinationNode { get; }
    }
    public delegate void AfterDropNodeEventHandler(object sender, AfterDropNodeEventArgs e);

    public partial class TreeListOptionsView
    {
        internal Action Changed;
        bool checkBoxes;
        public bool AutoWidth { get; set; } = true;
        public bool ShowCheckBoxes { get => checkBoxes; set { checkBoxes = value; Changed?.Invoke(); } }
        public bool ShowIndicator { get; set; } = true;
        public bool EnableAppearanceOddRow { get; set; }
    }
    public partial class TreeListOptionsBehavior
    {
        /// <summary>
        /// None of the editing options are applied, because the TreeView offers no cell editors,
        /// while DevExpress edits cells in place.
        /// </summary>
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool AutoPopulateColumns { get; set; } = true;
    }
    public partial class TreeListOptionsDragAndDrop
    {
        public DragNodesMode DragNodesMode { get; set; }
    }
    public partial class TreeListOptionsSelection
    {
        public bool MultiSelect { get; set; }
        public bool EnableAppearanceFocusedCell { get; set; } = true;
    }

    /// <summary>A tree of nodes with column values, bound (DataSource, KeyFieldName, ParentFieldName) or filled with AppendNode.</summary>
    public partial class TreeList : Control, ISupportInitialize
    {
        readonly TreeView view = new TreeView { Dock = DockStyle.Fill, HideSelection = false, FullRowSelect = true };
        int updating; bool syncing; TreeListNode lastFocused; object dataSource;
        public TreeList()
        {
            Controls.Add(view);
            Nodes = new TreeListNodes(this, null);
            Columns = new TreeListColumnCollection(this);
            OptionsView.Changed = Refill;
            view.AfterSelect += (s, e) => { if (!syncing) CheckFocus(); };
            view.AfterCheck += (s, e) => { if (syncing || !(e.Node.Tag is TreeListNode n)) return; n.SetCheckedFromView(e.Node.Checked); AfterCheckNode?.Invoke(this, new NodeEventArgs(n)); };
            view.AfterExpand += (s, e) => { if (e.Node.Tag is TreeListNode n) n.ExpandedSilent = true; };
            view.AfterCollapse += (s, e) => { if (e.Node.Tag is TreeListNode n) n.ExpandedSilent = false; };
            view.KeyDown += (s, e) => OnKeyDown(e);
            view.KeyPress += (s, e) => OnKeyPress(e);
            view.KeyUp += (s, e) => OnKeyUp(e);
            view.MouseDown += (s, e) => OnMouseDown(e);
            view.MouseUp += (s, e) => OnMouseUp(e);
            view.MouseMove += (s, e) => OnMouseMove(e);
            view.Click += (s, e) => OnClick(e);
            view.DoubleClick += (s, e) => OnDoubleClick(e);
            view.ItemDrag += (s, e) => { if (OptionsDragAndDrop.DragNodesMode != DragNodesMode.None && e.Item is TreeNode tn) view.DoDragDrop(tn, DragDropEffects.Move); };
            view.DragEnter += (s, e) => { OnDragEnter(e); if (e.Data.GetDataPresent(typeof(TreeNode))) e.Effect = DragDropEffects.Move; };
            view.DragOver += (s, e) => { OnDragOver(e); if (e.Data.GetDataPresent(typeof(TreeNode))) e.Effect = DragDropEffects.Move; };
            view.DragDrop += (s, e) => { OnDragDrop(e); DropNode(e); };
        }
        public TreeListNodes Nodes { get; }
        public override bool AllowDrop { get => view.AllowDrop; set => view.AllowDrop = value; }
        internal int NextId;
        public TreeListColumnCollection Columns { get; }
        public TreeListOptionsView OptionsView { get; } = new TreeListOptionsView();
        public TreeListOptionsBehavior OptionsBehavior { get; } = new TreeListOptionsBehavior();
        public TreeListOptionsDragAndDrop OptionsDragAndDrop { get; } = new TreeListOptionsDragAndDrop();
        public TreeListOptionsSelection OptionsSelection { get; } = new TreeListOptionsSelection();
        public Utils.Menu.IDXMenuManager MenuManager { get; set; }
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public string KeyFieldName { get; set; } = "ID";
        public string ParentFieldName { get; set; } = "ParentID";
        public object DataSource { get => dataSource; set { dataSource = value; LoadData(); } }
        public string DataMember { get; set; }
        public event FocusedNodeChangedEventHandler FocusedNodeChanged;
        public event AfterDropNodeEventHandler AfterDropNode;
        public event NodeEventHandler AfterCheckNode;
        public event NodeEventHandler AfterExpand;
        public event NodeEventHandler AfterCollapse;

        public TreeListNode FocusedNode
        {
            get => view.SelectedNode?.Tag as TreeListNode;
            set { if (value?.View != null) view.SelectedNode = value.View; else if (value == null) view.SelectedNode = null; CheckFocus(); }
        }
        public TreeListColumn FocusedColumn { get; set; }
        /// <summary>
        /// This holds only the focused node, even with MultiSelect on, unlike DevExpress, where it
        /// holds every selected node.
        /// </summary>
        public TreeListNode[] Selection => FocusedNode == null ? new TreeListNode[0] : new[] { FocusedNode };
        void CheckFocus()
        {
            var now = FocusedNode;
            if (now == lastFocused) return;
            var old = lastFocused; lastFocused = now;
            FocusedNodeChanged?.Invoke(this, new FocusedNodeChangedEventArgs(old, now));
        }

        public void BeginInit() => updating++;
        public void EndInit() { if (updating > 0) updating--; Refill(); }
        public new void BeginUpdate() { updating++; view.BeginUpdate(); }
        public new void EndUpdate() { view.EndUpdate(); if (updating > 0) updating--; Refill(); }
        public void BeginUnboundLoad() => BeginUpdate();
        public void EndUnboundLoad() => EndUpdate();

        public TreeListNode AppendNode(object nodeData, TreeListNode parentNode)
        {
            var values = nodeData as object[] ?? (nodeData is DataRow dr ? dr.ItemArray : new[] { nodeData });
            var n = new TreeListNode(this, values);
            (parentNode?.Nodes ?? Nodes).Add(n);
            return n;
        }
        public TreeListNode AppendNode(object nodeData, int parentNodeId) => AppendNode(nodeData, FindNodeByID(parentNodeId));
        public TreeListNode AppendNode(object nodeData, TreeListNode parentNode, object tag) { var n = AppendNode(nodeData, parentNode); n.Tag = tag; return n; }
        public void ClearNodes() { Nodes.Clear(); }
        public IEnumerable<TreeListNode> AllNodes() { foreach (var n in Nodes.All()) yield return n; }
        public TreeListNode FindNodeByID(int id) => AllNodes().FirstOrDefault(n => n.Id == id);
        public void ExpandAll() { foreach (var n in AllNodes()) n.Expanded = true; }
        public void CollapseAll() { foreach (var n in AllNodes()) n.Expanded = false; }
        /// <summary>
        /// This does nothing here; in DevExpress it sizes the columns to fit their content.
        /// </summary>
        public void BestFitColumns() { }
        public void RefreshDataSource() => LoadData();
        public void SetNodeCheckState(TreeListNode node, CheckState state) { if (node != null) node.CheckState = state; }
        public void SetNodeCheckState(TreeListNode node, CheckState state, bool recursive) { SetNodeCheckState(node, state); if (recursive) foreach (var c in node.Nodes.All()) c.CheckState = state; }
        /// <summary>
        /// The layout is neither written nor read here, unlike DevExpress, which saves and restores
        /// the column layout as XML.
        /// </summary>
        public void SaveLayoutToXml(string path) { }
        public void RestoreLayoutFromXml(string path) { }

        /// <summary>Builds the nodes from the data source: rows whose parent field is the key of another row go under it.</summary>
        void LoadData()
        {
            BeginUpdate();
            try
            {
                Nodes.Clear(); NextId = 0;
                if (dataSource == null) return;
                var list = ListBindingHelper.GetList(dataSource, DataMember) as IList; if (list == null) return;
                var props = ListBindingHelper.GetListItemProperties(list);
                if (Columns.Count == 0 && OptionsBehavior.AutoPopulateColumns)
                    foreach (PropertyDescriptor pd in props) if (pd.Name != KeyFieldName && pd.Name != ParentFieldName) Columns.AddVisible(pd.Name);
                var keyPd = props.Find(KeyFieldName, true); var parentPd = props.Find(ParentFieldName, true);
                var byKey = new Dictionary<string, TreeListNode>(); var pending = new List<Tuple<TreeListNode, object>>();
                foreach (var row in list)
                {
                    var n = new TreeListNode(this, null) { DataRecord = row };
                    if (keyPd != null) byKey[Convert.ToString(keyPd.GetValue(row))] = n;
                    pending.Add(Tuple.Create(n, parentPd?.GetValue(row)));
                }
                foreach (var p in pending)
                {
                    if (p.Item2 != null && !(p.Item2 is DBNull) && byKey.TryGetValue(Convert.ToString(p.Item2), out var parent) && parent != p.Item1) parent.Nodes.Add(p.Item1);
                    else Nodes.Add(p.Item1);
                }
            }
            finally { EndUpdate(); }
        }

        TreeListColumn CheckColumn => Columns.Cast<TreeListColumn>().FirstOrDefault(c => c.Visible && c.ColumnEdit is RepositoryItemCheckEdit);
        internal string NodeText(TreeListNode n)
        {
            var check = CheckColumn;
            var cols = Columns.Cast<TreeListColumn>().Where(c => c.Visible && c != check).OrderBy(c => c.VisibleIndex < 0 ? int.MaxValue : c.VisibleIndex);
            var parts = cols.Select(c => n.GetDisplayText(c)).ToList();
            if (parts.Count == 0) parts = (n.Values ?? new object[0]).Select(v => Convert.ToString(v)).Take(1).ToList();
            return string.Join("  |  ", parts);
        }
        internal bool NodeChecked(TreeListNode n) { var c = CheckColumn; if (c == null) return n.CheckedField; var v = n.GetValue(c); return v is bool b ? b : v != null && !(v is DBNull) && Convert.ToBoolean(v); }
        internal void SetNodeChecked(TreeListNode n, bool value) { var c = CheckColumn; if (c != null) n.SetValue(c, value); }

        /// <summary>Makes the TreeView nodes again from the tree of TreeListNodes.</summary>
        internal void Refill()
        {
            if (updating > 0) return;
            syncing = true;
            var focused = FocusedNode;
            try
            {
                view.BeginUpdate();
                view.CheckBoxes = OptionsView.ShowCheckBoxes || CheckColumn != null;
                view.Nodes.Clear();
                foreach (TreeListNode n in Nodes) view.Nodes.Add(n.MakeView());
                if (focused?.View != null && focused.TreeList == this) view.SelectedNode = focused.View;
            }
            finally { view.EndUpdate(); syncing = false; }
        }
        internal void Changed(TreeListNode n)
        {
            if (updating > 0) return;
            if (n?.View != null && n.View.TreeView == view) { syncing = true; try { n.View.Text = NodeText(n); if (view.CheckBoxes) n.View.Checked = NodeChecked(n); } finally { syncing = false; } }
            else Refill();
        }
        void DropNode(DragEventArgs e)
        {
            if (!(e.Data.GetData(typeof(TreeNode)) is TreeNode tn) || !(tn.Tag is TreeListNode moving)) return;
            var target = view.GetNodeAt(view.PointToClient(new Point(e.X, e.Y)))?.Tag as TreeListNode;
            for (var p = target; p != null; p = p.ParentNode) if (p == moving) return;
            moving.Remove();
            (target?.Nodes ?? Nodes).Add(moving);
            AfterDropNode?.Invoke(this, new AfterDropNodeEventArgs(moving, target));
        }
        internal void RaiseExpand(TreeListNode n, bool expanded) { if (expanded) AfterExpand?.Invoke(this, new NodeEventArgs(n)); else AfterCollapse?.Invoke(this, new NodeEventArgs(n)); }
    }
}

namespace DevExpress.XtraTreeList.Nodes
{
    public partial class TreeListNodes : IEnumerable<TreeListNode>
    {
        readonly List<TreeListNode> list = new List<TreeListNode>();
        readonly TreeList tree; readonly TreeListNode owner;
        internal TreeListNodes(TreeList tree, TreeListNode owner) { this.tree = tree; this.owner = owner; }
        public int Count => list.Count;
        public TreeListNode this[int index] => list[index];
        public TreeListNode FirstNode => list.FirstOrDefault();
        public TreeListNode ParentNode => owner;
        public TreeList TreeList => tree;
        public TreeListNode Add(object[] values) => tree.AppendNode(values, owner);
        internal void Add(TreeListNode n) { n.ParentNode = owner; n.SetTree(tree); list.Add(n); tree.Changed(owner); }
        internal void Remove(TreeListNode n) { if (list.Remove(n)) { n.ParentNode = null; tree.Changed(owner); } }
        public void Clear() { foreach (var n in list) n.ParentNode = null; list.Clear(); tree.Changed(owner); }
        public int IndexOf(TreeListNode n) => list.IndexOf(n);
        internal IEnumerable<TreeListNode> All() { foreach (var n in list) { yield return n; foreach (var c in n.Nodes.All()) yield return c; } }
        public IEnumerator<TreeListNode> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    /// <summary>A node: its values by column, children, check and expand state.</summary>
    public partial class TreeListNode
    {
        internal object[] Values; internal TreeNode View; internal bool CheckedField; bool expanded;
        readonly Dictionary<TreeListColumn, object> extra = new Dictionary<TreeListColumn, object>();
        TreeList tree;
        internal TreeListNode(TreeList tree, object[] values) { this.tree = tree; Values = values; Id = tree.NextId++; Nodes = new TreeListNodes(tree, this); }
        internal void SetTree(TreeList t) { tree = t; }
        public TreeList TreeList => tree;
        public TreeListNodes Nodes { get; }
        public TreeListNode ParentNode { get; internal set; }
        public TreeListNodes Owner => ParentNode?.Nodes ?? tree.Nodes;
        public int Id { get; }
        public object Tag { get; set; }
        internal object DataRecord;
        public int Level => ParentNode == null ? 0 : ParentNode.Level + 1;
        public bool HasChildren => Nodes.Count > 0;
        /// <summary>
        /// A hidden node is left out only when its parent builds its TreeView children, and a
        /// change to Visible does not refresh the view. A hidden root node still shows here, unlike
        /// DevExpress, which hides the node at once.
        /// </summary>
        public bool Visible { get; set; } = true;
        public bool Selected { get => tree.FocusedNode == this; set { if (value) tree.FocusedNode = this; } }
        public bool Focused => tree.FocusedNode == this;
        public TreeListNode FirstNode => Nodes.FirstNode;
        public bool Expanded { get => expanded; set { expanded = value; if (View != null) { if (value) View.Expand(); else View.Collapse(); } tree.RaiseExpand(this, value); } }
        internal bool ExpandedSilent { set => expanded = value; }
        public void ExpandAll() { Expanded = true; foreach (var n in Nodes) n.ExpandAll(); }
        public bool Checked { get => tree.NodeChecked(this); set { CheckedField = value; tree.SetNodeChecked(this, value); tree.Changed(this); } }
        public CheckState CheckState { get => Checked ? CheckState.Checked : CheckState.Unchecked; set => Checked = value == CheckState.Checked; }
        internal void SetCheckedFromView(bool v) { CheckedField = v; tree.SetNodeChecked(this, v); }
        public void Remove() { Owner.Remove(this); }

        public object this[object column] { get => column is TreeListColumn c ? GetValue(c) : GetValue(column); set { if (column is TreeListColumn c) SetValue(c, value); else SetValue(column, value); } }
        public object GetValue(TreeListColumn column)
        {
            if (column == null) return null;
            if (extra.TryGetValue(column, out var v)) return v;
            if (DataRecord != null) return ReadField(DataRecord, column.FieldName);
            int i = column.AbsoluteIndex;
            return Values != null && i >= 0 && i < Values.Length ? Values[i] : null;
        }
        public object GetValue(object columnIdOrField)
        {
            if (columnIdOrField is int i) return i >= 0 && i < tree.Columns.Count ? GetValue(tree.Columns[i]) : (Values != null && i >= 0 && i < Values.Length ? Values[i] : null);
            var c = tree.Columns[Convert.ToString(columnIdOrField)];
            return c != null ? GetValue(c) : ReadField(DataRecord, Convert.ToString(columnIdOrField));
        }
        public void SetValue(TreeListColumn column, object value)
        {
            if (column == null) return;
            if (DataRecord is DataRowView drv && drv.Row.Table.Columns.Contains(column.FieldName ?? "")) drv[column.FieldName] = value ?? DBNull.Value;
            else
            {
                int i = column.AbsoluteIndex;
                if (DataRecord == null && Values != null && i >= 0 && i < Values.Length) Values[i] = value; else extra[column] = value;
            }
            tree.Changed(this);
        }
        public void SetValue(object columnIdOrField, object value)
        {
            if (columnIdOrField is int i) { if (i < tree.Columns.Count) SetValue(tree.Columns[i], value); else if (Values != null && i < Values.Length) { Values[i] = value; tree.Changed(this); } return; }
            var c = tree.Columns[Convert.ToString(columnIdOrField)]; if (c != null) SetValue(c, value);
        }
        public string GetDisplayText(TreeListColumn column) { var v = GetValue(column); return column?.ColumnEdit != null ? column.ColumnEdit.GetDisplayText(v) : column?.Format.GetDisplayText(v) ?? Convert.ToString(v); }
        public string GetDisplayText(object column) => column is TreeListColumn c ? GetDisplayText(c) : Convert.ToString(GetValue(column));
        static object ReadField(object rec, string field)
        {
            if (rec == null || string.IsNullOrEmpty(field)) return null;
            if (rec is DataRowView drv) return drv.Row.Table.Columns.Contains(field) ? drv[field] : null;
            return TypeDescriptor.GetProperties(rec).Find(field, true)?.GetValue(rec);
        }
        internal TreeNode MakeView()
        {
            View = new TreeNode(tree.NodeText(this)) { Tag = this, Checked = tree.NodeChecked(this) };
            foreach (var c in Nodes) if (c.Visible) View.Nodes.Add(c.MakeView());
            if (expanded) View.Expand();
            return View;
        }
    }
}

namespace DevExpress.XtraTreeList.Columns
{
    public partial class TreeListColumn
    {
        internal TreeList Tree; string caption; bool visible; int visibleIndex = -1;
        public string FieldName { get; set; }
        public string Name { get; set; }
        /// <summary>
        /// Captions are never drawn here because the TreeView has no column headers, while
        /// DevExpress shows them in its header row.
        /// </summary>
        public string Caption { get => caption ?? FieldName; set { caption = value; Tree?.Refill(); } }
        public bool Visible { get => visible; set { visible = value; Tree?.Refill(); } }
        public int VisibleIndex { get => visible ? visibleIndex : -1; set { visibleIndex = value; visible = value >= 0; Tree?.Refill(); } }
        public int Width { get; set; } = 75;
        public int MinWidth { get; set; }
        public int AbsoluteIndex => Tree == null ? -1 : Tree.Columns.IndexOf(this);
        public RepositoryItem ColumnEdit { get; set; }
        public Utils.FormatInfo Format { get; } = new Utils.FormatInfo();
        public TreeListOptionsColumn OptionsColumn { get; } = new TreeListOptionsColumn();
        public Utils.AppearanceObject AppearanceCell { get; } = new Utils.AppearanceObject();
        public Utils.AppearanceObject AppearanceHeader { get; } = new Utils.AppearanceObject();
        public Data.UnboundColumnType UnboundType { get; set; }
        public Data.ColumnSortOrder SortOrder { get; set; }
        public string ToolTip { get; set; }
        public object Tag { get; set; }
        /// <summary>
        /// This does nothing here, unlike DevExpress, which widens the column to fit its content.
        /// </summary>
        public void BestFit() { }
    }
    public partial class TreeListOptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool AllowSort { get; set; } = true;
        public bool FixedWidth { get; set; }
    }
    public partial class TreeListColumnCollection : CollectionBase
    {
        readonly TreeList tree;
        internal TreeListColumnCollection(TreeList t) { tree = t; }
        public TreeListColumn this[int index] => (TreeListColumn)List[index];
        public TreeListColumn this[string fieldName] => List.Cast<TreeListColumn>().FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            ?? List.Cast<TreeListColumn>().FirstOrDefault(c => string.IsNullOrEmpty(c.FieldName) && c.Caption == fieldName); // an unbound column by its caption
        public TreeListColumn ColumnByFieldName(string fieldName) => this[fieldName];
        public TreeListColumn ColumnByName(string name) => List.Cast<TreeListColumn>().FirstOrDefault(c => c.Name == name);
        public TreeListColumn Add() { var c = new TreeListColumn(); Add(c); return c; }
        public int Add(TreeListColumn c) { c.Tree = tree; int i = List.Add(c); tree.Refill(); return i; }
        public TreeListColumn AddField(string fieldName) { var c = new TreeListColumn { FieldName = fieldName }; Add(c); return c; }
        public TreeListColumn AddVisible(string fieldName) { var c = new TreeListColumn { FieldName = fieldName }; Add(c); c.VisibleIndex = Count - 1; return c; }
        public TreeListColumn AddVisible(string fieldName, string caption) { var c = AddVisible(fieldName); c.Caption = caption; return c; }
        public void AddRange(TreeListColumn[] cs) { foreach (var c in cs) Add(c); }
        public int IndexOf(TreeListColumn c) => List.IndexOf(c);
    }
}

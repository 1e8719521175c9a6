// Stands in for Telerik UI for WinForms: RadTreeView is a real TreeView of RadTreeNodes. Bound to a
// list (DataSource), each item becomes a node showing DisplayMember with Value from ValueMember;
// with ParentMember and ChildMember set, an item whose ParentMember value equals another item's
// ChildMember value is that item's child, and the rest are roots. NodeFormatting is raised for
// each node after binding. A node whose CheckType is None cannot be checked by the user.
// CheckState Indeterminate shows as unchecked.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;

namespace Telerik.WinControls.UI
{
    public class RadTreeView : TreeView, ISupportInitialize
    {
        private object dataSource;
        private string displayMember, valueMember, parentMember, childMember;

        public RadTreeView()
        {
            Nodes = new RadTreeNodeCollection(base.Nodes);
        }

        public new RadTreeNodeCollection Nodes { get; }
        public string ThemeName { get; set; }
        public int SpacingBetweenNodes { get; set; }

        public new RadTreeNode SelectedNode
        {
            get => base.SelectedNode as RadTreeNode;
            set => base.SelectedNode = value;
        }

        public object DataSource { get => dataSource; set { dataSource = value; Bind(); } }
        public string DisplayMember { get => displayMember; set { displayMember = value; Bind(); } }
        public string ValueMember { get => valueMember; set { valueMember = value; Bind(); } }
        public string ParentMember { get => parentMember; set { parentMember = value; Bind(); } }
        public string ChildMember { get => childMember; set { childMember = value; Bind(); } }

        /// <summary>The checked nodes at every level, in tree order.</summary>
        public ReadOnlyCollection<RadTreeNode> CheckedNodes => AllNodes(Nodes).Where(n => n.Checked).ToList().AsReadOnly();

        public event EventHandler<TreeNodeFormattingEventArgs> NodeFormatting;

        private static IEnumerable<RadTreeNode> AllNodes(RadTreeNodeCollection nodes)
        {
            foreach (var node in nodes)
            {
                yield return node;
                foreach (var child in AllNodes(node.Nodes)) yield return child;
            }
        }

        private void Bind()
        {
            if (dataSource == null) return;
            BeginUpdate();
            try
            {
                Nodes.Clear();
                // The list is read once per Bind, so later changes to it leave the nodes as they
                // are in this stub, unlike Telerik, whose bound tree follows the list's change
                // notifications.
                var items = dataSource is IListSource source ? source.GetList() : dataSource as IEnumerable;
                if (items == null) return;
                var nodes = new List<KeyValuePair<object, RadTreeNode>>();
                foreach (var item in items)
                {
                    var node = new RadTreeNode { DataBoundItem = item };
                    var display = Read(item, displayMember);
                    node.Text = Convert.ToString(string.IsNullOrEmpty(displayMember) ? item : display, CultureInfo.CurrentCulture);
                    node.Value = string.IsNullOrEmpty(valueMember) ? item : Read(item, valueMember);
                    nodes.Add(new KeyValuePair<object, RadTreeNode>(item, node));
                }
                bool related = !string.IsNullOrEmpty(parentMember) && !string.IsNullOrEmpty(childMember);
                var byKey = new Dictionary<string, RadTreeNode>();
                if (related)
                    foreach (var pair in nodes)
                    {
                        var key = Key(Read(pair.Key, childMember));
                        if (key != null && !byKey.ContainsKey(key)) byKey[key] = pair.Value;
                    }
                foreach (var pair in nodes)
                {
                    var parentKey = related ? Key(Read(pair.Key, parentMember)) : null;
                    if (parentKey != null && byKey.TryGetValue(parentKey, out var parent) && parent != pair.Value && !IsInside(parent, pair.Value))
                        parent.Nodes.Add(pair.Value);
                    else
                        Nodes.Add(pair.Value);
                }
                // NodeFormatting is raised only here, once per bound node, so nodes added by hand
                // and later redraws raise none, unlike Telerik, which raises it each time a node
                // element is formatted for display.
                foreach (var node in AllNodes(Nodes))
                    NodeFormatting?.Invoke(this, new TreeNodeFormattingEventArgs(node));
            }
            finally { EndUpdate(); }
        }

        private static bool IsInside(TreeNode node, TreeNode ancestor)
        {
            for (var n = node; n != null; n = n.Parent)
                if (n == ancestor) return true;
            return false;
        }

        private static object Read(object item, string member)
        {
            if (item == null || string.IsNullOrEmpty(member)) return null;
            return TypeDescriptor.GetProperties(item).Find(member, true)?.GetValue(item);
        }

        private static string Key(object value)
        {
            return value == null || value is DBNull ? null : Convert.ToString(value, CultureInfo.InvariantCulture);
        }

        protected override void OnBeforeCheck(TreeViewCancelEventArgs e)
        {
            base.OnBeforeCheck(e);
            // A CheckType of None here only blocks the user's toggles: the TreeView still draws a
            // check box when CheckBoxes is on, and RadioButton nodes act as plain check boxes,
            // unlike Telerik, which shows no box for None and keeps radio nodes exclusive among
            // their siblings.
            if (e.Action != TreeViewAction.Unknown && e.Node is RadTreeNode node && node.CheckType == CheckType.None) e.Cancel = true;
        }

        protected override void OnAfterCheck(TreeViewEventArgs e)
        {
            if (e.Node is RadTreeNode node) node.Indeterminate = false;
            base.OnAfterCheck(e);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class RadTreeNode : TreeNode
    {
        public RadTreeNode()
        {
            Nodes = new RadTreeNodeCollection(base.Nodes);
        }

        public new RadTreeNodeCollection Nodes { get; }
        public new RadTreeNode Parent => base.Parent as RadTreeNode;
        public object Value { get; set; }
        public object DataBoundItem { get; internal set; }
        public CheckType CheckType { get; set; } = CheckType.CheckBox;
        internal bool Indeterminate { get; set; }

        public new bool Checked
        {
            get => base.Checked;
            set { Indeterminate = false; base.Checked = value; }
        }

        public ToggleState CheckState
        {
            get => base.Checked ? ToggleState.On : Indeterminate ? ToggleState.Indeterminate : ToggleState.Off;
            set
            {
                Checked = value == ToggleState.On;
                Indeterminate = value == ToggleState.Indeterminate;
            }
        }
    }

    /// <summary>The child nodes of a tree or node, over the real TreeNodeCollection.</summary>
    public class RadTreeNodeCollection : IEnumerable<RadTreeNode>
    {
        private readonly TreeNodeCollection nodes;

        internal RadTreeNodeCollection(TreeNodeCollection nodes) { this.nodes = nodes; }

        public int Count => nodes.Count;
        public RadTreeNode this[int index] => (RadTreeNode)nodes[index];

        public void Add(RadTreeNode node) => nodes.Add(node);
        public void Clear() => nodes.Clear();

        public IEnumerator<RadTreeNode> GetEnumerator() => nodes.OfType<RadTreeNode>().GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class TreeNodeFormattingEventArgs : EventArgs
    {
        public TreeNodeFormattingEventArgs(RadTreeNode node) { Node = node; }

        public RadTreeNode Node { get; }
    }
}

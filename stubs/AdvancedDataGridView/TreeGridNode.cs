// Stand-in for the third-party tree grid control's AdvancedDataGridView.TreeGridNode: one row of
// the TreeGridView, with its child nodes. Its rows stay in the grid (hidden while an ancestor is
// collapsed), so Cells, DefaultCellStyle, ContextMenuStrip and Selected work on every node.
using System.Windows.Forms;

namespace AdvancedDataGridView
{
    public class TreeGridNode : DataGridViewRow
    {
        internal TreeGridNode(TreeGridView grid, TreeGridNode parent)
        {
            Parent = parent;
            Nodes = new TreeGridNodeCollection(grid, this);
        }

        public TreeGridNodeCollection Nodes { get; }

        public TreeGridNode Parent { get; internal set; }

        internal bool IsExpanded { get; private set; }

        internal int Level
        {
            get { return Parent == null ? 0 : Parent.Level + 1; }
        }

        // Position among its siblings (the grid row position stays in DataGridViewRow.Index).
        public new int Index
        {
            get { return Parent == null ? Nodes.Grid.Nodes.IndexOf(this) : Parent.Nodes.IndexOf(this); }
        }

        public void Expand()
        {
            IsExpanded = true;
            ShowChildren(this);
            if (DataGridView != null && ((DataGridViewRow)this).Index >= 0)
            {
                DataGridView.InvalidateRow(((DataGridViewRow)this).Index);
            }
        }

        private static void ShowChildren(TreeGridNode node)
        {
            foreach (TreeGridNode child in node.Nodes)
            {
                child.Visible = true;
                if (child.IsExpanded)
                {
                    ShowChildren(child);
                }
            }
        }

        internal bool Shown
        {
            get { return Parent == null || (Parent.IsExpanded && Parent.Shown); }
        }

        // The grid row of the last node of this node's subtree.
        internal int LastRowIndex
        {
            get { return Nodes.Count == 0 ? ((DataGridViewRow)this).Index : Nodes[Nodes.Count - 1].LastRowIndex; }
        }
    }
}

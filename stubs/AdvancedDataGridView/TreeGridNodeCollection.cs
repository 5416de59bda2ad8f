// Stand-in for the third-party tree grid control's AdvancedDataGridView.TreeGridNodeCollection:
// the child nodes of a node (or the top nodes of the grid). Adding or removing a node adds or
// removes its rows in the TreeGridView.
using System.Collections;
using System.Collections.Generic;

namespace AdvancedDataGridView
{
    public class TreeGridNodeCollection : IEnumerable<TreeGridNode>
    {
        private readonly List<TreeGridNode> list = new List<TreeGridNode>();
        private readonly TreeGridNode owner;

        internal TreeGridNodeCollection(TreeGridView grid, TreeGridNode owner)
        {
            Grid = grid;
            this.owner = owner;
        }

        internal TreeGridView Grid { get; }

        public int Count
        {
            get { return list.Count; }
        }

        public TreeGridNode this[int index]
        {
            get { return list[index]; }
        }

        internal int IndexOf(TreeGridNode node)
        {
            return list.IndexOf(node);
        }

        // Adds a node whose cells hold the values, one per grid column, and returns it.
        public TreeGridNode Add(params object[] values)
        {
            TreeGridNode node = new TreeGridNode(Grid, owner);
            node.CreateCells(Grid, values);
            int row = owner == null ? Grid.Rows.Count
                : (list.Count == 0 ? ((System.Windows.Forms.DataGridViewRow)owner).Index : list[list.Count - 1].LastRowIndex) + 1;
            list.Add(node);
            if (row >= Grid.Rows.Count)
            {
                Grid.Rows.Add(node);
            }
            else
            {
                Grid.Rows.Insert(row, node);
            }
            if (!node.Shown)
            {
                node.Visible = false;
            }
            if (owner != null && owner.Nodes.Count == 1 && ((System.Windows.Forms.DataGridViewRow)owner).Index >= 0)
            {
                Grid.InvalidateRow(((System.Windows.Forms.DataGridViewRow)owner).Index);
            }
            return node;
        }

        // Removes the node and its whole subtree from the tree and the grid.
        public void Remove(TreeGridNode node)
        {
            if (list.Remove(node))
            {
                RemoveRows(node);
                node.Parent = null;
            }
        }

        private void RemoveRows(TreeGridNode node)
        {
            foreach (TreeGridNode child in node.Nodes)
            {
                RemoveRows(child);
            }
            if (node.DataGridView != null)
            {
                Grid.Rows.Remove(node);
            }
        }

        public void Clear()
        {
            if (owner == null)
            {
                list.Clear();
                Grid.Rows.Clear();
            }
            else
            {
                while (list.Count > 0)
                {
                    Remove(list[list.Count - 1]);
                }
            }
        }

        public IEnumerator<TreeGridNode> GetEnumerator()
        {
            return list.GetEnumerator();
        }

        IEnumerator IEnumerable.GetEnumerator()
        {
            return GetEnumerator();
        }
    }
}

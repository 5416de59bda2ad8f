// Stand-in for the third-party tree grid control AdvancedDataGridView.TreeGridView: a
// DataGridView whose rows are the nodes of a tree. Every node is a row of the grid, placed after
// its parent and earlier siblings; the rows under a collapsed node are hidden.
using System;
using System.Windows.Forms;

namespace AdvancedDataGridView
{
    public class TreeGridView : DataGridView
    {
        public TreeGridView()
        {
            Nodes = new TreeGridNodeCollection(this, null);
        }

        public TreeGridNodeCollection Nodes { get; }

        public ImageList ImageList { get; set; }

        public TreeGridNode CurrentNode
        {
            get { return CurrentRow as TreeGridNode; }
        }

        public TreeGridNode GetNodeForRow(DataGridViewRow row)
        {
            return row as TreeGridNode;
        }

        // Mono's grid does not open a row's ContextMenuStrip, so a right click on a row opens it here.
        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (e.Button == MouseButtons.Right)
            {
                int row = HitTest(e.X, e.Y).RowIndex;
                if (row >= 0 && Rows[row].ContextMenuStrip != null)
                {
                    Rows[row].ContextMenuStrip.Show(this, e.Location);
                }
            }
        }

        // Mono's grid opens the editor when the current cell is clicked again or a key is typed on it
        // (before its KeyDown), whatever the EditMode; with EditProgrammatically only the program
        // opens it (from its KeyDown), so those openings are refused here (a Space typed to expand a
        // node went into the node's text, a key on a pallet row opened its serial cell).
        private bool monoKeyEdit;

        protected override bool ProcessKeyEventArgs(ref Message m)
        {
            monoKeyEdit = EditMode == DataGridViewEditMode.EditProgrammatically;
            try
            {
                return base.ProcessKeyEventArgs(ref m);
            }
            finally
            {
                monoKeyEdit = false;
            }
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            monoKeyEdit = false;
            base.OnKeyDown(e);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            monoKeyEdit = false;
            base.OnKeyPress(e);
        }

        protected override void OnCellBeginEdit(DataGridViewCellCancelEventArgs e)
        {
            e.Cancel |= monoKeyEdit;
            base.OnCellBeginEdit(e);
        }

        protected override bool SetCurrentCellAddressCore(int columnIndex, int rowIndex, bool setAnchorCellAddress,
            bool validateCurrentCell, bool throughMouseClick)
        {
            return base.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell,
                throughMouseClick && EditMode != DataGridViewEditMode.EditProgrammatically);
        }

        // Mono's grid moves onto hidden rows with Up, Down and Page Down (losing the current cell),
        // so these keys step over the rows under collapsed nodes here. Shift adds the new row to
        // the selection.
        protected override bool ProcessDataGridViewKey(KeyEventArgs e)
        {
            Keys key = e.KeyData & ~Keys.Shift;
            if (CurrentCell == null || IsCurrentCellInEditMode ||
                (key != Keys.Up && key != Keys.Down && key != Keys.PageUp && key != Keys.PageDown))
            {
                return base.ProcessDataGridViewKey(e);
            }
            int step = key == Keys.Up || key == Keys.PageUp ? -1 : 1;
            int count = key == Keys.Up || key == Keys.Down ? 1 : Math.Max(1, DisplayedRowCount(false) - 1);
            int target = CurrentCell.RowIndex;
            for (int row = target + step; row >= 0 && row < Rows.Count && count > 0; row += step)
            {
                if (Rows[row].Visible)
                {
                    target = row;
                    count--;
                }
            }
            if (target != CurrentCell.RowIndex)
            {
                DataGridViewSelectedRowCollection selected = SelectedRows;
                DataGridViewRow[] keep = new DataGridViewRow[e.Shift ? selected.Count : 0];
                if (e.Shift)
                {
                    selected.CopyTo(keep, 0);
                }
                CurrentCell = Rows[target].Cells[CurrentCell.ColumnIndex];
                foreach (DataGridViewRow row in keep)
                {
                    row.Selected = true;
                }
            }
            return true;
        }
    }
}

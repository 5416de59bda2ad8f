// Stand-in for the third-party tree grid control's AdvancedDataGridView.TreeGridColumn and its
// cell: a text column whose cells show each node's text indented by its depth, after a "+" box
// (collapsed node with children) or "-" box (expanded node with children).
using System.Drawing;
using System.Windows.Forms;

namespace AdvancedDataGridView
{
    public class TreeGridColumn : DataGridViewTextBoxColumn
    {
        public TreeGridColumn()
        {
            CellTemplate = new TreeGridCell();
        }

        /// <summary>
        /// DefaultNodeImage is only stored in this stub and its cells never draw it, while the
        /// library's tree cell paints a node image beside the text.
        /// </summary>
        public Image DefaultNodeImage { get; set; }
    }

    public class TreeGridCell : DataGridViewTextBoxCell
    {
        private const int IndentWidth = 16;
        private const int GlyphSize = 9;

        /// <summary>
        /// This stub cell only paints and has no mouse handling, so clicking the box does not
        /// expand or collapse the node as it does in the library.
        /// </summary>
        protected override void Paint(Graphics graphics, Rectangle clipBounds, Rectangle cellBounds, int rowIndex,
            DataGridViewElementStates cellState, object value, object formattedValue, string errorText,
            DataGridViewCellStyle cellStyle, DataGridViewAdvancedBorderStyle advancedBorderStyle,
            DataGridViewPaintParts paintParts)
        {
            TreeGridNode node = OwningRow as TreeGridNode;
            if (node == null)
            {
                base.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText,
                    cellStyle, advancedBorderStyle, paintParts);
                return;
            }

            // Background, selection and borders come from the text cell; the text is drawn below.
            base.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, string.Empty, errorText,
                cellStyle, advancedBorderStyle, paintParts);

            int x = cellBounds.X + 4 + node.Level * IndentWidth;
            if (node.Nodes.Count > 0)
            {
                Rectangle box = new Rectangle(x, cellBounds.Y + (cellBounds.Height - GlyphSize) / 2, GlyphSize - 1, GlyphSize - 1);
                int midY = box.Y + box.Height / 2;
                graphics.FillRectangle(Brushes.White, box);
                graphics.DrawRectangle(Pens.Gray, box);
                graphics.DrawLine(Pens.Black, box.X + 2, midY, box.Right - 2, midY);
                if (!node.IsExpanded)
                {
                    int midX = box.X + box.Width / 2;
                    graphics.DrawLine(Pens.Black, midX, box.Y + 2, midX, box.Bottom - 2);
                }
            }
            x += GlyphSize + 4;

            bool selected = (cellState & DataGridViewElementStates.Selected) != 0;
            Rectangle textBounds = new Rectangle(x, cellBounds.Y, cellBounds.Right - x, cellBounds.Height - 1);
            if (textBounds.Width > 0 && (paintParts & DataGridViewPaintParts.ContentForeground) != 0)
            {
                TextRenderer.DrawText(graphics, System.Convert.ToString(formattedValue), cellStyle.Font, textBounds,
                    selected ? cellStyle.SelectionForeColor : cellStyle.ForeColor,
                    TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix);
            }
        }
    }
}

using System;
using Barcodes.Internal;
namespace Barcodes.Internal
{
    /// <summary>
    /// Holds a bit-packed module grid of rows by columns, together with the orientation it is drawn
    /// in.
    /// </summary>
    internal class DrawMatrix
    {
        private Barcodes.DataMatrix.Orientations orientation;
        private byte[] bits;
        private Int16 rows;
        private Int16 columns;
        /// <summary>
        /// Masks for the bits of a byte, most significant first, so bit n of a byte is tested with
        /// bitMasks[n].
        /// </summary>
        private static readonly byte[] bitMasks = new byte[]{128,64,32,16,8,4,2,1};
        public DrawMatrix()
        {
        }
        public Barcodes.DataMatrix.Orientations Orientation
        {
            get { return orientation; }
            set { orientation = value; }
        }
        /// <summary>
        /// Width and height in modules as drawn, after the orientation is applied.
        /// </summary>
        public int Width
        {
            get { return Turned ? rows : columns; }
        }
        public int Height
        {
            get { return Turned ? columns : rows; }
        }
        private bool Turned
        {
            get { return orientation == Barcodes.DataMatrix.Orientations.Degrees90 || orientation == Barcodes.DataMatrix.Orientations.Degrees270; }
        }
        /// <summary>
        /// Lays out the whole symbol: each data region gets its solid left and bottom finder
        /// edges, its alternating top and right timing edges, and inside them its share of the
        /// mapping matrix, whose modules take their bits from the codewords.
        /// </summary>
        public void Fill(SymbolSpec spec, CodewordList codewords)
        {
            rows = spec.Rows;
            columns = spec.Columns;
            bits = new byte[rows * ((columns + 7) / 8)];
            ModuleMatrix mapping = new ModuleMatrix(spec.MappingRows, spec.MappingColumns);
            int h = spec.RegionRows + 2, w = spec.RegionColumns + 2;
            for (int r = 0; r < rows; r++)
            {
                RowCursor cursor = new RowCursor(r, this);
                int y = r % h;
                for (int c = 0; c < columns; c++)
                {
                    int x = c % w;
                    bool dark;
                    if (x == 0 || y == h - 1)
                        dark = true;
                    else if (y == 0)
                        dark = (x % 2) == 0;
                    else if (x == w - 1)
                        dark = (y % 2) == 1;
                    else
                    {
                        int v = mapping[(r / h) * spec.RegionRows + y - 1][(c / w) * spec.RegionColumns + x - 1];
                        if (v < 10)
                            dark = v == 1;
                        else
                            dark = ((((ModuleCell)codewords[v / 10 - 1]).Value >> (8 - v % 10)) & 1) != 0;
                    }
                    cursor[c] = dark;
                }
            }
        }
        /// <summary>
        /// Draws the dark modules with the brush, turned by the orientation, with the upper left
        /// corner at (x, y) and m units per module. Runs of dark modules in a row are drawn as one
        /// rectangle.
        /// </summary>
        public void Draw(System.Drawing.Graphics g, System.Drawing.Brush brush, float x, float y, float m)
        {
            int width = Width, height = Height;
            for (int dy = 0; dy < height; dy++)
            {
                int start = -1;
                for (int dx = 0; dx <= width; dx++)
                {
                    bool dark = dx < width && IsDark(dx, dy);
                    if (dark && start < 0)
                        start = dx;
                    else if (!dark && start >= 0)
                    {
                        g.FillRectangle(brush, x + start * m, y + dy * m, (dx - start) * m, m);
                        start = -1;
                    }
                }
            }
        }
        /// <summary>
        /// Tells whether the module drawn at (dx, dy) is dark; a turn of 90 degrees is clockwise.
        /// </summary>
        private bool IsDark(int dx, int dy)
        {
            switch (orientation)
            {
                case Barcodes.DataMatrix.Orientations.Degrees90:
                    return new RowCursor(rows - 1 - dx, this)[dy];
                case Barcodes.DataMatrix.Orientations.Degrees180:
                    return new RowCursor(rows - 1 - dy, this)[columns - 1 - dx];
                case Barcodes.DataMatrix.Orientations.Degrees270:
                    return new RowCursor(dx, this)[columns - 1 - dy];
                default:
                    return new RowCursor(dy, this)[dx];
            }
        }
        /// <summary>
        /// Refers to a single row of its owning DrawMatrix by index. It keeps a reference to the
        /// owner and does not copy the row.
        /// </summary>
        internal class RowCursor
        {
            private DrawMatrix owner;
            private int rowIndex;
            public RowCursor(int rowIdx, DrawMatrix pDrawMatrix)
            {
                this.rowIndex = rowIdx;
                this.owner = pDrawMatrix;
            }
            public bool this[int col]
            {
                get
                {
                    return (owner.bits[rowIndex * ((owner.columns + 7) / 8) + col / 8] & bitMasks[col % 8]) != 0;
                }
                set
                {
                    int i = rowIndex * ((owner.columns + 7) / 8) + col / 8;
                    if (value)
                        owner.bits[i] |= bitMasks[col % 8];
                    else
                        owner.bits[i] &= (byte)~bitMasks[col % 8];
                }
            }
        }
    }
}

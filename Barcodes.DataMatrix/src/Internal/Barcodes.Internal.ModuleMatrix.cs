/*
 * Fills the mapping matrix by sweeping diagonals, up-right then down-left, placing one
 * eight-module shape per codeword plus corner shapes where the sweep meets them. Modules is a flat
 * row-major array reached through RowHandle, and init treats 0 as a free entry, so it needs a
 * zeroed matrix.
 */
using System;

namespace Barcodes.Internal
{
    /// <summary>
    /// ECC200 module placement: each entry of the mapping matrix gets 10 * codeword number
    /// (from 1) + bit number (1 is the most significant bit). 1 marks a fixed dark module of the
    /// unused lower right corner, 0 a light one.
    /// </summary>
    partial class ModuleMatrix
    {
        internal partial class RowHandle
        {
            public Int32 this[Int32 col]
            {
                // Row-major offset: with 10 columns, row 2 column 3 is entry 23.
                get { return matrix.Modules[rowIndex * matrix.Columns + col]; }
                set { matrix.Modules[rowIndex * matrix.Columns + col] = value; }
            }
        }

        public RowHandle this[Int32 row]
        {
            // Each access makes a new handle, but writes through it land in the shared Modules
            // array.
            get { return new RowHandle(row, this); }
        }

        private void init()
        {
            int nrow = Rows, ncol = Columns;
            int chr = 1, row = 4, col = 0;
            do
            {
                // Corner shapes are checked before each pair of diagonals, and chr++ keeps
                // codeword numbers in placement order.
                if (row == nrow && col == 0)
                    Corner(chr++, new int[] { nrow - 1, 0, nrow - 1, 1, nrow - 1, 2, 0, ncol - 2, 0, ncol - 1, 1, ncol - 1, 2, ncol - 1, 3, ncol - 1 });
                if (row == nrow - 2 && col == 0 && (ncol % 4) != 0)
                    Corner(chr++, new int[] { nrow - 3, 0, nrow - 2, 0, nrow - 1, 0, 0, ncol - 4, 0, ncol - 3, 0, ncol - 2, 0, ncol - 1, 1, ncol - 1 });
                if (row == nrow - 2 && col == 0 && (ncol % 8) == 4)
                    Corner(chr++, new int[] { nrow - 3, 0, nrow - 2, 0, nrow - 1, 0, 0, ncol - 2, 0, ncol - 1, 1, ncol - 1, 2, ncol - 1, 3, ncol - 1 });
                if (row == nrow + 4 && col == 2 && (ncol % 8) == 0)
                    Corner(chr++, new int[] { nrow - 1, 0, nrow - 1, ncol - 1, 0, ncol - 3, 0, ncol - 2, 0, ncol - 1, 1, ncol - 3, 1, ncol - 2, 1, ncol - 1 });
                do
                {
                    // A nonzero entry was already taken by an earlier shape, so it is skipped, as
                    // are positions off the matrix.
                    if (row < nrow && col >= 0 && this[row][col] == 0)
                        Utah(row, col, chr++);
                    row -= 2;
                    col += 2;
                } while (row >= 0 && col < ncol);
                // Moves from past the end of the up-right diagonal to the start of the next,
                // down-left one.
                row += 1;
                col += 3;
                do
                {
                    if (row >= 0 && col < ncol && this[row][col] == 0)
                        Utah(row, col, chr++);
                    row += 2;
                    col -= 2;
                } while (row < nrow && col >= 0);
                row += 3;
                col += 1;
            } while (row < nrow || col < ncol);

            // Only when the sweep left the last module free are the two fixed dark modules set.
            if (this[nrow - 1][ncol - 1] == 0)
            {
                this[nrow - 1][ncol - 1] = 1;
                this[nrow - 2][ncol - 2] = 1;
            }
        }

        private void Place(int row, int col, int chr, int bit)
        {
            // The row is wrapped first, so the column shift it causes can still be wrapped below.
            if (row < 0)
            {
                row += Rows;
                // With 10 rows the shift is 4 - 14 % 8 = -2, so (-1, 0) becomes (9, -2), then
                // wraps by column.
                col += 4 - ((Rows + 4) % 8);
            }
            if (col < 0)
            {
                col += Columns;
                row += 4 - ((Columns + 4) % 8);
            }
            // Codeword 3, bit 5 is stored as 35.
            this[row][col] = 10 * chr + bit;
        }

        private void Utah(int row, int col, int chr)
        {
            // The shape fills rows row-2 to row and columns col-2 to col, with bit 8 at (row,
            // col).
            Place(row - 2, col - 2, chr, 1);
            Place(row - 2, col - 1, chr, 2);
            Place(row - 1, col - 2, chr, 3);
            Place(row - 1, col - 1, chr, 4);
            Place(row - 1, col, chr, 5);
            Place(row, col - 2, chr, 6);
            Place(row, col - 1, chr, 7);
            Place(row, col, chr, 8);
        }

        /// <summary>
        /// Places the eight bits of one corner codeword at the given row and column pairs.
        /// </summary>
        private void Corner(int chr, int[] rc)
        {
            // Bit k (from 0) uses pair k of rc and is stored as bit k + 1.
            for (int bit = 0; bit < 8; bit++)
                Place(rc[2 * bit], rc[2 * bit + 1], chr, bit + 1);
        }
    }
}

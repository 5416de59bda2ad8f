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
        }
    }
}

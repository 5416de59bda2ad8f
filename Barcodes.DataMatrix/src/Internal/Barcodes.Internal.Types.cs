/*
 * Internal data types behind the Data Matrix encoder: codeword cells and lists, the module grid,
 * the table of symbol sizes, and the constructor and fields of a Galois field helper.
 * SymbolSpecTable lists square sizes in ascending order, then rectangular ones, and ends with an
 * fAuto entry whose numbers are all zero. ModuleMatrix and GaloisField are partial classes whose
 * constructors allocate or declare storage first and then call their setup methods.
 */
using System;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using System.Collections;
using Microsoft.Win32;

namespace Barcodes.Internal
{
    /// <summary>
    /// One placed codeword. IsDataCodeword marks whether it carries data or error correction.
    /// </summary>
    class ModuleCell
    {
        public Byte Value;
        public bool IsDataCodeword;

        public ModuleCell(Byte codeword, bool isDataCodeword)
        {
            Value = codeword;
            IsDataCodeword = isDataCodeword;
        }
    };

    /// <summary>
    /// An untyped ArrayList with a starting capacity. Items come back as object and have to be cast
    /// by the reader.
    /// </summary>
    class CodewordList : ArrayList
    {
        public CodewordList (int cap) : base(cap) 
        {}
    };

    partial class ModuleMatrix
    {
        public Int16 Rows;
        public Int16 Columns;
        /// <summary>
        /// One flat array of Rows times Columns entries; for example, a 10x10 matrix holds 100
        /// ints.
        /// </summary>
        public Int32 [] Modules;
        
        internal partial class RowHandle
        {
            /// <summary>
            /// The handle keeps only a row number and the matrix it refers to; it copies no module
            /// data.
            /// </summary>
            private Int32 rowIndex;
            private ModuleMatrix matrix;

            public RowHandle(Int32 rowIndex, ModuleMatrix matrix)
            {
                this.rowIndex = rowIndex;
                this.matrix = matrix;
            }
        };


        public ModuleMatrix(Int16 r, Int16 c)
        {
            Rows = r;
            Columns = c;
            // The Int16 values are widened to int before multiplying, so even 144 * 144 = 20736
            // fits. init runs after the array exists.
            Modules = new Int32[r * c];

            init();
        }
    };
}

namespace Barcodes.Internal
{
    /// <summary>
    /// Describes one symbol size. MappingRows and MappingColumns are Rows and Columns minus two
    /// modules per region: Size32x32 has 28 / 14 = 2 regions per side, and 32 - 2 * 2 = 28.
    /// </summary>
    class SymbolSpec
    {
        public Barcodes.DataMatrix.PreferredFormats Format;
        public Int16 Rows;						/* Number of rows */
        public Int16 Columns;					/* Number of columns */
        public Int16 MappingRows;				/* Number of mapping matrix rows */
        public Int16 MappingColumns;			/* Number of mapping matrix cols */
        /// <summary>
        /// DataCount plus ErrorCount codewords at 8 bits each fill the mapping area. Size10x10
        /// gives (3 + 5) * 8 = 64 = 8 * 8, while Size12x12 gives 96 of its 100 mapping modules,
        /// leaving 4 over.
        /// </summary>
        public Int16 DataCount;					/* Number of data codewords */
        public Int16 ErrorCount;				/* Number of error codewords */
        public Int16 RegionRows;				/* Number of rows per region */
        public Int16 RegionColumns;				/* Number of cols per region */
        /// <summary>
        /// The number of blocks the codewords are spread across. Size144x144, for example, divides
        /// its 1558 data and 620 error codewords among 10 blocks.
        /// </summary>
        public Int16 InterleavedBlocks;			/* Number of interleaved data blocks */

        /// <summary>
        /// Leaves every count at zero and Format at its default value.
        /// </summary>
        public SymbolSpec()
        {
        }

        public SymbolSpec(Barcodes.DataMatrix.PreferredFormats _format, Int16 _nrow, Int16 _ncol, Int16 _nrowMapping, Int16 _ncolMapping, Int16 _dataCount, Int16 _errCount, Int16 _regionRows, Int16 _regionCols, Int16 _interlBlocks)
        {
            Format				= _format;
            Rows				= _nrow;
            Columns				= _ncol;
            MappingRows			= _nrowMapping;
            MappingColumns		= _ncolMapping;
            DataCount			= _dataCount;
            ErrorCount			= _errCount;
            RegionRows			= _regionRows;
            RegionColumns		= _regionCols;
            InterleavedBlocks	= _interlBlocks;
        }
    }

    sealed class SymbolSpecTable
    {
        /// <summary>
        /// The private constructor blocks instances, so the table is reached only through the
        /// static Specs array.
        /// </summary>
        private SymbolSpecTable()
        {
        }

        /// <summary>
        /// Lookup table from each PreferredFormats value to its dimensions and codeword counts.
        /// Entries are compared by Format, not by array position.
        /// </summary>
        static readonly public SymbolSpec []Specs = new SymbolSpec[]
        {
            //format			rows	cols	mapping rows	mapping cols	data		error		region rows	region cols	blocks
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size10x10,  10,     10,     8,              8,              3,          5,			8,			8,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size12x12,  12,     12,     10,         	10,             5,	        7,			10,			10,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size14x14,  14,     14,     12,             12,             8,	        10,			12,			12,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size16x16,  16,     16,     14,             14,             12,	        12,			14,			14,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size18x18,  18,     18,     16,             16,             18,	        14,			16,			16,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size20x20,  20,     20,     18,             18,             22,	        18,			18,			18,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size22x22,  22,     22,     20,             20,             30,	        20,			20,			20,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size24x24,  24,     24,     22,             22,             36,	        24,			22,			22,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size26x26,  26,     26,     24,             24,             44,	        28,			24,			24,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size32x32,  32,     32,     28,             28,             62,	        36,			14,			14,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size36x36,  36,     36,     32,             32,             86,	        42,			16,			16,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size40x40,  40,     40,     36,             36,             114,        48,			18,			18,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size44x44,  44,     44,     40,             40,             144,        56,			20,			20,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size48x48,  48,     48,     44,             44,             174,        68,			22,			22,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size52x52,  52,     52,     48,             48,             204,        84,			24,			24,			2 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size64x64,  64,     64,     56,             56,             280,        112,		14,			14,			2 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size72x72,  72,     72,     64,             64,             368,        144,		16,			16,			4 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size80x80,  80,     80,     72,             72,             456,        192,		18,			18,			4 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size88x88,  88,     88,     80,             80,             576,        224,		20,			20,			4 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size96x96,  96,     96,     88,             88,             696,        272,		22,			22,			4 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size104x104,104,    104,    96,             96,             816,        336,		24,			24,			6 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size120x120,120,    120,    108,            108,            1050,       408,		18,			18,			6 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size132x132,132,    132,    120,            120,            1304,       496,		20,			20,			8 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size144x144,144,    144,    132,            132,            1558,       620,		22,			22,			10 ),

            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size8x18,   8,      18,     6,              16,             5,	        7,			6,			16,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size8x32,   8,      32,     6,              28,             10,         11,			6,			14,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size12x26,  12,     26,     10,             24,             16,         14,			10,			24,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size12x36,  12,     36,     10,             32,             22,         18,			10,			16,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size16x36,  16,     36,     14,             32,             32,         24,			14,			16,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.Size16x48,  16,     48,     14,             44,             49,         28,			14,			22,			1 ),
            new SymbolSpec(Barcodes.DataMatrix.PreferredFormats.fAuto,       0,      0,      0,              0,              0,          0,			0,			0,			0 )

            };
    }

    class CodewordBuffer : ArrayList 
    {
        /// <summary>
        /// Same shape as CodewordList: an untyped ArrayList created with a starting capacity.
        /// </summary>
        public CodewordBuffer (int cap) : base(cap) {}
    };
}

namespace Barcodes.Internal
{	
    partial class GaloisField
    {      
        public GaloisField(UInt16 npar)
        {
            // Field initializers run before this body, so the arrays below already exist when
            // InitTables runs. InitGenerator is called after InitTables.
            InitTables(npar);
            InitGenerator();
        }

        /// <summary>
        /// The value 4 applies until something assigns it.
        /// </summary>
        private UInt16 m_NumCorrCodewords = 4;
        /// <summary>
        /// Eight bits per symbol gives a field of 2^8 = 256 elements, which matches the 256 entries
        /// in log.
        /// </summary>
        private UInt16 symbolBits = 8;
        private int[] generator = new int[280];
        private int[] antilog = new int[512];
        private int[] log = new int[256];
        private int[] generatorLog = new int[140];
    }
}

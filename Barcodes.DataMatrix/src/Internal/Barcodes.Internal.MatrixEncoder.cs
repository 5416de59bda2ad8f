using System;
using System.Drawing;
using System.Drawing.Imaging;
using Barcodes.DataMatrix;

namespace Barcodes.Internal
{
    /// <summary>
    /// Holds every setting of the DataMatrixControl, encodes DataToEncode as an ECC200 symbol and
    /// draws it.
    /// </summary>
    internal class MatrixEncoder
    {
        public string DataToEncode { get { return m_data; } set { m_data = value; Encode(); } }
        public PreferredFormats PreferredFormat { get { return m_pref; } set { m_pref = value; Encode(); } }
        public EncodingModes EncodingMode { get { return m_mode; } set { m_mode = value; Encode(); } }
        public bool StructuredAppend { get { return m_sa; } set { m_sa = value; Encode(); } }
        public int StructuredAppendPos { get { return m_saPos; } set { m_saPos = value; Encode(); } }
        public int StructuredAppendTotal { get { return m_saTotal; } set { m_saTotal = value; Encode(); } }
        public int StructuredAppendID { get { return m_saID; } set { m_saID = value; Encode(); } }
        public bool FreezeEncode { get { return m_freeze; } set { m_freeze = value; Encode(); } }

        public Orientations Orientation = Orientations.Degrees0;
        public bool Transparent = false;
        public bool QuietZone = true;
        public int QuietZoneSize = 1;
        public HorizontalAlignment AlignH = HorizontalAlignment.hCenter;
        public VerticalAlignment AlignV = VerticalAlignment.vCenter;
        public Color BackColor = Color.White;
        public Color ForeColor = Color.Black;
        public int JPEGQuality = 100;

        public bool IsDataToEncodeOk { get { return m_error != ErrorCodes.EC_INVALIDDATATOENCODE; } }
        public bool IsMatrixSizeOk { get { return m_error != ErrorCodes.EC_CANTFINDAUTOMATRIX && m_error != ErrorCodes.EC_DATACANTBEPLACED; } }
        public PreferredFormats MatrixFormat { get { return m_format; } }

        private string m_data = "";
        private PreferredFormats m_pref = PreferredFormats.fAuto;
        private EncodingModes m_mode = EncodingModes.eAuto;
        private bool m_sa = false;
        private int m_saPos = 1;
        private int m_saTotal = 2;
        private int m_saID = 1;
        private bool m_freeze = false;
        private ErrorCodes m_error = ErrorCodes.EC_INVALIDDATATOENCODE;
        private PreferredFormats m_format = PreferredFormats.fAuto;

        public MatrixEncoder()
        {
            Encode();
        }

        private DrawMatrix m_matrix;

        /// <summary>
        /// Encodes the current settings unless FreezeEncode is set. The outcome is kept in
        /// m_error, the format in use in m_format and the symbol in m_matrix.
        /// </summary>
        private void Encode()
        {
            if (m_freeze)
                return;
            m_matrix = null;
            m_format = m_pref;
            m_error = Build();
        }

        private ErrorCodes Build()
        {
            byte[] data = ParseData(m_data);
            if (data == null || data.Length == 0)
                return ErrorCodes.EC_INVALIDDATATOENCODE;

            CodewordBuffer header = new CodewordBuffer(4);
            if (m_sa)
            {
                if (m_saPos < 1 || m_saTotal < 2 || m_saTotal > 16 || m_saPos > m_saTotal || m_saID < 1 || m_saID > 254 * 254)
                    return ErrorCodes.EC_INVALIDDATATOENCODE;
                header.Add((byte)233);
                header.Add((byte)(((m_saPos - 1) << 4) | (17 - m_saTotal)));
                header.Add((byte)((m_saID - 1) / 254 + 1));
                header.Add((byte)((m_saID - 1) % 254 + 1));
            }

            EncodingModes[] modes = (m_mode == EncodingModes.eAuto)
                ? new EncodingModes[] { EncodingModes.Ascii, EncodingModes.C40, EncodingModes.eTEXT, EncodingModes.eANSIX12, EncodingModes.eEDIFACT, EncodingModes.eBASE256 }
                : new EncodingModes[] { m_mode };

            for (int i = 0; SymbolSpecTable.Specs[i].Rows != 0; i++)
            {
                SymbolSpec spec = SymbolSpecTable.Specs[i];
                if (m_pref != PreferredFormats.fAuto && spec.Format != m_pref)
                    continue;
                CodewordBuffer best = null;
                foreach (EncodingModes mode in modes)
                {
                    CodewordBuffer buf = new CodewordBuffer(spec.DataCount);
                    buf.AddRange(header);
                    if (!EncodeMode(mode, data, buf, spec.DataCount))
                    {
                        if (modes.Length == 1)
                            return ErrorCodes.EC_INVALIDDATATOENCODE;
                        continue;
                    }
                    if (buf.Count <= spec.DataCount && (best == null || buf.Count < best.Count))
                        best = buf;
                }
                if (best != null)
                {
                    m_format = spec.Format;
                    m_matrix = Finish(spec, best);
                    return ErrorCodes.EC_OK;
                }
            }
            return (m_pref == PreferredFormats.fAuto) ? ErrorCodes.EC_CANTFINDAUTOMATRIX : ErrorCodes.EC_DATACANTBEPLACED;
        }

        /// <summary>
        /// "~x" followed by two hex digits is that byte; every other character is its Latin-1
        /// byte. Returns null for characters above 255.
        /// </summary>
        private static byte[] ParseData(string s)
        {
            if (s == null)
                return null;
            byte[] data = new byte[s.Length];
            int n = 0;
            for (int i = 0; i < s.Length; i++)
            {
                int v;
                if (s[i] == '~' && i + 3 < s.Length && s[i + 1] == 'x' && IsHex(s[i + 2]) && IsHex(s[i + 3]))
                {
                    data[n++] = Convert.ToByte(s.Substring(i + 2, 2), 16);
                    i += 3;
                    continue;
                }
                v = s[i];
                if (v > 255)
                    return null;
                data[n++] = (byte)v;
            }
            byte[] result = new byte[n];
            Array.Copy(data, result, n);
            return result;
        }

        private static bool IsHex(char c)
        {
            return (c >= '0' && c <= '9') || (c >= 'a' && c <= 'f') || (c >= 'A' && c <= 'F');
        }

        /// <summary>
        /// Appends the data in the given mode to buf, which may already hold a header. cap is the
        /// symbol's data capacity; it decides how the data ends. Returns false when the mode cannot
        /// hold a character of the data.
        /// </summary>
        private static bool EncodeMode(EncodingModes mode, byte[] data, CodewordBuffer buf, int cap)
        {
            switch (mode)
            {
                case EncodingModes.C40:
                case EncodingModes.eTEXT:
                case EncodingModes.eANSIX12:
                    return EncodeTriples(mode, data, buf, cap);
                case EncodingModes.eEDIFACT:
                    return EncodeEdifact(data, buf, cap);
                case EncodingModes.eBASE256:
                    EncodeBase256(data, buf);
                    return true;
                default:
                    EncodeAscii(data, 0, data.Length, buf);
                    return true;
            }
        }

        private static bool IsDigit(byte b)
        {
            return b >= '0' && b <= '9';
        }

        private static void EncodeAscii(byte[] data, int from, int to, CodewordBuffer buf)
        {
            for (int i = from; i < to; i++)
            {
                byte b = data[i];
                if (IsDigit(b) && i + 1 < to && IsDigit(data[i + 1]))
                {
                    buf.Add((byte)(130 + (b - '0') * 10 + (data[i + 1] - '0')));
                    i++;
                }
                else if (b >= 128)
                {
                    buf.Add((byte)235);
                    buf.Add((byte)(b - 127));
                }
                else
                    buf.Add((byte)(b + 1));
            }
        }

        /// <summary>
        /// The C40, TEXT or X12 values of one byte, or null when X12 has none.
        /// </summary>
        private static int[] TripleValues(EncodingModes mode, byte b)
        {
            if (mode == EncodingModes.eANSIX12)
            {
                if (b == 13) return new int[] { 0 };
                if (b == '*') return new int[] { 1 };
                if (b == '>') return new int[] { 2 };
                if (b == ' ') return new int[] { 3 };
                if (IsDigit(b)) return new int[] { b - '0' + 4 };
                if (b >= 'A' && b <= 'Z') return new int[] { b - 'A' + 14 };
                return null;
            }
            if (b >= 128)
            {
                int[] low = TripleValues(mode, (byte)(b - 128));
                int[] v = new int[low.Length + 2];
                v[0] = 1;
                v[1] = 30;
                low.CopyTo(v, 2);
                return v;
            }
            bool text = mode == EncodingModes.eTEXT;
            if (b == ' ') return new int[] { 3 };
            if (IsDigit(b)) return new int[] { b - '0' + 4 };
            if (!text && b >= 'A' && b <= 'Z') return new int[] { b - 'A' + 14 };
            if (text && b >= 'a' && b <= 'z') return new int[] { b - 'a' + 14 };
            if (b < 32) return new int[] { 0, b };
            if (b <= 47) return new int[] { 1, b - 33 };
            if (b >= 58 && b <= 64) return new int[] { 1, b - 58 + 15 };
            if (b >= 91 && b <= 95) return new int[] { 1, b - 91 + 22 };
            if (text && b >= 'A' && b <= 'Z') return new int[] { 2, b - 64 };
            return new int[] { 2, b - 96 };
        }

        /// <summary>
        /// C40, TEXT and X12 pack three values in two codewords. Trailing characters that leave a
        /// single value over (X12: any value over) go in ASCII after an unlatch; two values over
        /// are completed with a Shift 1.
        /// </summary>
        private static bool EncodeTriples(EncodingModes mode, byte[] data, CodewordBuffer buf, int cap)
        {
            System.Collections.Generic.List<int> values = new System.Collections.Generic.List<int>();
            int[] counts = new int[data.Length];
            for (int i = 0; i < data.Length; i++)
            {
                int[] v = TripleValues(mode, data[i]);
                if (v == null)
                    return false;
                values.AddRange(v);
                counts[i] = v.Length;
            }
            int used = data.Length, total = values.Count;
            while (used > 0 && (total % 3 == 1 || (mode == EncodingModes.eANSIX12 && total % 3 != 0)))
                total -= counts[--used];
            if (used > 0)
            {
                buf.Add((byte)(mode == EncodingModes.C40 ? 230 : mode == EncodingModes.eTEXT ? 239 : 238));
                if (total % 3 == 2)
                    values.Insert(total++, 0);
                for (int i = 0; i < total; i += 3)
                {
                    int v = 1600 * values[i] + 40 * values[i + 1] + values[i + 2] + 1;
                    buf.Add((byte)(v / 256));
                    buf.Add((byte)(v % 256));
                }
                // With a single codeword left, a reader takes it as ASCII without an unlatch.
                if (used < data.Length || cap - buf.Count >= 2)
                    buf.Add((byte)254);
            }
            EncodeAscii(data, used, data.Length, buf);
            return true;
        }

        /// <summary>
        /// EDIFACT packs four 6-bit values in three codewords and ends with the unlatch value 31.
        /// Where a group would start with two or fewer codewords left in the symbol, readers take
        /// those as ASCII, so the rest goes there in ASCII.
        /// </summary>
        private static bool EncodeEdifact(byte[] data, CodewordBuffer buf, int cap)
        {
            foreach (byte b in data)
                if (b < 32 || b > 94)
                    return false;
            buf.Add((byte)240);
            int i = 0;
            while (true)
            {
                if (cap - buf.Count <= 2)
                {
                    EncodeAscii(data, i, data.Length, buf);
                    return true;
                }
                int n = Math.Min(4, data.Length - i);
                int[] v = new int[4];
                for (int k = 0; k < n; k++)
                    v[k] = data[i + k] & 0x3F;
                if (n < 4)
                    v[n] = 31;
                int bytes = (n == 4) ? 3 : ((n + 1) * 6 + 7) / 8;
                int packed = (v[0] << 18) | (v[1] << 12) | (v[2] << 6) | v[3];
                for (int k = 0; k < bytes; k++)
                    buf.Add((byte)(packed >> (16 - 8 * k)));
                i += n;
                if (n < 4)
                    return true;
            }
        }

        /// <summary>
        /// BASE256: latch, a length field of one or two codewords, the bytes; all after the latch
        /// randomised by the 255-state algorithm on their position in the symbol.
        /// </summary>
        private static void EncodeBase256(byte[] data, CodewordBuffer buf)
        {
            buf.Add((byte)231);
            int n = data.Length;
            if (n <= 249)
                AddRandomized255(buf, n);
            else
            {
                AddRandomized255(buf, n / 250 + 249);
                AddRandomized255(buf, n % 250);
            }
            foreach (byte b in data)
                AddRandomized255(buf, b);
        }

        private static void AddRandomized255(CodewordBuffer buf, int v)
        {
            int pos = buf.Count + 1;
            buf.Add((byte)((v + (149 * pos) % 255 + 1) % 256));
        }

        /// <summary>
        /// Pads the data codewords (129, then 253-state randomised pads), adds the Reed-Solomon
        /// codewords of each interleaved block and lays out the symbol. Data codeword i belongs to
        /// block i mod blocks.
        /// </summary>
        private DrawMatrix Finish(SymbolSpec spec, CodewordBuffer buf)
        {
            int cap = spec.DataCount;
            if (buf.Count < cap)
                buf.Add((byte)129);
            while (buf.Count < cap)
            {
                int v = 129 + (149 * (buf.Count + 1)) % 253 + 1;
                buf.Add((byte)(v > 254 ? v - 254 : v));
            }

            int blocks = spec.InterleavedBlocks;
            int eccPerBlock = spec.ErrorCount / blocks;
            GaloisField gf = new GaloisField((UInt16)eccPerBlock);
            ModuleCell[] cells = new ModuleCell[cap + spec.ErrorCount];
            for (int i = 0; i < cap; i++)
                cells[i] = new ModuleCell((byte)buf[i], true);
            for (int b = 0; b < blocks; b++)
            {
                byte[] block = new byte[(cap - b + blocks - 1) / blocks];
                for (int i = 0; i < block.Length; i++)
                    block[i] = (byte)buf[b + i * blocks];
                byte[] ecc = gf.Encode(block);
                // The whole stream is dealt round the blocks, so the error codewords of block b
                // sit where position mod blocks is b. Only 144x144 (1558 data codewords in 10
                // blocks) does not start them at block 0.
                int first = cap + ((b - cap) % blocks + blocks) % blocks;
                for (int j = 0; j < eccPerBlock; j++)
                    cells[first + j * blocks] = new ModuleCell(ecc[j], false);
            }
            CodewordList list = new CodewordList(cells.Length);
            list.AddRange(cells);

            DrawMatrix matrix = new DrawMatrix();
            matrix.Fill(spec, list);
            return matrix;
        }

        public void DrawMatrix(Graphics g, RectangleF rc, bool bScreen)
        {
            Render(g, rc, bScreen);
        }

        /// <summary>
        /// Fills rc with BackColor unless Transparent and, when the data is encoded, draws the
        /// symbol with its quiet zone as large as fits, aligned by AlignH and AlignV. bScreen asks
        /// for a whole number of pixels per module.
        /// </summary>
        private ErrorCodes Render(Graphics g, RectangleF rc, bool bScreen)
        {
            if (!Transparent)
                using (SolidBrush back = new SolidBrush(BackColor))
                    g.FillRectangle(back, rc);
            if (m_error != ErrorCodes.EC_OK)
                return m_error;

            m_matrix.Orientation = Orientation;
            int qz = QuietZone ? Math.Max(QuietZoneSize, 0) : 0;
            int w = m_matrix.Width + 2 * qz, h = m_matrix.Height + 2 * qz;
            float m = Math.Min(rc.Width / w, rc.Height / h);
            if (bScreen)
                m = (float)Math.Floor(m);
            if (m <= 0)
                return ErrorCodes.EC_INVALIDSIZE;

            float x = rc.X + qz * m, y = rc.Y + qz * m;
            if (AlignH == HorizontalAlignment.hCenter)
                x += (rc.Width - w * m) / 2;
            else if (AlignH == HorizontalAlignment.hRight)
                x += rc.Width - w * m;
            if (AlignV == VerticalAlignment.vCenter)
                y += (rc.Height - h * m) / 2;
            else if (AlignV == VerticalAlignment.vBottom)
                y += rc.Height - h * m;
            if (bScreen)
            {
                x = (float)Math.Floor(x);
                y = (float)Math.Floor(y);
            }
            using (SolidBrush fore = new SolidBrush(ForeColor))
                m_matrix.Draw(g, fore, x, y, m);
            return ErrorCodes.EC_OK;
        }

        private static double ToInches(double v, Dimensions dm, double res)
        {
            switch (dm)
            {
                case Dimensions.dmMils: return v / 1000;
                case Dimensions.Millimeters: return v / 25.4;
                case Dimensions.dmPixels: return v / res;
                default: return v;
            }
        }

        private static double FromInches(double v, Dimensions dm, double res)
        {
            switch (dm)
            {
                case Dimensions.dmMils: return v * 1000;
                case Dimensions.Millimeters: return v * 25.4;
                case Dimensions.dmPixels: return v * res;
                default: return v;
            }
        }

        /// <summary>
        /// Writes an image of cx by cy (in dm at lRes dots per inch); the encoder is the system's
        /// one for the file's extension, and JPEG files use JPEGQuality.
        /// </summary>
        public ErrorCodes SaveToImageFile(double cx, double cy, string sFileName, int lRes, Dimensions dm)
        {
            if (cx <= 0 || cy <= 0 || lRes <= 0 || string.IsNullOrEmpty(sFileName))
                return ErrorCodes.EC_INVALIDARG;
            if (m_error != ErrorCodes.EC_OK)
                return m_error;
            string ext = "*" + System.IO.Path.GetExtension(sFileName).ToUpperInvariant();
            ImageCodecInfo codec = null;
            foreach (ImageCodecInfo c in ImageCodecInfo.GetImageEncoders())
                if (ext.Length > 1 && Array.IndexOf(c.FilenameExtension.ToUpperInvariant().Split(';'), ext) >= 0)
                    codec = c;
            if (codec == null)
                return ErrorCodes.EC_INVALIDARG;
            int w = (int)Math.Round(ToInches(cx, dm, lRes) * lRes), h = (int)Math.Round(ToInches(cy, dm, lRes) * lRes);
            if (w < 1 || h < 1)
                return ErrorCodes.EC_INVALIDSIZE;
            try
            {
                using (Bitmap bmp = new Bitmap(w, h))
                {
                    bmp.SetResolution(lRes, lRes);
                    ErrorCodes ec;
                    using (Graphics g = Graphics.FromImage(bmp))
                        ec = Render(g, new RectangleF(0, 0, w, h), true);
                    if (ec != ErrorCodes.EC_OK)
                        return ec;
                    EncoderParameters ep = null;
                    if (codec.FormatID == ImageFormat.Jpeg.Guid)
                    {
                        ep = new EncoderParameters(1);
                        ep.Param[0] = new EncoderParameter(System.Drawing.Imaging.Encoder.Quality, (long)JPEGQuality);
                    }
                    bmp.Save(sFileName, codec, ep);
                }
            }
            catch (Exception)
            {
                return ErrorCodes.EC_FAIL;
            }
            return ErrorCodes.EC_OK;
        }

        public ErrorCodes CopyToClipboard(int cx, int cy)
        {
            if (cx < 1 || cy < 1)
                return ErrorCodes.EC_INVALIDARG;
            if (m_error != ErrorCodes.EC_OK)
                return m_error;
            try
            {
                // The bitmap is not disposed: Mono's clipboard reads it only when another
                // program asks for it.
                Bitmap bmp = new Bitmap(cx, cy);
                ErrorCodes ec;
                using (Graphics g = Graphics.FromImage(bmp))
                    ec = Render(g, new RectangleF(0, 0, cx, cy), true);
                if (ec != ErrorCodes.EC_OK)
                    return ec;
                System.Windows.Forms.Clipboard.SetImage(bmp);
            }
            catch (Exception)
            {
                return ErrorCodes.EC_FAIL;
            }
            return ErrorCodes.EC_OK;
        }

        public ErrorCodes DrawMatrixToSize(double x, double y, double cx, double cy, Dimensions dm, IntPtr hDC)
        {
            if (hDC == IntPtr.Zero)
                return ErrorCodes.EC_INVALIDARG;
            try
            {
                using (Graphics g = Graphics.FromHdc(hDC))
                    return DrawMatrixToSize(x, y, cx, cy, dm, g);
            }
            catch (Exception)
            {
                return ErrorCodes.EC_FAIL;
            }
        }

        /// <summary>
        /// Draws the symbol in the rectangle given in dm, measured in the Graphics' own pixels.
        /// A rectangle in pixels gets whole pixels per module.
        /// </summary>
        public ErrorCodes DrawMatrixToSize(double x, double y, double cx, double cy, Dimensions dm, Graphics gr)
        {
            if (gr == null || cx <= 0 || cy <= 0)
                return ErrorCodes.EC_INVALIDARG;
            GraphicsUnit unit = gr.PageUnit;
            float scale = gr.PageScale;
            gr.PageUnit = GraphicsUnit.Pixel;
            gr.PageScale = 1;
            try
            {
                RectangleF rc = new RectangleF((float)(ToInches(x, dm, gr.DpiX) * gr.DpiX), (float)(ToInches(y, dm, gr.DpiY) * gr.DpiY),
                    (float)(ToInches(cx, dm, gr.DpiX) * gr.DpiX), (float)(ToInches(cy, dm, gr.DpiY) * gr.DpiY));
                return Render(gr, rc, dm == Dimensions.dmPixels);
            }
            finally
            {
                gr.PageUnit = unit;
                gr.PageScale = scale;
            }
        }

        /// <summary>
        /// The symbol's width and height, quiet zone included when QuietZone is set, for a module
        /// of lModule in dmIn, given in dmOut at xRes and yRes dots per inch.
        /// </summary>
        public ErrorCodes GetMatrixSize(double lModule, int xRes, int yRes, Dimensions dmIn, Dimensions dmOut, out double width, out double height)
        {
            width = height = 0;
            if (lModule <= 0 || xRes <= 0 || yRes <= 0)
                return ErrorCodes.EC_INVALIDARG;
            if (m_error != ErrorCodes.EC_OK)
                return m_error;
            m_matrix.Orientation = Orientation;
            int qz = QuietZone ? Math.Max(QuietZoneSize, 0) : 0;
            width = FromInches(ToInches(lModule, dmIn, xRes) * (m_matrix.Width + 2 * qz), dmOut, xRes);
            height = FromInches(ToInches(lModule, dmIn, yRes) * (m_matrix.Height + 2 * qz), dmOut, yRes);
            return ErrorCodes.EC_OK;
        }
    }
}

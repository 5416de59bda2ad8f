/*
 * Turns the control's settings into a PDF417 symbol and draws it. Encode is the only way to
 * encoding: it builds a key from the settings that shape the symbol and calls Build only when that
 * key changed and FreezeEncode is off, keeping the result in matrix and status. Build unescapes
 * the data, checks each setting, fills the ZXing.Net hints and, when rows are fixed, widens the
 * columns until the data fits. Draw calls Encode, fits the largest whole-pixel module into a
 * rectangle and fills the dark runs, turned by Orientation. Painting, saving, copying and sizing
 * all go through Encode, and failures come back as ErrorCodes rather than exceptions.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using System.Text;
using System.Windows.Forms;
using ZXing;
using ZXing.Common;
using ZX = ZXing.PDF417.Internal;

namespace Barcodes.PDF417
{
	/// <summary>
	/// Holds the settings of a PDF417Control, has ZXing.Net encode them and draws the symbol.
	/// The fields follow the order of the control's properties.
	/// </summary>
	internal class SymbolRenderer
	{
		internal string DataToEncode = "";
		internal CompactionModes CompactionMode;
		internal ErrorCorrectionLevels ErrorCorrectionLevel = ErrorCorrectionLevels.eclAuto;
		/// <summary>
		/// 0 leaves the count free; otherwise Build accepts 1 to 30 columns and 3 to 90 rows, with
		/// columns times rows at most 928.
		/// </summary>
		internal int DataColumns;
		internal int DataRows;
		internal bool CompactPDF;
		internal bool QuietZone = true;
		/// <summary>
		/// Height of one symbol row in module widths; RowHeight rounds it per module width, so 3
		/// with 4-pixel modules gives 12-pixel rows.
		/// </summary>
		internal double Y2XRatio = 3;
		internal Orientations Orientation;
		internal bool Transparent;
		internal Color BackColor = Color.White;
		internal Color ForeColor = Color.Black;
		internal HorizontalAlignment AlignH;
		internal VerticalAlignment AlignV;
		internal bool MacroPDF;
		/// <summary>
		/// The Macro fields are only checked and given to the writer while MacroPDF is set;
		/// otherwise their values are ignored.
		/// </summary>
		internal int MacroPDFSegmentCount = 1;
		internal int MacroPDFSegmentIdx;
		internal string MacroPDFFileID = "";
		internal string MacroPDFFileName = "";
		internal string MacroPDFTimeStamp = "";
		internal string MacroPDFSender = "";
		internal string MacroPDFAddressee = "";
		internal int MacroPDFFileSize = -1;
		internal int MacroPDFChecksum = -1;
		/// <summary>
		/// Used only when SaveToImageFile writes a JPEG.
		/// </summary>
		internal int JPEGQuality = 100;
		/// <summary>
		/// Backs FreezeEncode; while true, Encode returns the last status without looking at the
		/// settings.
		/// </summary>
		private bool frozen;

		/// <summary>
		/// Setting it encodes the settings of that moment, and that symbol stands until it is
		/// lifted.
		/// </summary>
		internal bool FreezeEncode
		{
			get { return frozen; }
			// Encode runs before frozen is set, so it still rebuilds from the current settings;
			// setting frozen first would make it return at once with an older symbol. Setting
			// false only lifts the freeze, and the next Draw or GetPDF417Size encodes again.
			set { if (value) Encode(); frozen = value; }
		}

		/// <summary>
		/// The last encoded symbol: one cell per module, one row per symbol row. Null whenever
		/// status is not EC_OK.
		/// </summary>
		private BitMatrix matrix;
		/// <summary>
		/// Starts as EC_FAIL with a null key, and the joined key is never null, so the first Encode
		/// always builds.
		/// </summary>
		private ErrorCodes status = ErrorCodes.EC_FAIL;
		private string encodedKey;

		/// <summary>
		/// Encodes again when a setting that shapes the symbol changed since the last encoding.
		/// While FreezeEncode is set the result of the moment it was set stands.
		/// </summary>
		private ErrorCodes Encode()
		{
			// Only settings that change the matrix go into the key; colours, orientation, quiet
			// zone, row ratio and alignment are applied by Draw on every call, so changing them
			// needs no new encoding.
			string key = string.Join("\u0001", new object[] { DataToEncode, CompactionMode, ErrorCorrectionLevel, DataColumns, DataRows, CompactPDF, MacroPDF, MacroPDFSegmentCount, MacroPDFSegmentIdx, MacroPDFFileID, MacroPDFFileName, MacroPDFTimeStamp, MacroPDFSender, MacroPDFAddressee, MacroPDFFileSize, MacroPDFChecksum });
			if (FreezeEncode || key == encodedKey)
				return status;
			encodedKey = key;
			matrix = null;
			status = Build(out matrix);
			// Build can return a failure after the writer already gave a matrix, as when only its
			// second encode call throws; matrix is still cleared then.
			if (status != ErrorCodes.EC_OK)
				matrix = null;
			return status;
		}

		/// <summary>
		/// True for null or empty text and for text made only of tab, LF, CR and the printable
		/// ASCII characters from space to '~'.
		/// </summary>
		private static bool IsText(string s)
		{
			foreach (char ch in s ?? "")
				if (ch != '\t' && ch != '\n' && ch != '\r' && (ch < ' ' || ch > '~'))
					return false;
			return true;
		}

		private ErrorCodes Build(out BitMatrix m)
		{
			m = null;
			// "~x" and two hex digits is that byte; every other character is its Latin-1 byte.
			StringBuilder data = new StringBuilder();
			string s = DataToEncode ?? "";
			for (int i = 0; i < s.Length; i++)
			{
				// Both hex digits must lie inside the string, so "A~x41B" becomes "AAB" while a
				// trailing "~x4" or a "~xZZ" stays as literal characters.
				if (s[i] == '~' && i + 3 < s.Length && s[i + 1] == 'x' && Uri.IsHexDigit(s[i + 2]) && Uri.IsHexDigit(s[i + 3]))
				{
					data.Append((char)Convert.ToInt32(s.Substring(i + 2, 2), 16));
					i += 3;
				}
				else if (s[i] > 255)
					return ErrorCodes.EC_INVALIDDATATOENCODE;
				else
					data.Append(s[i]);
			}
			string text = data.ToString();
			// The checks from here on work on the unescaped text, so "a~x01" fails text
			// compaction.
			if (text.Length == 0)
				return ErrorCodes.EC_INVALIDDATATOENCODE;
			if (CompactionMode == CompactionModes.cmText && !IsText(text))
				return ErrorCodes.EC_INVALIDDATAFORTEXT;
			if (CompactionMode == CompactionModes.cmNumeric)
				foreach (char ch in text)
					if (ch < '0' || ch > '9')
						return ErrorCodes.EC_INVALIDDATAFORNUMERIC;
			if (DataColumns < 0 || DataColumns > 30)
				return ErrorCodes.EC_COLUMNSCOUNT;
			// 1 and 2 rows are rejected; 0 means free.
			if (DataRows < 0 || (DataRows > 0 && DataRows < 3) || DataRows > 90)
				return ErrorCodes.EC_ROWSCOUNT;
			// A symbol holds at most 928 codewords.
			if (DataColumns > 0 && DataRows > 0 && DataColumns * DataRows > 928)
				return ErrorCodes.EC_REDUCEROWSCOUNT;

			var hints = new Dictionary<EncodeHintType, object>();
			// No margin from the writer: Draw adds its own quiet zone, and the upright check below
			// needs the start pattern to begin at column 0.
			hints[EncodeHintType.MARGIN] = 0;
			// With ISO-8859-1 and no ECI, each character of text goes in as one byte, matching the
			// Latin-1 unescaping above.
			hints[EncodeHintType.CHARACTER_SET] = "ISO-8859-1";
			hints[EncodeHintType.DISABLE_ECI] = true;
			hints[EncodeHintType.PDF417_COMPACT] = CompactPDF;
			hints[EncodeHintType.PDF417_ASPECT_RATIO] = ZX.PDF417AspectRatio.A1;
			// Any mode other than text, numeric and byte, cmAuto included, maps to ZXing's
			// automatic compaction.
			hints[EncodeHintType.PDF417_COMPACTION] = CompactionMode == CompactionModes.cmText ? ZX.Compaction.TEXT :
				CompactionMode == CompactionModes.cmNumeric ? ZX.Compaction.NUMERIC : CompactionMode == CompactionModes.cmByte ? ZX.Compaction.BYTE : ZX.Compaction.AUTO;
			// ecl_0 to ecl_8 and eclAuto have the same numbers as ZXing's L0 to L8 and AUTO.
			hints[EncodeHintType.ERROR_CORRECTION] = (ZX.PDF417ErrorCorrectionLevel)ErrorCorrectionLevel;

			if (MacroPDF)
			{
				// Segment index and count and the file ID are required; an empty text or -1
				// leaves an optional field out.
				if (MacroPDFSegmentIdx < 0 || MacroPDFSegmentIdx > 99998)
					return ErrorCodes.EC_MACROPDFINVALIDSEGMENTIDX;
				if (MacroPDFSegmentCount < 1 || MacroPDFSegmentCount > 99999)
					return ErrorCodes.EC_MACROPDFINVALIDSEGMENTCOUNT;
				if (MacroPDFSegmentIdx >= MacroPDFSegmentCount)
					return ErrorCodes.EC_MACROPDFINVALIDSEGMENTIDXORCOUNT;
				// The file ID is groups of three digits, each 000 to 899.
				if (!System.Text.RegularExpressions.Regex.IsMatch(MacroPDFFileID ?? "", "^([0-8][0-9][0-9])+\\z"))
					return ErrorCodes.EC_MACROPDFINVALIDFILEID;
				if (!IsText(MacroPDFFileName))
					return ErrorCodes.EC_MACROPDFINVALIDFILENAME;
				// Sender and addressee have no error code of their own and give EC_INVALIDARG.
				if (!IsText(MacroPDFSender) || !IsText(MacroPDFAddressee))
					return ErrorCodes.EC_INVALIDARG;
				long stamp = 0;
				// NumberStyles.None accepts digits only, with no sign or spaces, and TryParse
				// fails beyond the range of long, so "ayer", "-5" and " 12" all fail.
				if (!string.IsNullOrEmpty(MacroPDFTimeStamp) && !long.TryParse(MacroPDFTimeStamp, NumberStyles.None, CultureInfo.InvariantCulture, out stamp))
					return ErrorCodes.EC_MACROPDFINVALIDTIMESTAMP;
				if (MacroPDFFileSize < -1)
					return ErrorCodes.EC_MACROPDFINVALIDFILESIZE;
				if (MacroPDFChecksum < -1 || MacroPDFChecksum > 65535)
					return ErrorCodes.EC_MACROPDFINVALIDFILECHECKSUM;
				hints[EncodeHintType.PDF417_MACRO_META_DATA] = new ZXing.PDF417.PDF417MacroMetadata
				{
					SegmentIndex = MacroPDFSegmentIdx,
					SegmentCount = MacroPDFSegmentCount,
					FileId = MacroPDFFileID,
					FileName = MacroPDFFileName,
					Sender = MacroPDFSender,
					Addressee = MacroPDFAddressee,
					Timestamp = string.IsNullOrEmpty(MacroPDFTimeStamp) ? (long?)null : stamp,
					FileSize = MacroPDFFileSize == -1 ? (long?)null : MacroPDFFileSize,
					Checksum = MacroPDFChecksum == -1 ? (int?)null : MacroPDFChecksum
				};
			}

			// With the rows fixed and the columns free, the fewest columns that hold the data win.
			var writer = new ZXing.PDF417.PDF417Writer();
			// c starts at the fixed column count or at 1, and it grows only when rows are fixed
			// and columns free; every other case returns on the first pass.
			for (int c = DataColumns > 0 ? DataColumns : 1; ; c++)
			{
				bool fixedCols = DataColumns > 0 || DataRows > 0;
				// The bounds are minimum and maximum columns, then minimum and maximum rows. With
				// either count fixed both column bounds are c; with both free they are 1 to 30.
				// Free rows run from 3 to 90, capped by 928 / DataColumns: 6 fixed columns allow
				// 90 rows, 30 columns allow 30.
				hints[EncodeHintType.PDF417_DIMENSIONS] = new ZX.Dimensions(fixedCols ? c : 1, fixedCols ? c : 30,
					DataRows > 0 ? DataRows : 3, DataRows > 0 ? DataRows : (DataColumns > 0 ? Math.Min(90, 928 / DataColumns) : 90));
				try
				{
					// The writer turns a symbol taller than wide unless the height hint is the
					// larger; the start pattern's first space at (8, 0) tells which happened.
					m = writer.encode(text, BarcodeFormat.PDF_417, 1, 0, hints);
					// False at (8, 0) means the symbol came out upright and is kept.
					if (m[8, 0])
						m = writer.encode(text, BarcodeFormat.PDF_417, 0, 1, hints);
					return ErrorCodes.EC_OK;
				}
				catch (WriterException Paint)
				{
					// Any other writer failure is reported as data beyond what a PDF417 symbol
					// holds.
					if (!Paint.Message.StartsWith("Unable to fit"))
						return ErrorCodes.EC_DATATOLARGE;
					// The loop goes on only with rows fixed and columns free, until c reaches 30
					// or 928 / DataRows, whichever is smaller; 40 rows allow up to 23 columns.
					if (DataColumns > 0 || DataRows == 0 || c >= Math.Min(30, 928 / DataRows))
						return ErrorCodes.EC_CANTENCODEINTHISRC;
				}
				catch (Exception)
				{
					// Any other exception becomes EC_FAIL.
					return ErrorCodes.EC_FAIL;
				}
			}
		}

		/// <summary>
		/// At least one pixel high: a ratio of 0.1 with 2-pixel modules rounds to 0 and gives 1.
		/// </summary>
		private int RowHeight(int moduleWidth)
		{
			return Math.Max(1, (int)Math.Round(Y2XRatio * moduleWidth));
		}

		/// <summary>
		/// Fills the background unless Transparent, then draws the symbol at the largest whole
		/// module width that fits rc, turned and placed by the settings.
		/// </summary>
		private ErrorCodes Draw(Graphics g, Rectangle rc)
		{
			// The background is filled before encoding, so a failing symbol still leaves the
			// rectangle in BackColor.
			if (!Transparent)
				using (Brush b = new SolidBrush(BackColor))
					g.FillRectangle(b, rc);
			ErrorCodes err = Encode();
			if (err != ErrorCodes.EC_OK)
				return err;
			// Two modules of quiet zone on every side; above and below they are module widths, not
			// scaled by Y2XRatio.
			int q = QuietZone ? 2 : 0;
			bool turned = Orientation == Orientations.g90 || Orientation == Orientations.g270;
			// across takes the symbol's width in modules and along its rows, after the turn.
			int across = turned ? rc.Height : rc.Width, along = turned ? rc.Width : rc.Height;
			// The module width is first the largest that fits across, then shrinks until the rows
			// fit along: a matrix 103 modules wide in 600 pixels gives 600 / 107 = 5, so 15-pixel
			// rows at ratio 3, and 10 rows need 150 + 20 = 170 pixels.
			int w = across / (matrix.Width + 2 * q);
			while (w > 0 && RowHeight(w) * matrix.Height + 2 * q * w > along)
				w--;
			// Not even one-pixel modules fit; only the background stays painted.
			if (w == 0)
				return ErrorCodes.EC_INVALIDARG;
			int h = RowHeight(w);
			// sw and sh are the upright symbol's pixel size, quiet zone included; dw and dh swap
			// them for a quarter turn.
			int sw = (matrix.Width + 2 * q) * w, sh = matrix.Height * h + 2 * q * w;
			int dw = turned ? sh : sw, dh = turned ? sw : sh;
			// The symbol is never larger than rc, so the offsets are not negative; right and
			// bottom alignment take the last branch.
			int x0 = rc.X + (AlignH == HorizontalAlignment.hLeft ? 0 : AlignH == HorizontalAlignment.hCenter ? (rc.Width - dw) / 2 : rc.Width - dw);
			int y0 = rc.Y + (AlignV == VerticalAlignment.vTop ? 0 : AlignV == VerticalAlignment.vCenter ? (rc.Height - dh) / 2 : rc.Height - dh);
			using (Brush b = new SolidBrush(ForeColor))
			{
				for (int y = 0; y < matrix.Height; y++)
				{
					for (int x = 0; x < matrix.Width; x++)
					{
						if (!matrix[x, y])
							continue;
						// Neighbouring dark modules in a row are merged into one bar, so each bar
						// takes one FillRectangle.
						int run = 1;
						while (x + run < matrix.Width && matrix[x + run, y])
							run++;
						// The bar (mx, my, mw, h) in the upright sw x sh symbol, turned clockwise.
						int mx = (q + x) * w, my = q * w + y * h, mw = run * w;
						switch (Orientation)
						{
							// A clockwise quarter turn maps the upright (mx, my) to (sh - my - h,
							// mx), so the symbol's top row ends at the right edge; g270 is the
							// opposite turn and g180 mirrors both axes.
							case Orientations.g90: g.FillRectangle(b, x0 + sh - my - h, y0 + mx, h, mw); break;
							case Orientations.g180: g.FillRectangle(b, x0 + sw - mx - mw, y0 + sh - my - h, mw, h); break;
							case Orientations.g270: g.FillRectangle(b, x0 + my, y0 + sw - mx - mw, h, mw); break;
							// g0 and any other value draw upright.
							default: g.FillRectangle(b, x0 + mx, y0 + my, mw, h); break;
						}
						// With the loop's increment, x moves to the first module after the bar.
						x += run - 1;
					}
				}
			}
			return ErrorCodes.EC_OK;
		}

		/// <summary>
		/// Any unit other than inches, millimetres or mils is treated as pixels and divided by the
		/// resolution; 25.4 mm or 1000 mils make 1 inch.
		/// </summary>
		private static double ToInches(double v, Dimensions dm, double res)
		{
			return dm == Dimensions.dmInches ? v : dm == Dimensions.dmMM ? v / 25.4 : dm == Dimensions.dmMils ? v / 1000 : v / res;
		}

		private static int ToPixels(double v, Dimensions dm, double res)
		{
			// 3 inches at 200 dpi gives 600 pixels.
			return (int)Math.Round(ToInches(v, dm, res) * res);
		}

		private ErrorCodes DrawToBitmap(int cx, int cy, int res, out Bitmap bmp)
		{
			bmp = null;
			// bmp stays null on a bad size; otherwise the caller owns the bitmap, even when Draw
			// fails.
			if (cx <= 0 || cy <= 0)
				return ErrorCodes.EC_INVALIDARG;
			bmp = new Bitmap(cx, cy);
			// 0 keeps the bitmap's default resolution.
			if (res > 0)
				bmp.SetResolution(res, res);
			using (Graphics g = Graphics.FromImage(bmp))
				return Draw(g, new Rectangle(0, 0, cx, cy));
		}

		internal void Paint(Graphics g, Rectangle rc)
		{
			// Draw's error code is dropped; a failure shows only as the background.
			Draw(g, rc);
		}

		/// <summary>
		/// The format comes from the file's extension among the system's image encoders.
		/// </summary>
		internal ErrorCodes SaveToImageFile(double cx, double cy, string sFileName, int lRes, Dimensions dm)
		{
			// The extension becomes a pattern such as "*.PNG" and is compared with each
			// semicolon-separated pattern of an encoder; if several encoders match, the last one
			// wins.
			string ext = "*" + Path.GetExtension(sFileName ?? "").ToUpperInvariant();
			ImageCodecInfo codec = null;
			foreach (ImageCodecInfo c in ImageCodecInfo.GetImageEncoders())
				if (Array.IndexOf(c.FilenameExtension.ToUpperInvariant().Split(';'), ext) >= 0)
					codec = c;
			// An unknown extension or a resolution of 0 or less fails before anything is drawn.
			if (codec == null || lRes <= 0)
				return ErrorCodes.EC_INVALIDARG;
			Bitmap bmp;
			ErrorCodes err = DrawToBitmap(ToPixels(cx, dm, lRes), ToPixels(cy, dm, lRes), lRes, out bmp);
			// A null bitmap from a bad size is allowed here, since using skips disposing null.
			using (bmp)
			{
				if (err != ErrorCodes.EC_OK)
					return err;
				EncoderParameters ps = null;
				// Only JPEG gets encoder parameters; other formats are saved with null.
				if (codec.FormatID == ImageFormat.Jpeg.Guid)
				{
					ps = new EncoderParameters(1);
					ps.Param[0] = new EncoderParameter(System.Drawing.Imaging.Encoder.Quality, (long)JPEGQuality);
				}
				try
				{
					// Errors while writing, such as an unreachable path, give EC_FAIL.
					bmp.Save(sFileName, codec, ps);
				}
				catch (Exception)
				{
					return ErrorCodes.EC_FAIL;
				}
			}
			return ErrorCodes.EC_OK;
		}

		internal ErrorCodes CopyToClipboard(int cx, int cy)
		{
			// The bitmap is left to the clipboard, which under Mono keeps and reads that object.
			Bitmap bmp;
			ErrorCodes err = DrawToBitmap(cx, cy, 0, out bmp);
			if (err != ErrorCodes.EC_OK)
				return err;
			try
			{
				Clipboard.SetImage(bmp);
			}
			catch (Exception)
			{
				return ErrorCodes.EC_FAIL;
			}
			return ErrorCodes.EC_OK;
		}

		internal ErrorCodes DrawPDF417ToSize(double x, double y, double cx, double cy, Dimensions dm, IntPtr hDC)
		{
			try
			{
				// A handle that GDI+ cannot use throws here and gives EC_FAIL.
				using (Graphics g = Graphics.FromHdc(hDC))
					return DrawPDF417ToSize(x, y, cx, cy, dm, g);
			}
			catch (Exception)
			{
				return ErrorCodes.EC_FAIL;
			}
		}

		internal ErrorCodes DrawPDF417ToSize(double x, double y, double cx, double cy, Dimensions dm, Graphics gr)
		{
			// Position and size use the horizontal and vertical DPI separately; a rectangle that
			// rounds to no pixels is rejected here, and one too small for one-pixel modules gets
			// EC_INVALIDARG from Draw.
			Rectangle rc = new Rectangle(ToPixels(x, dm, gr.DpiX), ToPixels(y, dm, gr.DpiY), ToPixels(cx, dm, gr.DpiX), ToPixels(cy, dm, gr.DpiY));
			if (rc.Width <= 0 || rc.Height <= 0)
				return ErrorCodes.EC_INVALIDARG;
			return Draw(gr, rc);
		}

		/// <summary>
		/// Width and height of the symbol, quiet zone included, for a module width of xDim.
		/// </summary>
		internal ErrorCodes GetPDF417Size(double xDim, int xRes, int yRes, Dimensions dmIn, Dimensions dmOut, out double width, out double height)
		{
			width = height = 0;
			if (xDim <= 0 || xRes <= 0 || yRes <= 0)
				return ErrorCodes.EC_INVALIDARG;
			ErrorCodes err = Encode();
			if (err != ErrorCodes.EC_OK)
				return err;
			// Same quiet zone as Draw, but the height uses Y2XRatio unrounded, so it can differ
			// from a drawn symbol by rounding.
			int q = QuietZone ? 2 : 0;
			// Module width in inches, taken with the horizontal resolution.
			double module = ToInches(xDim, dmIn, xRes);
			double across = (matrix.Width + 2 * q) * module, along = (matrix.Height * Y2XRatio + 2 * q) * module;
			bool turned = Orientation == Orientations.g90 || Orientation == Orientations.g270;
			// Dividing by the inches in one output unit converts the size: a 1-pixel module at 96
			// dpi with pixel output gives the matrix width plus 4.
			width = (turned ? along : across) / ToInches(1, dmOut, xRes);
			height = (turned ? across : along) / ToInches(1, dmOut, yRes);
			return ErrorCodes.EC_OK;
		}

		internal string GetErrorMessage(ErrorCodes errCode)
		{
			switch (errCode)
			{
				case ErrorCodes.EC_OK: return "No error.";
				case ErrorCodes.EC_FAIL: return "The operation failed.";
				case ErrorCodes.EC_INVALIDARG: return "Invalid argument.";
				case ErrorCodes.EC_INVALIDDATATOENCODE: return "The data to encode is empty or not Latin-1.";
				case ErrorCodes.EC_INVALIDENCODINGMODE: return "Invalid compaction mode.";
				case ErrorCodes.EC_DATAOVERHEAD: return "Too much data.";
				case ErrorCodes.EC_INVALIDDATAFORTEXT: return "The data cannot be encoded in text compaction.";
				case ErrorCodes.EC_INVALIDDATAFORNUMERIC: return "The data cannot be encoded in numeric compaction.";
				case ErrorCodes.EC_COLUMNSCOUNT: return "Data columns must be 0 to 30.";
				case ErrorCodes.EC_ROWSCOUNT: return "Data rows must be 0 or 3 to 90.";
				case ErrorCodes.EC_CANTENCODEINTHISRC: return "The data does not fit in these columns and rows.";
				case ErrorCodes.EC_COLUMNSANDROWS0: return "Columns and rows cannot both be 0.";
				case ErrorCodes.EC_DATATOLARGE: return "The data is too large for a PDF417 symbol.";
				case ErrorCodes.EC_REDUCECOLUMNSCOUNT: return "Too many columns.";
				case ErrorCodes.EC_REDUCEROWSCOUNT: return "Columns times rows exceed 928 codewords.";
				case ErrorCodes.EC_MACROPDFINVALIDSEGMENTIDX: return "Macro PDF417 segment index must be 0 to 99998.";
				case ErrorCodes.EC_MACROPDFINVALIDSEGMENTCOUNT: return "Macro PDF417 segment count must be 1 to 99999.";
				case ErrorCodes.EC_MACROPDFINVALIDSEGMENTIDXORCOUNT: return "Macro PDF417 segment index must be below the segment count.";
				case ErrorCodes.EC_MACROPDFINVALIDFILEID: return "Invalid Macro PDF417 file ID.";
				case ErrorCodes.EC_MACROPDFINVALIDFILENAME: return "Invalid Macro PDF417 file name.";
				case ErrorCodes.EC_MACROPDFINVALIDFILESIZE: return "Invalid Macro PDF417 file size.";
				case ErrorCodes.EC_MACROPDFINVALIDFILECHECKSUM: return "Macro PDF417 checksum must be -1 or 0 to 65535.";
				case ErrorCodes.EC_MACROPDFINVALIDTIMESTAMP: return "Macro PDF417 time stamp must be empty or a number of seconds.";
				// Any code without a case here gives this message.
				default: return "Unknown error.";
			}
		}
	}
}

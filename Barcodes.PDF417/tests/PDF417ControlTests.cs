/*
 * xUnit tests that set a PDF417Control's properties, paint it through DrawToBitmap and read the
 * image back with ZXing.Net's PDF417Reader, comparing the decoded text with the data after its
 * "~x" escapes are expanded. Pixel checks cover what decoding cannot show: the turn of the symbol,
 * the quiet zone and placement, and that a failed encoding paints only the background. Error codes
 * come from GetPDF417Size, which encodes without drawing. Other tests cover Macro metadata,
 * FreezeEncode, saving to PNG and JPEG, and the clipboard.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Text;
using Barcodes.PDF417;
using Xunit;
using ZXing;
using ZXing.Common;
using ZXing.PDF417;

public class PDF417ControlTests
{
	/// <summary>
	/// Each test starts from a 600 by 600 pixel control with white background, black bars, a quiet
	/// zone and rows three modules high.
	/// </summary>
	static PDF417Control Control(string data, CompactionModes mode = CompactionModes.cmAuto)
	{
		return new PDF417Control
		{
			Size = new Size(600, 600), DataToEncode = data, CompactionMode = mode,
			ErrorCorrectionLevel = ErrorCorrectionLevels.eclAuto, QuietZone = true, Y2XRatio = 3,
			BackColor = Color.White, ForeColor = Color.Black
		};
	}

	// Painted as the program does it (CodigoPDF417): DrawToBitmap into a Width x Height bitmap.
	static Bitmap Paint(PDF417Control c)
	{
		var bmp = new Bitmap(c.Width, c.Height);
		c.DrawToBitmap(bmp, new Rectangle(0, 0, c.Width - 1, c.Height - 1));
		return bmp;
	}

	static Result Decode(Bitmap bmp)
	{
		// PURE_BARCODE tells the reader the image holds only the symbol, so it does not search for
		// it.
		var hints = new Dictionary<DecodeHintType, object> { { DecodeHintType.PURE_BARCODE, true } };
		var bitmap = new BinaryBitmap(new HybridBinarizer(new BitmapLuminanceSource(bmp)));
		return new PDF417Reader().decode(bitmap, hints);
	}

	// The reader finds turned symbols too, so the turn is checked apart: upright, the start
	// pattern's 8-module bar runs down the symbol's whole left edge and a space follows it.
	static void AssertUpright(Bitmap bmp)
	{
		// The bounding box of black pixels is the symbol without its quiet zone; bar becomes the
		// pixel width of the start pattern's first bar on the middle row.
		int black = Color.Black.ToArgb(), left = bmp.Width, top = bmp.Height, bottom = 0;
		for (int y = 0; y < bmp.Height; y++)
			for (int x = 0; x < bmp.Width; x++)
				if (bmp.GetPixel(x, y).ToArgb() == black)
				{
					left = Math.Min(left, x); top = Math.Min(top, y); bottom = Math.Max(bottom, y);
				}
		int bar = 0;
		while (bmp.GetPixel(left + bar, (top + bottom) / 2).ToArgb() == black)
			bar++;
		// The bar's last pixel column must be black from the symbol's top to its bottom.
		for (int y = top; y <= bottom; y++)
			Assert.Equal(black, bmp.GetPixel(left + bar - 1, y).ToArgb());
		// Draw uses whole-pixel modules, so an 8-module bar is a multiple of 8 pixels.
		Assert.Equal(0, bar % 8);
		// bar / 8 is the module width: with 5-pixel modules the bar is 40 pixels, and the pixel at
		// left + 44, the last of the following space, must not be black.
		Assert.NotEqual(black, bmp.GetPixel(left + bar + bar / 8 - 1, (top + bottom) / 2).ToArgb());
	}

	/// <summary>
	/// Expands "~x" escapes as Build does but without checking the hex digits, so it only suits
	/// data whose escapes are well formed.
	/// </summary>
	static string Latin1(string hexData)
	{
		var sb = new StringBuilder();
		for (int i = 0; i < hexData.Length; i++)
			if (hexData[i] == '~' && i + 3 < hexData.Length && hexData[i + 1] == 'x')
			{
				sb.Append((char)Convert.ToInt32(hexData.Substring(i + 2, 2), 16));
				i += 3;
			}
			else sb.Append(hexData[i]);
		return sb.ToString();
	}

	/// <summary>
	/// The cases cover each compaction mode, compact symbols, all four turns and one fixed column.
	/// </summary>
	[Theory]
	[InlineData(CompactionModes.cmAuto, "Box 12 of 40: 0123456789 serials", false, Orientations.g0, 0)]
	[InlineData(CompactionModes.cmText, "LOTE A-7\r\nArticulo: Tornillo M6 x 20 (#1)", false, Orientations.g0, 0)]
	[InlineData(CompactionModes.cmNumeric, "000123456789012345678901234567890123456789012345", false, Orientations.g0, 0)]
	[InlineData(CompactionModes.cmByte, "Caja~xE9 ~xFF~x00~x80 fin", false, Orientations.g0, 0)]
	[InlineData(CompactionModes.cmAuto, "Compact ~xC1rbol 2024", true, Orientations.g0, 0)]
	[InlineData(CompactionModes.cmByte, "turned ~xF1", false, Orientations.g90, 0)]
	[InlineData(CompactionModes.cmText, "UPSIDE DOWN", true, Orientations.g180, 0)]
	[InlineData(CompactionModes.cmAuto, "turned 270", false, Orientations.g270, 0)]
	[InlineData(CompactionModes.cmByte, "one column, taller than wide: 0123456789 0123456789 0123456789", true, Orientations.g0, 1)]
	public void PaintedSymbolDecodesBackToItsData(CompactionModes mode, string data, bool compact, Orientations o, int cols)
	{
		var c = Control(data, mode);
		c.CompactPDF = compact;
		c.DataColumns = cols;
		c.Orientation = o;
		c.AlignH = Barcodes.PDF417.HorizontalAlignment.hCenter;
		using (var bmp = Paint(c))
		{
			// Each clockwise turn is undone by the opposite rotation, so g90 by 270, letting
			// AssertUpright check the direction Draw turned the symbol.
			bmp.RotateFlip(o == Orientations.g90 ? RotateFlipType.Rotate270FlipNone : o == Orientations.g180 ? RotateFlipType.Rotate180FlipNone :
				o == Orientations.g270 ? RotateFlipType.Rotate90FlipNone : RotateFlipType.RotateNoneFlipNone);
			AssertUpright(bmp);
			Assert.Equal(Latin1(data), Decode(bmp).Text);
		}
	}

	[Fact]
	public void MacroSegmentCarriesItsFields()
	{
		var c = Control("segment two");
		c.MacroPDF = true;
		c.MacroPDFSegmentIdx = 1;
		c.MacroPDFSegmentCount = 2;
		// Two groups of three digits, each below 900.
		c.MacroPDFFileID = "123456";
		c.MacroPDFFileName = "label.txt";
		c.MacroPDFSender = "Almacen";
		c.MacroPDFTimeStamp = "1700000000";
		c.MacroPDFFileSize = 4096;
		c.MacroPDFChecksum = 513;
		using (var bmp = Paint(c))
		{
			var r = Decode(bmp);
			var m = (PDF417ResultMetadata)r.ResultMetadata[ResultMetadataType.PDF417_EXTRA_METADATA];
			Assert.Equal("segment two", r.Text);
			Assert.Equal(1, m.SegmentIndex);
			Assert.Equal(2, m.SegmentCount);
			// Segment 1 of 2 is the last one.
			Assert.True(m.IsLastSegment);
			Assert.Equal("123456", m.FileId);
			Assert.Equal("label.txt", m.FileName);
			Assert.Equal("Almacen", m.Sender);
			// The addressee was left empty and comes back as null.
			Assert.Null(m.Addressee);
			Assert.Equal(1700000000L, m.Timestamp);
			Assert.Equal(4096L, m.FileSize);
			Assert.Equal(513, m.Checksum);
		}
	}

	// The box label as GenerarEtiquetaBulto builds it, painted with frmProyectoImpresion's PdF417 settings.
	[Fact]
	public void ProgramBoxLabelDecodesBackToTheLabel()
	{
		var label = new StringBuilder("#G#|EMPRESA DE SUMINISTROS S.L.|EXP-2024/0187|P|20|3|12|4711\r#A#|2|1|ART-00731|1\r");
		for (int id = 11; id <= 20; id++)
			label.Append(id).Append("|SN-7731-").Append(id * 7919).Append("\r");
		label.Append("#F#");
		string etiq1 = label.ToString();
		var hex = new StringBuilder();
		foreach (char ch in etiq1)
			hex.Append("~x").Append(((int)ch).ToString("X2"));
		string head = "#CB#" + etiq1.Length.ToString("000") + "#\r";
		Assert.InRange(head.Length + etiq1.Length, 250, 400);

		// The settings are applied between BeginInit and EndInit, the way designer code does.
		var c = new PDF417Control();
		((System.ComponentModel.ISupportInitialize)c).BeginInit();
		c.AlignH = Barcodes.PDF417.HorizontalAlignment.hRight;
		c.AlignV = VerticalAlignment.vBottom;
		c.CompactionMode = CompactionModes.cmByte;
		c.CompactPDF = false;
		// Six fixed columns with free rows: Build tries one column count and lets the rows run
		// from 3 to 90.
		c.DataColumns = 6;
		c.DataRows = 0;
		c.ErrorCorrectionLevel = ErrorCorrectionLevels.ecl_0;
		c.FreezeEncode = false;
		c.JPEGQuality = 100;
		c.Location = new Point(206, 42);
		c.MacroPDF = false;
		// Not a valid file ID, but Macro fields are only checked while MacroPDF is set, so it has
		// no effect.
		c.MacroPDFFileID = "#001";
		c.MacroPDFSegmentCount = 2;
		c.MacroPDFSegmentIdx = 1;
		c.Orientation = Orientations.g0;
		c.QuietZone = true;
		c.Size = new Size(600, 600);
		c.Transparent = false;
		c.Y2XRatio = 2.0;
		((System.ComponentModel.ISupportInitialize)c).EndInit();
		c.DataToEncode = head + hex + "\r";
		// The escapes come back as the label itself, between its header and the final \r.
		using (var bmp = Paint(c))
			Assert.Equal(head + etiq1 + "\r", Decode(bmp).Text);
	}

	public static IEnumerable<object[]> Errors()
	{
		string big = new string('x', 400);
		yield return new object[] { (Action<PDF417Control>)(c => c.DataColumns = 31), ErrorCodes.EC_COLUMNSCOUNT };
		yield return new object[] { (Action<PDF417Control>)(c => c.DataRows = 2), ErrorCodes.EC_ROWSCOUNT };
		yield return new object[] { (Action<PDF417Control>)(c => c.DataRows = 91), ErrorCodes.EC_ROWSCOUNT };
		// 30 times 40 is 1200 codewords, over 928.
		yield return new object[] { (Action<PDF417Control>)(c => { c.DataColumns = 30; c.DataRows = 40; }), ErrorCodes.EC_REDUCEROWSCOUNT };
		// The columns are fixed, so the first misfit ends the search.
		yield return new object[] { (Action<PDF417Control>)(c => { c.DataToEncode = big; c.DataColumns = 2; c.DataRows = 10; }), ErrorCodes.EC_CANTENCODEINTHISRC };
		// Three fixed rows with free columns: every count up to 30 is tried before giving up.
		yield return new object[] { (Action<PDF417Control>)(c => { c.DataToEncode = big; c.DataColumns = 0; c.DataRows = 3; }), ErrorCodes.EC_CANTENCODEINTHISRC };
		// No column count gives exactly 10 rows for this data: the fewest columns that hold it are padded.
		yield return new object[] { (Action<PDF417Control>)(c => c.DataRows = 10), ErrorCodes.EC_OK };
		// 1200 bytes with nothing fixed are expected to fail as too large rather than as a misfit.
		yield return new object[] { (Action<PDF417Control>)(c => { c.CompactionMode = CompactionModes.cmByte; c.DataToEncode = new string('x', 1200); }), ErrorCodes.EC_DATATOLARGE };
		yield return new object[] { (Action<PDF417Control>)(c => c.DataToEncode = ""), ErrorCodes.EC_INVALIDDATATOENCODE };
		// The euro sign is above 255 and has no Latin-1 byte.
		yield return new object[] { (Action<PDF417Control>)(c => c.DataToEncode = "\u20ac"), ErrorCodes.EC_INVALIDDATATOENCODE };
		// The escape gives a control character, which text compaction rejects.
		yield return new object[] { (Action<PDF417Control>)(c => { c.CompactionMode = CompactionModes.cmText; c.DataToEncode = "a~x01"; }), ErrorCodes.EC_INVALIDDATAFORTEXT };
		yield return new object[] { (Action<PDF417Control>)(c => { c.CompactionMode = CompactionModes.cmNumeric; c.DataToEncode = "12a"; }), ErrorCodes.EC_INVALIDDATAFORNUMERIC };
		// Index 2 of a count of 2 is out of range, as indexes run from 0 to count - 1.
		yield return new object[] { (Action<PDF417Control>)(c => { c.MacroPDF = true; c.MacroPDFFileID = "123"; c.MacroPDFSegmentIdx = 2; c.MacroPDFSegmentCount = 2; }), ErrorCodes.EC_MACROPDFINVALIDSEGMENTIDXORCOUNT };
		// The file ID needs at least one group of three digits.
		yield return new object[] { (Action<PDF417Control>)(c => { c.MacroPDF = true; c.MacroPDFFileID = ""; }), ErrorCodes.EC_MACROPDFINVALIDFILEID };
		// A file ID is groups of three digits, each 000 to 899.
		yield return new object[] { (Action<PDF417Control>)(c => { c.MacroPDF = true; c.MacroPDFFileID = "1234"; }), ErrorCodes.EC_MACROPDFINVALIDFILEID };
		yield return new object[] { (Action<PDF417Control>)(c => { c.MacroPDF = true; c.MacroPDFFileID = "999"; }), ErrorCodes.EC_MACROPDFINVALIDFILEID };
		// Not made of digits, so no time stamp.
		yield return new object[] { (Action<PDF417Control>)(c => { c.MacroPDF = true; c.MacroPDFFileID = "123"; c.MacroPDFTimeStamp = "ayer"; }), ErrorCodes.EC_MACROPDFINVALIDTIMESTAMP };
	}

	[Theory]
	[MemberData(nameof(Errors))]
	public void SettingsGiveTheirErrorCodeAndFailuresPaintOnlyTheBackground(Action<PDF417Control> set, ErrorCodes expected)
	{
		var c = Control("PDF417");
		set(c);
		double w, h;
		// GetPDF417Size encodes without drawing, so it gives the error code of the settings.
		Assert.Equal(expected, c.GetPDF417Size(1, 96, 96, Dimensions.dmPixels, Dimensions.dmPixels, out w, out h));
		Assert.NotEqual("Unknown error.", c.GetErrorMessage(expected));
		// Sampled every third pixel, the whole image must be the white background Draw fills
		// before encoding.
		if (expected != ErrorCodes.EC_OK)
			using (var bmp = Paint(c))
				for (int y = 0; y < 600; y += 3)
					for (int x = 0; x < 600; x += 3)
						Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(x, y).ToArgb());
	}

	[Fact]
	public void SizePlacementTransparencyAndFreezeFollowTheSettings()
	{
		var c = Control("placed");
		c.AlignH = Barcodes.PDF417.HorizontalAlignment.hRight;
		c.AlignV = VerticalAlignment.vBottom;
		double w, h;
		Assert.Equal(ErrorCodes.EC_OK, c.GetPDF417Size(1, 96, 96, Dimensions.dmPixels, Dimensions.dmPixels, out w, out h));
		// With 1-pixel modules and pixel output, w is the module count plus 4 and h is 3 per row
		// plus 4.
		int modules = (int)w - 4, rows = (int)Math.Round((h - 4) / 3);
		// For data this short the rows also fit at this width, so it is the module width Draw
		// picks.
		int x = 600 / (modules + 4);  // whole-pixel module width
		using (var bmp = Paint(c))
		{
			// Dark bars end one quiet zone (2 modules) inside the right and bottom edges; rows are 3 modules high.
			Assert.Equal(Color.Black.ToArgb(), bmp.GetPixel(600 - 2 * x - 1, 600 - 2 * x - 1).ToArgb());
			Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(600 - 2 * x, 600 - 2 * x - 1).ToArgb());
			Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(600 - 2 * x - 1, 600 - 2 * x).ToArgb());
			// The symbol's top row starts rows * 3 * x pixels above its bottom; the pixel above it
			// is quiet zone.
			Assert.Equal(Color.Black.ToArgb(), bmp.GetPixel(600 - 2 * x - 1, 600 - 2 * x - rows * 3 * x).ToArgb());
			Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(600 - 2 * x - 1, 600 - 2 * x - rows * 3 * x - 1).ToArgb());
		}
		// 10 by 10 pixels cannot hold even one-pixel modules.
		using (var small = new Bitmap(20, 20))
		using (var g = Graphics.FromImage(small))
			Assert.Equal(ErrorCodes.EC_INVALIDARG, c.DrawPDF417ToSize(0, 0, 10, 10, Dimensions.dmPixels, g));

		// With no background fill the new bitmap keeps its fully transparent pixels, whose ARGB
		// value is 0.
		c.Transparent = true;
		using (var bmp = Paint(c))
			Assert.Equal(0, bmp.GetPixel(0, 0).ToArgb());

		// Frozen before anything was drawn or saved, the symbol is that of the data of that moment.
		c = Control("CONGELADO-C");
		// Encodes "CONGELADO-C" at once; the data set next is ignored until the freeze is lifted.
		c.FreezeEncode = true;
		c.DataToEncode = "CONGELADO-D";
		string file = Path.Combine(Path.GetTempPath(), "pdf417frozen.png");
		// 3 by 2 inches at 200 dpi is 600 by 400 pixels.
		Assert.Equal(ErrorCodes.EC_OK, c.SaveToImageFile(3, 2, file, 200, Dimensions.dmInches));
		using (var bmp = new Bitmap(file))
			Assert.Equal("CONGELADO-C", Decode(bmp).Text);
		// Lifting the freeze lets the next paint encode the new data.
		c.FreezeEncode = false;
		using (var bmp = Paint(c))
			Assert.Equal("CONGELADO-D", Decode(bmp).Text);
	}

	[Theory]
	[InlineData("png")]
	[InlineData("jpg")]
	public void SaveToImageFileWritesTheFormatOfTheExtension(string ext)
	{
		var c = Control("saved ~xE9");
		string file = Path.Combine(Path.GetTempPath(), "pdf417test." + ext);
		// 3 inches at 200 dpi give the 600-pixel width checked below.
		Assert.Equal(ErrorCodes.EC_OK, c.SaveToImageFile(3, 2, file, 200, Dimensions.dmInches));
		using (var bmp = new Bitmap(file))
		{
			Assert.Equal(600, bmp.Width);
			// The escape comes back as the Latin-1 character U+00E9.
			Assert.Equal("saved \u00e9", Decode(bmp).Text);
		}
		// No image encoder has the .xyz extension, so the call fails before drawing.
		Assert.Equal(ErrorCodes.EC_INVALIDARG, c.SaveToImageFile(3, 2, Path.ChangeExtension(file, "xyz"), 200, Dimensions.dmInches));
	}

	[Fact]
	public void CopyToClipboardLeavesTheImageToTheClipboard()
	{
		// Needs a working clipboard where the tests run.
		Assert.Equal(ErrorCodes.EC_OK, Control("copied").CopyToClipboard(600, 400));
		// Mono's clipboard keeps the image object itself: disposed, it made these calls throw.
		Assert.True(System.Windows.Forms.Clipboard.ContainsImage());
		System.Windows.Forms.Clipboard.GetImage();
	}
}

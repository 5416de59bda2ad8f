/*
 * Tests the DataMatrixControl by painting each symbol to a bitmap and reading it back with the
 * ZXing Data Matrix reader. Make builds a control, Paint renders it, and Read or Decode recover
 * the text. Unescape turns "~xHH" escapes into the expected characters, and DarkBox measures where
 * dark modules landed. The tests cover each encoding mode, size choice, orientation and alignment,
 * colours, freezing, structured append, file export and size arithmetic.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using Barcodes.DataMatrix;
using Xunit;
using ZXing;
using ZXing.Common;

public class DataMatrixControlTests
{
    /// <summary>
    /// The settings sit between BeginInit and EndInit, so they are applied as one initialization.
    /// The 601 by 601 size applies unless a test sets another.
    /// </summary>
    static DataMatrixControl Make(string data, EncodingModes mode, PreferredFormats format = PreferredFormats.fAuto)
    {
        var c = new DataMatrixControl();
        c.BeginInit();
        c.EncodingMode = mode;
        c.PreferredFormat = format;
        c.Size = new Size(601, 601);
        c.DataToEncode = data;
        c.EndInit();
        return c;
    }

    // As the program does: DrawToBitmap of the whole control.
    static Bitmap Paint(DataMatrixControl c)
    {
        var bmp = new Bitmap(c.Width, c.Height);
        c.DrawToBitmap(bmp, new Rectangle(0, 0, c.Width - 1, c.Height - 1));
        return bmp;
    }

    /// <summary>
    /// With pure set, the reader expects an image that holds only the symbol and its margin.
    /// Otherwise it uses TRY_HARDER to search the image. The result is null when nothing decodes,
    /// and Decode passes that on as null.
    /// </summary>
    static Result Read(Bitmap bmp, bool pure = true)
    {
        var bin = new BinaryBitmap(new HybridBinarizer(new BitmapLuminanceSource(bmp)));
        var hints = new Dictionary<DecodeHintType, object>();
        if (pure) hints[DecodeHintType.PURE_BARCODE] = true;
        else hints[DecodeHintType.TRY_HARDER] = true;
        return new ZXing.Datamatrix.DataMatrixReader().decode(bin, hints);
    }

    static string Decode(Bitmap bmp, bool pure = true)
    {
        Result r = Read(bmp, pure);
        return r == null ? null : r.Text;
    }

    /// <summary>
    /// Each "~x" and two hex digits becomes the single character with that code, so "~xE9" gives
    /// U+00E9 and "~x00" gives U+0000. This yields the text the reader should return for escaped
    /// input.
    /// </summary>
    static string Unescape(string data)
    {
        return Regex.Replace(data, "~x([0-9A-Fa-f]{2})", m => ((char)Convert.ToByte(m.Groups[1].Value, 16)).ToString());
    }

    // Dark-pixel bounding box: the symbol's extent, since its finder edges are dark.
    static Rectangle DarkBox(Bitmap bmp)
    {
        // A pixel counts only if it is not fully transparent and its brightness is below one half.
        // Right and bottom get one added, so a lone dark pixel at (3, 4) gives a 1 by 1 box at (3,
        // 4). No dark pixel gives Rectangle.Empty.
        int l = bmp.Width, t = bmp.Height, r = -1, b = -1;
        for (int y = 0; y < bmp.Height; y++)
            for (int x = 0; x < bmp.Width; x++)
                if (bmp.GetPixel(x, y).A != 0 && bmp.GetPixel(x, y).GetBrightness() < 0.5f)
                { l = Math.Min(l, x); t = Math.Min(t, y); r = Math.Max(r, x); b = Math.Max(b, y); }
        return r < 0 ? Rectangle.Empty : Rectangle.FromLTRB(l, t, r + 1, b + 1);
    }

    [Theory]
    [InlineData(EncodingModes.Ascii, "Hello 2024 ~xE9~xFF~x00")]
    [InlineData(EncodingModes.C40, "ABC 123 abc!~xC4")]
    [InlineData(EncodingModes.C40, "AB")]
    [InlineData(EncodingModes.eTEXT, "hello world ABC ~xE9")]
    [InlineData(EncodingModes.eANSIX12, "ABC*123>X Y")]
    [InlineData(EncodingModes.eEDIFACT, "EDIFACT:123/ABC")]
    [InlineData(EncodingModes.eBASE256, "~x00~x01~x80~xFF binary")]
    [InlineData(EncodingModes.eAuto, "123456789012345678")]
    public void PaintedSymbolDecodesInEachMode(EncodingModes mode, string data)
    {
        var c = Make(data, mode);
        // The data must be accepted before the painted symbol is decoded. Otherwise a mismatch
        // could come from rejected input.
        Assert.True(c.IsDataToEncodeOk);
        Assert.Equal(Unescape(data), Decode(Paint(c)));
    }

    [Fact]
    public void PalletLabelChunkDecodes()
    {
        // Settings of frmProyectoImpresion's DataMatrix; a chunk of CadenaHexaDatamatrix text.
        var rnd = new Random(7);
        // The seeded Random makes the 982 escaped bytes the same on every run.
        var sb = new StringBuilder("#CAB#0982#12|EMPRESA DE PRUEBAS S.A.|2024/0001|11|03|4521\r");
        for (int i = 0; i < 982; i++) sb.Append("~x" + rnd.Next(256).ToString("X2"));
        sb.Append("\r");
        var c = new DataMatrixControl();
        c.BeginInit();
        c.AlignH = Barcodes.DataMatrix.HorizontalAlignment.hRight;
        c.AlignV = VerticalAlignment.vBottom;
        c.DataToEncode = "1234567";
        c.EncodingMode = EncodingModes.Ascii;
        c.JPEGQuality = 100;
        c.Location = new Point(307, 0);
        c.PreferredFormat = PreferredFormats.fAuto;
        c.QuietZone = true;
        c.QuietZoneSize = 1;
        c.Size = new Size(601, 601);
        c.EndInit();
        // The data is replaced after EndInit, so the encoding that runs on a later change is what
        // is checked.
        c.DataToEncode = sb.ToString();
        Assert.True(c.IsDataToEncodeOk && c.IsMatrixSizeOk);
        Assert.Equal(PreferredFormats.Size144x144, c.MatrixFormat);
        Assert.Equal(Unescape(sb.ToString()), Decode(Paint(c)));
    }

    [Theory]
    [InlineData(Orientations.Degrees0, Barcodes.DataMatrix.HorizontalAlignment.hLeft, VerticalAlignment.vTop, false)]
    [InlineData(Orientations.Degrees90, Barcodes.DataMatrix.HorizontalAlignment.hRight, VerticalAlignment.vBottom, true)]
    [InlineData(Orientations.Degrees180, Barcodes.DataMatrix.HorizontalAlignment.hCenter, VerticalAlignment.vCenter, true)]
    [InlineData(Orientations.Degrees270, Barcodes.DataMatrix.HorizontalAlignment.hLeft, VerticalAlignment.vBottom, true)]
    public void OrientationQuietZoneAndAlignment(Orientations o, Barcodes.DataMatrix.HorizontalAlignment h, VerticalAlignment v, bool quiet)
    {
        var c = Make("Turn 42", EncodingModes.Ascii, PreferredFormats.Size8x32);
        c.Orientation = o; c.AlignH = h; c.AlignV = v; c.QuietZone = quiet; c.QuietZoneSize = 2;
        c.Size = new Size(500, 300);
        Bitmap bmp = Paint(c);
        Rectangle box = DarkBox(bmp);
        bool turned = o == Orientations.Degrees90 || o == Orientations.Degrees270;
        // Quiet zone size 2 adds two modules on each side, 4 per dimension. For Degrees90 with a
        // quiet zone, m = min(500 / 12, 300 / 36) = min(41, 8) = 8. The box is then 64 by 256 at
        // left 500 - 16 - 64 = 420 and top 300 - 16 - 256 = 28.
        int z = quiet ? 4 : 0;                  // largest whole module size, quiet zone included
        int m = turned ? Math.Min(500 / (8 + z), 300 / (32 + z)) : Math.Min(500 / (32 + z), 300 / (8 + z));
        Assert.Equal(turned ? new Size(8 * m, 32 * m) : new Size(32 * m, 8 * m), box.Size);
        int q = quiet ? 2 * m : 0;
        int left = h == Barcodes.DataMatrix.HorizontalAlignment.hLeft ? q : h == Barcodes.DataMatrix.HorizontalAlignment.hRight ? 500 - q - box.Width : (500 - box.Width) / 2;
        int top = v == VerticalAlignment.vTop ? q : v == VerticalAlignment.vBottom ? 300 - q - box.Height : (300 - box.Height) / 2;
        Assert.Equal(new Point(left, top), box.Location);
        // Turned back by the same angle (RotateFlip turns clockwise), the symbol reads.
        bmp.RotateFlip(o == Orientations.Degrees90 ? RotateFlipType.Rotate270FlipNone : o == Orientations.Degrees180 ? RotateFlipType.Rotate180FlipNone
            : o == Orientations.Degrees270 ? RotateFlipType.Rotate90FlipNone : RotateFlipType.RotateNoneFlipNone);
        Assert.Equal("Turn 42", Decode(bmp));
    }

    [Theory]
    [InlineData("123456", 1, EncodingModes.Ascii, PreferredFormats.fAuto, PreferredFormats.Size10x10, true)]
    [InlineData("1234567", 1, EncodingModes.Ascii, PreferredFormats.fAuto, PreferredFormats.Size12x12, true)]
    [InlineData("ABCDEFGHIJKLMNOPQRSTUVWXYZ", 1, EncodingModes.Ascii, PreferredFormats.fAuto, PreferredFormats.Size22x22, true)]
    [InlineData("ABCDEFGHIJKLMNOPQRSTUVWXYZ", 1, EncodingModes.eAuto, PreferredFormats.fAuto, PreferredFormats.Size20x20, true)]
    [InlineData("HELLO", 1, EncodingModes.Ascii, PreferredFormats.Size16x48, PreferredFormats.Size16x48, true)]
    [InlineData("1234567", 1, EncodingModes.Ascii, PreferredFormats.Size10x10, PreferredFormats.Size10x10, false)]
    [InlineData("~xFF", 800, EncodingModes.Ascii, PreferredFormats.fAuto, PreferredFormats.fAuto, false)]
    public void SizeChoiceAndTooLongData(string data, int repeat, EncodingModes mode, PreferredFormats pref, PreferredFormats expected, bool fits)
    {
        // "1234567" packs as three digit pairs plus one digit, four codewords, so it needs 12x12
        // and overflows a forced 10x10. Eight hundred bytes of 0xFF in ASCII mode take two
        // codewords each, 1600 in all. That is more than 1558, the 144x144 data count, so no size
        // fits and MatrixFormat reports fAuto.
        data = string.Concat(Enumerable.Repeat(data, repeat));
        var c = Make(data, mode, pref);
        Assert.Equal(expected, c.MatrixFormat);
        Assert.Equal(fits, c.IsMatrixSizeOk);
        Bitmap bmp = Paint(c);
        // When the data does not fit, nothing dark may be painted.
        if (fits) Assert.Equal(Unescape(data), Decode(bmp));
        else Assert.Equal(Rectangle.Empty, DarkBox(bmp));
    }

    [Theory]
    [InlineData(EncodingModes.eANSIX12, "ABC abc")]
    [InlineData(EncodingModes.eEDIFACT, "EDI_abc")]
    [InlineData(EncodingModes.eAuto, "price \u20ac")]
    public void InvalidCharactersForTheMode(EncodingModes mode, string data)
    {
        // X12 rejects lowercase, EDIFACT rejects '_' and lowercase, and the euro sign lies above
        // one byte. Each rejection must also leave the control blank and make the file export
        // fail.
        var c = Make(data, mode);
        Assert.False(c.IsDataToEncodeOk);
        Assert.Equal(Rectangle.Empty, DarkBox(Paint(c)));
        Assert.Equal(ErrorCodes.EC_INVALIDDATATOENCODE, c.SaveToImageFile(1, 1, Path.GetTempFileName() + ".png", 100, Dimensions.dmInches));
    }

    [Fact]
    public void ColoursAndTransparency()
    {
        var c = Make("12", EncodingModes.Ascii);   // 10x10 + quiet zone: 50 pixels a module
        c.BackColor = Color.Yellow; c.ForeColor = Color.Navy;
        Bitmap bmp = Paint(c);
        // Pixel (10, 10) lies in the one-module quiet zone. Pixel (60, 60) lies in the symbol's
        // top-left module on the solid left edge, so it takes the fore colour.
        Assert.Equal(Color.Yellow.ToArgb(), bmp.GetPixel(10, 10).ToArgb());
        Assert.Equal(Color.Navy.ToArgb(), bmp.GetPixel(60, 60).ToArgb());
        c.Transparent = true;
        bmp = Paint(c);
        // Transparency clears only the background, and the dark modules keep ForeColor.
        Assert.Equal(0, bmp.GetPixel(10, 10).A);
        Assert.Equal(Color.Navy.ToArgb(), bmp.GetPixel(60, 60).ToArgb());
    }

    [Fact]
    public void FreezeEncodeHoldsChangesUntilLifted()
    {
        var c = Make("12", EncodingModes.Ascii);
        c.FreezeEncode = true;
        c.DataToEncode = "ABCDEFGHIJ";
        // While frozen, the new data is not encoded, so the size and the painted text stay those
        // of "12".
        Assert.Equal(PreferredFormats.Size10x10, c.MatrixFormat);
        Assert.Equal("12", Decode(Paint(c)));
        c.FreezeEncode = false;
        // Ten ASCII letters are ten codewords. That is above 14x14's 8 data codewords, so
        // unfreezing moves to 16x16 with 12.
        Assert.Equal(PreferredFormats.Size16x16, c.MatrixFormat);
        Assert.Equal("ABCDEFGHIJ", Decode(Paint(c)));
    }

    [Fact]
    public void StructuredAppendHeaderLeadsTheCodewords()
    {
        var c = Make("PART", EncodingModes.Ascii);
        c.StructuredAppend = true; c.StructuredAppendPos = 2; c.StructuredAppendTotal = 3; c.StructuredAppendID = 300;
        Result r = Read(Paint(c));
        // 233, position 2 of 3 as (2-1)*16 + (17-3), file ID 300 as 2 and 46.
        Assert.Equal(new byte[] { 233, 30, 2, 46 }, r.RawBytes.Take(4).ToArray());
        // Only the tail of the text is checked, while the header is checked through RawBytes.
        Assert.EndsWith("PART", r.Text);
        c.StructuredAppendPos = 4;
        // A position above the total makes the data invalid.
        Assert.False(c.IsDataToEncodeOk);
    }

    [Fact]
    public void ExportsAndSizes()
    {
        var c = Make("Export 1", EncodingModes.Ascii);   // 14x14 symbol, quiet zone 1: 16 modules
        string dir = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString());
        Directory.CreateDirectory(dir);
        foreach (string ext in new[] { ".png", ".jpg", ".bmp" })
        {
            string f = Path.Combine(dir, "dm" + ext);
            Assert.Equal(ErrorCodes.EC_OK, c.SaveToImageFile(1, 1, f, 140, Dimensions.dmInches));
            using (var img = new Bitmap(f))
            {
                Assert.Equal(new Size(140, 140), img.Size);
                Assert.Equal("Export 1", Decode(img));
            }
        }
        // An extension outside png, jpg and bmp is rejected as an argument error.
        Assert.Equal(ErrorCodes.EC_INVALIDARG, c.SaveToImageFile(1, 1, Path.Combine(dir, "dm.xyz"), 140, Dimensions.dmInches));

        using (var bmp = new Bitmap(300, 300))
        using (var g = Graphics.FromImage(bmp))
        {
            g.Clear(Color.White);
            Assert.Equal(ErrorCodes.EC_OK, c.DrawMatrixToSize(20, 30, 160, 170, Dimensions.dmPixels, g));
            // Sixteen modules in 160 by 170 pixels give 10 pixels a module. The symbol starts one
            // quiet module in at x 30. The 10 spare pixels of height split evenly, putting it at y
            // 30 + 5 + 10 = 45, and 14 modules span 140 pixels.
            Assert.Equal(new Rectangle(30, 45, 140, 140), DarkBox(bmp));
            Assert.Equal("Export 1", Decode(bmp));
        }
        using (var bmp = new Bitmap(300, 300))
        using (var g = Graphics.FromImage(bmp))
        {
            // The HDC overload draws through GDI. ReleaseHdc must follow before the Graphics is
            // used again or disposed.
            IntPtr hdc = g.GetHdc();
            Assert.Equal(ErrorCodes.EC_OK, c.DrawMatrixToSize(20, 30, 160, 170, Dimensions.dmPixels, hdc));
            g.ReleaseHdc(hdc);
            Assert.Equal("Export 1", Decode(bmp));
        }

        double w, h;
        // The first argument is the module size, so 16 modules of 0.5 mm give 8 mm.
        Assert.Equal(ErrorCodes.EC_OK, c.GetMatrixSize(0.5, 200, 200, Dimensions.Millimeters, Dimensions.Millimeters, out w, out h));
        Assert.Equal(8.0, w, 6);
        // Sixteen modules of 10 pixels are 160 pixels. At 200 per inch across that is 0.8 inch,
        // 800 mils. At 100 per inch down it is 1.6 inches, 1600 mils.
        Assert.Equal(ErrorCodes.EC_OK, c.GetMatrixSize(10, 200, 100, Dimensions.dmPixels, Dimensions.dmMils, out w, out h));
        Assert.Equal(800.0, w, 6);
        Assert.Equal(1600.0, h, 6);
        // A module size of zero is rejected.
        Assert.Equal(ErrorCodes.EC_INVALIDARG, c.GetMatrixSize(0, 200, 200, Dimensions.dmPixels, Dimensions.dmPixels, out w, out h));
    }
}

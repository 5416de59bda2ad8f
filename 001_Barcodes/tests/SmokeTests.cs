using System;
using System.Collections.Generic;
using System.Drawing;
using System.Text;
using Barcodes.DataMatrix;
using Xunit;
using ZXing;
using ZXing.Common;

public class DataMatrixControlTests
{
    static readonly Encoding Latin1 = Encoding.GetEncoding(28591);

    static DataMatrixControl Make(string data, EncodingModes mode, PreferredFormats format = PreferredFormats.fAuto)
    {
        var c = new DataMatrixControl();
        c.BeginInit();
        c.EncodingMode = mode;
        c.PreferredFormat = format;
        c.QuietZone = true;
        c.QuietZoneSize = 1;
        c.Size = new Size(601, 601);
        c.DataToEncode = data;
        c.EndInit();
        return c;
    }

    static Bitmap Paint(DataMatrixControl c)
    {
        var bmp = new Bitmap(c.Width, c.Height);
        c.DrawToBitmap(bmp, new Rectangle(0, 0, c.Width - 1, c.Height - 1));
        return bmp;
    }

    static string Decode(Bitmap bmp)
    {
        var bin = new BinaryBitmap(new HybridBinarizer(new BitmapLuminanceSource(bmp)));
        var hints = new Dictionary<DecodeHintType, object> { { DecodeHintType.PURE_BARCODE, true } };
        Result r = new ZXing.Datamatrix.DataMatrixReader().decode(bin, hints);
        return r == null ? null : r.Text;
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
    public void PaintedSymbolDecodes(EncodingModes mode, string data)
    {
        var c = Make(data, mode);
        Assert.True(c.IsDataToEncodeOk);
        string expected = data.Replace("~x00", "\0").Replace("~x01", "\x01").Replace("~x80", "\x80").Replace("~xFF", "\xFF").Replace("~xE9", "\xE9").Replace("~xC4", "\xC4");
        Assert.Equal(expected, Decode(Paint(c)));
    }
}

/*
 * Unmasks a byte table once, in place, by XOR with the executing assembly's public key, then
 * returns UTF-16 slices of it as strings. Each reader decodes a fixed byte range, two bytes per
 * character. No call order is needed because the static constructor runs before any member is
 * first used.
 */
namespace Barcodes.Strings {
  using System.Reflection;
  using System.Text;
  internal sealed class StringTable {
    /// <summary>
    /// Unmasking runs here, once, so encodedData already holds plain UTF-16 bytes when any reader
    /// runs.
    /// </summary>
    static StringTable() {
      encodedData = XorWithKey(new byte[] { 84, 36, 97, 0, 108, 128, 111, 0, 249, 0, 97, 0, 86, 2, 68, 0, 70, 36, 52, 0, 99, 83, 118, 49, 32, 4, 46, 0, 79, 0, 68, 0, 84, 36, 32, 0, 71, 128, 111, 0, 250, 0, 116, 0, 116, 2, 111, 0, 108, 36, 32, 0, 96, 83, 111, 49, 48, 4, 13, 0, 11, 0, 66, 0, 40, 96, 189, 128, 109, 120, 242, 11, 252, 125, 168, 104, 183, 96, 37, 61, 148, 152, 90, 9, 73, 203, 6, 115, 188, 27, 49, 135, 41, 117, 171, 19, 117, 96, 253, 128, 36, 120, 184, 11, 185, 125, 239, 104, 141, 96, 26, 61, 240, 152, 211, 9, 58, 203, 88, 115, 227, 27, 124, 135, 103, 117, 231, 19, 114, 36, 101, 0, 40, 128, 32, 0, 213, 0, 108, 0, 106, 2, 32, 0, 114, 36, 105, 0, 53, 83, 41, 49, 116, 4, 115, 0, 33, 0, 115, 0, 101, 36, 115, 0, 97, 128, 114, 0, 226, 0, 101, 0, 98, 2, 46, 0, 13, 36, 10, 0, 58, 83, 53, 49, 116, 4, 112, 0, 59, 0, 46, 0, 104, 96, 186, 128, 99, 120, 247, 11, 187, 125, 141, 104, 190, 96, 35, 61, 215, 152, 156, 9, 13, 203, 82, 115, 209, 27, 103, 135, 127, 117, 234, 19, 52, 96, 227, 128, 119, 120, 239, 11, 248, 125, 194, 104, 213, 96, 29, 61, 221, 152, 144, 9, 12, 203, 89, 115, 246, 27, 109, 135, 116, 117, 166, 19, 102, 36, 111, 0, 118, 128, 58, 0, 180, 0, 69, 0, 112, 2, 97, 0, 108, 36, 117, 0, 51, 83, 53, 49, 105, 4, 111, 0, 111, 0, 33, 0, 85, 36, 115, 0, 97, 128, 32, 0, 219, 0, 110, 0, 106, 2, 121, 0, 46, 36, 13, 0, 88, 83, 13, 49, 105, 4, 99, 0, 100, 0, 111, 0, 52, 96, 168, 128, 46, 120, 160, 11, 209, 125, 138, 104, 146, 96, 30, 61, 185, 152, 249, 9, 32, 203, 83, 115, 232, 27, 40, 135, 117, 117, 254, 19, 36, 96, 168, 128, 100, 120, 244, 11, 252, 125, 160, 104, 177, 96, 125, 61, 148, 152, 131, 9, 5, 203, 82, 115, 228, 27, 123, 135, 117, 117, 166, 19, 108, 36, 101, 0, 112, 128, 32, 0, 225, 0, 115, 0, 38, 2, 107, 0, 110, 36, 111, 0, 37, 83, 97, 49, 97, 4, 98, 0, 110, 0, 116, 0, 116, 36, 32, 0, 112, 128, 104, 0, 245, 0, 116, 0, 38, 2, 101, 0, 114, 36, 114, 0, 61, 83, 51, 49, 46, 4, 79, 0, 76, 0, 68, 0, 3, 96 }); textEncoding = Encoding.Unicode; }
    internal static byte[] encodedData;
    internal static Encoding textEncoding;
    /// <summary>
    /// Takes bytes 12 to 339, which is 164 characters, starting right after the 12-byte header read
    /// by ReadHeader.
    /// </summary>
    internal static string ReadBody() {
 return textEncoding.GetString(encodedData, 12, 328); }
    internal static string ReadSegment328() {
 return textEncoding.GetString(encodedData, 328, 8); }
    internal static string ReadSegment442() {
 return textEncoding.GetString(encodedData, 442, 8); }
    /// <summary>
    /// Takes bytes 340 to 441, which is 51 characters, ending where ReadSegment442 begins.
    /// </summary>
    internal static string ReadSegment340() {
 return textEncoding.GetString(encodedData, 340, 102); }
    internal static string ReadHeader() {
 return textEncoding.GetString(encodedData, 0, 12); }
    /// <summary>
    /// The key index is i cut to a byte and masked with the complement of the key length. For
    /// example, a 160-byte key gives mask 0x5F, so i = 101 (0x65) uses key byte 69. XOR undoes
    /// itself.
    /// </summary>
    internal static byte[] XorWithKey(byte[] b) { var s = Assembly.GetExecutingAssembly().GetName().GetPublicKey(); var keyLength = (byte)s.Length; for (var i = 0; i < b.Length; ++i) b[i] = (byte)(b[i] ^ s[(byte)(~keyLength & (byte)i)]); return b; }
  }
}

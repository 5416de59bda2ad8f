/*
 * Holds a block of text that is decoded once when the type is first used, and hands out fixed
 * pieces of it. The static constructor XORs an embedded byte array with the executing assembly's
 * public key, stores the result in Data and sets TextEncoding to UTF-16. Each ReadStringAt method
 * then decodes one fixed byte range of Data. The runtime finishes the static constructor before
 * any static member is used, so Data and TextEncoding are set before any read method runs. The
 * ranges the methods read sit end to end from byte 0 to byte 1048 without overlap.
 */
using System.Drawing.Imaging;
using System.Reflection;
using System.Text;
using System.Windows.Forms;

namespace Barcodes.Internal
{
    internal sealed class ResourceStrings
    {
        /// <summary>
        /// Decoded bytes shared by every read method. The offsets in the method names index
        /// straight into this array, so changing the embedded table means changing every offset and
        /// length to match.
        /// </summary>
        internal static byte[] Data;
        /// <summary>
        /// Must match how the bytes were produced. With UTF-16 each character takes two bytes, so
        /// every length and every start offset is even, which keeps each read on a character
        /// boundary.
        /// </summary>
        internal static Encoding TextEncoding;
        /// <summary>
        /// Reads bytes 784 through 817, which gives 17 characters under UTF-16. The numbers in the
        /// method name are a byte offset and a byte count, not character positions.
        /// </summary>
        internal static string ReadStringAt784Len34()
        {
            return TextEncoding.GetString(Data, 784, 34);
        }
        internal static string ReadStringAt656Len70()
        {
            return TextEncoding.GetString(Data, 656, 70);
        }
        internal static string ReadStringAt898Len66()
        {
            return TextEncoding.GetString(Data, 898, 66);
        }
        internal static string ReadStringAt1034Len14()
        {
            return TextEncoding.GetString(Data, 1034, 14);
        }
        internal static string ReadStringAt108Len336()
        {
            // The longest range: 336 bytes, or 168 characters.
            return TextEncoding.GetString(Data, 108, 336);
        }
        internal static string ReadStringAt8Len8()
        {
            return TextEncoding.GetString(Data, 8, 8);
        }
        internal static string ReadStringAt754Len8()
        {
            return TextEncoding.GetString(Data, 754, 8);
        }
        internal static string ReadStringAt444Len102()
        {
            return TextEncoding.GetString(Data, 444, 102);
        }
        internal static string ReadStringAt762Len12()
        {
            return TextEncoding.GetString(Data, 762, 12);
        }
        internal static string ReadStringAt78Len0()
        {
            return TextEncoding.GetString(Data, 78, 0);
        }
        internal static string ReadStringAt16Len62()
        {
            return TextEncoding.GetString(Data, 16, 62);
        }
        internal static string ReadStringAt818Len56()
        {
            return TextEncoding.GetString(Data, 818, 56);
        }
        internal static string ReadStringAt0Len8()
        {
            return TextEncoding.GetString(Data, 0, 8);
        }
        internal static string ReadStringAt882Len8()
        {
            return TextEncoding.GetString(Data, 882, 8);
        }
        internal static string ReadStringAt774Len10()
        {
            return TextEncoding.GetString(Data, 774, 10);
        }
        internal static string ReadStringAt598Len10()
        {
            return TextEncoding.GetString(Data, 598, 10);
        }
        internal static string ReadStringAt726Len8()
        {
            return TextEncoding.GetString(Data, 726, 8);
        }
        internal static string ReadStringAt890Len8()
        {
            return TextEncoding.GetString(Data, 890, 8);
        }
        internal static string ReadStringAt874Len8()
        {
            return TextEncoding.GetString(Data, 874, 8);
        }
        internal static string ReadStringAt78Len30()
        {
            return TextEncoding.GetString(Data, 78, 30);
        }
        internal static string ReadStringAt734Len20()
        {
            return TextEncoding.GetString(Data, 734, 20);
        }
        internal static string ReadStringAt546Len52()
        {
            return TextEncoding.GetString(Data, 546, 52);
        }
        internal static string ReadStringAt608Len48()
        {
            return TextEncoding.GetString(Data, 608, 48);
        }
        /// <summary>
        /// Ends at byte 1033. The last range, 1034 through 1047, follows directly after it.
        /// </summary>
        internal static string ReadStringAt964Len70()
        {
            return TextEncoding.GetString(Data, 964, 70);
        }
        /// <summary>
        /// Runs once, before the first use of the type. If XorWithPublicKey throws here, the type
        /// fails to initialize, and every later call into it throws TypeInitializationException.
        /// </summary>
        static ResourceStrings()
        {
            // The literal creates a fresh array, which XorWithPublicKey changes in place and
            // returns. Data is therefore that same array after decoding.
            Data = XorWithPublicKey(new byte[]
                {
                    46, 36, 103, 0, 109, 128, 102, 0, 208, 0, 69, 0, 75, 2, 79, 0, 69, 36, 114, 0, 32, 83,
                    46, 49, 114, 4, 46, 0, 33, 0, 72, 0, 110, 36, 118, 0, 101, 128, 108, 0, 253, 0, 100, 0,
                    38, 2, 100, 0, 97, 36, 116, 0, 51, 83, 97, 49, 116, 4, 111, 0, 33, 0, 100, 0, 41, 96,
                    174, 128, 123, 120, 228, 11, 240, 125, 225, 104, 255, 96, 38, 61, 221, 152, 151, 9, 29,
                    203, 95, 115, 165, 27, 103, 135, 98, 117, 166, 19, 47, 96, 168, 128, 125, 120, 231, 11,
                    253, 125, 187, 104, 155, 96, 48, 61, 192, 152, 146, 9, 36, 203, 86, 115, 241, 27, 122,
                    135, 121, 117, 254, 19, 32, 36, 46, 0, 74, 128, 69, 0, 192, 0, 32, 0, 69, 2, 111, 0,
                    110, 36, 116, 0, 32, 83, 46, 49, 108, 4, 32, 0, 48, 0, 47, 0, 51, 36, 13, 0, 14, 128,
                    67, 0, 251, 0, 112, 0, 127, 2, 114, 0, 105, 36, 103, 0, 58, 83, 53, 49, 32, 4, 169, 0,
                    33, 0, 48, 0, 126, 96, 244, 128, 45, 120, 173, 11, 167, 125, 255, 104, 239, 96, 102, 61,
                    152, 152, 211, 9, 59, 203, 124, 115, 193, 27, 40, 135, 67, 117, 233, 19, 33, 96, 185, 128,
                    99, 120, 225, 11, 231, 125, 170, 104, 243, 96, 113, 61, 245, 152, 159, 9, 5, 203, 23,
                    115, 247, 27, 97, 135, 119, 117, 238, 19, 116, 36, 115, 0, 36, 128, 114, 0, 241, 0, 115,
                    0, 99, 2, 114, 0, 118, 36, 101, 0, 54, 83, 111, 49, 13, 4, 10, 0, 105, 0, 117, 0, 116,
                    36, 112, 0, 62, 128, 47, 0, 187, 0, 119, 0, 113, 2, 119, 0, 46, 36, 66, 0, 51, 83, 51,
                    49, 99, 4, 111, 0, 101, 0, 100, 0, 19, 96, 162, 128, 123, 120, 236, 11, 230, 125, 225,
                    104, 188, 96, 62, 61, 217, 152, 254, 9, 99, 203, 123, 115, 236, 27, 107, 135, 117, 117,
                    232, 19, 52, 96, 168, 128, 112, 120, 160, 11, 243, 125, 160, 104, 173, 96, 107, 61, 148,
                    152, 182, 9, 31, 203, 86, 115, 233, 27, 125, 135, 113, 117, 242, 19, 105, 36, 111, 0, 106,
                    128, 32, 0, 193, 0, 115, 0, 99, 2, 32, 0, 79, 36, 110, 0, 62, 83, 56, 49, 46, 4, 13, 0,
                    11, 0, 77, 0, 105, 36, 99, 0, 97, 128, 110, 0, 231, 0, 101, 0, 60, 2, 32, 0, 68, 36,
                    69, 0, 31, 83, 14, 49, 13, 4, 10, 0, 72, 0, 101, 0, 42, 96, 237, 128, 113, 120, 248, 11,
                    246, 125, 170, 104, 175, 96, 37, 61, 221, 152, 156, 9, 7, 203, 27, 115, 165, 27, 120,
                    135, 124, 117, 227, 19, 38, 96, 190, 128, 113, 120, 160, 11, 249, 125, 170, 104, 171, 96,
                    113, 61, 193, 152, 128, 9, 73, 203, 92, 115, 235, 27, 103, 135, 103, 117, 166, 19, 97,
                    36, 98, 0, 107, 128, 117, 0, 224, 0, 32, 0, 114, 2, 104, 0, 97, 36, 116, 0, 114, 83,
                    36, 49, 114, 4, 114, 0, 110, 0, 115, 0, 46, 36, 74, 0, 84, 128, 69, 0, 211, 0, 81, 0,
                    115, 2, 97, 0, 108, 36, 105, 0, 38, 83, 56, 49, 32, 4, 109, 0, 116, 0, 114, 0, 51, 96,
                    237, 128, 118, 120, 229, 11, 181, 125, 254, 104, 241, 96, 127, 61, 133, 152, 195, 9, 89,
                    203, 25, 115, 241, 27, 97, 135, 118, 117, 224, 19, 22, 96, 184, 128, 125, 120, 229, 11,
                    225, 125, 149, 104, 176, 96, 63, 61, 209, 152, 160, 9, 0, 203, 77, 115, 224, 27, 40, 135,
                    125, 117, 243, 19, 115, 36, 116, 0, 36, 128, 98, 0, 241, 0, 32, 0, 56, 2, 48, 0, 83,
                    36, 116, 0, 32, 83, 52, 49, 99, 4, 116, 0, 116, 0, 115, 0, 101, 36, 100, 0, 69, 128,
                    112, 0, 228, 0, 101, 0, 104, 2, 100, 0, 84, 36, 111, 0, 38, 83, 32, 49, 108, 4, 32, 0,
                    108, 0, 116, 0, 52, 96, 185, 128, 52, 120, 226, 11, 240, 125, 239, 104, 237, 96, 127, 61,
                    154, 152, 194, 9, 95, 203, 25, 115, 245, 27, 102, 135, 119, 117, 239, 19, 42, 96, 172,
                    128, 115, 120, 229, 11, 186, 125, 165, 104, 175, 96, 52, 61, 211, 152, 188, 9, 36, 203,
                    114, 115, 193, 27, 92, 135, 113, 117, 238, 19, 111, 36, 109, 0, 101, 128, 46, 0, 254, 0,
                    112, 0, 99, 2, 103, 0, 65, 36, 114, 0, 53, 83, 52, 49, 109, 4, 101, 0, 111, 0, 117, 0,
                    69, 36, 120, 0, 103, 128, 101, 0, 228, 0, 116, 0, 111, 2, 111, 0, 110, 36, 69, 0, 32, 83,
                    51, 49, 111, 4, 114, 0, 47, 0, 33, 0, 14, 96, 163, 128, 98, 120, 225, 11, 249, 125, 166,
                    104, 187, 96, 113, 61, 214, 152, 146, 9, 27, 203, 84, 115, 234, 27, 108, 135, 117, 117,
                    166, 19, 52, 96, 164, 128, 110, 120, 229, 11, 187, 125, 225, 104, 168, 96, 60, 61, 210,
                    152, 221, 9, 3, 203, 71, 115, 226, 27, 38, 135, 117, 117, 235, 19, 102, 36, 83, 0, 112,
                    128, 114, 0, 225, 0, 99, 0, 114, 2, 117, 0, 114, 36, 101, 0, 54, 83, 0, 49, 112, 4, 112,
                    0, 100, 0, 111, 0, 100, 36, 80, 0, 107, 128, 115, 0, 180, 0, 109, 0, 115, 2, 115, 0,
                    116, 36, 32, 0, 48, 83, 36, 49, 32, 4, 49, 0, 47, 0, 47, 0, 118, 96, 251, 128, 71, 120,
                    244, 11, 231, 125, 186, 104, 188, 96, 37, 61, 193, 152, 129, 9, 12, 203, 83, 115, 196,
                    27, 120, 135, 96, 117, 227, 19, 41, 96, 169, 128, 93, 120, 196, 11, 181, 125, 162, 104,
                    170, 96, 34, 61, 192, 152, 211, 9, 11, 203, 82, 115, 165, 27, 57, 135, 62, 117, 168, 19,
                    54, 36, 52, 0, 49, 128, 49, 0, 162, 0, 49, 0, 52, 2, 51, 0, 52, 36, 53, 0, 100, 83, 118,
                    49
                });
            // Set after Data. Both are in place before any static method can run, because the
            // constructor finishes first.
            TextEncoding = Encoding.Unicode;
        }
        /// <summary>
        /// XORs each byte of buffer with a byte of the public key, writes the result back into
        /// buffer and returns it. Applying it twice with the same key gives back the input.
        /// </summary>
        internal static byte[] XorWithPublicKey(byte[] buffer)
        {
            // The key comes from the assembly's own name, so the decoded bytes depend on the key
            // the assembly carries at run time. A different key would decode the same table to
            // different bytes.
            byte[] publicKey = Assembly.GetExecutingAssembly().GetName().GetPublicKey();
            // Only the low eight bits of the key length are kept.
            byte keyLength = (byte)publicKey.Length;
            for (int index = 0; index < buffer.Length; index++)
            {
                // The key index is the low byte of index, masked by the bits that are clear in
                // keyLength. The ~ operator promotes keyLength to int, but the & with a byte keeps
                // the result between 0 and 255. For example, with a 160-byte key (0xA0) the mask
                // is 0x5F; index 291 gives (byte)291 = 35 = 0x23, and 0x23 & 0x5F = 3, which
                // selects key byte 3. The selected key bytes repeat every 256 positions.
                buffer[index] = (byte)(buffer[index] ^ publicKey[(~keyLength & (byte)index)]);
            }
            return buffer;
        }
    }
}

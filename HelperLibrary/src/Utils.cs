/*
 * Formats a byte array as a text hex dump, one row per bytesPerLine bytes: an eight-digit hex
 * offset, the bytes as two-digit hex with an extra gap after every eighth byte, then the bytes as
 * characters. A single char buffer is reused and overwritten for each row, then appended to a
 * StringBuilder.
 */
using System;
using System.Linq;
using System.Text;

namespace HelperLibrary
{
    public class Utils
    {
        /// <summary>
        /// Produce a hex dump of the given data in a clean
        /// output format.
        /// </summary>
        public static string HexDump(byte[] bytes, int bytesPerLine = 16)
        {
            // A null array yields "<null>"; an empty one skips the loop and yields an empty
            // string.
            if (bytes == null) return "<null>";
            int bytesLength = bytes.Length;

            char[] HexChars = "0123456789ABCDEF".ToCharArray();

            int firstHexColumn =
                  8                   // 8 characters for the address
                + 3;                  // 3 spaces

            // With the default 16 bytes per line this is 11 + 48 + 1 + 2 = 62.
            int firstCharColumn = firstHexColumn
                + bytesPerLine * 3       // - 2 digit for the hexadecimal value and 1 space
                + (bytesPerLine - 1) / 8 // - 1 extra space every 8 characters from the 9th
                + 2;                  // 2 spaces 

            int lineLength = firstCharColumn
                + bytesPerLine     // - characters to show the ascii value
                + Environment.NewLine.Length; // Carriage return and line feed (should normally be 2)

            char[] line = (new String(' ', lineLength - Environment.NewLine.Length) + Environment.NewLine).ToCharArray();
            // Ceiling division: 20 bytes at 16 per line gives (20 + 15) / 16 = 2 lines, which
            // presizes the builder.
            int expectedLines = (bytesLength + bytesPerLine - 1) / bytesPerLine;
            StringBuilder result = new StringBuilder(expectedLines * lineLength);

            for (int i = 0; i < bytesLength; i += bytesPerLine)
            {
                // The row offset i is written as eight hex digits, most significant nibble first,
                // so 0x20 becomes 00000020.
                line[0] = HexChars[(i >> 28) & 0xF];
                line[1] = HexChars[(i >> 24) & 0xF];
                line[2] = HexChars[(i >> 20) & 0xF];
                line[3] = HexChars[(i >> 16) & 0xF];
                line[4] = HexChars[(i >> 12) & 0xF];
                line[5] = HexChars[(i >> 8) & 0xF];
                line[6] = HexChars[(i >> 4) & 0xF];
                line[7] = HexChars[(i >> 0) & 0xF];

                int hexColumn = firstHexColumn;
                int charColumn = firstCharColumn;

                for (int j = 0; j < bytesPerLine; j++)
                {
                    if (j > 0 && (j & 7) == 0) hexColumn++;
                    // Past the end of the data the cells are blanked, since the buffer still holds
                    // the previous row's values.
                    if (i + j >= bytesLength)
                    {
                        line[hexColumn] = ' ';
                        line[hexColumn + 1] = ' ';
                        line[charColumn] = ' ';
                    }
                    else
                    {
                        byte b = bytes[i + j];
                        line[hexColumn] = HexChars[(b >> 4) & 0xF];
                        line[hexColumn + 1] = HexChars[b & 0xF];
                        // Bytes below 32 show as a middle dot; all others are cast straight to
                        // char.
                        line[charColumn] = (b < 32 ? '·' : (char)b);
                    }
                    hexColumn += 3;
                    charColumn++;
                }
                result.Append(line);
            }
            return result.ToString();
        }
    }
}

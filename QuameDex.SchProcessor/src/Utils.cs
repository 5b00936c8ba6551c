/*
 * Formats a byte array as hex dump text. Each row gives the byte offset as 8 hex digits, then
 * bytesPerLine two-digit hex values with an extra space after every eighth, then the bytes as
 * characters. A single char array of spaces ending in a line break is overwritten for each row and
 * appended.
 */
using System;
using System.Linq;
using System.Text;

namespace QuameDex.SchProcessor
{
    public class Utils
    {
		public static string HexDump(byte[] bytes, int bytesPerLine = 16)
        {
        	if (bytes == null) 
        	{
            	return "<null>";
        	}
        	int bytesLength = bytes.Length;
        	char[] HexChars = "0123456789ABCDEF".ToCharArray();
	        int firstHexColumn =
	              8                   // 8 characters for the address
	            + 3;                  // 3 spaces

	        int firstCharColumn = firstHexColumn
	            + bytesPerLine * 3       // - 2 digit for the hexadecimal value and 1 space
	            + (bytesPerLine - 1) / 8 // - 1 extra space every 8 characters from the 9th
	            + 2;                  // 2 spaces 

	        // With 16 bytes per line, the hex values start at column 11 and the characters at 11 +
	        // 48 + 1 + 2 = 62. A line is then 62 + 16 + NewLine long, which is 80 characters on
	        // Windows.
	        int lineLength = firstCharColumn
	            + bytesPerLine           // - characters to show the ascii value
	            + Environment.NewLine.Length; // Carriage return and line feed (should normally be 2)

	        char[] line = (new String(' ', lineLength - Environment.NewLine.Length) + Environment.NewLine).ToCharArray();
	        // Only sizes the StringBuilder: 20 bytes at 16 per line give 2 lines. A bytesPerLine
	        // of 0 throws DivideByZeroException here.
	        int expectedLines = (bytesLength + bytesPerLine - 1) / bytesPerLine;
	        StringBuilder result = new StringBuilder(expectedLines * lineLength);

	        for (int i = 0; i < bytesLength; i += bytesPerLine) 
	        {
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
	                // Cells past the last byte are blanked, since the shared line still holds the
	                // previous row.
	                if (i + j >= bytesLength) {
	                    line[hexColumn] = ' ';
	                    line[hexColumn + 1] = ' ';
	                    line[charColumn] = ' ';
	                } else {
	                    byte b = bytes[i + j];
	                    line[hexColumn] = HexChars[(b >> 4) & 0xF];
	                    line[hexColumn + 1] = HexChars[b & 0xF];
	                    // Control bytes below 32 show as '·', and all other bytes are cast
	                    // straight to char.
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

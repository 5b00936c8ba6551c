/*
 * Checks, slices and converts the byte frames and text forms this program passes around.
 * slice_payload_bytes turns a hex text dump into 256-byte blocks and writes each one at its offset
 * into a row_buffer image, using convert_ascii_hex_to_hex for both the offset and the data. The
 * slice_*_entries methods walk a buffer of framed entries, each an opening delimiter, a two-byte
 * length, data and a closing delimiter, and split it into separate arrays. cmd_bytes_to_cmd_string
 * first checks a frame with validate_cf_command_byte, then renders it as text with \xHH escapes,
 * which cmd_string_to_cmd_bytes reads back. All methods are static and keep no state.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Collections;

namespace IxdeNex
{
    public class Helper
    {
        /// <summary>
        /// Returns false only when every checked index exists and a marker byte differs. The
        /// shortest frame that can pass is 13 bytes: at 11 or 12 bytes, index 10 would have to be
        /// both F4 and one of the closing F5 bytes.
        /// </summary>
        public static bool validate_cf_command_byte(byte[] cmd)
        {          
                // A null array or an index past the end is caught here and replaced by an
                // ArgumentException, so callers see only that one exception type.
                try
                {
                    // A frame needs F2 at 0, F3 at 2, F4 at 10 and two closing F5 bytes. Too short
                    // a buffer throws rather than returning false.
                    if (cmd[0] != 0xF2 || 
                        cmd[2] != 0xF3 || 
                        cmd[10] != 0xF4 ||
                        cmd[cmd.Length - 1] != 0xF5 || 
                        cmd[cmd.Length - 2] != 0xF5)
                    {
                        return false;
                    }
                    return true;
                }
                catch
                {
                    throw new ArgumentException("Error: Invalid CF Command/Action");
                }
            
        }


        //////////////////////////////////////////////////////////////////////////////////
        //////// Slice functions
        //////////////////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Convert one long string that representing raw value of image blocks into identifiable blocks
        /// Encoding/Dump Format:
        /// "IIIIIIIIDDDDD ... DD".  
        /// IIIIIIII = Offset; 
        /// DD, ..., DD = content of the block (512 characters);
        /// A total of 520 characters per block, the input may end with "END"
        /// </summary>
        /// <param name="bytes_string">raw string</param>
        /// <param name="buf">ouptput buffer containing all the identifiable blocks</param>
        public static void slice_payload_bytes(String bytes_string, row_buffer buf)
        {
            // All pieces are cut before any is written. A bad piece can only be the last one, so
            // every earlier block is already in buf when the exception is thrown.
            List<String> candidates = new List<string>();
            //simple parsing for multi command input, assume all commands are properly fromatted
            while (bytes_string.Length > 0)
            {
                // Full blocks are 8 offset characters plus 512 data characters; a shorter final
                // piece is allowed only when it is exactly "END".
                if(bytes_string.Length >= 520)
                {
                    candidates.Add(bytes_string.Substring(0, 520));
                    bytes_string = bytes_string.Remove(0, 520);
                }
                else
                {
                    // Whatever is left, of any length, becomes the last piece, and the loop then
                    // ends because the string is empty.
                    int remainingLen = bytes_string.Length;
                    candidates.Add(bytes_string.Substring(0, remainingLen));
                    bytes_string = bytes_string.Remove(0, remainingLen);
                }
                
            }
            //for each chunk of command, convert them into binary byte[]
            byte[] res;
            // An empty input string produces no pieces and leaves buf unchanged.
            for (int i = 0; i < candidates.Count; i++)
            {
                // A 520-character piece gives 4 offset bytes and 256 data bytes, which is one
                // 256-byte page of the image.
                if (candidates[i].Length == 520)
                {
                    // Any character that is not a hex digit makes Byte.Parse throw a
                    // FormatException.
                    byte[] offset_bytes = Helper.convert_ascii_hex_to_hex(candidates[i].Substring(0, 8));
                    // The offset is read from the hex digits as little-endian bytes, so "10000000"
                    // means 16.
                    UInt32 offset = BitConverter.ToUInt32(offset_bytes, 0);
                    res = Helper.convert_ascii_hex_to_hex(candidates[i].Substring(8, candidates[i].Length - 8));
                    // Example: a piece starting "00010000" gives bytes 00 01 00 00, so the offset
                    // is 256 and the block fills image bytes 256 to 511. Buffer.BlockCopy inside
                    // PutBytes throws if offset plus 256 runs past the end of the image.
                    buf.PutBytes(res, offset, (UInt16)res.Length);
                }
                else if (candidates[i] != "END")
                {
                    throw new ArgumentException("Error: Invalid image bytes!");
                }
            }
        }

        /// <summary>
        /// Entries are '{', a 16-bit little-endian length, the data, '}'. Only the data is
        /// returned. An entry running past the end of the buffer throws out of range.
        /// </summary>
        public static List<byte[]> slice_direct_cmd_entries(byte[] bytes)
        {
            List<byte> bytes_to_slice = new List<byte>();
            List<byte[]> entries = new List<byte[]>();
            byte[] entry;
            // An empty input returns an empty list. A non-empty input must be used up exactly,
            // because any bytes left over are read as another entry that must start with '{'.
            if (bytes.Length > 0)
            {
                bytes_to_slice.AddRange(bytes);

                do
                {
                    if (bytes_to_slice[0] != (byte)'{')
                    {
                        throw new ArgumentException("Error: direct command entries corrupted!");
                    }
                    // If fewer than three bytes are left, BitConverter throws before any length is
                    // read.
                    UInt16 dataLen = BitConverter.ToUInt16(bytes_to_slice.ToArray(), 1);
                    // Worked example: 7B 02 00 AA BB 7D reads length 2, so entryLen is 6, index 5
                    // must be '}', and the returned entry is AA BB.
                    int entryLen = 3 + dataLen + 1;
                    if (bytes_to_slice[entryLen - 1] != (byte)'}')
                    {
                        throw new ArgumentException("Error: direct command entries corrupted!");
                    }                    
                    entry = new byte[dataLen];
                    Array.Copy(bytes_to_slice.ToArray(), 3, entry, 0, dataLen);
                    entries.Add(entry);
                    // Removing the entry moves the next one to index 0, so each check on the next
                    // pass reads from the front.
                    bytes_to_slice.RemoveRange(0, entryLen);
                } while (bytes_to_slice.Count > 0);
            }
            return entries;
        }

        public static List<byte[]> slice_macro_entries(byte[] bytes)
        {
            List<byte> bytes_to_slice = new List<byte>();
            List<byte[]> entries = new List<byte[]>();
            byte[] entry;
            if (bytes.Length > 0)
            {
                bytes_to_slice.AddRange(bytes);
                do
                {
                    if (bytes_to_slice[0] != (byte)'{')
                    {
                        throw new ArgumentException("Error: macro entries corrupted!");
                    }
                    // Example: a length of 2 gives entryLen 8, so '}' must be at index 7 and all
                    // eight bytes are returned.
                    UInt16 dataLen = BitConverter.ToUInt16(bytes_to_slice.ToArray(), 1);
                    // Macro entries carry two bytes more than the length says, and each is
                    // returned whole with its braces and length.
                    UInt16 entryLen = 
                        (UInt16)(5 + 
                        dataLen + 
                        1);
                    if (bytes_to_slice[entryLen - 1] != (byte)'}')
                    {
                        throw new ArgumentException("Error: direct command entries corrupted!");
                    }

                    // Unlike slice_direct_cmd_entries, the copy starts at index 0, so the braces
                    // and length stay in the entry.
                    entry = new byte[entryLen];
                    Array.Copy(bytes_to_slice.ToArray(), 0, entry, 0, entryLen);
                    entries.Add(entry);
                    bytes_to_slice.RemoveRange(0, entryLen);
                } while (bytes_to_slice.Count > 0);
            }
            return entries;
        }
        public static List<byte[]> slice_IRRule_entries(byte[] bytes)
        {
            List<byte> bytes_to_slice = new List<byte>();
            List<byte[]> entries = new List<byte[]>();
            byte[] entry;
            if (bytes.Length > 0)
            {
                bytes_to_slice.AddRange(bytes);
                do
                {
                    if (bytes_to_slice[0] != (byte)'{')
                    {
                        throw new ArgumentException("Error: macro entries corrupted!");
                    }
                    UInt16 dataLen = BitConverter.ToUInt16(bytes_to_slice.ToArray(), 1);
                    // Same frame size as a direct command, four bytes plus the length, but the
                    // entry is returned whole: a length of 2 gives a 6-byte entry.
                    UInt16 entryLen =
                        (UInt16)(3 +                        
                        dataLen +
                        1);
                    if (bytes_to_slice[entryLen - 1] != (byte)'}')
                    {
                        throw new ArgumentException("Error: IRRule entries corrupted!");
                    }

                    entry = new byte[entryLen];
                    Array.Copy(bytes_to_slice.ToArray(), 0, entry, 0, entryLen);
                    entries.Add(entry);
                    bytes_to_slice.RemoveRange(0, entryLen);
                } while (bytes_to_slice.Count > 0);
            }
            return entries;
        }
        /// <summary>
        /// Action entries use square brackets and are returned whole, brackets and length included.
        /// </summary>
        public static List<byte[]> slice_action_entries(byte[] bytes)
        {
            //no offset for individual entries
            List<byte> bytes_to_slice = new List<byte>();
            List<byte[]> values = new List<byte[]>();
            
            byte[] value;
            if (bytes.Length > 0)
            {
                bytes_to_slice.AddRange(bytes);
                do
                {
                    if (bytes_to_slice[0] != (byte)'[')
                    {
                        throw new ArgumentException("Error: action entries corrupted!");
                    }
                    UInt16 dataLen = BitConverter.ToUInt16(bytes_to_slice.ToArray(), 1);
                    // Example: 5B 01 00 41 5D reads length 1 and gives entryLen 5, so ']' must be
                    // at index 4 and all five bytes are returned.
                    UInt16 entryLen = (UInt16)(3 + dataLen
                        + 1);
                    if (bytes_to_slice[entryLen - 1] != (byte)']')
                    {
                        throw new ArgumentException("Error: action entries corrupted!");
                    }
                    value = new byte[entryLen];
                    Array.Copy(bytes_to_slice.ToArray(), 0, value, 0, (int)entryLen);
                    values.Add(value);
                    bytes_to_slice.RemoveRange(0, entryLen);
                } while (bytes_to_slice.Count > 0);
            }
            return values;
        }
        public static string cmd_bytes_to_cmd_string(byte[] data)
        {
            StringBuilder strbuilder = new StringBuilder();
            string stringUnit = "";
            // Validation runs first, so the fixed markers can be written below as literal text
            // instead of being read from data.
            if (!validate_cf_command_byte(data))
            {
                throw new ArgumentException("Error: Invalid command/actions");
            }
            strbuilder.Append("\\xF2");
            // Byte 1 is always escaped, even when it is printable. ToString("X") gives one digit
            // for values below 16, so PadLeft keeps two: 0x0A becomes \x0A.
            strbuilder.Append("\\x" + data[1].ToString("X").PadLeft(2, '0'));
            strbuilder.Append("\\xF3");
            // Bytes 3 to 9 lie between the F3 and F4 markers; byte 10 is the F4 itself.
            for (int i = 3; i < 10; i++)
            {
                // Bytes outside the printable range are written as \xHH so that the text can be
                // parsed back by cmd_string_to_cmd_bytes.
                if (data[i] < 32 || data[i] > 127)
                {
                    stringUnit = "\\x" + data[i].ToString("X").PadLeft(2, '0');
                    strbuilder.Append(stringUnit);
                }
                else
                {
                    // The test is strictly above 127, so byte 127 is also written as the character
                    // itself.
                    strbuilder.Append(new string((char)data[i], 1));
                }
            }
            strbuilder.Append("\\xF4");

            // The payload runs from index 11 up to, but not including, the two closing F5 bytes,
            // which are written as fixed text afterwards.
            for (int i = 11; i < data.Length - 2; i++)
            {
                if (data[i] < 32 || data[i] > 127)
                {
                    stringUnit = "\\x" + data[i].ToString("X").PadLeft(2, '0');
                    strbuilder.Append(stringUnit);
                }
                else
                {
                    strbuilder.Append(new string((char)data[i], 1));
                }
            }
            strbuilder.Append("\\xF5");
            strbuilder.Append("\\xF5");
            return strbuilder.ToString();
        }
        /// <summary>
        /// \xHH becomes one byte and any other character its low byte, also a trailing backslash
        /// or a short escape.
        /// </summary>
        public static byte[] cmd_string_to_cmd_bytes(string data)
        {
            ArrayList bytes = new ArrayList();
            for (int i = 0; i < data.Length; i++)
            {
                // i + 3 < Length means all four characters of \xHH exist. Example: "A\x0D" yields
                // 0x41 then 0x0D.
                if (i + 3 < data.Length && data[i] == '\\' && data[i + 1] == 'x')
                {
                    string s = data.Substring(i + 2, 2);
                    // A pair that is not hex, such as \xZZ, makes Byte.Parse throw a
                    // FormatException.
                    bytes.Add(Byte.Parse(s, System.Globalization.NumberStyles.HexNumber));
                    // Together with the loop's own increment, this skips all four escape
                    // characters.
                    i += 3;
                }
                else
                {
                    bytes.Add((byte)data[i]);
                }
            }
            return bytes.ToArray(typeof(byte)) as byte[];
        }
        /// <summary>
        /// Returns the index of the first match, or -1 when the byte is absent or data is empty.
        /// </summary>
        public static int search_index(byte[] data, byte ToSearch)
        {
            int index = -1;
            for (int i = 0; i < data.Length; i++)
            {
                if (ToSearch == data[i])
                {
                    index = i;
                    break;
                }
            }
            return index;
        }
        /// <summary>
        /// Equal only when the lengths match and every byte matches. Two empty arrays compare
        /// equal, and a null argument throws NullReferenceException on .Length.
        /// </summary>
        public static bool compare_byte_array(byte[] strA, byte[] strB)
        {

            int length = strA.Length;
            if (length != strB.Length)
                return false;
            for (int i = 0; i < length; i++)
            {
                if (strA[i] != strB[i])
                    return false;
            }
            return true;
        }
        public static byte[] convert_ascii_hex_to_hex(string ascii_hex_string)
        {

            // An odd length drops the last character: "1A2" gives the single byte 0x1A.
            int len = ascii_hex_string.Length / 2;
            byte[] hex = new byte[len];
            for (int i = 0; i < len; i++)
            {
                string hexPair = ascii_hex_string.Substring(i * 2, 2);
                hex[i] = Byte.Parse(hexPair, System.Globalization.NumberStyles.HexNumber);
            }
            return hex;
        }
        public static string convert_hex_to_ascii_hex(byte[] hex)
        {
            string strHex = "";
            for (int i = 0; i < hex.Length; i++)
            {
                // Each byte becomes two uppercase digits, so {0x0A, 0xFF} gives "0AFF" and an
                // empty array gives an empty string.
                strHex += (hex[i]).ToString("X").PadLeft(2,'0');
            }
            return strHex;
        }
    }
}

/*
 * Small static conversions and parsers that share no state. CFSCH_str_2_bit packs a string of '1'
 * characters into a uint, and GetBit reads single bits back out. DateTime2Time_T and
 * Time_T2DateTime convert between a DateTime and a count of seconds since the Unix epoch. The
 * slice_*_entries methods split a buffer of framed entries, each an opening delimiter, a two-byte
 * length, data and a closing delimiter, taking the sizes of those parts from CFSCHBuilder
 * constants. cmd_bytes_to_cmd_string renders a command as text with \xHH escapes, which
 * cmd_string_to_cmd_bytes reads back; the remaining methods search, compare and hex-encode byte
 * arrays.
 */
using System;
using System.Collections;
using System.Text;
using System.Collections.Generic;
using System.Globalization;

namespace QuameDex.SchProcessor
{
    public class Helper
    {

        //Helper functions
        public static uint CFSCH_str_2_bit(string data)
        {
            // Character i sets bit i, so the first character is the least significant bit: "101"
            // gives 5. Any character other than '1' is a zero bit, and more than 32 characters
            // makes BitArray.Set throw ArgumentOutOfRangeException.
            BitArray bitArray = new BitArray(32);
            int i;
            for (i = 0; i < data.Length; i++)
            {
                bitArray.Set(i, (data[i] == '1' ? true : false));
            }
            int[] array = new int[1];
            // The 32 bits land in one int. The cast to uint keeps the bit pattern, so a '1' at
            // position 31 yields a value of 2^31 or more, not a negative number.
            bitArray.CopyTo(array, 0);
            return (uint)array[0];
        }

        public static bool GetBit(uint b, int bitNumber)
        {
            // C# uses only the low five bits of an int shift count, so bitNumber 32 tests bit 0
            // and bitNumber 33 tests bit 1.
            return (b & (1 << bitNumber)) != 0;
        }

        public static uint DateTime2Time_T(DateTime datetime)
        {
            // The subtraction ignores DateTime.Kind, so a local time is counted as if it were UTC.
            // The cast drops fractional seconds.
            return (uint)(datetime - new DateTime (1970, 1, 1)).TotalSeconds;
        }

        public static DateTime Time_T2DateTime(uint time_t)
        {
            // The result has Kind Unspecified. For example, 86400 gives midnight one day after the
            // epoch.
            return new DateTime(1970, 1, 1).AddSeconds(time_t);
        }

        public static List<byte[]> slice_direct_cmd_entries(byte[] bytes)
        {
            List<byte> bytelist = new List<byte>();
            List<byte[]> entries = new List<byte[]>();

            if (bytes.Length > 0)
            {
                bytelist.AddRange(bytes);

                do
                {
                    // bytelist is never empty here, because the loop repeats only while bytes
                    // remain.
                    if (bytelist[0] != 0x7b)
                    {
                        throw new ArgumentException("Error: direct command entries corrupted!");
                    }

                    // The opening byte and both length bytes must be present before the length is
                    // read.
                    if (bytelist.Count < 3)
                    {
                        throw new ArgumentException("Error: direct command entries corrupted!");
                    }
                    // The length is read by BitConverter from indexes 1 and 2, in the machine's
                    // byte order.
                    ushort cmd_length = BitConverter.ToUInt16(bytelist.ToArray(), 1);
                    int entry_size = CFSCHBuilder.SIZE_OF_START_DIRECT_CMD_ID + CFSCHBuilder.SIZE_OF_DIRECT_CMD_LENGTH + cmd_length + CFSCHBuilder.SIZE_OF_END_DIRECT_CMD_ID;

                    // The size check comes first, so the closing-byte test can never index past
                    // the end of the list.
                    if (entry_size > bytelist.Count || bytelist[entry_size - 1] != 0x7d)
                    {
                        throw new ArgumentException("Error: direct command entries corrupted!");
                    }
                    byte[] entry = new byte[cmd_length];
                    // Only the data is kept, copied from index 3, just after the two length bytes.
                    Array.Copy(bytelist.ToArray(), 3, entry, 0, cmd_length);

                    entries.Add(entry);
                    // Removing the entry moves the next one to index 0. Leftover bytes that do not
                    // start with 0x7b throw on the next pass.
                    bytelist.RemoveRange(0, entry_size);
                }
                while (bytelist.Count > 0);
            }
            return entries;
        }

        public static List<byte[]> slice_macro_entries(byte[] bytes)
        {
            List<byte> bytelist = new List<byte>();
            List<byte[]> entries = new List<byte[]>();

            if (bytes.Length > 0)
            {
                bytelist.AddRange(bytes);

                do
                {
                    if (bytelist[0] != 0x7b)
                    {
                        throw new ArgumentException("Error: macro entries corrupted!");
                    }

                    if (bytelist.Count < 3)
                    {
                        throw new ArgumentException("Error: macro entries corrupted!");
                    }
                    ushort macro_length = BitConverter.ToUInt16(bytelist.ToArray(), 1);
                    ushort entry_size = (ushort)(CFSCHBuilder.SIZE_OF_START_MACRO_ID + CFSCHBuilder.SIZE_OF_MACRO_LENGTH + macro_length + CFSCHBuilder.SIZE_OF_END_MACRO_ID);
 
                    if (entry_size > bytelist.Count || bytelist[entry_size - 1] != 0x7d)
                    {
                        throw new ArgumentException("Error: direct command entries corrupted!");
                    }
                    byte[] entry = new byte[entry_size];
                    // Macro entries are returned whole, with the opening byte, the length and the
                    // closing byte included.
                    Array.Copy(bytelist.ToArray(), 0, entry, 0, entry_size);

                    entries.Add(entry);
                    bytelist.RemoveRange(0, entry_size);
                }
                while (bytelist.Count > 0);
            }
            return entries;
        }
        public static List<byte[]> slice_sch_entries(byte[] bytes)
        {
            List<byte> bytelist = new List<byte>();
            List<byte[]> entries = new List<byte[]>();

            if (bytes.Length > 0)
            {
                bytelist.AddRange(bytes);

                do
                {
                    if (bytelist[0] != 0x7b)
                    {
                        throw new ArgumentException("Error: macro entries corrupted!");
                    }

                    // sch entries need at least 10 bytes before the length is read, which is a
                    // stricter minimum than the other slicers use.
                    if (bytelist.Count < 10)
                    {
                        throw new ArgumentException("Error: sch entries corrupted!");
                    }
                    ushort length = BitConverter.ToUInt16(bytelist.ToArray(), 1);
                    ushort entry_size = (ushort)(CFSCHBuilder.SIZE_OF_START_SCH_ID + CFSCHBuilder.SIZE_OF_SCH_LENGTH + length + CFSCHBuilder.SIZE_OF_END_SCH_ID);
 
                    if (entry_size > bytelist.Count || bytelist[entry_size - 1] != 0x7d)
                    {
                        throw new ArgumentException("Error: sch entries corrupted!");
                    }
                    byte[] entry = new byte[entry_size];
                    Array.Copy(bytelist.ToArray(), 0, entry, 0, entry_size);

                    entries.Add(entry);
                    bytelist.RemoveRange(0, entry_size);
                }
                while (bytelist.Count > 0);
            }
            return entries;
        }

        public static List<byte[]> slice_action_entries(byte[] bytes)
        {
            List<byte> bytelist = new List<byte>();
            List<byte[]> entries = new List<byte[]>();

            if (bytes.Length > 0)
            {
                bytelist.AddRange(bytes);

                do
                {
                    // Action entries are framed by 0x5b and 0x5d ('[' and ']') instead of braces,
                    // and are also returned whole.
                    if (bytelist[0] != 0x5b)
                    {
                        throw new ArgumentException("Error: action entries corrupted!");
                    }

                    if (bytelist.Count < 3)
                    {
                        throw new ArgumentException("Error: action entries corrupted!");
                    }
                    ushort action_length = BitConverter.ToUInt16(bytelist.ToArray(), 1);
                    ushort entry_size = (ushort)(CFSCHBuilder.SIZE_OF_START_ACTION_ID + CFSCHBuilder.SIZE_OF_ACTION_LENGTH + action_length + CFSCHBuilder.SIZE_OF_END_ACTION_ID);
 
                    if (entry_size > bytelist.Count || bytelist[entry_size - 1] != 0x5d)
                    {
                        throw new ArgumentException("Error: action entries corrupted!");
                    }
                    byte[] entry = new byte[entry_size];
                    Array.Copy(bytelist.ToArray(), 0, entry, 0, entry_size);

                    entries.Add(entry);
                    bytelist.RemoveRange(0, entry_size);
                }
                while (bytelist.Count > 0);
            }
            return entries;
        }

        public static string cmd_bytes_to_cmd_string(byte[] data)
        {
            StringBuilder cmd_string_builder = new StringBuilder();
            string hexString = "";

            // No frame check is made here. The first three bytes are always escaped, and an array
            // shorter than three bytes throws IndexOutOfRangeException.
            cmd_string_builder.Append("\\x" + data[0].ToString ("X").PadLeft (2, '0'));
            cmd_string_builder.Append("\\x" + data[1].ToString("X").PadLeft(2, '0'));
            cmd_string_builder.Append("\\x" + data[2].ToString("X").PadLeft(2, '0'));

            for (int i = 3; i < data.Length; i++)
            {
                // Bytes 0x20 to 0x7f are written as characters. For example, {0xF2, 0x01, 0xF3,
                // 0x41} becomes \xF2\x01\xF3A.
                if ((data[i] < 0x20) || (data[i] > 0x7f))
                {
                    hexString = "\\x" + data[i].ToString("X").PadLeft(2, '0');
                    cmd_string_builder.Append(hexString);
                }
                else
                {
                    cmd_string_builder.Append(new string(((char)data[i]), 1));
                }
            }
            return (cmd_string_builder.ToString());
        }

        public static byte[] cmd_string_to_cmd_bytes(string data)
        {
            ArrayList result = new ArrayList();
            string hexByte;

            for (int i = 0; i < data.Length; i++)
            {
                // The escape is taken only when all four characters of \xHH exist; a shorter tail
                // is copied one character at a time, each as its low byte.
                if (i + 3 < data.Length && data[i] == '\\' && data[i + 1] == 'x')
                {
                    hexByte = data.Substring(i + 2, 2);
                    result.Add(Byte.Parse(hexByte, NumberStyles.HexNumber));
                    // With the loop's own increment, this skips the whole four-character escape.
                    i += 3;
                }
                else
                {
                    result.Add((byte)data[i]);
                }
            }
            return (result.ToArray(typeof(byte)) as byte[]);
        }

        public static int search_index(byte[] data, byte ToSearch)
        {
            // Stays -1 unless a match is found; the loop stops at the first match.
            int ind = -1;
            for (int i = 0; i < data.Length; i++)
            {
                if (ToSearch == data[i])
                {
                    ind = i;
                    break;
                }
            }
            return ind;
        }

        public static bool compare_byte_array(byte[] strA, byte[] strB)
        {
            // Two empty arrays compare equal, and a null argument throws NullReferenceException on
            // .Length.
            int length = strA.Length;
            if (length != strB.Length)
            {
                return false;
            }
            for (int i = 0; i < length; i++)
            {
                if (strA[i] != strB[i])
                {
                    return false;
                }
            }
            return true;
        }
        public static byte[] convert_ascii_hex_to_hex(string ascii_hex_string)
        {
            // An odd length drops the last character, and a pair that is not hex makes Byte.Parse
            // throw a FormatException.
            int byte_length = ascii_hex_string.Length / 2;
            byte[] bytes = new byte[byte_length];

            for (int i = 0; i < byte_length; i++)
            {
                string hex_byte_string = ascii_hex_string.Substring(i * 2, 2);
                bytes[i] = Byte.Parse(hex_byte_string, NumberStyles.HexNumber);
            }

            return bytes;
        }

        public static string convert_hex_to_ascii_hex(byte[] hex)
        {
            string result = "";

            for (int i = 0; i < hex.Length; i++)
            {
                // Two uppercase digits per byte, zero-padded: {0x0A, 0xFF} gives "0AFF".
                result += hex[i].ToString("X").PadLeft(2, '0');
            }
            return result;
        }

    }
}

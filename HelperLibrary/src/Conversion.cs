using System;
using System.Collections;
using System.Text;

namespace HelperLibrary
{
    public class Conversion
    {
        /// <summary>
        /// Converts a string to an ASCII byte array.
        /// </summary>
        /// <param name="str">
        /// A string to be converted to a byte array.
        /// </param>
        /// <returns>
        /// Returns an byte array with the string characters
        /// represented by their ASCII decimal code.
        /// </returns>
        /// 
        public static byte[] StrToByteArray(string str)
        {
            System.Text.ASCIIEncoding encoding = new System.Text.ASCIIEncoding();
            return encoding.GetBytes(str);
        }

        /// <summary>
        /// Converts a string of 0's and 1's to to an unsigned int.  
        /// </summary>
        /// <param name="data">
        /// A string of up to 32 characters.  Any charactor not equal to 1
        /// will be treated as a 0.
        /// </param>
        /// <returns>
        /// An unsigned int representing the bitmask of the given string.
        /// </returns>
        /// 
        public static uint CFSCH_str_2_bit(string data)
        {
            // Character i sets bit i, so the first character of the string is the least
            // significant bit; "101" gives 5.
            BitArray ba_bitmask = new BitArray(32);

            // More than 32 characters makes Set throw, since the BitArray holds exactly 32 bits.
            for (int i = 0; i < data.Length; i++)
            {
                ba_bitmask.Set(i, data[i] == '1' ? true : false);
            }

            int[] conv_bitmask = new int[1];

            // CopyTo packs the 32 bits into one int, bit 0 of the array into bit 0 of the int.
            ba_bitmask.CopyTo(conv_bitmask, 0);

            return (uint)conv_bitmask[0];
        }


        public static bool GetBit(uint b, int bitNumber)
        {
            // bitNumber is used as a shift count; shifting an int by 31 sets the sign bit, which
            // the mask still tests correctly.
            return (b & (1 << bitNumber)) != 0;
        }

        /// <summary>
        /// Convert a DateTime object to a counter of seconds since the 1 Jan 1970
        /// </summary>
        /// <param name="datetime">
        /// A DateTime object.
        /// </param>
        /// <returns>
        /// An unsigned int representing the elapsed seconds.
        /// </returns>
        public static uint DateTime2Time_T(DateTime datetime)
        {
            // The DateTime Kind is not converted, so the result counts seconds from the epoch in
            // whatever time base the input uses.
            DateTime sTime = new DateTime(1970, 1, 1);

            // The fractional seconds are dropped by the cast, so 1970-01-01 00:00:01.9 gives 1.
            return (uint)(datetime - sTime).TotalSeconds;

        }

        /// <summary>
        /// Reverse of DateTime2Time_T; 86400 gives 2 Jan 1970 00:00:00.
        /// </summary>
        public static DateTime Time_T2DateTime(uint time_t)
        {
            DateTime sTime = new DateTime(1970, 1, 1);

            sTime = sTime.AddSeconds((double)time_t);

            return sTime;
        }

        /// <summary>
        /// Converts a byte array to a ascii displayable string, non-ascii bytes
        /// are converted into hex code e.g. \xDE.
        /// </summary>
        public static string cmd_bytes_to_cmd_string(byte[] data)
        {
            StringBuilder ret_str = new StringBuilder();
            string cmd_byte_hex = "";

            // The first three bytes are always shown as hex escapes, so data must hold at least
            // three bytes.
            ret_str.Append("\\x" + data[0].ToString("X").PadLeft(2, '0'));
            ret_str.Append("\\x" + data[1].ToString("X").PadLeft(2, '0'));
            ret_str.Append("\\x" + data[2].ToString("X").PadLeft(2, '0'));

            for (int i = 3; i < data.Length; i++)
            {

                // Bytes outside 32..127 become \xNN with two uppercase digits; 0x0A gives \x0A.
                if (data[i] < 32 || data[i] > 127)
                {
                    cmd_byte_hex = "\\x" + data[i].ToString("X").PadLeft(2, '0');
                    ret_str.Append(cmd_byte_hex);
                }
                else
                {
                    ret_str.Append((new string((char)data[i], 1)));
                }
            }

            return ret_str.ToString();
        }
        
        /// <summary>
        /// Convert a string to a command byte array supports \xXX
        /// </summary>
        public static byte[] cmd_string_to_cmd_bytes(string data)
        {
            ArrayList ret_arr = new ArrayList();

            for (int i = 0; i < data.Length; i++)
            {
                // A \x escape reads the next two characters as hex, and i += 3 together with the
                // loop increment skips all four characters of the escape.
                if (i + 3 < data.Length && data[i] == '\\' && data[i + 1] == 'x')
                {
                    string hex_byte = data.Substring(i + 2, 2);
                    ret_arr.Add(byte.Parse(hex_byte, System.Globalization.NumberStyles.HexNumber));
                    i += 3;
                }
                else
                    ret_arr.Add((byte)data[i]);
            }

            return ret_arr.ToArray(typeof(byte)) as byte[];

        }

        /// <summary>
        /// Locates the first instance in the byte array that contains the search byte.  -1 is returned when not found.
        /// </summary>
        /// <param name="data">Data to search</param>
        /// <param name="ToSearch">Search byte</param>
        /// <returns>-1 when not found, or index</returns>
        public static int search_index(byte[] data, byte ToSearch)
        {
            // Only the first match is returned; an empty array gives -1.
            int ret_val = -1;

            for(int i=0; i<data.Length; i++)
            {
                if (ToSearch == data[i])
                {
                    ret_val = i;
                    break;
                }
            }

            return ret_val;
        }
        
        public static bool compare_byte_array(byte[] strA, byte[] strB)
        {

            int l = strA.Length;

            // Arrays of different lengths never compare equal, so the element loop only runs on
            // equal lengths.
            if (l != strB.Length) 
                return false;

            for(int i = 0; i<l; i++)
            {
                if (strA[i] != strB[i])
                    return false;
            }

            return true;
        }

        /// <summary>
        /// Converts a string of ASCII hex (e.g. "AABBCCDD") to an array of bytes (e.g. { 0xAA, 0xBB, 0xCC, 0xDD }).
        /// </summary>
        public static byte[] convert_ascii_hex_to_hex(string ascii_hex_string)
        {
            // An odd-length string drops its last character; "ABC" gives { 0xAB }.
            int length = ascii_hex_string.Length / 2; // Each pair of characters represents a byte, we want one hex value per pair          
            
            byte[] result = new byte[length];

            for (int i = 0; i < length; i++)
            {
                string hexPair = ascii_hex_string.Substring(i * 2, 2); // Get substring of 2 characters starting from the 0, 2, 4...
                                                             
                result[i] = byte.Parse(hexPair, System.Globalization.NumberStyles.HexNumber);
            }
            return result;
        }

        /// <summary>
        /// Converts the bytes in an array to ASCII hex characters.  E.g. { 0xAA, 0xBB, 0xCC } becomes a string "AABBCC"
        /// </summary>
        public static string convert_hex_to_ascii_hex(byte[] hex)
        {
            string retstr = "";

            for (int i = 0; i < hex.Length; i++)
            {
                // Each byte always gives two uppercase digits, so 0x0A gives "0A".
                retstr = retstr + hex[i].ToString("X").PadLeft(2,'0');
            }

            return retstr;
        }

    }
}

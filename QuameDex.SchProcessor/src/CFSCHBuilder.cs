/*
 * Converts a SchedulerCollection to and from a paged image. The first 256-byte page is a header,
 * and four sections follow it back to back: macros, direct commands, holiday macros and
 * schedulers. getBytes has the collection serialize each section, with each section's end becoming
 * the next one's start. It copies them into a row_buffer, fills the header and then the checksum,
 * and emits each 256-byte page as a hex text line prefixed by its address. fromBytes reverses
 * this: it rebuilds the buffer from hex text, checks section order and checksum, and hands each
 * section to the collection. Both also write a hex dump of the buffer to a file in the working
 * directory.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace QuameDex.SchProcessor
{
    public class CFSCHBuilder
    {
        public const uint File_version = 0x00000007;

        /// <summary>
        /// Header layout in page 0: a 4-byte checksum at 0, a 4-byte version at 4 and a 4-byte
        /// inclusive end address at 8. A 2-byte page count sits at 12, four 4-byte section starts
        /// at 14 to 29, and four 2-byte entry counts at 30 to 37.
        /// </summary>
        public const uint CFSCH_START_SPIADDR = 0;
        public const uint CFSCH_CHECKSUM_SPIADDR = 0;
        public const uint CFSCH_FILE_VERSION_SPIADDR = 4;
        public const uint CFSCH_END_ADDR_SPIADDR = 8;
        public const uint CFSCH_TOTAL_PAGES_SPIADDR = 12;
        public const uint CFSCH_MACRO_ENTRIES_START_SPIADDR = 14;
        public const uint CFSCH_DIRECT_CMD_ENTRIES_START_SPIADDR = 18;
        public const uint CFSCH_HOLIDAY_ENTRIES_START_SPIADDR = 22;
        public const uint CFSCH_SCH_ENTRIES_START_SPIADDR = 26;
        
        public const uint CFSCH_MACRO_ENTRIES_COUNT_SPIADDR = 30;
        public const uint CFSCH_DIRECT_CMD_ENTRIES_COUNT_SPIADDR = 32;
        public const uint CFSCH_HOLIDAY_ENTRIES_COUNT_SPIADDR = 34;
        public const uint CFSCH_SCH_ENTRIES_COUNT_SPIADDR = 36;

        /// <summary>
        /// Sections begin right after the header page, so the header never shares a page with entry
        /// data.
        /// </summary>
        public const uint CFSCH_MACRO_ENTRIES_SPIADDR = 256;

        public const uint CFSCH_FIRST_PAGE = 0;
        public const uint CFSCH_LAST_PAGE = 0x3FFF;

        //index for read array
        public const int CFSCH_INDEX_START_SCH_ID = 0;
        /// <summary>
        /// Offsets within one schedule record: a start id byte at 0, a 2-byte length at 1, the
        /// action type at 3 and a 4-byte macro address at 4.
        /// </summary>
        public const int CFSCH_INDEX_LENGTH_SCH = 1;
        public const int CFSCH_INDEX_ACTION_TYPE = 3;
        public const int CFSCH_INDEX_MACRO_ADDR = 4;

        /// <summary>
        /// The 16-bit SCH_HEADER word sits at 8, followed by 4-byte fields at 10, 14, 18, 22 and
        /// 26.
        /// </summary>
        public const int CFSCH_INDEX_SCH_HEADER = 8;
        public const int CFSCH_INDEX_STARTDAY = 10;
        public const int CFSCH_INDEX_STARTDATE = 14;
        public const int CFSCH_INDEX_RECURINTERVAL = 18;
        public const int CFSCH_INDEX_RECURLIMIT = 22;
        public const int CFSCH_INDEX_ENDDATE = 26;

        //special type of scheduler
        public const int CFSCH_INDEX_DAILY_INTERVAL = 30;

        /// <summary>
        /// Type-specific fields all reuse the region from 30, so these offsets overlap and only one
        /// set applies to a given record.
        /// </summary>
        public const int CFSCH_INDEX_WEEKLY_STARTWEEK = 30;
        public const int CFSCH_INDEX_WEEKLY_INTERVAL = 34;
        public const int CFSCH_INDEX_WEEKLY_DAYS = 36;

        public const int CFSCH_INDEX_MONTHLY_BY_DAY_DAYS = 30;
        public const int CFSCH_INDEX_MONTHLY_BY_DAY_MONTHS = 34;
        public const int CFSCH_INDEX_MONTHLY_BY_DAY_OF_WEEK_MONTHS = 30;
        public const int CFSCH_INDEX_MONTHLY_BY_DAY_OF_WEEK_NTH = 32;
        public const int CFSCH_INDEX_MONTHLY_BY_DAY_OF_WEEK_DAYS = 33;

        public const int CFSCH_INDEX_HOLIDAY_END = 30;

        public const int CFSCH_INDEX_SCH_NAME = 37;

        //size of segment
        public const int SIZE_OF_START_MACRO_ID = 1;
        /// <summary>
        /// Field widths in bytes; the macro and action parsers subtract them from stored length
        /// fields to size their sub-arrays.
        /// </summary>
        public const int SIZE_OF_MACRO_LENGTH = 4;
        public const int SIZE_OF_MACRO_NAME_LENGTH = 2;
        public const int SIZE_OF_ACTION_COUNT = 1;
        public const int SIZE_OF_END_MACRO_ID = 1;
        public const int SIZE_OF_START_ACTION_ID = 1;
        public const int SIZE_OF_ACTION_LENGTH = 2;
        public const int SIZE_OF_ACTION_DELAY = 4;
        public const int SIZE_OF_ACTION_REPEAT = 2;
        public const int SIZE_OF_END_ACTION_ID = 1;

        public const int SIZE_OF_START_DIRECT_CMD_ID = 1;
        public const int SIZE_OF_DIRECT_CMD_LENGTH = 2;
        public const int SIZE_OF_END_DIRECT_CMD_ID = 1;

        public const int SIZE_OF_WEEK_START_ON_MON = 1;

        public const int SIZE_OF_START_SCH_ID = 1;
        public const int SIZE_OF_SCH_LENGTH = 2;
        public const int SIZE_OF_END_SCH_ID = 1;

        public const int SIZE_OF_BOOT_PAGE = 256;

        //Public method

        public static SchedulerCollection fromBytes(string bytes_string)
        {
            // Parses a concatenated hex text image. A full page chunk is an 8-character address
            // followed by 512 data characters, and a final shorter chunk is accepted only if it is
            // exactly END. A malformed chunk, out-of-order section starts or a checksum mismatch
            // throws ArgumentException.
            SchedulerCollection result = new SchedulerCollection();

            List<string> data_list = new List<string>();

            row_buffer buf = new row_buffer();
            byte[] page_bytes;
            int actual_length;

            //Analyz hex dump to read
            while (bytes_string.Length > 0)
            {
                // Cuts the text into 520-character chunks; any shorter remainder becomes one last
                // chunk.
                if (bytes_string.Length >= 520)
                {
                    data_list.Add(bytes_string.Substring(0, 520));
                    bytes_string = bytes_string.Remove(0, 520);
                }
                else
                {
                    actual_length = bytes_string.Length;
                    data_list.Add(bytes_string.Substring(0, actual_length));
                    bytes_string = bytes_string.Remove(0, actual_length);
                }
            }
            uint page_addr;
            for (int i = 0; i < data_list.Count; i++)
            {
                // 8 hex characters give the 4 address bytes, and 512 give 256 data bytes, one
                // SIZE_OF_BOOT_PAGE page.
                if (data_list[i].Length == 520)
                {
                    page_addr = BitConverter.ToUInt32(Helper.convert_ascii_hex_to_hex(data_list[i].Substring(0, 8)), 0);
                    page_bytes = Helper.convert_ascii_hex_to_hex(data_list[i].Substring(8, (data_list[i].Length - 8)));
                    // page_addr plus the page length must not exceed TOTAL_BYTES, or the page
                    // would land past the buffer.
                    if (page_addr > row_buffer.TOTAL_BYTES - (uint)page_bytes.Length)
                    {
                        throw new ArgumentException("Error: Invalid CFIRRLS image bytes!");
                    }
                    buf.PutBytes(page_bytes, page_addr, (ushort)page_bytes.Length);
                }
                else if (data_list[i] != "END")
                {
                    // A truncated page or any other short chunk besides END rejects the whole
                    // image.
                    throw new ArgumentException("Error: Invalid CFIRRLS image bytes!");
                }
            }
            uint checksum = 0;
            uint calc_checksum = 0;

            byte[] field_bytes = new byte[4];
            // Header fields are read only after every page is placed by its own address, so page
            // chunks may arrive in any order.
            buf.GetBytes(field_bytes, CFSCH_CHECKSUM_SPIADDR, 4);
            checksum = BitConverter.ToUInt32(field_bytes, 0);
            buf.GetBytes(field_bytes, CFSCH_END_ADDR_SPIADDR, 4);
            uint end_addr = BitConverter.ToUInt32(field_bytes, 0);

            buf.GetBytes(field_bytes, CFSCH_MACRO_ENTRIES_START_SPIADDR, 4);
            uint macro_entries_start_spiaddr = BitConverter.ToUInt32(field_bytes, 0);
            buf.GetBytes(field_bytes, CFSCH_DIRECT_CMD_ENTRIES_START_SPIADDR, 4);
            uint direct_cmd_entries_start_spiaddr = BitConverter.ToUInt32(field_bytes, 0);
            buf.GetBytes(field_bytes, CFSCH_HOLIDAY_ENTRIES_START_SPIADDR, 4);
            uint holiday_entries_start_spiaddr = BitConverter.ToUInt32(field_bytes, 0);
            buf.GetBytes(field_bytes, CFSCH_SCH_ENTRIES_START_SPIADDR, 4);
            uint sch_entries_start_spiaddr = BitConverter.ToUInt32(field_bytes, 0);

            field_bytes = new byte[2];
            buf.GetBytes(field_bytes, CFSCH_TOTAL_PAGES_SPIADDR, 2);
            uint num_page = BitConverter.ToUInt16(field_bytes, 0);

            buf.GetBytes(field_bytes, CFSCH_MACRO_ENTRIES_COUNT_SPIADDR, 2);
            ushort macro_entries_count = BitConverter.ToUInt16(field_bytes, 0);
            buf.GetBytes(field_bytes, CFSCH_DIRECT_CMD_ENTRIES_COUNT_SPIADDR, 2);
            ushort cmd_entries_count = BitConverter.ToUInt16(field_bytes, 0);
            buf.GetBytes(field_bytes, CFSCH_HOLIDAY_ENTRIES_COUNT_SPIADDR, 2);
            ushort holiday_entries_count = BitConverter.ToUInt16(field_bytes, 0);
            buf.GetBytes(field_bytes, CFSCH_SCH_ENTRIES_COUNT_SPIADDR, 2);
            ushort sch_entries_count = BitConverter.ToUInt16(field_bytes, 0);

            // Starts must be non-decreasing and the scheduler section may begin at most one past
            // end_addr, so each unsigned subtraction below stays zero or more. end_addr must also
            // index inside the buffer for the checksum loop.
            if (end_addr >= row_buffer.TOTAL_BYTES
                || macro_entries_start_spiaddr > direct_cmd_entries_start_spiaddr
                || direct_cmd_entries_start_spiaddr > holiday_entries_start_spiaddr
                || holiday_entries_start_spiaddr > sch_entries_start_spiaddr
                || sch_entries_start_spiaddr > end_addr + 1)
            {
                throw new ArgumentException("Error: Invalid CFIRRLS image bytes!");
            }

            // Sums bytes 4 through end_addr inclusive: the checksum field is excluded, but the
            // rest of the header is included, as in getBytes.
            for (int i = 4; i <= end_addr; i++)
            {
                calc_checksum += buf.app[i];
            }
            if (checksum != calc_checksum)
            {
                throw new ArgumentException("Error: Checksum doesn't match. Corrupted CFIRX file!");
            }
            // Lengths are the gaps between starts. For example, starts 256, 300, 300 and 340 with
            // end_addr 399 give 44, 0, 40 and 60 bytes; the last uses +1 because end_addr is the
            // final used byte.
            uint length_of_macro = direct_cmd_entries_start_spiaddr - macro_entries_start_spiaddr;
            uint length_of_cmd = holiday_entries_start_spiaddr - direct_cmd_entries_start_spiaddr;
            uint length_of_holiday = sch_entries_start_spiaddr - holiday_entries_start_spiaddr;
            uint length_of_sch = end_addr - sch_entries_start_spiaddr + 1;

            byte[] macros_byte = new byte[length_of_macro];
            byte[] cmds_byte = new byte[length_of_cmd];
            byte[] holiday_action_byte = new byte[length_of_holiday];
            byte[] sch_byte = new byte[length_of_sch];

            // Each section is copied into its own array; its unpacker also gets the absolute start
            // address and the header's entry count.
            Array.Copy(buf.app, macro_entries_start_spiaddr, macros_byte, 0, length_of_macro);
            Array.Copy(buf.app, direct_cmd_entries_start_spiaddr, cmds_byte, 0, length_of_cmd);
            Array.Copy(buf.app, holiday_entries_start_spiaddr, holiday_action_byte, 0, length_of_holiday);
            Array.Copy(buf.app, sch_entries_start_spiaddr, sch_byte, 0, length_of_sch);

            //Unpack
            result.FromMacrosByte(macro_entries_start_spiaddr, macro_entries_count, macros_byte);
            result.FromDirectCmdsByte(direct_cmd_entries_start_spiaddr, cmd_entries_count, cmds_byte);
            result.FromHolidayActionsByte(holiday_entries_start_spiaddr, holiday_entries_count, holiday_action_byte);
            result.FromSchedulersByte(sch_entries_start_spiaddr, sch_entries_count, sch_byte);

            // WriteAllText replaces any earlier HexDump_r.Txt in the current working directory.
            System.IO.File.WriteAllText("HexDump_r.Txt", Utils.HexDump(buf.app, 16));
            return result;
        }

        public static Array getBytes(SchedulerCollection SchCol)
        {
            // Returns one string per 256-byte page. total_length is at least 256, so even an empty
            // collection yields one line.
            List<string> page_lines = new List<string>();
            row_buffer buf = new row_buffer();

            uint checksum = 0;

            uint end_addr;
            uint num_pages;
            uint total_length;
            uint macro_entries_start_spiaddr = CFSCH_MACRO_ENTRIES_SPIADDR;
            uint cmd_entries_start_spiaddr;
            uint holiday_entries_start_spiaddr;
            uint sch_entries_start_spiaddr;
            
            ushort macro_entries_count;
            ushort cmd_entries_count;
            ushort holiday_entries_count;
            ushort sch_entries_count;

            // Each call lays out its section at the given start and outputs the next section's
            // start, so the order must stay macros, commands, holidays, schedulers.
            byte[] Data_macro = SchCol.ToMacrosByte(macro_entries_start_spiaddr, out cmd_entries_start_spiaddr);
            byte[] Data_cmd = SchCol.ToDirectCmdsByte(cmd_entries_start_spiaddr, out holiday_entries_start_spiaddr);
            byte[] Data_holiday = SchCol.ToHolidayActionsByte(holiday_entries_start_spiaddr, out sch_entries_start_spiaddr);
            byte[] Data_sch = SchCol.ToSchedulersByte(sch_entries_start_spiaddr);

            Array.Copy(Data_macro, 0, buf.app, macro_entries_start_spiaddr, Data_macro.Length);
            Array.Copy(Data_cmd, 0, buf.app, cmd_entries_start_spiaddr, Data_cmd.Length);
            Array.Copy(Data_holiday, 0, buf.app, holiday_entries_start_spiaddr, Data_holiday.Length);
            Array.Copy(Data_sch, 0, buf.app, sch_entries_start_spiaddr, Data_sch.Length);

            // Counts are cast to ushort to fit the 2-byte header fields.
            macro_entries_count = (ushort)SchCol.macros.Count;
            cmd_entries_count = (ushort)SchCol.Direct_cmd_count;
            holiday_entries_count = (ushort)SchCol.holiday_macros.Count;
            sch_entries_count = (ushort)SchCol.schedulers.Count;

            // Example: 300 bytes of sections give total_length 556 and end_addr 555. num_pages is
            // 556 / 256 = 2, plus one for the 44-byte remainder, which makes 3.
            total_length = (uint)(SIZE_OF_BOOT_PAGE + Data_macro.Length + Data_cmd.Length + Data_holiday.Length + Data_sch.Length);
            end_addr = total_length - 1;
            num_pages = total_length / SIZE_OF_BOOT_PAGE;
            if ((total_length % SIZE_OF_BOOT_PAGE) > 0)
            {
                num_pages++;
            }
            // Every header field but the checksum is written before summing, because bytes 4 to 37
            // fall inside the summed range.
            buf.PutBytes(BitConverter.GetBytes(File_version), CFSCH_FILE_VERSION_SPIADDR, 4);
            buf.PutBytes(BitConverter.GetBytes(end_addr), CFSCH_END_ADDR_SPIADDR, 4);
            buf.PutBytes(BitConverter.GetBytes(num_pages), CFSCH_TOTAL_PAGES_SPIADDR, 2);
            buf.PutBytes(BitConverter.GetBytes(macro_entries_start_spiaddr), CFSCH_MACRO_ENTRIES_START_SPIADDR, 4);
            buf.PutBytes(BitConverter.GetBytes(cmd_entries_start_spiaddr), CFSCH_DIRECT_CMD_ENTRIES_START_SPIADDR, 4);
            buf.PutBytes(BitConverter.GetBytes(holiday_entries_start_spiaddr), CFSCH_HOLIDAY_ENTRIES_START_SPIADDR, 4);
            buf.PutBytes(BitConverter.GetBytes(sch_entries_start_spiaddr), CFSCH_SCH_ENTRIES_START_SPIADDR, 4);

            buf.PutBytes(BitConverter.GetBytes(macro_entries_count), CFSCH_MACRO_ENTRIES_COUNT_SPIADDR, 2);
            buf.PutBytes(BitConverter.GetBytes(cmd_entries_count), CFSCH_DIRECT_CMD_ENTRIES_COUNT_SPIADDR, 2);
            buf.PutBytes(BitConverter.GetBytes(holiday_entries_count), CFSCH_HOLIDAY_ENTRIES_COUNT_SPIADDR, 2);
            buf.PutBytes(BitConverter.GetBytes(sch_entries_count), CFSCH_SCH_ENTRIES_COUNT_SPIADDR, 2);
            for (int i = 4; i <= end_addr; i++)
            {
                checksum += buf.app[i];
            }
            // Stored at offset 0, outside the range it covers, so writing it leaves the sum
            // unchanged.
            buf.PutBytes(BitConverter.GetBytes(checksum), CFSCH_CHECKSUM_SPIADDR, 4);

            //URL and Body
            byte[] page_bytes = new byte[SIZE_OF_BOOT_PAGE];
            uint page_addr = 0;
            byte[] addr_bytes;

            // Each line is the hex of the page address followed by all 256 page bytes, so the last
            // page can carry buffer bytes beyond end_addr.
            for (uint i = 0; i < num_pages; i++)
            {
                page_addr = i * SIZE_OF_BOOT_PAGE;
                addr_bytes = BitConverter.GetBytes(page_addr);
                buf.GetBytes(page_bytes, page_addr, SIZE_OF_BOOT_PAGE);
                page_lines.Add(Helper.convert_hex_to_ascii_hex(addr_bytes) + Helper.convert_hex_to_ascii_hex(page_bytes));
            }
            // Replaces any earlier HexDump_w.Txt in the current working directory.
            System.IO.File.WriteAllText("HexDump_w.Txt", Utils.HexDump(buf.app, 16));
            return page_lines.ToArray();
        }
    }
}

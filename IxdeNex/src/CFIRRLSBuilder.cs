/*
 * Converts an IRRuleCollection to and from a paged hex image of the flash area that starts at page
 * 0x3200 (byte 0x320000). getBytes asks the collection for its macro, direct-command and IR-rule
 * sections and lays them out in a row_buffer after a one-page header. It then fills in the header
 * and a byte-sum checksum, and emits the used pages as address-plus-data hex lines between "START"
 * and "END". fromBytes loads such lines back into a row_buffer, checks the checksum and the order
 * of the sections, and hands each section, with its start address and count, back to the
 * collection. Both methods write a hex dump of the buffer to a text file in the working directory.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.IO;

namespace IxdeNex
{
    /// <summary>
    /// Class for convert CFIRRLS related things
    /// </summary>
    public class CFIRRLSBuilder
    {
        /// <summary>
        /// Constants for SPI flash address that related to CFIR RLS
        /// </summary>
        public const UInt32 CFIRRLS_FIRST_PAGE = 0x3200;
        /// <summary>
        /// Last page of the area; with 256-byte pages its last byte is 0x3FFFFF, the final byte of
        /// row_buffer.
        /// </summary>
        public const UInt32 CFIRRLS_LAST_PAGE = 0x3FFF;

        /// <summary>
        /// Byte address of the header page: 0x3200 × 0x100 = 0x320000, one past
        /// CFIRXBuilder.CFIRX_LAST_SPIADDR.
        /// </summary>
        public const UInt32 CFIRRLS_START_SPIADDR = CFIRRLS_FIRST_PAGE * SIZE_OF_BOOT_PAGE;
        /// <summary>
        /// The header begins with the 32-bit checksum, which covers every byte after it up to the
        /// end address but not itself.
        /// </summary>
        public const UInt32 CFIRRLS_CHECKSUM_SPIADDR = CFIRRLS_START_SPIADDR;
        /// <summary>
        /// Header fields sit at fixed offsets from 0x320000: end address at +4, total pages at +8,
        /// then the three section start addresses at +12, +16 and +20, each 4 bytes.
        /// </summary>
        public const UInt32 CFIRRLS_END_ADDR_SPIADDR = CFIRRLS_CHECKSUM_SPIADDR + 4;
        public const UInt32 CFIRRLS_TOTAL_PAGES_SPIADDR = CFIRRLS_CHECKSUM_SPIADDR + 4 + 4;
        public const UInt32 CFIRRLS_MACRO_ENTRIES_START_SPIADDR = CFIRRLS_CHECKSUM_SPIADDR + 4 + 4 + 4;
        public const UInt32 CFIRRLS_DIRECT_CMD_ENTRIES_START_SPIADDR = CFIRRLS_CHECKSUM_SPIADDR + 4 + 4 + 4 + 4;
        public const UInt32 CFIRRLS_IRRULE_ENTRIES_START_SPIADDR = CFIRRLS_CHECKSUM_SPIADDR + 4 + 4 + 4 + 4 + 4;
        /// <summary>
        /// The three 16-bit entry counts sit at +24, +26 and +28, and the 4-byte file version at
        /// +30, so the header fields end at 0x320021 and the rest of the header page stays 0xFF.
        /// </summary>
        public const UInt32 CFIRRLS_MACRO_ENTRIES_COUNT_SPIADDR = CFIRRLS_CHECKSUM_SPIADDR + 4 + 4 + 4 + 4 + 4 + 4;
        public const UInt32 CFIRRLS_DIRECT_CMD_ENTRIES_COUNT_SPIADDR = CFIRRLS_CHECKSUM_SPIADDR + 4 + 4 + 4 + 4 + 4 + 4 + 2;
        public const UInt32 CFIRRLS_IRRULE_ENTRIES_COUNT_SPIADDR = CFIRRLS_CHECKSUM_SPIADDR + 4 + 4 + 4 + 4 + 4 + 4 + 2 + 2;
        public const UInt32 CFIRRLS_FILE_VERSION_SPIADDR = CFIRRLS_CHECKSUM_SPIADDR + 4 + 4 + 4 + 4 + 4 + 4 + 2 + 2 + 2;

        /// <summary>
        /// Macro entries start on the page after the header, at 0x320100; the other two sections
        /// follow wherever the collection places them.
        /// </summary>
        public const UInt32 CFIRRLS_MACRO_ENTRIES_SPIADDR = CFIRRLS_CHECKSUM_SPIADDR + SIZE_OF_BOOT_PAGE;

        /// <summary>
        /// Goes into the header at +30 as a 4-byte value.
        /// </summary>
        public const UInt32 File_version = 3;

        /// <summary>
        /// Byte widths of the fields inside the entry records; IRMacro, IRMacroAction and IRRule
        /// subtract some of them to work out how many bytes remain for names, commands and codes.
        /// </summary>
        public const int SIZE_OF_START_MACRO_ID = 1;
        public const int SIZE_OF_MACRO_LENGTH = 4;
        public const int SIZE_OF_MACRO_NAME_LENGTH = 2;
        public const int SIZE_OF_ACTION_COUNT = 1;
        public const int SIZE_OF_END_MACRO_ID = 1;
        public const int SIZE_OF_START_ACTION_ID = 1;
        public const int SIZE_OF_ACTION_LENGTH = 2;
        public const int SIZE_OF_ACTION_DELAY = 4;
        public const int SIZE_OF_END_ACTION_ID = 1;
        public const int SIZE_OF_START_IRRULE_ID = 1;
        public const int SIZE_OF_IRRULE_LENGTH = 2;
        public const int SIZE_OF_PORT_NUM = 1;
        public const int SIZE_OF_ACTION_TYPE = 1;
        public const int SIZE_OF_MACRO_INDEX = 4;
        public const int SIZE_OF_IRRULE_NAME_LENGTH = 2;
        public const int SIZE_OF_END_IRRULE_ID = 1;
        public const int SIZE_OF_START_DIRECT_CMD_ID = 1;
        public const int SIZE_OF_DIRECT_CMD_LENGTH = 2;
        public const int SIZE_OF_END_DIRECT_CMD_ID = 1;
        /// <summary>
        /// Flash page size in bytes; the header takes exactly one page of this size.
        /// </summary>
        public const int SIZE_OF_BOOT_PAGE = 0x100;

        /// <summary>
        /// Function for serializing a collection of IRRule by converting into byte arraylist
        /// </summary>
        /// <param name="IRRuleCol">An IRRuleCollection instance</param>
        /// <returns>An Array object containing all the converted data</returns>
        public static System.Array getBytes(IRRuleCollection IRRuleCol)
        {
            // Collects the output lines: "START", one line per used page, then "END".
            List<string> _listHexCFIRRLS = new List<string>();

            #region Prepare all data stuffs
            // A fresh buffer is all 0xFF, so the gaps between header fields and the space after
            // the last section read as 0xFF, both in the output and in the checksum.
            row_buffer _CFIRRLSBuffer = new row_buffer();

            //Calculate checksum
            UInt32 sum = 0;
            //Calculate end addr of the CFIRRLS
            UInt32 end_addr_spiflash;
            //Calculate allocated spiflash's pages
            UInt32 total_pages_spiflash;
            //Calculate addr for Macro Entries in spiflash
            UInt32 macro_entry_start_addr = CFIRRLS_MACRO_ENTRIES_SPIADDR;
            //Calculate addr for DirectCMD Entries in spiflash
            UInt32 dircmd_entry_start_addr;
            //Calculate addr for IRRule Entries in spiflash
            UInt32 IRRule_entry_start_addr;

            // Each call receives its section's start address and returns, through the out
            // parameter, where the next section begins, so the three calls must run in this order.
            byte[] macro_entries_bytes = IRRuleCol.ToMacrosByte(macro_entry_start_addr, out dircmd_entry_start_addr);
            byte[] dircmd_entries_bytes = IRRuleCol.ToDirectCmdsByte(dircmd_entry_start_addr, out IRRule_entry_start_addr);
            byte[] IRRule_entries_bytes = IRRuleCol.ToIRRulesByte(IRRule_entry_start_addr);

            // Sections are copied straight into app at their flash byte addresses, because the
            // buffer is indexed by absolute flash address.
            Array.Copy(macro_entries_bytes, 0, _CFIRRLSBuffer.app, macro_entry_start_addr, macro_entries_bytes.Length);
            Array.Copy(dircmd_entries_bytes, 0, _CFIRRLSBuffer.app, dircmd_entry_start_addr, dircmd_entries_bytes.Length);
            Array.Copy(IRRule_entries_bytes, 0, _CFIRRLSBuffer.app, IRRule_entry_start_addr, IRRule_entries_bytes.Length);

            // Counts go into 16-bit header fields.
            UInt16 macro_entry_count = (ushort)IRRuleCol.macros.Count;
            UInt16 direct_cmd_entry_count = (ushort)IRRuleCol.Direct_cmd_count;
            UInt16 IRRule_entry_count = (ushort)IRRuleCol.irrules.Count;

            // The size counts the full header page plus the three sections, so it matches the
            // layout only if each section starts where the previous one ended. Example: 100 macro,
            // 50 direct-command and 30 rule bytes give 256 + 180 = 436 bytes and an end address of
            // 0x320000 + 436 − 1 = 0x3201B3. They also give 436 / 256 = 1 page with a 180-byte
            // remainder, which the check below rounds up to 2 pages.
            UInt32 total_bytes_of_CFIRRLS = (UInt32)(SIZE_OF_BOOT_PAGE + macro_entries_bytes.Length + dircmd_entries_bytes.Length + IRRule_entries_bytes.Length);
            end_addr_spiflash = CFIRRLS_START_SPIADDR + total_bytes_of_CFIRRLS - 1;
            total_pages_spiflash = total_bytes_of_CFIRRLS / SIZE_OF_BOOT_PAGE;

            if ((total_bytes_of_CFIRRLS % SIZE_OF_BOOT_PAGE) > 0)
            {
                total_pages_spiflash++;
            }

            // BitConverter writes each value in the machine's byte order, and fromBytes reads it
            // back with the same converter.
            _CFIRRLSBuffer.PutBytes(BitConverter.GetBytes(end_addr_spiflash), CFIRRLS_END_ADDR_SPIADDR, 4);
            _CFIRRLSBuffer.PutBytes(BitConverter.GetBytes(total_pages_spiflash), CFIRRLS_TOTAL_PAGES_SPIADDR, 4);
            _CFIRRLSBuffer.PutBytes(BitConverter.GetBytes(macro_entry_start_addr), CFIRRLS_MACRO_ENTRIES_START_SPIADDR, 4);
            _CFIRRLSBuffer.PutBytes(BitConverter.GetBytes(dircmd_entry_start_addr), CFIRRLS_DIRECT_CMD_ENTRIES_START_SPIADDR, 4);
            _CFIRRLSBuffer.PutBytes(BitConverter.GetBytes(IRRule_entry_start_addr), CFIRRLS_IRRULE_ENTRIES_START_SPIADDR, 4);
            _CFIRRLSBuffer.PutBytes(BitConverter.GetBytes(macro_entry_count), CFIRRLS_MACRO_ENTRIES_COUNT_SPIADDR, 2);
            _CFIRRLSBuffer.PutBytes(BitConverter.GetBytes(direct_cmd_entry_count), CFIRRLS_DIRECT_CMD_ENTRIES_COUNT_SPIADDR, 2);
            _CFIRRLSBuffer.PutBytes(BitConverter.GetBytes(IRRule_entry_count), CFIRRLS_IRRULE_ENTRIES_COUNT_SPIADDR, 2);
            _CFIRRLSBuffer.PutBytes(BitConverter.GetBytes(File_version), CFIRRLS_FILE_VERSION_SPIADDR, 4);

            // Sums from the end-address field through the last used byte, skipping the four
            // checksum bytes; every header field must already be written, or the sum would include
            // their 0xFF placeholders. UInt32 addition wraps modulo 2^32 in the default unchecked
            // context.
            for (UInt32 i = CFIRRLS_END_ADDR_SPIADDR; i <= end_addr_spiflash; i++)
            {
                sum += (UInt32)_CFIRRLSBuffer.app[i];
            }

            // The checksum is written last so that it does not change the bytes it covers.
            _CFIRRLSBuffer.PutBytes(BitConverter.GetBytes(sum), CFIRRLS_START_SPIADDR, 4);
            #endregion

            #region Packing into List<string>
            string pageHex;
            byte[] pageBytes = new byte[SIZE_OF_BOOT_PAGE];

            UInt32 pageAddr = 0;
            byte[] pageAddrBytes;
            string pageAddrHex = "";

            // Only the used pages are emitted, starting with the header page.
            _listHexCFIRRLS.Add("START");
            for (UInt32 i = 0; i < total_pages_spiflash; i++)
            {
                // Each line's address is the absolute flash address of its page, e.g. 0x320100 for
                // the second page.
                pageAddr = CFIRRLS_START_SPIADDR + (i * SIZE_OF_BOOT_PAGE);
                pageAddrBytes = BitConverter.GetBytes(pageAddr);
                pageAddrHex = Helper.convert_hex_to_ascii_hex(pageAddrBytes);

                // GetBytes overwrites pageBytes on every pass, so each line is encoded from a
                // freshly copied page.
                _CFIRRLSBuffer.GetBytes(pageBytes, pageAddr, SIZE_OF_BOOT_PAGE);
                pageHex = Helper.convert_hex_to_ascii_hex(pageBytes);

                // A line is the address hex followed by the page hex; fromBytes takes the first 8
                // characters as the address and expects 520 characters in all.
                _listHexCFIRRLS.Add(pageAddrHex + pageHex);
            }
            _listHexCFIRRLS.Add("END");
            #endregion

            // Writes a hex dump of the whole 4 MiB buffer, 16 bytes per row, to HexDump_w.Txt in
            // the current directory, replacing that file on each call.
            File.WriteAllText("HexDump_w.Txt", Utils.HexDump(_CFIRRLSBuffer.app, 16));

            // The lines are returned as a string array typed as System.Array.
            return _listHexCFIRRLS.ToArray();
        }
        /// <summary>
        /// Function for deserializing a arraylist of bytes to this class instance 
        /// </summary>
        /// <param name="bytes_string">"START","rrrrAAAADD...","END"</param>
        public static IRRuleCollection fromBytes(string bytes_string)
        {
            IRRuleCollection CFIRRLSCol = new IRRuleCollection();

            List<string> CFIRRLS_pages = new List<string>();
            row_buffer _CFIRRLSbuffer = new row_buffer();

            byte[] val_data;
            int val_length;

            // Cuts the input into 520-character chunks, each one page line, and a shorter final
            // chunk holds whatever is left. Example: two 520-character lines followed by "END"
            // yield two page chunks and "END".
            while (bytes_string.Length > 0)
            {
                if (bytes_string.Length >= 520)
                {
                    CFIRRLS_pages.Add(bytes_string.Substring(0, 520));
                    bytes_string = bytes_string.Remove(0, 520);
                }
                else
                {
                    val_length = bytes_string.Length;
                    CFIRRLS_pages.Add(bytes_string.Substring(0, val_length));
                    bytes_string = bytes_string.Remove(0, val_length);
                }
            }

            // Page lines may come in any order because each carries its address, and a later line
            // for the same page overwrites the earlier one. Only input made of whole 520-character
            // page lines, optionally followed by "END", splits into chunks this loop accepts;
            // anything else throws.
            for (int i = 0; i < CFIRRLS_pages.Count; i++)
            {
                if (CFIRRLS_pages[i].Length == 520)
                {
                    byte[] addr_byte = Helper.convert_ascii_hex_to_hex(CFIRRLS_pages[i].Substring(0, 8));
                    UInt32 addr = BitConverter.ToUInt32(addr_byte, 0);

                    val_data = Helper.convert_ascii_hex_to_hex(CFIRRLS_pages[i].Substring(8, CFIRRLS_pages[i].Length - 8));
                    // The check is done in 64 bits so that address plus length cannot wrap past
                    // 2^32; the data must end inside the 0x400000-byte buffer.
                    if ((UInt64)addr + (UInt64)val_data.Length > row_buffer.TOTAL_BYTES)
                    {
                        throw new ArgumentException("Error: Invalid CFIRRLS image bytes!");
                    }
                    // Pages absent from the input stay 0xFF.
                    _CFIRRLSbuffer.PutBytes(val_data, addr, (ushort)val_data.Length);
                }
                else if (CFIRRLS_pages[i] != "END")
                {
                    throw new ArgumentException("Error: Invalid CFIRRLS image bytes!");
                }
            }

            UInt32 sum_parsed = 0;
            UInt32 sum_calcd = 0;

            val_data = new byte[4];
            // Header fields are read from the same fixed offsets that getBytes wrote them to.
            _CFIRRLSbuffer.GetBytes(val_data, CFIRRLS_START_SPIADDR, 4);
            sum_parsed = BitConverter.ToUInt32(val_data, 0);

            _CFIRRLSbuffer.GetBytes(val_data, CFIRRLS_END_ADDR_SPIADDR, 4);
            UInt32 end_addr_spiflash = BitConverter.ToUInt32(val_data, 0);

            _CFIRRLSbuffer.GetBytes(val_data, CFIRRLS_TOTAL_PAGES_SPIADDR, 4);
            UInt32 total_pages_spiflash = BitConverter.ToUInt32(val_data, 0);

            _CFIRRLSbuffer.GetBytes(val_data, CFIRRLS_MACRO_ENTRIES_START_SPIADDR, 4);
            UInt32 macro_entry_start_addr = BitConverter.ToUInt32(val_data, 0);

            _CFIRRLSbuffer.GetBytes(val_data, CFIRRLS_DIRECT_CMD_ENTRIES_START_SPIADDR, 4);
            UInt32 dircmd_entry_start_addr = BitConverter.ToUInt32(val_data, 0);

            _CFIRRLSbuffer.GetBytes(val_data, CFIRRLS_IRRULE_ENTRIES_START_SPIADDR, 4);
            UInt32 IRRule_entry_start_addr = BitConverter.ToUInt32(val_data, 0);

            val_data = new byte[2];
            _CFIRRLSbuffer.GetBytes(val_data, CFIRRLS_MACRO_ENTRIES_COUNT_SPIADDR, 2);
            UInt16 macro_entry_count = BitConverter.ToUInt16(val_data, 0);

            _CFIRRLSbuffer.GetBytes(val_data, CFIRRLS_DIRECT_CMD_ENTRIES_COUNT_SPIADDR, 2);
            UInt16 direct_cmd_entry_count = BitConverter.ToUInt16(val_data, 0);

            _CFIRRLSbuffer.GetBytes(val_data, CFIRRLS_IRRULE_ENTRIES_COUNT_SPIADDR, 2);
            UInt16 IRRule_entry_count = BitConverter.ToUInt16(val_data, 0);

            // Bounding the end address first keeps the checksum loop inside app.
            if (end_addr_spiflash >= row_buffer.TOTAL_BYTES)
            {
                throw new ArgumentException("Error: Invalid CFIRRLS image bytes!");
            }

            // Same range and sum as in getBytes: every byte from +4 through the end address.
            for (UInt32 i = CFIRRLS_END_ADDR_SPIADDR; i <= end_addr_spiflash; i++)
            {
                sum_calcd += _CFIRRLSbuffer.app[i];
            }

            if (sum_parsed != sum_calcd)
            {
                throw new ArgumentException("Error: Checksum doesn't match. Corrupted CFIRX file!");
            }

            // The starts must not decrease, and the rule section may not begin past end + 1, so
            // the three lengths below cannot underflow; a start equal to the next start, or to end
            // + 1 for rules, gives an empty section.
            if (macro_entry_start_addr > dircmd_entry_start_addr ||
                dircmd_entry_start_addr > IRRule_entry_start_addr ||
                IRRule_entry_start_addr > end_addr_spiflash + 1)
            {
                throw new ArgumentException("Error: Invalid CFIRRLS image bytes!");
            }

            //calculate total bytes from each entry.
            UInt32 bytes_of_macro_entries = dircmd_entry_start_addr - macro_entry_start_addr;
            // Example: starts 0x320100, 0x320164 and 0x320196 with end 0x3201B3 give 100 macro
            // bytes, 0x196 − 0x164 = 50 direct-command bytes and 0x1B3 − 0x196 + 1 = 30 rule
            // bytes; the last section ends inclusively at the end address.
            UInt32 bytes_of_dircmd_entries = IRRule_entry_start_addr - dircmd_entry_start_addr;
            UInt32 bytes_of_IRRule_entries = end_addr_spiflash - IRRule_entry_start_addr + 1;
            byte[] macro_entries_bytes = new byte[bytes_of_macro_entries];
            byte[] dircmd_entries_bytes = new byte[bytes_of_dircmd_entries];
            byte[] IRRule_entries_bytes = new byte[bytes_of_IRRule_entries];

            // Each range ends at or before the end address checked above, so the copies stay
            // inside app.
            Array.Copy(_CFIRRLSbuffer.app, macro_entry_start_addr, macro_entries_bytes, 0, bytes_of_macro_entries);
            Array.Copy(_CFIRRLSbuffer.app, dircmd_entry_start_addr, dircmd_entries_bytes, 0, bytes_of_dircmd_entries);
            Array.Copy(_CFIRRLSbuffer.app, IRRule_entry_start_addr, IRRule_entries_bytes, 0, bytes_of_IRRule_entries);

            // Each section is passed with its absolute start address and its header count, in the
            // same order the sections were built in getBytes.
            CFIRRLSCol.FromMacrosByte(macro_entry_start_addr, macro_entry_count, macro_entries_bytes);
            CFIRRLSCol.FromDirectCmdsByte(dircmd_entry_start_addr, direct_cmd_entry_count, dircmd_entries_bytes);
            CFIRRLSCol.FromIRRulesByte(IRRule_entry_start_addr, IRRule_entry_count, IRRule_entries_bytes);

            // Writes the loaded buffer's hex dump to HexDump_r.Txt, replacing that file on each
            // call.
            File.WriteAllText("HexDump_r.Txt", Utils.HexDump(_CFIRRLSbuffer.app, 16));

            return CFIRRLSCol;
        }
    }
}

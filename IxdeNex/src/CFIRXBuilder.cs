/*
 * Converts a list of IRFile objects to and from a paged hex image of the flash area from 0x000000
 * to 0x31FFFF. getBytes serializes each file with getCFIREntry and lays the entries back to back
 * from 0x500. It records each entry's first and last address in a vector table at 0x100, then
 * fills a header with the end address, page count, version and a byte-sum checksum. Finally it
 * emits the used pages as hex lines between "START" and "END". fromBytes loads those lines into a
 * row_buffer, checks the checksum, walks the vector table up to the first all-0xFF slot and
 * rebuilds each file with getCFIRFile.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.IO;

namespace IxdeNex
{
    /// <summary>
    /// Class for convert CFIRX related things
    /// </summary>
    public class CFIRXBuilder
    {
        /// <summary>
        /// Constants for SPI flash address that related to CFIR
        /// </summary>
        public const UInt32 CFIRX_START_SPIADDR = 0x000000;
        /// <summary>
        /// Header layout: checksum at 0, end address at 4, total pages at 8 and file version at
        /// 0xC, each 4 bytes; the rest of page 0 stays 0xFF.
        /// </summary>
        public const UInt32 CFIRX_CHECKSUM_SPIADDR = CFIRX_START_SPIADDR;
        public const UInt32 CFIRX_END_ADDR_SPIADDR = 0x000004;
        public const UInt32 CFIRX_TOTAL_PAGES_SPIADDR = 0x000008;
        public const UInt32 CFIRX_FILE_VERSION = 0xC;
        /// <summary>
        /// Vector table: 128 slots of 8 bytes (a 4-byte first address and a 4-byte inclusive last
        /// address) fill 1024 bytes, the four pages 0x100–0x4FF.
        /// </summary>
        public const UInt32 CFIRX_VECTOR_PAGE0_SPIADDR = 0x000100;
        public const UInt32 CFIRX_VECTOR_PAGE1_SPIADDR = 0x000200;
        public const UInt32 CFIRX_VECTOR_PAGE2_SPIADDR = 0x000300;
        public const UInt32 CFIRX_VECTOR_PAGE3_SPIADDR = 0x000400;
        /// <summary>
        /// Entries start right after the vector table, so the two never overlap.
        /// </summary>
        public const UInt32 CFIRX_ENTRY_PAGE_SPIADDR = 0x000500;

        public const UInt32 CFIRX_ENTRY_PAGE = 0x0000005;
        public const UInt32 CFIRX_FIRST_SPIADDR = 0x000000;
        /// <summary>
        /// The area ends just below CFIRRLSBuilder's start at 0x320000.
        /// </summary>
        public const UInt32 CFIRX_LAST_SPIADDR = 0x31FFFF;
        
        //CFIR file version
        public const UInt32 File_version = 3;

        /// <summary>
        /// Method for pack one CFIRX Entry
        /// </summary>
        /// <param name="CFIRFile">IRFile instance which can be gotten by calling getIRFileFromAPF function in APFBuilder class</param>
        /// <returns>byte data of the CFIR Entry</returns>
        private static List<byte> getCFIREntry(IRFile CFIRFile)
        {
            // Windows-1252 is a single-byte code page, so each padded char becomes one byte and
            // char 0xFF becomes byte 0xFF.
            Encoding win1252 = Encoding.GetEncoding(1252);//Windows-1252 coding system.

            List<byte> _ListByteCFIREntry = new List<byte>();

            // A file with no function list yields null instead of bytes.
            if (CFIRFile.IRFunctions == null)
            {
                return null;
            }

            // Field widths 10+20+20+20+100+50+10+20 = 250, plus the 6-byte "{CFIR}" tag, give a
            // 256-byte header. getCFIRFile reads the same offsets. The IRFile setters refuse a string
            // longer than its slot.
            _ListByteCFIREntry.AddRange(win1252.GetBytes(CFIRFile.DeviceID.PadRight(IRFile.DeviceIDLen, (char)0xFF)));
            _ListByteCFIREntry.AddRange(win1252.GetBytes(CFIRFile.Manufacturer.PadRight(IRFile.ManufacturerLen, (char)0xFF)));
            _ListByteCFIREntry.AddRange(win1252.GetBytes(CFIRFile.DeviceModel.PadRight(IRFile.DeviceModelLen, (char)0xFF)));
            _ListByteCFIREntry.AddRange(win1252.GetBytes(CFIRFile.RemoteModel.PadRight(IRFile.RemoteModelLen, (char)0xFF)));
            _ListByteCFIREntry.AddRange(win1252.GetBytes(CFIRFile.Description.PadRight(IRFile.DescriptionLen, (char)0xFF)));
            _ListByteCFIREntry.AddRange(win1252.GetBytes(CFIRFile.FileName.PadRight(IRFile.FileNameLen, (char)0xFF)));
            _ListByteCFIREntry.AddRange(win1252.GetBytes(CFIRFile.LastModified.PadRight(IRFile.LastModifiedLen, (char)0xFF)));
            _ListByteCFIREntry.AddRange(win1252.GetBytes(CFIRFile.DeviceFamily.PadRight(IRFile.DeviceFamilyLen, (char)0xFF)));
            _ListByteCFIREntry.AddRange(win1252.GetBytes("{CFIR}"));

            // Each function is written as '{', a 10-byte ID padded with 0xFF, the bytes from
            // Get_HEX, and '}'. getCFIRFile reads the two bytes after the ID as the count of code
            // bytes that follow them, so Get_HEX output must begin with that count.
            for (int i_id = 0; i_id < CFIRFile.IRFunctions.Count; i_id++)
            {
                string funcIDString;
                byte[] funcHexByte;

                // The ID slot is fixed at 10 bytes, so longer IDs are rejected and shorter ones
                // are padded.
                if (CFIRFile.IRFunctions[i_id].FunctionID.Length > 10)
                {
                    throw new ArgumentException("Error: FunctionID " + CFIRFile.IRFunctions[i_id].FunctionID + "longer than 10 bytes");
                }

                funcIDString = CFIRFile.IRFunctions[i_id].FunctionID.PadRight(10, (char)0xFF);
                funcHexByte = CFIRFile.IRFunctions[i_id].Get_HEX();

                // Functions whose Get_HEX returns null are left out of the entry entirely.
                if (funcHexByte != null)
                {
                    _ListByteCFIREntry.Add(0x7B);
                    _ListByteCFIREntry.AddRange(win1252.GetBytes(funcIDString));
                    _ListByteCFIREntry.AddRange(funcHexByte);
                    _ListByteCFIREntry.Add(0x7D);
                }
            }

            return _ListByteCFIREntry;
        }

        /// <summary>
        /// Method for unpack one (and only one) CFIRX Entry
        /// </summary>
        /// <param name="CFIREntry">one CFIRX entry in byte</param>
        /// <returns>CFIR file</returns>
        private static IRFile getCFIRFile(byte[] CFIREntry)
        {
            Encoding win1252 = Encoding.GetEncoding(1252);

            IRFile CFIRFile = new IRFile();

            // A null entry gives null, and the IRFile created above is discarded.
            if (CFIREntry == null)
            {
                return null;
            }

            // The entry must hold at least the 256-byte header read below.
            if (CFIREntry.Length < 256)
            {
                throw new ArgumentException("Error: Invalid CFIRX image bytes!");
            }

            // Each field is read at its fixed offset and its 0xFF padding is stripped; a value
            // that filled its slot keeps its full width.
            CFIRFile.DeviceID = win1252.GetString(CFIREntry, IRFile.DeviceIDIndex, IRFile.DeviceIDLen).TrimEnd((char)0xFF);
            CFIRFile.Manufacturer = win1252.GetString(CFIREntry, IRFile.ManufacturerIndex, IRFile.ManufacturerLen).TrimEnd((char)0xFF);
            CFIRFile.DeviceModel = win1252.GetString(CFIREntry, IRFile.DeviceModelIndex, IRFile.DeviceModelLen).TrimEnd((char)0xFF);
            CFIRFile.RemoteModel = win1252.GetString(CFIREntry, IRFile.RemoteModelIndex, IRFile.RemoteModelLen).TrimEnd((char)0xFF);
            CFIRFile.Description = win1252.GetString(CFIREntry, IRFile.DescriptionIndex, IRFile.DescriptionLen).TrimEnd((char)0xFF);
            CFIRFile.FileName = win1252.GetString(CFIREntry, IRFile.FileNameIndex, IRFile.FileNameLen).TrimEnd((char)0xFF);
            CFIRFile.LastModified = win1252.GetString(CFIREntry, IRFile.LastModifiedIndex, IRFile.LastModifiedLen).TrimEnd((char)0xFF);
            CFIRFile.DeviceFamily = win1252.GetString(CFIREntry, IRFile.DeviceFamilyIndex, IRFile.DeviceFamilyLen).TrimEnd((char)0xFF);

            // Functions are parsed only when the tag sits at offset 250; otherwise the file comes
            // back with just its header fields.
            if (win1252.GetString(CFIREntry, 250, 6) == "{CFIR}")
            {
                // Zeroing the header keeps any '{' in the header text, including the tag's own,
                // from being taken as a function start.
                Array.Clear(CFIREntry, 0, 256);

                int start_token = 0;
                int end_token = 0;
                while (true)
                {
                    // Each pass takes the first '{' and then zeroes the function it opens. Its '}'
                    // follows the code, whose first two bytes count the code bytes after them, as
                    // code bytes may equal 0x7B or 0x7D.
                    start_token = Helper.search_index(CFIREntry, 0x7B);
                    // With '{' at s: the ID is at s+1..s+10, the count at s+11..s+12, the code
                    // from s+13, and '}' at s+13+count. Example: s = 256 with count 5 puts '}' at
                    // 274. A '{' fewer than 13 bytes from the end stops the loop without an error.
                    end_token = (start_token == -1 || start_token + 13 > CFIREntry.Length) ? -1 : start_token + 13 + BitConverter.ToUInt16(CFIREntry, start_token + 11);

                    if (start_token == -1 || end_token == -1)
                    {
                        break;
                    }

                    // The '}' must stand right after the code.
                    if (end_token >= CFIREntry.Length || CFIREntry[end_token] != 0x7D)
                    {
                        throw new ArgumentException("Error: Invalid CFIRX image bytes!");
                    }

                    IRFunction ircodeEntry = new IRFunction();

                    // The ID is the 10 bytes after '{', with its padding trimmed.
                    ircodeEntry.FunctionID = win1252.GetString(CFIREntry, start_token + 1, 10).TrimEnd((char)0xFF);
                    // The copied code starts at the count, not after it, so Set_HEX receives the
                    // two count bytes plus the code: a count of 5 gives 7 bytes.
                    int ircodeStart = start_token + 11;
                    int ircodeEnd = end_token - 1;
                    int ircodeBytes = ircodeEnd - ircodeStart + 1;

                    byte[] ircode = new byte[ircodeBytes];
                    Array.Copy(CFIREntry, ircodeStart, ircode, 0, ircodeBytes);
                    ircodeEntry.Set_HEX(ircode);
                    // Zeroing the parsed function, braces and any 0x7B code bytes included, lets
                    // the next search find the following '{'; zero is never 0x7B, so the loop
                    // always moves forward.
                    Array.Clear(CFIREntry, start_token, end_token - start_token + 1);

                    CFIRFile.IRFunctions.Add(ircodeEntry);
                }
            }

            return CFIRFile;
        }

        /// <summary>
        /// Method for checking if a byte marks the start of a function
        /// </summary>
        /// <param name="data">The byte to check</param>
        /// <returns>True if the byte is the start marker</returns>
        private static bool FindStartFunction(byte data)
        {
            if (data == 0x7B)
            {
                return true;
            }
            return false;
        }

        /// <summary>
        /// Method for checking if a byte marks the end of a function
        /// </summary>
        /// <param name="data">The byte to check</param>
        /// <returns>True if the byte is the end marker</returns>
        private static bool FindEndFunction(byte data)
        {
            if (data == 0x7D)
            {
                return true;
            }
            return false;
        }

        /// <summary>
        /// Method for serializing a list of IRFile to bytes
        /// </summary>
        /// <param name="myIRFiles">List of IRFile instance</param>
        /// <returns>Raw bytes data</returns>
        public static System.Array getBytes(List<IRFile> myIRFiles)
        {
            List<string> _listHexCFIRX = new List<string>();
            row_buffer _CFIRXBuffer = new row_buffer();

            List<byte> _CFIREntry;
            UInt32 sum = 0;

            // At least one file is required, so the vector table is never empty.
            if (myIRFiles == null || myIRFiles.Count == 0)
            {
                throw new ArgumentException("Error: Invalid parameter. List<IRFile> can not be null!");
            }

            // 128 is the number of 8-byte slots in the four vector pages.
            if (myIRFiles.Count > 128)
            {
                throw new ArgumentException("Error: Invalid parameter. List<IRFile> can not hold more than 128 files!");
            }

            //for prevent overlapping between cfir entries and vector table
            UInt32 entry_start_addr = CFIRX_ENTRY_PAGE_SPIADDR;

            // entry_start_addr advances by each entry's size, so entries sit back to back and each
            // vector records an inclusive [first, last] range. Example: a 300-byte first entry
            // gets the vector [0x500, 0x62B], and the second entry starts at 0x62C.
            for (int i = 0; i < myIRFiles.Count; i++)
            {
                UInt32 start_addr_of_vector;
                UInt32 end_addr_of_vector;

                // Slot i lives at 0x100 + 8i: the first address, then the last address 4 bytes
                // later.
                start_addr_of_vector = CFIRX_VECTOR_PAGE0_SPIADDR + ((UInt32)i * 8);
                end_addr_of_vector = start_addr_of_vector + 4;

                byte[] vectorBytes;
                vectorBytes = BitConverter.GetBytes(entry_start_addr);
                _CFIRXBuffer.PutBytes(vectorBytes, start_addr_of_vector, 4);

                _CFIREntry = getCFIREntry(myIRFiles[i]);
                Array.Copy(_CFIREntry.ToArray(), 0, _CFIRXBuffer.app, entry_start_addr, _CFIREntry.Count);

                entry_start_addr += (UInt32)_CFIREntry.Count;

                // Written after advancing, so it holds the entry's last byte.
                vectorBytes = BitConverter.GetBytes(entry_start_addr - 1);
                _CFIRXBuffer.PutBytes(vectorBytes, end_addr_of_vector, 4);
            }

            UInt32 end_addr_spiflash;
            UInt32 total_bytes_of_CFIRX;
            UInt32 total_pages_spiflash;

            // The area starts at 0, so the image size is end + 1 and includes the header and
            // vector pages. Example: end 0x62B gives 1580 bytes, which is 6 full pages plus 44
            // bytes, so 7 pages.
            end_addr_spiflash = entry_start_addr - 1;
            total_bytes_of_CFIRX = end_addr_spiflash + 1;
            total_pages_spiflash = total_bytes_of_CFIRX / 0x100;

            if ((total_bytes_of_CFIRX % 256) > 0)
            {
                total_pages_spiflash++;
            }

            _CFIRXBuffer.PutBytes(BitConverter.GetBytes(end_addr_spiflash), CFIRX_END_ADDR_SPIADDR, 4);
            _CFIRXBuffer.PutBytes(BitConverter.GetBytes(total_pages_spiflash), CFIRX_TOTAL_PAGES_SPIADDR, 4);
            _CFIRXBuffer.PutBytes(BitConverter.GetBytes(File_version), CFIRX_FILE_VERSION, 4);

            // The checksum covers +4 through the end address, including unused vector slots, which
            // stay 0xFF; it is written last so it does not cover itself.
            for (UInt32 i = CFIRX_END_ADDR_SPIADDR; i <= end_addr_spiflash; i++)
            {
                sum += (UInt32)_CFIRXBuffer.app[i];
            }

            _CFIRXBuffer.PutBytes(BitConverter.GetBytes(sum), CFIRX_CHECKSUM_SPIADDR, 4);

            string pageHex;
            byte[] pageBytes = new byte[256];
            UInt32 pageAddr = 0;
            string pageAddrHex = "";

            // Lines start at address 0 and cover every used page, each as address hex plus page
            // hex, between "START" and "END".
            _listHexCFIRX.Add("START");
            for (int i = 0; i < total_pages_spiflash; i++)
            {
                pageAddr = (UInt32)(i * 256);
                byte[] pageAddrBytes = BitConverter.GetBytes(pageAddr);
                pageAddrHex = Helper.convert_hex_to_ascii_hex(pageAddrBytes);

                _CFIRXBuffer.GetBytes(pageBytes, pageAddr, 256);
                pageHex = Helper.convert_hex_to_ascii_hex(pageBytes);

                _listHexCFIRX.Add(pageAddrHex + pageHex);
            }

            _listHexCFIRX.Add("END");

            // Writes a hex dump of the whole buffer to HexDump_w.Txt in the working directory,
            // replacing that file on each call.
            File.WriteAllText("HexDump_w.Txt", Utils.HexDump(_CFIRXBuffer.app, 16));

            return _listHexCFIRX.ToArray();
        }

        /// <summary>
        /// Method for serializing list of bytes to IIRFile instance
        /// </summary>
        /// <param name="bytes">The data which have to be parsed</param>
        /// <returns>Parsed IRFile object</returns>
        public static List<IRFile> fromBytes(List<string> bytes)
        {
            // A fresh all-0xFF buffer, so vector slots absent from the input read as the end
            // marker.
            row_buffer _bufferCFIRX = new row_buffer();
            List<IRFile> CFIRFiles = new List<IRFile>();
            UInt32 sum_parsed = 0;
            UInt32 sum_calcd = 0;

            // Lines may come in any order because each carries its address; "START" and "END" may
            // appear anywhere and are skipped.
            for (int i = 0; i < bytes.Count; i++)
            {
                if (bytes[i].Length == 520)
                {
                    // The first 8 characters are the page address and the next 512 are the page
                    // data.
                    byte[] addr_of_data = Helper.convert_ascii_hex_to_hex(bytes[i].Substring(0, 8));
                    UInt32 start_of_addr = BitConverter.ToUInt32(addr_of_data, 0);

                    byte[] data_of_spiflash = Helper.convert_ascii_hex_to_hex(bytes[i].Substring(8, 512));

                    // Checked in 64 bits so that address plus length cannot wrap; the data must
                    // end inside the 4 MiB buffer.
                    if ((UInt64)start_of_addr + (UInt64)data_of_spiflash.Length > row_buffer.TOTAL_BYTES)
                    {
                        throw new ArgumentException("Error: Invalid CFIRX image bytes!");
                    }

                    _bufferCFIRX.PutBytes(data_of_spiflash, start_of_addr, (ushort)data_of_spiflash.Length);
                }
                else
                {
                    // Lines of other lengths must be exactly "START" or "END".
                    if (bytes[i] != "END" && bytes[i] != "START")
                    {
                        throw new ArgumentException("Incorrect Length");
                    }
                }
            }

            byte[] _checksumParsedBytes = new byte[4];
            _bufferCFIRX.GetBytes(_checksumParsedBytes, CFIRX_CHECKSUM_SPIADDR, 4);
            sum_parsed = BitConverter.ToUInt32(_checksumParsedBytes, 0);

            byte[] _endCFIRXBytes = new byte[4];
            _bufferCFIRX.GetBytes(_endCFIRXBytes, CFIRX_END_ADDR_SPIADDR, 4);
            UInt32 endCFIRXAddr = BitConverter.ToUInt32(_endCFIRXBytes, 0);

            // Bounding the end address keeps the checksum loop inside app.
            if (endCFIRXAddr >= row_buffer.TOTAL_BYTES)
            {
                throw new ArgumentException("Error: Invalid CFIRX image bytes!");
            }

            // Same sum as in getBytes: bytes from +4 through the end address, wrapping modulo
            // 2^32.
            for (UInt32 i = CFIRX_END_ADDR_SPIADDR; i <= endCFIRXAddr; i++)
            {
                sum_calcd += (UInt32)_bufferCFIRX.app[i];
            }

            if (sum_parsed != sum_calcd)
            {
                throw new ArgumentException("Error: Checksum doesn't match. Corrupted CFIRX file!");
            }

            //Pattern for check if there has no more vector entry.
            byte[] Pattern = new byte[] { 0xFF, 0xFF, 0xFF, 0xFF };

            // Reads at most 128 slots and stops at the first slot whose first or last address is
            // all 0xFF, the value of a slot getBytes never wrote.
            for (int vector_index = 0; vector_index < 128; vector_index++)
            {
                UInt32 addr_vector_start;
                UInt32 addr_vector_end;
                addr_vector_start = CFIRX_VECTOR_PAGE0_SPIADDR + ((UInt32)vector_index * 8);
                addr_vector_end = addr_vector_start + 4;

                byte[] tempData = new byte[4];
                _bufferCFIRX.GetBytes(tempData, addr_vector_start, 4);
                if (Helper.compare_byte_array(tempData, Pattern))
                {
                    break;
                }

                UInt32 cfirx_start_addr = BitConverter.ToUInt32(tempData, 0);

                tempData = new byte[4];
                _bufferCFIRX.GetBytes(tempData, addr_vector_end, 4);
                if (Helper.compare_byte_array(tempData, Pattern))
                {
                    break;
                }

                UInt32 cfirx_end_addr = BitConverter.ToUInt32(tempData, 0);

                // Reversed or out-of-buffer ranges are rejected before the copy; the inclusive
                // range gives end − start + 1 bytes, e.g. [0x500, 0x62B] is 300 bytes.
                if (cfirx_end_addr < cfirx_start_addr || cfirx_end_addr >= row_buffer.TOTAL_BYTES)
                {
                    throw new ArgumentException("Error: Invalid CFIRX image bytes!");
                }

                //CFIREntry

                UInt32 bytes_of_CFIREntry = cfirx_end_addr - cfirx_start_addr + 1;
                byte[] CFIREntry_bytes = new byte[bytes_of_CFIREntry];
                Array.Copy(_bufferCFIRX.app, cfirx_start_addr, CFIREntry_bytes, 0, bytes_of_CFIREntry);

                // getCFIRFile parses and zeroes parts of this copy, leaving app untouched.
                CFIRFiles.Add(getCFIRFile(CFIREntry_bytes));
            }

            // Writes the loaded buffer's hex dump to HexDump_r.Txt, replacing that file on each
            // call.
            File.WriteAllText("HexDump_r.Txt", Utils.HexDump(_bufferCFIRX.app, 16));

            return CFIRFiles;
        }
    }
}

/*
 * Converts a RulesCollection into a paged flash image written as hex text lines, and turns such
 * text back into a RulesCollection. getBytes lays out each macro through SchMacro.ToMacroByte and
 * records the absolute address of every macro by name. It then writes the rules, each pointing at
 * its macro by that address, fills the header and sums the checksum. fromBytes places the hex
 * pages into a row_buffer, checks the header bounds, checksum and entry counts, rebuilds the
 * macros while mapping each start address back to its name, and resolves every rule's macro
 * through that map. Each call works on its own fresh row_buffer, so the two methods share no
 * state.
 */
using System;
using System.Collections.Generic;
using System.Text;
using QuameDex.SchProcessor;

namespace QuameDex.Rules
{
    /// <summary>
    /// Converts a RulesCollection to the rule set image a device stores and back. The image is
    /// laid out like the schedule image of CFSCHBuilder: a 256-byte header page at address 0, the
    /// macro entries from address 256 (in the SchMacro format), then the rule entries. Both
    /// methods return null when the conversion fails.
    /// </summary>
    public class RulesProcessor
    {
        /// <summary>
        /// Stored at offset 4, inside the range the checksum covers.
        /// </summary>
        private const uint File_version = 1;

        // Header, little-endian. The checksum is the sum of bytes 4 through the end address.
        private const int CFRLS_CHECKSUM_SPIADDR = 0;
        /// <summary>
        /// The field widths follow from the gaps: 4 bytes each at 4, 8, 14 and 18, and 2 bytes each
        /// at 12, 22 and 24. The header therefore uses bytes 0 to 25, and the rest of page 0 keeps
        /// row_buffer's 0xFF fill, which the checksum also adds in.
        /// </summary>
        private const int CFRLS_FILE_VERSION_SPIADDR = 4;
        private const int CFRLS_END_ADDR_SPIADDR = 8;
        private const int CFRLS_TOTAL_PAGES_SPIADDR = 12;
        private const int CFRLS_MACRO_ENTRIES_START_SPIADDR = 14;
        private const int CFRLS_RULE_ENTRIES_START_SPIADDR = 18;
        private const int CFRLS_MACRO_ENTRIES_COUNT_SPIADDR = 22;
        private const int CFRLS_RULE_ENTRIES_COUNT_SPIADDR = 24;

        /// <summary>
        /// Macros begin right after the header page, and SIZE_OF_BOOT_PAGE is also the size of
        /// every page line emitted.
        /// </summary>
        private const uint CFRLS_MACRO_ENTRIES_SPIADDR = 256;
        private const int SIZE_OF_BOOT_PAGE = 256;

        /// <summary>
        /// Returns "START", one line per page (4-byte page address and 256 data bytes, as 520 hex
        /// characters), "END".
        /// </summary>
        public Array getBytes(RulesCollection rulesCol)
        {
            // Any exception below makes getBytes return null, for example a repeated macro name, a
            // rule naming a missing macro or an image larger than the buffer.
            try
            {
                // A new row_buffer is 4 MB of 0xFF, so the unused tail of the last page goes out
                // as FF bytes.
                row_buffer buf = new row_buffer();
                // Maps each macro name to the absolute address of its first byte, and each rule
                // looks up its target here.
                Dictionary<string, uint> macro_index_bank = new Dictionary<string, uint>();
                List<byte> entries = new List<byte>();

                foreach (RuleMacro macro in rulesCol.macros)
                {
                    // A repeated macro name throws here, so the rules can't point at the wrong one.
                    macro_index_bank.Add(macro.name, CFRLS_MACRO_ENTRIES_SPIADDR + (uint)entries.Count);
                    // Each RuleMacroAction becomes an SchMacroAction, whose constructor takes the
                    // command before the delay, the reverse of RuleMacroAction's order.
                    SchMacro sch_macro = new SchMacro(macro.name);
                    foreach (RuleMacroAction action in macro.actions)
                    {
                        sch_macro.actions.Add(new SchMacroAction(action.command, action.delay));
                    }
                    // The address recorded above is where these bytes land, because entries grows
                    // only by whole macro entries.
                    entries.AddRange(sch_macro.ToMacroByte());
                }
                // Rules follow the last macro: with macro entries of 40 and 60 bytes,
                // rule_entries_start is 256 + 100 = 356.
                uint rule_entries_start = CFRLS_MACRO_ENTRIES_SPIADDR + (uint)entries.Count;

                // Rule entry: '{', length(2), macro address(4), name length(2), name, search
                // length(2), search bytes, '}'. The length counts what lies between it and '}'.
                foreach (Rule rule in rulesCol.rules)
                {
                    // Encoding.ASCII replaces each non-ASCII character with '?', so such names do
                    // not come back unchanged.
                    byte[] name = Encoding.ASCII.GetBytes(rule.name);
                    byte[] search = Helper.cmd_string_to_cmd_bytes(rule.searchString);
                    entries.Add(0x7B);
                    // Worked length: the name "R1" and a 3-byte search give 4 + 2 + 2 + 2 + 3 =
                    // 13, so the whole entry with '{', the length field and '}' is 17 bytes. The
                    // ushort cast keeps only the low 16 bits of larger sums.
                    entries.AddRange(BitConverter.GetBytes((ushort)(4 + 2 + name.Length + 2 + search.Length)));
                    // The indexer throws KeyNotFoundException when macroName matches no macro, and
                    // getBytes then returns null.
                    entries.AddRange(BitConverter.GetBytes(macro_index_bank[rule.macroName]));
                    entries.AddRange(BitConverter.GetBytes((ushort)name.Length));
                    entries.AddRange(name);
                    entries.AddRange(BitConverter.GetBytes((ushort)search.Length));
                    entries.AddRange(search);
                    entries.Add(0x7D);
                }

                // end_addr is inclusive: 100 bytes of macros plus one 17-byte rule give 256 + 117
                // - 1 = 372, and 372 / 256 + 1 = 2 pages. An empty collection gives end_addr 255
                // and a single page holding only the header.
                uint end_addr = (uint)(SIZE_OF_BOOT_PAGE + entries.Count - 1);
                uint num_pages = end_addr / SIZE_OF_BOOT_PAGE + 1;
                // Array.Copy puts the whole entry list in at once, whereas PutBytes' ushort count
                // would limit a single copy to 65535 bytes. Entries reaching past the 4 MB buffer
                // make it throw.
                Array.Copy(entries.ToArray(), 0, buf.app, CFRLS_MACRO_ENTRIES_SPIADDR, entries.Count);
                buf.PutBytes(BitConverter.GetBytes(File_version), CFRLS_FILE_VERSION_SPIADDR, 4);
                buf.PutBytes(BitConverter.GetBytes(end_addr), CFRLS_END_ADDR_SPIADDR, 4);
                buf.PutBytes(BitConverter.GetBytes((ushort)num_pages), CFRLS_TOTAL_PAGES_SPIADDR, 2);
                buf.PutBytes(BitConverter.GetBytes(CFRLS_MACRO_ENTRIES_SPIADDR), CFRLS_MACRO_ENTRIES_START_SPIADDR, 4);
                buf.PutBytes(BitConverter.GetBytes(rule_entries_start), CFRLS_RULE_ENTRIES_START_SPIADDR, 4);
                buf.PutBytes(BitConverter.GetBytes((ushort)rulesCol.macros.Count), CFRLS_MACRO_ENTRIES_COUNT_SPIADDR, 2);
                buf.PutBytes(BitConverter.GetBytes((ushort)rulesCol.rules.Count), CFRLS_RULE_ENTRIES_COUNT_SPIADDR, 2);

                // The sum runs in unchecked uint arithmetic, so it wraps instead of failing. Bytes
                // 0 to 3 are left out, so storing the checksum there does not change it.
                uint checksum = 0;
                for (uint i = CFRLS_FILE_VERSION_SPIADDR; i <= end_addr; i++)
                {
                    checksum += buf.app[i];
                }
                // Written last, after every byte the sum covers has its final value.
                buf.PutBytes(BitConverter.GetBytes(checksum), CFRLS_CHECKSUM_SPIADDR, 4);

                List<string> lines = new List<string>();
                // One page buffer is reused, and GetBytes overwrites all 256 of its bytes on each
                // pass.
                byte[] page = new byte[SIZE_OF_BOOT_PAGE];
                lines.Add("START");
                for (uint i = 0; i < num_pages; i++)
                {
                    buf.GetBytes(page, i * SIZE_OF_BOOT_PAGE, SIZE_OF_BOOT_PAGE);
                    // Each line starts with the page's first address (0, 256, 512, ...) as its
                    // four BitConverter bytes, followed by the page's 256 bytes.
                    lines.Add(Helper.convert_hex_to_ascii_hex(BitConverter.GetBytes(i * SIZE_OF_BOOT_PAGE)) + Helper.convert_hex_to_ascii_hex(page));
                }
                lines.Add("END");
                // The string[] is returned typed as Array.
                return lines.ToArray();
            }
            catch (Exception)
            {
                return null;
            }
        }

        /// <summary>
        /// Reads the page lines of getBytes joined into one string (without "START"; a closing
        /// "END" may stay).
        /// </summary>
        public RulesCollection fromBytes(string bytes_string)
        {
            // Any failure below, from a bad hex digit to a failed header check, makes fromBytes
            // return null.
            try
            {
                row_buffer buf = new row_buffer();
                // Pages are cut at fixed 520-character strides, so the string must hold no line
                // breaks. The only shorter leftover accepted is exactly "END".
                for (int i = 0; i < bytes_string.Length; i += 520)
                {
                    string line = bytes_string.Substring(i, Math.Min(520, bytes_string.Length - i));
                    if (line.Length == 520)
                    {
                        // The first 8 hex characters give the page address, so pages may arrive in
                        // any order, and pages not given keep the 0xFF fill.
                        uint addr = BitConverter.ToUInt32(Helper.convert_ascii_hex_to_hex(line.Substring(0, 8)), 0);
                        byte[] data = Helper.convert_ascii_hex_to_hex(line.Substring(8));
                        // Summing in ulong keeps a large address from wrapping past the check, for
                        // example 0xFFFFFF00 plus 256.
                        if ((ulong)addr + (ulong)data.Length > row_buffer.TOTAL_BYTES)
                        {
                            throw new ArgumentException("Error: Invalid CFRLS image bytes!");
                        }
                        // 512 hex characters give 256 bytes, well inside the ushort count.
                        buf.PutBytes(data, addr, (ushort)data.Length);
                    }
                    else if (line != "END")
                    {
                        throw new ArgumentException("Error: Invalid CFRLS image bytes!");
                    }
                }

                uint checksum = BitConverter.ToUInt32(buf.app, CFRLS_CHECKSUM_SPIADDR);
                uint end_addr = BitConverter.ToUInt32(buf.app, CFRLS_END_ADDR_SPIADDR);
                uint macro_entries_start = BitConverter.ToUInt32(buf.app, CFRLS_MACRO_ENTRIES_START_SPIADDR);
                uint rule_entries_start = BitConverter.ToUInt32(buf.app, CFRLS_RULE_ENTRIES_START_SPIADDR);
                ushort macro_entries_count = BitConverter.ToUInt16(buf.app, CFRLS_MACRO_ENTRIES_COUNT_SPIADDR);
                ushort rule_entries_count = BitConverter.ToUInt16(buf.app, CFRLS_RULE_ENTRIES_COUNT_SPIADDR);

                // end_addr must lie in the 4 MB buffer, and the macro region must not start after
                // the rule region. The rule region may start at end_addr + 1 at most, which is
                // where it starts when there are no rules.
                if (end_addr >= row_buffer.TOTAL_BYTES || macro_entries_start > rule_entries_start || rule_entries_start > end_addr + 1)
                {
                    throw new ArgumentException("Error: Invalid CFRLS image bytes!");
                }
                // This is the same sum as in getBytes: bytes 4 through end_addr, wrapping in uint.
                uint calc_checksum = 0;
                for (uint i = CFRLS_FILE_VERSION_SPIADDR; i <= end_addr; i++)
                {
                    calc_checksum += buf.app[i];
                }
                if (checksum != calc_checksum)
                {
                    throw new ArgumentException("Error: Checksum doesn't match. Corrupted CFRLS image!");
                }

                // With the example from getBytes, macros_byte spans 356 - 256 = 100 bytes and
                // rules_byte spans 372 + 1 - 356 = 17.
                byte[] macros_byte = new byte[rule_entries_start - macro_entries_start];
                byte[] rules_byte = new byte[end_addr + 1 - rule_entries_start];
                Array.Copy(buf.app, macro_entries_start, macros_byte, 0, macros_byte.Length);
                Array.Copy(buf.app, rule_entries_start, rules_byte, 0, rules_byte.Length);

                RulesCollection result = new RulesCollection();
                Dictionary<uint, string> action_data_bank = new Dictionary<uint, string>();
                // Helper splits each region into single entries, and both counts must equal the
                // header's counts before anything is built.
                List<byte[]> macro_entries = Helper.slice_macro_entries(macros_byte);
                List<byte[]> rule_entries = Helper.slice_sch_entries(rules_byte);
                if (macro_entries.Count != macro_entries_count || rule_entries.Count != rule_entries_count)
                {
                    throw new ArgumentException("Error: entries count not match!");
                }

                // Entries are taken to lie back to back from macro_entries_start, so adding each
                // entry's length reproduces the addresses getBytes stored in macro_index_bank.
                uint macro_addr = macro_entries_start;
                foreach (byte[] entry in macro_entries)
                {
                    SchMacro sch_macro = new SchMacro();
                    sch_macro.FromMacroByte(entry);
                    RuleMacro macro = new RuleMacro(sch_macro.name);
                    foreach (SchMacroAction action in sch_macro.actions)
                    {
                        macro.actions.Add(new RuleMacroAction(action.delay, action.command));
                    }
                    result.macros.Add(macro);
                    action_data_bank.Add(macro_addr, macro.name);
                    macro_addr += (uint)entry.Length;
                }

                foreach (byte[] entry in rule_entries)
                {
                    // Entry offsets are: 0 '{', 1 entry length, 3 macro address, 7 name length, 9
                    // name, then the search length at 9 + name_length and the search bytes from 11
                    // + name_length up to the final '}'. Reads past the end of a short entry throw
                    // and end in null.
                    ushort name_length = BitConverter.ToUInt16(entry, 7);
                    ushort search_length = BitConverter.ToUInt16(entry, 9 + name_length);
                    // The stored length must agree with the two inner lengths, summed the way
                    // getBytes summed them.
                    if (BitConverter.ToUInt16(entry, 1) != 4 + 2 + name_length + 2 + search_length)
                    {
                        throw new ArgumentException("Error : Invalid rule length!");
                    }
                    // Search bytes are written back as cmd_bytes_to_cmd_string writes commands,
                    // without its fixed three-byte frame head.
                    StringBuilder search = new StringBuilder();
                    // Stops one byte before the entry's end, which leaves out the closing '}'.
                    for (int i = 11 + name_length; i < entry.Length - 1; i++)
                    {
                        // Bytes below 0x20 or above 0x7F become four-character escapes, so the
                        // bytes 41 0D give "A\x0D".
                        search.Append(entry[i] < 0x20 || entry[i] > 0x7F ? "\\x" + entry[i].ToString("X2") : ((char)entry[i]).ToString());
                    }
                    // A rule whose macro address holds no macro fails the whole read.
                    result.rules.Add(new Rule(Encoding.ASCII.GetString(entry, 9, name_length), search.ToString(), action_data_bank[BitConverter.ToUInt32(entry, 3)]));
                }
                return result;
            }
            catch (Exception)
            {
                return null;
            }
        }
    }
}

using System;
using System.Collections;
using System.Collections.Generic;

namespace IxdeNex
{
	/// <summary>
	/// IR control port.
	/// </summary>
    public enum IRPORT_NO : int {
        PORT01 = 0x0001,
        PORT02 = 0x0002,
        PORTZZ = 0x0003
    }

	/// <summary>
	/// IRrule action type.
	/// </summary>
    public enum ACTION_TYPE : int {
        DIRECT_CMD = 0x44,
        MACRO = 0x4D
    }

    /// <summary>
    /// Maximum off time in milliseconds. 
    /// This affects how repeated commands are timed 
    /// (for example, holding down a button) 
    /// when MAX_OFF_TIME is exceeded.
    /// </summary>
    internal enum MAX_OFF_TIME : int {
        VeryShort = 256,
        Short = 300,
        Normal = 500,
        Long = 1000
    }

    /// <summary>
    /// IRRuleCollection stores IRMacros and IRRules.
    /// </summary>
    public class IRRuleCollection {
        /// <summary>
        /// Total irrules.
        /// </summary>
        public List<IRRule> irrules = new List<IRRule>();
        /// <summary>
        /// Total macros.
        /// </summary>
        public List<IRMacro> macros = new List<IRMacro>();
        private Dictionary<string, uint> macro_index_bank = new Dictionary<string, uint>();
        private Dictionary<uint, string> action_data_bank = new Dictionary<uint, string>();
        private int direct_cmds_count;
        public int Direct_cmd_count { get { return direct_cmds_count; } }
        /// <summary>
        /// Convert a group of direct commands into byte arrary.
        /// </summary>
        /// <param name="start_address">
        /// Start address, will be used to calculate offset address for irrule.
        /// </param>
        /// <param name="next_available_address">IRRules will be saved from next_available_address.</param>
        /// <returns></returns>
        public byte[] ToDirectCmdsByte(uint start_address, out uint next_available_address) {
            uint cmd_current_index = 0;

            ArrayList directcmds_temp = new ArrayList();
            for (int i = 0; i < irrules.Count; i++) {
                if (irrules[i].type == ACTION_TYPE.DIRECT_CMD) {
                    // Identical command strings are written once and share one address, so every
                    // rule using that string resolves to the same entry. Macro names and command
                    // strings share this dictionary: a command string equal to an already indexed
                    // macro name is not written, and its rules point at the macro.
                    if (!macro_index_bank.ContainsKey(irrules[i].action_data))
                    {
                        // The address is taken before the entry is appended, so it points at this
                        // entry's start byte.
                        cmd_current_index = start_address + (uint)directcmds_temp.Count;

                        byte[] direct_cmd_byte = Helper.cmd_string_to_cmd_bytes(irrules[i].action_data);

                        // This counter is never reset, so calling this method again on the same
                        // instance keeps adding to it.
                        direct_cmds_count++;

                        // Direct Command entry
                        directcmds_temp.Add((byte)0x7B); //add start byte
                        // The length counts only the command bytes, not the framing. It is cast to
                        // ushort, so a longer command wraps. BitConverter writes in machine byte
                        // order, which is little-endian on Windows.
                        directcmds_temp.AddRange(BitConverter.GetBytes((ushort)direct_cmd_byte.Length)); // add length
                        directcmds_temp.AddRange(direct_cmd_byte); // add command content
                        directcmds_temp.Add((byte)0x7D); //add end byte

                        macro_index_bank.Add(irrules[i].action_data, cmd_current_index);
                    }
                }
            }

            // The first byte after the last entry, for the caller to use as the next section's
            // start address. With no direct-command rules this equals start_address and the array
            // is empty.
            next_available_address = start_address + (uint)directcmds_temp.Count;

            return ((byte[])directcmds_temp.ToArray(typeof(byte)));
        }
        /// <summary>
        /// Convert a group of macros into byte arrary.
        /// </summary>
        /// <param name="start_address">
        /// Start address, will be used to calculate offset address for irrule.
        /// </param>
        /// <param name="next_available_address">IRRules will be saved from next_available_address.</param>
        /// <returns></returns>
        public byte[] ToMacrosByte(uint start_address, out uint next_available_address) {
            uint macro_current_index = 0;

            ArrayList macros_temp = new ArrayList();

            for (int i = 0; i < macros.Count; i++) {
                // Macros are laid out back to back, so each address is start_address plus the
                // bytes already written.
                macro_current_index = start_address + (uint)macros_temp.Count;
                macros_temp.AddRange(macros[i].ToMacroByte());
                // Add throws ArgumentException on a repeated macro name, and also on a second call
                // with the same macros, since the index is kept between calls.
                macro_index_bank.Add(macros[i].name, macro_current_index);
            }

            next_available_address = start_address + (uint)macros_temp.Count;

            return ((byte[])macros_temp.ToArray(typeof(byte)));
        }
        /// <summary>
        /// Create direct commands only IRRuleCollection.
        /// </summary>
        /// <param name="start_address"></param>
        /// <param name="direct_cmd_entries_count"></param>
        /// <param name="bytes"></param>
        public void FromDirectCmdsByte(uint start_address, uint direct_cmd_entries_count, byte[] bytes)
        {
            uint cmd_current_index = 0;
            string cmd_string = "";

            List<byte[]> directcmds = Helper.slice_direct_cmd_entries(bytes);
            // The count from the caller must match the number of entries found in the bytes, or
            // nothing is loaded.
            if (directcmds.Count != direct_cmd_entries_count)
            {
                throw new ArgumentException("Error: Direct command entries count not match!");
            }

            // Unlike ToDirectCmdsByte, this replaces the count instead of adding to it.
            direct_cmds_count = directcmds.Count;

            int current_byte_counter = 0;
            for (int i = 0; i < direct_cmd_entries_count; i++)
            {
                cmd_current_index = start_address + (uint)current_byte_counter;
                cmd_string = Helper.cmd_bytes_to_cmd_string(directcmds[i]);
                // Each stored entry is the command bytes plus 4 bytes of framing (start byte,
                // 2-byte length, end byte), matching ToDirectCmdsByte. For example, a 3-byte
                // command occupies 7 bytes, so the next entry starts at start_address + 7.
                current_byte_counter += directcmds[i].Length + CFIRRLSBuilder.SIZE_OF_START_DIRECT_CMD_ID + CFIRRLSBuilder.SIZE_OF_DIRECT_CMD_LENGTH + CFIRRLSBuilder.SIZE_OF_END_DIRECT_CMD_ID;

                // Add throws ArgumentException if the address is already in the bank, for example
                // when the same section is loaded twice.
                action_data_bank.Add(cmd_current_index, cmd_string);
            }
        }
        /// <summary>
        /// Create macros from bytes.
        /// </summary>
        /// <param name="start_address"></param>
        /// <param name="macros_count"></param>
        /// <param name="bytes"></param>
        public void FromMacrosByte(uint start_address, uint macros_count, byte[] bytes)
        {
            uint macro_current_index = 0;
            List<byte[]> macro_entries = Helper.slice_macro_entries(bytes);
            if (macro_entries.Count != macros_count)
            {
                throw new ArgumentException("Error: Macro entries count not match!");
            }
            int current_byte_counter = 0;
            for (int i = 0; i < macros_count; i++)
            {
                // The address of each macro is its offset within the section, so it matches what
                // ToMacrosByte produced for the same layout.
                macro_current_index = start_address + (uint)current_byte_counter;
                current_byte_counter += macro_entries[i].Length;

                IRMacro tmp_Macro = new IRMacro();
                tmp_Macro.FromMacroByte(macro_entries[i]);
                macros.Add(tmp_Macro);

                // Rules read later find macros by this address and get the macro name as their
                // action data.
                action_data_bank.Add(macro_current_index, tmp_Macro.name);
            }
        }
        /// <summary>
        /// Convert all IRRules in to a byte array.
        /// </summary>
        /// <returns></returns>
        public byte[] ToIRRulesByte(uint start_address)
        {
            ArrayList irrulesbyte = new ArrayList();
            byte[] cmd_index_byte;

            for (int i = 0; i < irrules.Count; i++)
            {
                string action_data = irrules[i].action_data;
                // Addresses come only from ToMacrosByte and ToDirectCmdsByte, so both must run on
                // this instance before this method, or every rule throws here.
                if (macro_index_bank.ContainsKey(action_data))
                {
                    // The address is written as a 4-byte uint in machine byte order.
                    cmd_index_byte = BitConverter.GetBytes(macro_index_bank[action_data]);
                }
                else
                {
                    throw new ArgumentException("macro name/direct command doesn't exist in IRRULE name:" + irrules[i].name);
                }

                irrulesbyte.AddRange(irrules[i].ToIRRuleByte(cmd_index_byte));
            }

            return ((byte[])irrulesbyte.ToArray(typeof(byte)));
        }
        public void FromIRRulesByte(uint start_address, uint irrules_count, byte[] bytes)
        {
            List<byte[]> irruleraws = Helper.slice_IRRule_entries(bytes);
            if (irruleraws.Count != irrules_count)
            {
                throw new ArgumentException("Error: IRRule entries count not match!");
            }

            for (int i = 0; i < irrules_count; i++)
            {
                uint cmd_current_index;

                IRRule tmp_IRRule = new IRRule();
                cmd_current_index = tmp_IRRule.FromIRRuleByte(irruleraws[i]);

                // A rule whose address matches no entry loaded by FromDirectCmdsByte or
                // FromMacrosByte is dropped without error, so irrules can end up with fewer items
                // than irrules_count. Load those sections first.
                if (action_data_bank.ContainsKey(cmd_current_index))
                {
                    tmp_IRRule.action_data = action_data_bank[cmd_current_index];
                    irrules.Add(tmp_IRRule);
                }
            }
        }
    }

    public class IRFile {
        /// <summary>
        /// The maximum length (bytes) of the DeviceID field in an IR file.
        /// </summary>
        public const byte DeviceIDLen = 10;
        /// <summary>
        /// The maximum length (bytes) of the Manufacturer field in an IR file.
        /// </summary>
        public const byte ManufacturerLen = 20;
        /// <summary>
        /// The maximum length (bytes) of the DeviceModel field in an IR file.
        /// </summary>
        public const byte DeviceModelLen = 20;
        /// <summary>
        /// The maximum length (bytes) of the RemoteModel field in an IR file.
        /// </summary>
        public const byte RemoteModelLen = 20;
        /// <summary>
        /// The maximum length (bytes) of the Description field in an IR file.
        /// </summary>
        public const byte DescriptionLen = 100;
        /// <summary>
        /// The maximum length (bytes) of the FileName field in an IR file.
        /// </summary>
        public const byte FileNameLen = 50;
        /// <summary>
        /// The maximum length (bytes) of the LastModified field in an IR file.
        /// </summary>
        public const byte LastModifiedLen = 10;
        /// <summary>
        /// The maximum length (bytes) of the DeviceFamily field in an IR file.
        /// </summary>
        public const byte DeviceFamilyLen = 20;

        /// <summary>
        /// Each index is the previous index plus the previous field's length: 0 + 10 = 0x0A, + 20 =
        /// 0x1E, + 20 = 0x32, + 20 = 0x46, + 100 = 0xAA, + 50 = 0xDC, + 10 = 0xE6. DeviceFamily
        /// then ends at 0xE6 + 20 = 250. Changing a length means shifting every later index.
        /// </summary>
        public const byte DeviceIDIndex = 0;
        public const byte ManufacturerIndex = 0x0A;
        public const byte DeviceModelIndex = 0x1E;
        public const byte RemoteModelIndex = 0x32;
        public const byte DescriptionIndex = 0x46;
        public const byte FileNameIndex = 0xAA;
        public const byte LastModifiedIndex = 0xDC;
        public const byte DeviceFamilyIndex = 0xE6;

        /// <summary>
        /// Device ID.
        /// </summary>
        public string DeviceID
        {
            get { return deviceid; }
            set
            {
                // Length counts UTF-16 characters, not encoded bytes. A null value throws
                // NullReferenceException here rather than ArgumentOutOfRangeException. The same
                // holds for every setter below.
                if (value.Length > DeviceIDLen)
                {
                    throw new ArgumentOutOfRangeException("DeviceID length greater than 10 bytes");
                }
                else
                {
                    deviceid = value;
                }
            }
        }
        /// <summary>
        /// Manufacturer.
        /// </summary>
        public string Manufacturer
        {
            get { return manufacturer; }
            set
            {
                if (value.Length > ManufacturerLen)
                {
                    throw new ArgumentOutOfRangeException("Manufacturer length greater than 20 bytes");
                }
                else
                {
                    manufacturer = value;
                }
            }
        }
        /// <summary>
        /// Device model.
        /// </summary>
        public string DeviceModel
        {
            get { return devicemodel; }
            set
            {
                if (value.Length > DeviceModelLen)
                {
                    throw new ArgumentOutOfRangeException("DeviceModel length greater than 20 bytes");
                }
                else
                {
                    devicemodel = value;
                }
            }
        }
        /// <summary>
        /// Remote model.
        /// </summary>
        public string RemoteModel
        {
            get { return remotemodel; }
            set
            {
                if (value.Length > RemoteModelLen)
                {
                    throw new ArgumentOutOfRangeException("RemoteModel length greater than 20 bytes");
                }
                else
                {
                    remotemodel = value;
                }
            }
        }
        /// <summary>
        /// Description for this device.
        /// </summary>
        public string Description
        {
            get { return description; }
            set
            {
                if (value.Length > DescriptionLen)
                {
                    throw new ArgumentOutOfRangeException("Description length greater than 100 bytes");
                }
                else
                {
                    description = value;
                }
            }
        }
        /// <summary>
        /// Name of IR file. Suggest uses the Manufacturer and Device model as file name.
        /// </summary>
        public string FileName
        {
            get { return filename; }
            set
            {
                if (value.Length > FileNameLen)
                {
                    throw new ArgumentOutOfRangeException("FileName length greater than 50 bytes");
                }
                else
                {
                    filename = value;
                }
            }
        }
        /// <summary>
        /// Last modified date of this IR file.
        /// </summary>
        public string LastModified
        {
            get { return lastmodified; }
            set
            {
                if (value.Length > LastModifiedLen)
                {
                    throw new ArgumentOutOfRangeException("LastModified length greater than 10 bytes");
                }
                else
                {
                    lastmodified = value;
                }
            }
        }
        /// <summary>
        /// Device family.
        /// </summary>
        public string DeviceFamily
        {
            get { return devicefamily; }
            set
            {
                if (value.Length > DeviceFamilyLen)
                {
                    throw new ArgumentOutOfRangeException("DeviceFamily length greater than 20 bytes");
                }
                else
                {
                    devicefamily = value;
                }
            }
        }

        /// <summary>
        /// Fields start empty so the getters never return null unless the class itself assigns one.
        /// </summary>
        private string deviceid = "";
        private string manufacturer = "";
        private string devicemodel = "";
        private string remotemodel = "";
        private string description = "";
        private string filename = "";
        private string lastmodified = "";
        private string devicefamily = "";

        public List<IRFunction> IRFunctions = new List<IRFunction>();
    }
}

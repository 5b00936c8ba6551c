/*
 * Holds a named macro with its ordered actions and converts it to and from one record: '{', a
 * 4-byte length, a 2-byte name length, the ASCII name, a 1-byte action count, the action records
 * from IRMacroAction, and '}'. ToMacroByte builds that record, and FromMacroByte parses it,
 * checking the length fields before slicing out the actions.
 */
using System;
using System.Text;
using System.Collections;
using System.Collections.Generic;

namespace IxdeNex
{
    /// <summary>
    /// Represent a Macro object
    /// </summary>
    public class IRMacro
    {
        public string name = "";
        public List<IRMacroAction> actions = new List<IRMacroAction>();

        /// <summary>
        /// Macro constructor
        /// </summary>
        /// <param name="name">Macro name</param>
        public IRMacro(string name)
        {
            this.name = name;
        }

        public IRMacro() { }

        public void FromMacroByte(byte[] bytes)
        {
            if (bytes.Length < 9 || bytes[0] != 0x7B || bytes[bytes.Length - 1] != 0x7D)
            {
                throw new ArgumentException("Error : Macro identifier not found!");
            }
            // The length counts the name-length field, the name, the count byte and the actions,
            // but not the braces or itself, so a record is length + 6 bytes. Example: name "TV"
            // with one 12-byte action gives 2 + 2 + 1 + 12 = 17, and 23 bytes in all.
            UInt32 macro_len = BitConverter.ToUInt32(bytes, 1);
            UInt16 macro_name_len = BitConverter.ToUInt16(bytes, 5);

            // The length must cover at least the name-length field, the name and the count byte,
            // and must fit in the array after '{' and the length field.
            if ((long)macro_len < 3L + macro_name_len || 5L + macro_len > bytes.Length)
            {
                throw new ArgumentException("Error : Invalid macro length!");
            }

            byte[] name = new byte[macro_name_len];

            Array.Copy(bytes, 7, name, 0, macro_name_len);
            this.name = Encoding.ASCII.GetString(name);

            // The count byte follows the name, at 7 + name length.
            byte act_cnt = bytes[7 + macro_name_len];

            byte[] actionBytes;

            //Excluding the name length, the name and the action count
            actionBytes = new byte[macro_len - CFIRRLSBuilder.SIZE_OF_MACRO_NAME_LENGTH - macro_name_len - CFIRRLSBuilder.SIZE_OF_ACTION_COUNT];
            // Actions start one byte after the count and run for the rest of the counted length.
            Array.Copy(bytes, (7 + macro_name_len) + 1, actionBytes, 0, actionBytes.Length);

            List<byte[]> action_list = Helper.slice_action_entries(actionBytes);
            // The count byte must equal the number of action records found.
            if (act_cnt != action_list.Count)
            {
                throw new ArgumentException("Error: action count not match!");
            }

            for (int i = 0; i < act_cnt; i++)
            {
                IRMacroAction action = new IRMacroAction();
                action.FromActionByte(action_list[i]);
                this.actions.Add(action);
            }
        }

        /// <summary>
        /// Function for converting a macro class instance into Bytes Data
        /// </summary>
        /// <returns>Bytes data of this instance</returns>
        public byte[] ToMacroByte()
        {
            ArrayList MacroArrayList = new ArrayList();
            ArrayList ActionArrayList = new ArrayList();
            byte[] MacroLenByte;
            byte[] MacroNameByte = System.Text.Encoding.ASCII.GetBytes(this.name);
            byte[] MacroNameLenByte = BitConverter.GetBytes((UInt16)MacroNameByte.Length);
            byte ActionCountByte = (byte)this.actions.Count;

            for (int i = 0; i < this.actions.Count; i++)
            {
                ActionArrayList.AddRange(this.actions[i].ToActionByte());
            }

            // Length = 2 (name-length field) + name bytes + 1 (count) + action bytes, the same
            // parts FromMacroByte subtracts.
            MacroLenByte = BitConverter.GetBytes((UInt32)(2 + MacroNameByte.Length + 1 + ActionArrayList.Count));

            MacroArrayList.Add((byte)0x7B);
            MacroArrayList.AddRange(MacroLenByte);
            MacroArrayList.AddRange(MacroNameLenByte);
            MacroArrayList.AddRange(MacroNameByte);
            MacroArrayList.Add(ActionCountByte);
            MacroArrayList.AddRange(ActionArrayList.ToArray(typeof(byte)) as byte[]);
            MacroArrayList.Add((byte)0x7D);

            return MacroArrayList.ToArray(typeof(byte)) as byte[];
        }
    }
}

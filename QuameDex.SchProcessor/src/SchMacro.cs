/*
 * Packs a named macro and its delayed actions into one framed record, and parses such a record
 * back, delegating each action to SchMacroAction. The layout is: start marker, 4-byte length,
 * 2-byte name length, ASCII name, 1-byte action count, concatenated action records, end marker.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Collections;

namespace QuameDex.SchProcessor
{
    public class SchMacro
    {
        public string name = "";
        public List<SchMacroAction> actions = new List<SchMacroAction>();

        public SchMacro(string name)
        {
            this.name = name;
        }

        public SchMacro()
        {

        }

        public void FromMacroByte(byte[] bytes)
        {
            //Check
            if ((bytes[0] != 0x7b) || (bytes[bytes.Length - 1] != 0x7d))
            {
                throw new ArgumentException("Error : Macro identifier not found!");
            }

            //UnPacking

            uint length = BitConverter.ToUInt32(bytes, 1);
            UInt16 name_length = BitConverter.ToUInt16(bytes, 5);

            //String
            byte[] name_byte = new byte[name_length];
            Array.Copy(bytes, 7, name_byte, 0, name_length);
            //Convert
            name = Encoding.ASCII.GetString(name_byte);

            //Action
            byte[] actions_byte;
            // The count byte follows the name. The action bytes are the stored length minus the
            // name-length field, the name and the count byte, copied from just after the count.
            byte action_count = bytes[(7 + name_length)];
            actions_byte = new byte[(length - CFSCHBuilder.SIZE_OF_MACRO_NAME_LENGTH - name_length - CFSCHBuilder.SIZE_OF_ACTION_COUNT)];
            Array.Copy(bytes, 7 + name_length + 1, actions_byte, 0, actions_byte.Length);

            //Check
            List<byte[]> entries = Helper.slice_action_entries(actions_byte);

            // The record is rejected when the stored count differs from the number of action
            // records sliced out.
            if (action_count != entries.Count)
            {
                throw new ArgumentException("Error: action count not match!");
            }
            for (int i = 0; i < action_count; i++)
            {
                SchMacroAction action = new SchMacroAction();
                action.FromActionByte(entries[i]);
                // Actions are appended to the existing list rather than replacing it.
                this.actions.Add(action);
            }
        }

        public byte[] ToMacroByte()
        {
            //Create a new arraylist for packing
            ArrayList result = new ArrayList();
            ArrayList buffer = new ArrayList();

            byte[] length;
            //Convert
            byte[] name = Encoding.ASCII.GetBytes(this.name);
            byte[] name_length = BitConverter.GetBytes((UInt16)name.Length);
            byte action_count = (byte)this.actions.Count;
            for (int i = 0; i < actions.Count; i++)
            {
                buffer.AddRange(actions[i].ToActionByte());
            }

            // Example: a 2-byte name and two 18-byte actions give length 2 + 2 + 1 + 36 = 41 and a
            // 47-byte record.
            length = BitConverter.GetBytes((uint)(2 + name.Length + 1 + buffer.Count));

            //Packing
            result.Add((byte)0x7b);
            result.AddRange(length);
            result.AddRange(name_length);
            result.AddRange(name);
            result.Add(action_count);
            result.AddRange((buffer.ToArray(typeof(byte)) as byte[]));
            result.Add((byte)0x7d);

            return (result.ToArray(typeof(byte)) as byte[]);
        }
    }
}

/*
 * Encodes one macro action as a framed record and decodes it back: start marker, 2-byte length,
 * 4-byte delay, command bytes, end marker.
 */
using System;
using System.Collections;

namespace QuameDex.SchProcessor
{
    public class SchMacroAction
    {
        public uint delay;
        public string command = "";

        public SchMacroAction(string command, uint delay)
        {
            this.command = command;
            this.delay = delay;
        }

        public SchMacroAction()
        {

        }

        public byte[] ToActionByte()
        {
            ArrayList result = new ArrayList();

            //Convert
            byte[] cmd = Helper.cmd_string_to_cmd_bytes(command);

            // The length counts the delay plus the command, so a 10-byte command gives length 14
            // and an 18-byte record.
            byte[] length_bytes = BitConverter.GetBytes((ushort)(cmd.Length + CFSCHBuilder.SIZE_OF_ACTION_DELAY));
            byte[] delay_bytes = BitConverter.GetBytes(delay);
            
            //Packing
            result.Add((byte)0x5B);
            result.AddRange(length_bytes);
            result.AddRange(delay_bytes);
            result.AddRange(cmd);
            result.Add((byte)0x5d);

            return (result.ToArray(typeof(byte)) as byte[]);
        }

        public void FromActionByte(byte[] bytes)
        {
            //Check
            if ((bytes[0] != 0x5b) || (bytes[bytes.Length - 1] != 0x5d))
            {
                throw new ArgumentException("Error");
            }

            //UnPacking
            int action_length = BitConverter.ToUInt16(bytes, 1);
            delay = BitConverter.ToUInt32(bytes, 3);

            // Command length is the stored length minus the 4 delay bytes, copied from offset 7,
            // just past the delay.
            byte[] cmd = new byte[(action_length - CFSCHBuilder.SIZE_OF_ACTION_DELAY)];

            Array.Copy(bytes, 7, cmd, 0, cmd.Length);

            //Convert
            command = Helper.cmd_bytes_to_cmd_string(cmd);
        }
    }
}

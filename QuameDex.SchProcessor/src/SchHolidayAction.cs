/*
 * Encodes one holiday action as a framed record and decodes it back: start marker, 2-byte length,
 * 1-byte repeat count, command bytes, end marker.
 */
using System;
using System.Text;
using System.Collections;

namespace QuameDex.SchProcessor
{
    public class SchHolidayAction
    {
        public byte repeats;
        public string command = "";

        public SchHolidayAction(string command, byte repeats)
        {
            this.command = command;
            this.repeats = repeats;
        }

        public SchHolidayAction()
        {

        }

        public byte[] ToActionByte()
        {
            ArrayList result = new ArrayList();

            //Convert
            byte[] cmd = Helper.cmd_string_to_cmd_bytes(command);

            // The length covers the repeat byte plus the command, so a 10-byte command gives
            // length 11 and a 15-byte record.
            byte[] length_bytes = BitConverter.GetBytes((ushort)(cmd.Length + 1));

            //Packing
            result.Add((byte)0x5B);
            result.AddRange(length_bytes);
            result.Add(repeats);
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
            repeats = bytes[3];

            // Command length is the stored length minus the repeat byte, copied from offset 4.
            byte[] cmd = new byte[(action_length - 1)];

            Array.Copy(bytes, 4, cmd, 0, cmd.Length);

            //Convert
            command = Helper.cmd_bytes_to_cmd_string(cmd);
        }
    }
}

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

            byte[] ushort_cast = BitConverter.GetBytes((ushort)(cmd.Length + 4));
            byte[] uint_cast = BitConverter.GetBytes(delay);
            
            //Packing
            result.Add((byte)0x5B);
            result.AddRange(ushort_cast);
            result.AddRange(uint_cast);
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
            int name_length = BitConverter.ToUInt16(bytes, 1);
            delay = BitConverter.ToUInt32(bytes, 3);

            byte[] cmd = new byte[(name_length - 4)];

            Array.Copy(bytes, 7, cmd, 0, cmd.Length);

            //Convert
            command = Helper.cmd_bytes_to_cmd_string(cmd);
        }
    }
}

using System;
using System.Collections;
using System.Text;

namespace IxdeNex
{
    /// <summary>
    /// Represent an Macro action instance
    /// </summary>
    public class IRMacroAction
    {
        /// <summary>
        /// The delay is stored as 4 bytes, but the constructor accepts only a UInt16.
        /// </summary>
        public UInt32 delay = 0;
        public string command = "";

        /// <summary>
        /// Constructor for IRMacroAction
        /// </summary>
        /// <param name="command"></param>
        /// <param name="delay"></param>
        public IRMacroAction(string command, UInt16 delay)
        {
            this.command = command;
            this.delay = delay;
        }
        public IRMacroAction() { }

        /// <summary>
        /// Function for converting a macro action instance into Bytes Data
        /// </summary>
        /// <returns>Bytes data of this instance</returns>
        public byte[] ToActionByte()
        {
            ArrayList _byteArrayList = new ArrayList();

            byte[] _cmdBytes = Helper.cmd_string_to_cmd_bytes(this.command);
            byte[] delayBytes = BitConverter.GetBytes(this.delay);
            // The length counts the delay and the command bytes, not the brackets or the length
            // field itself. So the whole action is length + 5 bytes.
            byte[] actLength = BitConverter.GetBytes((UInt16)(_cmdBytes.Length + delayBytes.Length));

            _byteArrayList.Add((byte)0x5B);
            _byteArrayList.AddRange(actLength);
            _byteArrayList.AddRange(delayBytes);
            _byteArrayList.AddRange(_cmdBytes);
            _byteArrayList.Add((byte)0x5D);

            return _byteArrayList.ToArray(typeof(byte)) as byte[];
        }

        /// <summary>
        /// Function for serializing this instance from byte data
        /// </summary>
        /// <param name="bytes">Byte data of an Action data</param>
        public void FromActionByte(byte[] bytes)
        {
            // The minimum is '[' + length(2) + delay(4) + ']' = 8 bytes.
            if (bytes.Length < 8 || bytes[0] != 0x5B || bytes[bytes.Length - 1] != 0x5D)
            {
                throw new ArgumentException("Error");
            }
            int act_length = BitConverter.ToUInt16(bytes, 1);
            // The length must cover the 4-byte delay, and with its 3-byte prefix it must fit
            // inside the bytes given.
            if (act_length < CFIRRLSBuilder.SIZE_OF_ACTION_DELAY || act_length + 3 > bytes.Length)
            {
                throw new ArgumentException("Error");
            }
            this.delay = BitConverter.ToUInt32(bytes, 3);
            byte[] cmdBytes = new byte[act_length - CFIRRLSBuilder.SIZE_OF_ACTION_DELAY];
            Array.Copy(bytes, 7, cmdBytes, 0, cmdBytes.Length);

            this.command = Helper.cmd_bytes_to_cmd_string(cmdBytes);
        }
    }
}

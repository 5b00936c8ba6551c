using System;
using System.Collections;
using System.Text;

namespace IxdeNex
{
    /// <summary>
    /// Represent an IRRule object
    /// </summary>
    public class IRRule
    {
        /// <summary>
        /// Constructor of IRRule class
        /// </summary>
        /// <param name="name">Name of the IRRule</param>
        /// <param name="port">The port that IRRule uses</param>
        /// <param name="ircode_str">IR code in string</param>
        /// <param name="type">The type of the IRRule</param>
        /// <param name="action_data">The data of the IRRule</param>
        public IRRule(string name, IRPORT_NO port, string ircode_str, ACTION_TYPE type, string action_data)
        {
            this.name = name;
            this.port = port;
            this.ircode_str = ircode_str;
            this.type = type;
            this.action_data = action_data;
        }
        public IRRule() { }

        public IRPORT_NO port;
        public ACTION_TYPE type;
        public string name = "";
        public string ircode_str = "";
        public string action_data = "";

        /// <summary>
        /// Function for converting IRRule instance to Byte data
        /// </summary>
        /// <param name="macro_index">Index for macro</param>
        /// <returns>Byte data</returns>
        public byte[] ToIRRuleByte(byte[] macro_index)
        {
            ArrayList _byteArrayList = new ArrayList();

            byte portByte = (byte)this.port;
            byte typeByte = (byte)this.type;
            byte[] nameByte = System.Text.Encoding.ASCII.GetBytes(this.name);
            byte[] nameLenByte = BitConverter.GetBytes((UInt16)nameByte.Length);

            byte[] codeByte;
            IRFunction irfunc = new IRFunction();
            irfunc.Set_STR(this.ircode_str);
            codeByte = irfunc.Get_HEX();

            byte[] Length;
            // 8 = port(1) + type(1) + macro index(4) + name length(2). The braces and the length
            // field are not counted.
            Length = BitConverter.GetBytes((UInt16)(8 + nameByte.Length + codeByte.Length));

            _byteArrayList.Add((byte)0x7B);
            _byteArrayList.AddRange(Length);
            _byteArrayList.Add(portByte);
            _byteArrayList.Add(typeByte);
            // The macro index must be exactly 4 bytes, because FromIRRuleByte reads the name
            // length at offset 9.
            _byteArrayList.AddRange(macro_index);
            _byteArrayList.AddRange(nameLenByte);
            _byteArrayList.AddRange(nameByte);
            _byteArrayList.AddRange(codeByte);
            _byteArrayList.Add((byte)0x7D);

            return _byteArrayList.ToArray(typeof(byte)) as byte[];
        }
        /// <summary>
        /// Function for parsing Bytes data to IRRule instance
        /// </summary>
        /// <param name="bytes">Byte data of IRRule</param>
        /// <returns>The macro index of the IRRule being parsed</returns>
        public UInt32 FromIRRuleByte(byte[] bytes)
        {
            UInt32 macro_index = 0;

            // 12 bytes is the smallest rule: '{', length(2), port, type, index(4), name length(2),
            // '}'.
            if (bytes.Length < 12 || bytes[0] != 0x7B || bytes[bytes.Length - 1] != 0x7D)
            {
                throw new ArgumentException("Error : IRRule identifier not found!");
            }
            byte[] nameBytes;
            UInt16 len = BitConverter.ToUInt16(bytes, 1);
            this.port = (IRPORT_NO)bytes[3];
            this.type = (ACTION_TYPE)bytes[4];
            macro_index = BitConverter.ToUInt32(bytes, 5);
            UInt16 name_len = BitConverter.ToUInt16(bytes, 9);
            // The same checks as the writer's length rule: the length must cover the fixed 8 bytes
            // plus the name, and the length plus its 3-byte prefix must fit inside the bytes
            // given.
            if (len < 8 + name_len || len + 3 > bytes.Length)
            {
                throw new ArgumentException("Error : Invalid IRRule length!");
            }
            nameBytes = new byte[name_len];
            Array.Copy(bytes, 11, nameBytes, 0, nameBytes.Length);
            this.name = Encoding.ASCII.GetString(nameBytes);

            byte[] ircode;
            // The IR code is whatever remains after port, type, index, name length and name.
            UInt16 ircode_len = (UInt16)(len - CFIRRLSBuilder.SIZE_OF_PORT_NUM - CFIRRLSBuilder.SIZE_OF_ACTION_TYPE - CFIRRLSBuilder.SIZE_OF_MACRO_INDEX - CFIRRLSBuilder.SIZE_OF_IRRULE_NAME_LENGTH - name_len);
            ircode = new byte[ircode_len];
            Array.Copy(bytes, 11 + name_len, ircode, 0, ircode.Length);

            IRFunction _ircode = new IRFunction();
            _ircode.Set_HEX(ircode);
            this.ircode_str = _ircode.Get_STR();

            return macro_index;
        }
    }
}

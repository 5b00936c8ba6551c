/*
 * Holds one IR code as hex-text header and repeater parts plus a repeat count and a frequency
 * divider, and converts it between three encodings. Get_STR and Set_STR use a length-prefixed hex
 * string, and Get_HEX and Set_HEX use a binary record with the same field order. Get_RAW and
 * Set_RAW hand off to IRTranslator for Pronto-style raw text. Header and repeater lengths are
 * counted in hex characters in the string form and in bytes, half as many, in the binary form.
 */
using System;
using System.Collections.Generic;
using System.Text;

namespace IxdeNex
{
    /// <summary>
    /// An IR function representing the IR Code to be sent to device, 
    /// </summary>
    public class IRFunction
    {
        public String FunctionID;
        private int minRepeats = 3;
        public IRData IRData;
        public int wFrqDiv;

        /// <summary>
        /// Setup a default IR Function
        /// </summary>
        public IRFunction()
        {
            IRData = new IRData();
        }

        /// <summary>
        /// Only zero is rejected; Set_STR and Set_HEX both assign through this property, so a zero
        /// repeat count in their input throws.
        /// </summary>
        public int MinRepeats
        {
            get
            {
                return this.minRepeats;
            }
            set
            {
                if (value == 0)
                {
                    throw new ArgumentException("Min Repeat value must > 0");
                }

                this.minRepeats = value;
            }
        }
        public String Get_STR() { return ComputeIRCodeStr(); }
        public byte[] Get_HEX() { return ComputeIRCodeHex(); }
        public void Set_STR(String IRCodeStr)
        {
            try
            {
                // Reads the layout written by ComputeIRCodeStr: four characters of total length
                // (not read), two of repeat count, two of preamble (skipped), four each of header
                // and repeater length in characters, four of divider, then the header and repeater
                // text. Any failure, including a zero repeat count, surfaces as the single
                // ArgumentException below.
                String repeats = IRCodeStr.Substring(4, 2);
                String headerLen = IRCodeStr.Substring(8, 4);
                String repeaterLen = IRCodeStr.Substring(12, 4);
                String freqDiv = IRCodeStr.Substring(16, 4);
                int head_length = Int32.Parse(headerLen, System.Globalization.NumberStyles.HexNumber);
                int repeater_length = Int32.Parse(repeaterLen, System.Globalization.NumberStyles.HexNumber);
                String header = IRCodeStr.Substring(20, head_length);
                String repeater = IRCodeStr.Substring(20 + head_length, repeater_length);
                this.IRData.Header = header;
                this.IRData.Repeater = repeater;
                this.MinRepeats = Int32.Parse(repeats, System.Globalization.NumberStyles.HexNumber);
                this.wFrqDiv = Int32.Parse(freqDiv, System.Globalization.NumberStyles.HexNumber);
            }
            catch 
            {
                throw new ArgumentException("Error: Invalid IR Code Format.");                
            }
        }
        /// <summary>
        /// Set the IRFunction from its binary IR code representation.
        /// </summary>
        /// <param name="IRCodeByte"></param>
        public void Set_HEX(byte[] IRCodeByte)
        {
            // Byte layout: total length at offset 0, repeat count at 2, preamble at 3 (not read),
            // header and repeater byte lengths at 4 and 6, divider at 8, data from 10.
            // BitConverter uses host byte order, as ComputeIRCodeHex does, and errors are not
            // caught here.
            UInt16 totalLen = System.BitConverter.ToUInt16(IRCodeByte, 0); //2 bytes
            MinRepeats = IRCodeByte[2];
            UInt16 hLen = System.BitConverter.ToUInt16(IRCodeByte, 4);
            UInt16 rLen = System.BitConverter.ToUInt16(IRCodeByte, 6);
            wFrqDiv = System.BitConverter.ToUInt16(IRCodeByte, 8);
            byte[] header = new byte[hLen]; 
            byte[] repeater = new byte[rLen];
            Array.Copy(IRCodeByte, 10, header, 0, hLen);
            Array.Copy(IRCodeByte, 10 + hLen, repeater, 0, rLen);
            IRData.Header = Helper.convert_hex_to_ascii_hex(header);
            IRData.Repeater = Helper.convert_hex_to_ascii_hex(repeater);
        }
        /// <summary>
        /// Get PRONT Hex Payload
        /// </summary>
        /// <returns>PronRAW String, return "" if Decode fails</returns>
        public String Get_RAW()
        {
            if (wFrqDiv == 0)
            {
                return "";
            }
            else
            {
                // STR_To_RAW also returns an empty string when the header or the repeated repeater
                // does not form alternating level 01/00 bursts.
                return IRTranslator.STR_To_RAW(this);
            }
        }
        /// <summary>
        /// Set the IRFunction using PronRAW,
        /// </summary>
        /// <returns>true if success, otherwise false (invalid format)</returns>
        public bool Set_RAW(String PRONTORAW)
        {
            IRFunction irf = IRTranslator.RAW_To_STR(PRONTORAW);
            if (irf == null)
            {
                return false;
            }
            // Only the parts and the divider are copied, and MinRepeats keeps its current value. A
            // null result leaves this object unchanged, and parse exceptions thrown inside
            // RAW_To_STR pass through.
            IRData.Header = irf.IRData.Header;
            IRData.Repeater = irf.IRData.Repeater;
            wFrqDiv = irf.wFrqDiv;
            return true;
        }
        public String GetCarrierFreq()
        {
            if (wFrqDiv != 0)
            {
                float ret = 0;
                // Example: a divider of 109 gives 4145.146 / 109, about 38.03.
                ret = 4145.146f / wFrqDiv;
                return ret.ToString();
            }
            else
            {
                return "";
            }
        }
        public int GetHeaderLength()
        {
            return this.IRData.Header.Length;
        }
        public int GetRepeaterLength()
        {
            return this.IRData.Repeater.Length; 
        }
        public int GetIRCodeLength()
        {
            return this.IRData.Header.Length + this.IRData.Repeater.Length;
        }
        private String ComputeIRCodeStr()
        {
            String str_IRCode = "";
            String header = "";
            String hL = "";
            String rL = "";
            String repeater = "";
            String str_repeats = MinRepeats.ToString("X").PadLeft(2, '0');
            String str_preamble = "00";
            String str_frqDiv = wFrqDiv.ToString("X").PadLeft(4, '0');
            String str_payload;

            header = IRData.Header;
            repeater = IRData.Repeater;
            // Example: header "0120", empty repeater, three repeats and divider 0x6D give the
            // payload "03" "00" "0004" "0000" "006D" "0120", which is 20 characters, so the result
            // is "0014" followed by it. Both parts empty give an empty string.
            hL = header.Length.ToString("X").PadLeft(4, '0');
            rL = repeater.Length.ToString("X").PadLeft(4, '0');

            if ((header != "") || (repeater != ""))
            {
                str_payload = str_repeats + str_preamble + hL + rL + str_frqDiv + header + repeater;
                str_IRCode = str_payload.Length.ToString("X").PadLeft(4, '0') + str_payload;
            }

            return str_IRCode;
        }
        private byte[] ComputeIRCodeHex()
        {
            List<byte> bytes = new List<byte>();
            byte[] header, repeater;
            Int32 HL, RL;
            byte repeats = (byte)MinRepeats;
            byte preamble = 0;

            // Lengths here are byte counts, half the character count. The two-byte prefix inserted
            // last counts every byte after it. Example: header "0120" alone gives ten payload
            // bytes, so the prefix is 10.
            HL = IRData.Header.Length / 2;
            RL = IRData.Repeater.Length / 2;
            header = new byte[HL];
            repeater = new byte[RL];
            Array.Copy(Helper.convert_ascii_hex_to_hex(IRData.Header), header, HL); //convert from hex, string pair into hex array
            Array.Copy(Helper.convert_ascii_hex_to_hex(IRData.Repeater), repeater, RL); //convert from hex, string pair into hex array

            if ((IRData.Header != "") || (IRData.Repeater != ""))
            {

                bytes.Add(repeats);
                bytes.Add(preamble);
                bytes.AddRange(BitConverter.GetBytes((UInt16)HL));
                bytes.AddRange(BitConverter.GetBytes((UInt16)RL));
                bytes.AddRange(BitConverter.GetBytes((UInt16)wFrqDiv));
                bytes.AddRange(header);
                bytes.AddRange(repeater);

                bytes.InsertRange(0, BitConverter.GetBytes((UInt16)bytes.Count));
            }
            return bytes.ToArray();
        }
    }
}

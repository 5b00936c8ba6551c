using System;
using System.Linq;

namespace HelperLibrary
{
    /// <summary>
    /// Frame layout is 0xF2, id, 0xF3, command bytes, 0xF4, data bytes, 0xF5, 0xF5, so a frame is
    /// always 6 bytes longer than command plus data.
    /// </summary>
    public class CFProtocol
    {
        /// <summary>
        /// Builds a CF protocol message from a command and data string.
        /// </summary>
        /// <param name="id">
        /// The id byte placed after the start marker.
        /// </param>
        /// <param name="Command">
        /// A string representing the command.
        /// </param>
        /// <param name="Data">
        /// A string representing the command data.
        /// </param>
        /// <returns>
        /// Returns the bytes of the framed message.
        /// </returns>
        /// 
        public static byte[] BuildCFMsg(byte id, String Command, String Data){
            byte[] CFCommand = Conversion.StrToByteArray(Command);
            byte[] CFData = Conversion.StrToByteArray(Data);
            // Six framing bytes; for command "AB" and data "12345" this gives 2 + 5 + 6 = 13
            // bytes.
            byte[] retMsg = new byte[CFCommand.Length + CFData.Length + 6];

            retMsg[0] = (byte)242;
            retMsg[1] = id;
            retMsg[2] = (byte)243;

            Array.Copy(CFCommand, 0, retMsg, 3, CFCommand.Length);

            // The command separator lands directly after the command bytes, so an empty command
            // puts it at index 3.
            retMsg[(3 + CFCommand.Length)] = (byte)244;

            Array.Copy(CFData, 0, retMsg, 4 + CFCommand.Length, CFData.Length);

            // Both terminator bytes sit at the end whatever the data length, including empty data.
            retMsg[(retMsg.Length - 2)] = (byte)245;
            retMsg[(retMsg.Length - 1)] = (byte)245;

            return retMsg;            
        }
    }
}

/*
 * Keeps a 4 MB byte image, filled with 0xFF at construction, that RulesProcessor writes and reads
 * by absolute address. blank_page is a 256-byte page of 0xFF.
 */
using System;

namespace QuameDex.SchProcessor
{
    public class row_buffer
    {
        public const uint TOTAL_PAGES = (1024 * 1024 * 4) / 256;
        public const uint TOTAL_BYTES = 1024 * 1024 * 4;	//4MB

        public byte[] app = new byte[TOTAL_BYTES];
        public byte[] blank_page = new byte[256];

        public row_buffer()
        {
            FillBytes(app, 0xFF, 0, TOTAL_BYTES - 1);
            FillBytes(blank_page, 0xFF, 0x00, 0xFF);
        }

        /// <summary>
        /// Buffer.BlockCopy throws ArgumentException when the address plus the count runs past 4
        /// MB, and the ushort count caps one copy at 65535 bytes.
        /// </summary>
        public void PutBytes(Array src, uint spiflash_addr, ushort numbytes)
        {
            Buffer.BlockCopy(src, 0, app, (int)spiflash_addr, numbytes);
        }

        public ushort GetBytes(byte[] dest, uint spiflash_addr, ushort numbytes)
        {
            Buffer.BlockCopy(app, (int)spiflash_addr, dest, 0, numbytes);
            return numbytes;
        }

        public void FillBytes(byte[] bytearray, byte value, uint first, uint last)
        {
            for (uint i = first; i <= last; i++)
            {
                bytearray[i] = value;
            }
        }
    }
}

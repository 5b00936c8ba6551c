/*
 * Models the whole 4 MiB flash image (16384 pages of 256 bytes) as one byte array indexed by
 * absolute flash address, filled with 0xFF like erased flash. PutBytes and GetBytes copy ranges in
 * and out with Buffer.BlockCopy, which throws if a range runs past either array.
 */
using System;

namespace IxdeNex
{
    public class row_buffer
    {
        public const uint TOTAL_PAGES = 0x00004000;
        public const uint TOTAL_BYTES = 0x00400000;

        public byte[] app = new byte[TOTAL_BYTES];
        public byte[] blank_page = new byte[0x100];

        public row_buffer()
        {
            FillBytes(app, 0xFF, 0, TOTAL_BYTES - 1);
            FillBytes(blank_page, 0xFF, 0, 255);
        }

        public void PutBytes(System.Array src, uint spiflash_addr, ushort numbytes )
        {
            //Copy one array to another array.
            Buffer.BlockCopy(src, 0, app, (int)spiflash_addr, numbytes);
        }
        public ushort GetBytes(byte[] dest, uint spiflash_addr, ushort numbytes)
        {
            //Copy one array to another array.
            Buffer.BlockCopy(app, (int)spiflash_addr, dest, 0, numbytes);
            return numbytes;
        }
        //Functions for filling area in buffer with certain value.
        public void FillBytes(byte[] bytearray, byte value, uint first, uint last)
        {
            // last is inclusive, so the constructor passes TOTAL_BYTES − 1 and 255.
            for (uint i = first; i <= last; i++)
            {
                bytearray[i] = value;
            }
        }
    }
}

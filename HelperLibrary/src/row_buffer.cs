using System;
using System.Linq;

namespace HelperLibrary
{
    /// <summary>
    /// Interface to a "row buffer" containing the degital "spi flash" image.  There is a total 
    /// of 8 MB (8388608 bytes), the memory image is from 0x000000 to 0x7FFFFF.  All unused memory
    /// should be filled with 0xFF.
    /// 
    /// There is a total of 32768 pages, each 256 bytes.
    /// </summary>
    public class row_buffer
    {
        /// <summary>
        /// 128 sectors, 32768 pages of 256 bytes, 8388608 bytes in all.
        /// </summary>
        public const uint TOTAL_SPIFLASH_SECTORS = 128;
        public const uint TOTAL_PAGES = 32768;
        public const uint TOTAL_BYTES = 8388608; 
        /// <summary>
        /// Current application we are working on
        /// </summary>
        public byte[] app = new byte[TOTAL_BYTES]; 
        // used to quickly fill a sector with 0xFF
        public byte[] blank_page = new byte[256];

        /// <summary>
        /// Starts with every byte of the image and the blank page at 0xFF, the erased state.
        /// </summary>
        public row_buffer()
        {
            // The range is inclusive, so TOTAL_BYTES - 1 covers every byte.
            FillBytes(app, 0xFF, 0x000000, TOTAL_BYTES - 1);
            // Inclusive 0x00..0xFF fills all 256 bytes of the page.
            FillBytes(blank_page, 0xFF, 0x00, 0xFF);
        }

        /// <summary>
        /// Writes a byte array the address in the row buffer.
        /// </summary>
        public void PutBytes(System.Array src, uint spiflash_addr, UInt16 numbytes)
        {            
            // The address must satisfy address + numbytes <= TOTAL_BYTES, otherwise Array.Copy
            // throws.
            Array.Copy(src, 0, app, (long)spiflash_addr, numbytes);
        }

        /// <summary>
        /// Reads bytes from the address in the row buffer into a byte array.
        /// </summary>
        public UInt16 GetBytes(byte[] dest, uint spiflash_addr, UInt16 numbytes)
        {
            // dest must hold at least numbytes bytes; the requested count is returned unchanged.
            Array.Copy(app, (long)spiflash_addr, dest, 0, numbytes);
            return numbytes;
        }

        /// <summary>
        /// Fills a range of a byte array with a given value
        /// </summary>
        /// <param name="bytearray">The byte array to have a range set</param>
        /// <param name="value">The value to set the range to</param>
        /// <param name="first">The first element of the range (inclusive)</param>
        /// <param name="last">The last element of the range (inclusive)</param>
        public void FillBytes(byte[] bytearray, byte value, uint first, uint last)
        {            
            // Both ends are included, so first == last sets exactly one byte.
            for (uint idx = first; idx <= last; idx++)
            {
                bytearray[idx] = value;
            }
        }
    }
}

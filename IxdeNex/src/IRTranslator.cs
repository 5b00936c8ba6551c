/*
 * Converts between the hex-text header and repeater of an IRFunction and Pronto-style raw text
 * made of space-separated four-digit hex words. STR_To_RAW merges equal-level entries into bursts
 * (ProcessIRBurst), checks that they alternate between level 01 and 00 (IsBurstListValid), and
 * scales each burst to a word using the divider (BurstList_To_RAW). RAW_To_STR checks the raw
 * length, reads the divider and pair counts, and scales each on/off word back into entries of at
 * most 0xFF ticks.
 */
using System;
using System.Collections.Generic;
using System.Runtime;

namespace IxdeNex
{
     public class IRTranslator
    {
        /// <summary>
        /// One run of a single level; duration is the sum of the merged entry durations and can
        /// exceed 0xFF.
        /// </summary>
        private class Burst
        {
            public Byte level;
            public int duration; 
            
            public Burst(Byte level, int duration)
            {
                this.level = level;
                this.duration = duration;
            }
            public Burst() { }
        }

        //Process RAW IR code and STR to Burst List
        private static bool IsBurstListValid(List<Burst> BurstList)
        {
            // Valid means an even number of bursts, with level 01 at even positions and 00 at odd
            // ones, so every mark is followed by a space; an empty list passes.
            if ((BurstList.Count % 2) != 0)
            {
                return false;
            }
            for (int i = 0; i < BurstList.Count; i++)
            {
                if ((i % 2) == 0)
                {
                    if (BurstList[i].level != 0x01)
                    {
                        return false;
                    }
                }
                else
                {
                    if (BurstList[i].level != 0x00)
                    {
                        return false;
                    }
                }
            }
            return true;
        }
        private static String BurstList_To_RAW(String wFrqDivStr, List<Burst> BurstList)
        {
            int frq = Int32.Parse(wFrqDivStr, System.Globalization.NumberStyles.HexNumber);
            // Each burst becomes its duration times 25 times 4.145146 / divider, truncated and
            // written as four hex digits plus a space. Example: duration 271 with divider 109
            // gives 6775 x 0.038029, about 257.6, which is written as "0101 ".
            double SINGLE_COUNT = (4.145146 / (double)frq);
            string icstring = "";
            foreach (Burst item in BurstList)
            {
                UInt32 iVal = (UInt32)((double)item.duration * 25 * SINGLE_COUNT);
                icstring += iVal.ToString("X").PadLeft(4, '0').PadRight(5, ' ');
            }
            return icstring;
        }
        private static List<Burst> ProcessIRBurst(String data)
        {
            // Merges consecutive entries of the same level into one burst by summing their
            // durations. Example: "0110" "01FF" "0020" give a level 01 burst of 271 and a level 00
            // burst of 32. pre_level starts at 0, so leading "00" entries are added to a
            // placeholder that is never listed and are dropped.
            Byte pre_level = 0;
            Byte u_level = 0;
            int u_duration ;
            String sampleStr = "";
            Burst burstUnit = new Burst();
            List<Burst> BurstList = new List<Burst>();
            // A length not divisible by four gives null, which STR_To_RAW treats as invalid; an
            // empty string gives an empty list.
            if ((data.Length % 4) != 0)
            {
                return null;
            }
            if (data.Length > 0)
            {
                do
                {

                    sampleStr = data.Substring(0, 4);
                    data = data.Remove(0, 4);
                    u_level = Byte.Parse(sampleStr.Substring(0, 2), System.Globalization.NumberStyles.HexNumber);
                    u_duration = Byte.Parse(sampleStr.Substring(2, 2), System.Globalization.NumberStyles.HexNumber);
                    if (u_level != pre_level)
                    {
                        burstUnit = new Burst(u_level, u_duration);
                        pre_level = u_level;
                        BurstList.Add(burstUnit);
                    }
                    else
                    {
                        burstUnit.duration += u_duration;
                    }

                } while (data.Length > 0);

            }
            return BurstList;
        }

        /// <summary>
        /// Convert from string IR code to String Representation of Pront RAW; 
        /// IRStr is Header "01-20FF-02FF-0050" and Repeater "01-10CF-02C0-004F";
        /// PRONTORAW format is 0000 F0D4 0008 0007 FFFF 30f8 F003 7733.. Without the space between the 4 hex number;
        /// Only one extra space is needed from STR to ensure the CF can send IR precisely;
        /// </summary>
        /// <param name="IRFunction"></param>
        /// <returns>PRONTORAW</returns>
        public static String STR_To_RAW(IRFunction IRFunction)
        {
            String fullstr = "";
            string hStr = "", rStr = "";

            String wFrqDivString = "";
            String hLenString = "";
            String rLenString = "";
            char[] extraSpace = { ' ' };
            hStr = IRFunction.IRData.Header;
            // The repeater is written MinRepeats times before conversion, so the raw form carries
            // every copy. Adjacent copies merge into one burst where the repeater ends and starts
            // on the same level.
            for (int i = 0; i < IRFunction.MinRepeats; i++)
            {
                rStr += IRFunction.IRData.Repeater;
            }
            List<Burst> hBurstList = ProcessIRBurst(hStr);
            List<Burst> rBurstList = ProcessIRBurst(rStr);
          
            if ((hBurstList != null) && (rBurstList != null) && IsBurstListValid(hBurstList) && IsBurstListValid(rBurstList))
            {
                String headerRAW = BurstList_To_RAW(IRFunction.wFrqDiv.ToString("X").PadLeft(4, '0'), hBurstList);//hStr is Header
                String repeaterRAW = BurstList_To_RAW(IRFunction.wFrqDiv.ToString("X").PadLeft(4, '0'), rBurstList);//rStr is Repeater

                // Each burst takes five characters, so ten characters make one on/off pair and the
                // counts are pairs. Example: four header bursts give 20 characters and a count of
                // 0002.
                hLenString = (headerRAW.Length / 10).ToString("X").PadLeft(4, '0').PadRight(5, ' ');
                rLenString = (repeaterRAW.Length / 10).ToString("X").PadLeft(4, '0').PadRight(5, ' ');
                wFrqDivString = IRFunction.wFrqDiv.ToString("X").PadLeft(4, '0').PadRight(5, ' ');

                fullstr = "0000".PadRight(5, ' ') //PRONTO RAW IR Code
                    + wFrqDivString 
                    + hLenString 
                    + rLenString 
                    + headerRAW 
                    + repeaterRAW;
                fullstr = fullstr.TrimEnd(extraSpace);//remove any extra & useless trailing space

                return fullstr;
            }
            
            return "";

        }
        /// <summary>
        /// Convert String representation of Pront RAW into IRCode. 
        /// IRStr is Header "01-20FF-02FF-0050" and Repeater "01-10CF-02C0-004F";
        /// PRONTORAW format is 0000 F0D4 0008 0007 FFFF 30f8 F003 7733.. Without the space between the 4 hex number;
        /// Only one extra space is needed from STR to ensure the CF can send IR precisely;
        /// </summary>
        /// <param name="ProntoRAW"></param>
        /// <returns>IRFunction</returns>
        public static IRFunction RAW_To_STR(String ProntoRAW)
        {
            int stringlen = ProntoRAW.Length;
            String wFrqDivString = "";
            String hLenString = "";
            String rLenString = "";
            IRFunction ir = new IRFunction();
            if (stringlen < 0x14) //at least one burst for both header and repeater
            {
                return null;
            }
            // Words are four characters separated by single spaces with no trailing space, so a
            // valid length leaves remainder 4 when divided by 5.
            if ((stringlen % 5) != 4)
            {
                return null;
            }
            //prefix "0000" not used
            wFrqDivString = ProntoRAW.Substring(5, 4);
            hLenString = ProntoRAW.Substring(10, 4);
            rLenString = ProntoRAW.Substring(15, 4);
            int headerStart, repeaterStart;
            // Non-hex text throws FormatException here, which this method does not catch.
            int hLenCount = Int32.Parse(hLenString, System.Globalization.NumberStyles.HexNumber);
            int rLenCount = Int32.Parse(rLenString, System.Globalization.NumberStyles.HexNumber);
            // The four leading words plus two words per pair must account for the whole string.
            // Example: one header pair and one repeater pair need (4 + 2 + 2) x 5 - 1 = 39
            // characters.
            if (stringlen != ((0x4 + hLenCount * 2 + rLenCount * 2) * 5 - 1))
            {
                return null;
            }

            // Header pairs start after the four leading words at character 20, ten characters per
            // pair; the repeater pairs follow directly.
            headerStart = 0x14;
            repeaterStart = headerStart + hLenCount * 2 * 5;
            // Ticks are word x (divider / 4.145146) / 25, truncated, the inverse of
            // BurstList_To_RAW. Example: word 0x0101 with divider 109 gives 257 x 26.296 / 25,
            // about 270.3, so 270 ticks.
            float SINGLE_TIME = Int32.Parse(wFrqDivString, System.Globalization.NumberStyles.HexNumber) / 4.145146f;
            int onVal;
            int offVal;
            int onTicks;
            int offTicks;
            String onStr = "";
            String offStr = "";
            for (int i = 0; i < hLenCount; i++)
            {
                onStr = ProntoRAW.Substring(headerStart + i * 10, 4);
                onVal = Int32.Parse(onStr, System.Globalization.NumberStyles.HexNumber);
                offStr = ProntoRAW.Substring(headerStart + i * 10 + 5, 4);
                offVal = Int32.Parse(offStr, System.Globalization.NumberStyles.HexNumber);
                onTicks = (int)(onVal * SINGLE_TIME / 25);
                offTicks = (int)(offVal * SINGLE_TIME / 25);
                //convert into IR String
                int fullChunks = onTicks / 255;
                int remainder = onTicks % 255;
                for (int index = 0; index < fullChunks; index++)
                {
                    ir.IRData.Header += "01";
                    ir.IRData.Header += "FF";
                }
                ir.IRData.Header += "01";
                ir.IRData.Header += remainder.ToString("X").PadLeft(2, '0');
                fullChunks = offTicks / 255;
                remainder = offTicks % 255;
                for (int index = 0; index < fullChunks; index++)
                {
                    ir.IRData.Header += "00";
                    ir.IRData.Header += "FF";
                }
                ir.IRData.Header += "00";
                ir.IRData.Header += remainder.ToString("X").PadLeft(2, '0');
            }

            // Same conversion for the repeater pairs. MinRepeats is left at its default, so a
            // repeater produced by STR_To_RAW comes back with all its repeated copies.
            for (int i = 0; i < rLenCount; i++)
            {
                onStr = ProntoRAW.Substring(repeaterStart + i * 10, 4);
                onVal = Int32.Parse(onStr, System.Globalization.NumberStyles.HexNumber);
                offStr = ProntoRAW.Substring(repeaterStart + i * 10 + 5, 4);
                offVal = Int32.Parse(offStr, System.Globalization.NumberStyles.HexNumber);
                onTicks = (int)(onVal * SINGLE_TIME / 25);
                offTicks = (int)(offVal * SINGLE_TIME / 25);
                //convert into IR String
                int fullChunks = onTicks / 255;
                int remainder = onTicks % 255;
                for (int index = 0; index < fullChunks; index++)
                {
                    ir.IRData.Repeater += "01";
                    ir.IRData.Repeater += "FF";
                }
                ir.IRData.Repeater += "01";
                ir.IRData.Repeater += remainder.ToString("X").PadLeft(2, '0');
                fullChunks = offTicks / 255;
                remainder = offTicks % 255;
                for (int index = 0; index < fullChunks; index++)
                {
                    ir.IRData.Repeater += "00";
                    ir.IRData.Repeater += "FF";
                }
                ir.IRData.Repeater += "00";
                ir.IRData.Repeater += remainder.ToString("X").PadLeft(2, '0');
            }
            ir.wFrqDiv = Int32.Parse(wFrqDivString, System.Globalization.NumberStyles.HexNumber);
            return ir;
        }
    }
}

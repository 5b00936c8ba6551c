/*
 * Turns a captured IR code in hex text, a four-digit frequency divider followed by four-character
 * entries of a two-digit level and a two-digit hex duration, into an IRFunction with a header and
 * a repeater. The public ProcessIR tries idle thresholds in turn. Each attempt cuts the entries
 * into bursts at long idle runs, groups bursts that match within a small duration tolerance, and
 * lets BuildIR assign each group to header or repeater by how often it occurs. An exception or an
 * unclassifiable grouping yields null and moves on to the next threshold.
 */
using System;
using System.Collections.Generic;

namespace IxdeNex
{
    public class IRAnalyzer
    {
        private const byte Variant = 3;

        /// <summary>
        /// Idle ("00" level) durations are summed per run, and a burst is closed when a non-idle
        /// entry follows a run longer than the threshold, so each burst carries the idle gap after
        /// it. Example: entries 0120 00F0 0020 0130 give a run of 0xF0 + 0x20 = 272; if that
        /// exceeds the threshold, "012000F00020" is emitted and the next burst starts at 0130. The
        /// last burst is emitted only when the code ends in an idle run above the threshold.
        /// </summary>
        private static List<String> SliceIR(String IRCode, MAX_OFF_TIME max_idle_time)
        {
            int beginSlice = 0;
            int idleTime = 0;
            List<String> IRBursts = new List<string>();
            //skip leading idle entries in the processed IR code
            while (IRCode != "")
            {
                // An all-idle code is emptied and the loop ends; a remainder shorter than two
                // characters makes Substring throw, which ProcessIR catches.
                String slavePreemble = IRCode.Substring(0, 2);
                String hPreemble = IRCode.Substring(2, 2);                
                if (slavePreemble != "00")
                {
                    break;
                }
                else
                {
                    IRCode = IRCode.Remove(0, 4);
                }
            }
            //out put slice for each IR group.
            int endOfCode = IRCode.Length / 4;
            for (int i = 0; i < endOfCode; i++)
            {
                String level = IRCode.Substring(i * 4, 2);
                String duration = IRCode.Substring(i * 4 + 2, 2);
                if (level == "00")
                {
                    idleTime += byte.Parse(duration, System.Globalization.NumberStyles.HexNumber);
                    if (idleTime > (int)max_idle_time && i == endOfCode - 1)
                    {

                        IRBursts.Add(IRCode.Substring(beginSlice * 4, ((i + 1) * 4) - (beginSlice * 4)));
                        break;
                    }
                    else
                    {
                        continue;
                    }
                }
                else
                {
                    if (idleTime > (int)max_idle_time)
                    {
                        // beginSlice is an entry index, hence the factors of four; the slice stops
                        // just before entry i, which then starts the next burst.
                        IRBursts.Add(IRCode.Substring(beginSlice * 4, (i * 4) - (beginSlice * 4)));
                        beginSlice = i;
                    }
                    idleTime = 0;
                }
            }
            return IRBursts;
        }

        private static String GetMostOccurance(List<String> IRGroup)
        {
            String Candid = "";
            String levelcandid;
            String durCandid = "";
            int max_cnt = 0;
            int comparecnt = 0;
            for (int i = 0; i < IRGroup[0].Length / 2; i++)
            {
                for (int level_index = 0; level_index < IRGroup.Count; level_index++)
                {
                    levelcandid = IRGroup[level_index].Substring(i * 2, 2);
                    for (int dur_index = 0; dur_index < IRGroup.Count; dur_index++)
                    {
                        if (IRGroup[dur_index].Substring(i * 2, 2) == levelcandid)
                        {
                            comparecnt++;
                        }
                    }
                    if (comparecnt > max_cnt)
                    {
                        max_cnt = comparecnt;
                        durCandid = levelcandid;
                    }
                }
                if (max_cnt > 1)
                {
                    Candid += durCandid;
                }
            }
            return Candid;
        }

        /// <summary>
        /// Convert list of list of IR Patterns into list of IR Patterns
        /// </summary>
        /// <param name="IRGroups">List of List of IRPattern</param>
        /// <returns>List of IRPattern</returns>
        private static List<IRPattern> convert(List<List<String>> IRGroups)
        {
            List<IRPattern> r = new List<IRPattern>();
            for (int i = 0; i < IRGroups.Count; i++)
            {
                List<String> irg = IRGroups[i];
                IRPattern p;
                p = new IRPattern();
                // The group's first burst, with its idle tail still attached, represents the
                // group; Cnt is how many bursts joined it.
                p.IR_STR = irg[0];
                p.Cnt = irg.Count;
                r.Add(p);
            }
            return r;
        }

        /// <summary>
        /// The first burst opens the first group. Each later burst, with trailing idle entries
        /// stripped, is compared with the stripped first member of each group in order. It joins
        /// the first match and otherwise opens a new group at the end. Groups therefore stay in
        /// order of first appearance, and the stored bursts keep their idle tails.
        /// </summary>
        private static List<IRPattern> GroupIR(List<String> IRBursts)
        {
            List<List<String>> IRGroups = new List<List<string>>();
            List<String> g = new List<string>();
            for (int i = 0; i < IRBursts.Count; i++)
            {
                String burst = IRBursts[i];
                if (i == 0)
                {
                    g = new List<string>();
                    g.Add(IRBursts[i]);
                    IRGroups.Add(g);
                }
                else
                {
                    burst = RemoveDummyString(burst);
                    for (int group_index = 0; group_index < IRGroups.Count; group_index++)
                    {
                        // Stripping both sides lets bursts that differ only in gap length group
                        // together; CompareLen runs first because CompareStr indexes s2 by s1's
                        // length.
                        String group_container = RemoveDummyString(IRGroups[group_index][0]);
                        if (CompareLen(burst, group_container)) //length comparison 
                        {
                            if (CompareStr(burst, group_container)) //actual data comparison 
                            {
                                IRGroups[group_index].Add(IRBursts[i]);
                                break;
                            }
                        }
                        if (group_index == IRGroups.Count - 1)
                        {
                            g = new List<string>();
                            g.Add(IRBursts[i]);
                            IRGroups.Add(g);
                            break;
                        }
                    }
                }
            }
            return convert(IRGroups);
        }

        /// <summary>
        /// The first four characters are the divider and the rest are the entries. Returns null
        /// when no burst is found or when any step throws, for example on input shorter than four
        /// characters or a non-hex duration.
        /// </summary>
        private static IRFunction ProcessIR(String IRCode, MAX_OFF_TIME time)
        {
            try 
            {
                List<String> IRBursts;
                List<IRPattern> IRGroups;
                String freqDiv = "";
                freqDiv = IRCode.Substring(0, 4);
                IRBursts = SliceIR(IRCode.Substring(4, IRCode.Length - 4), time);
                if (IRBursts.Count == 0)
                {
                    return null;
                }
                IRGroups = GroupIR(IRBursts);
                return BuildIR(freqDiv, IRGroups);
            }
            catch 
            {
                return null;
            }
        }

        /// <summary>
        /// Tests, in this order: every group seen once means header only; every group seen at least
        /// twice means repeater only; single groups all before repeated ones means header then
        /// repeater. Example: counts [1, 5] give a header from the first group and a repeater from
        /// the second, while [5, 1] fail all three tests and return null. The divider text is
        /// parsed as hex into wFrqDiv.
        /// </summary>
        private static IRFunction BuildIR(String wFrqDivStr, List<IRPattern> IRGroups)
        {
            if (IRGroups.Count > 0)
            {
                String str_header = "";
                String str_repeater = "";
                IRFunction IRFunc = new IRFunction();
                if (Is_Header_Only(IRGroups))
                {
                    //not repeater code, only header
                    foreach (IRPattern p in IRGroups)
                    {
                        str_header += p.IR_STR;
                    }
                    // The header-only result loses its trailing idle entries and ends instead with
                    // one idle entry of duration 0xFF.
                    str_header = RemoveDummyString(str_header);
                    str_header += "00FF";
                }
                else if (Is_Repeater_Only(IRGroups))
                {
                    //only repeater code, no header
                    foreach (IRPattern p in IRGroups)
                    {
                        str_repeater += p.IR_STR;
                    }
                }
                else if (Is_HeaderAndRepeater(IRGroups))
                {
                    //both header and repeater code
                    foreach (IRPattern p in IRGroups)
                    {
                        if (p.Cnt > 1)
                            str_repeater += p.IR_STR;
                        else
                            str_header += p.IR_STR;
                    }
                }
                else
                {
                    return null;
                }
                IRFunc.IRData.Header = str_header;
                IRFunc.IRData.Repeater = str_repeater;
                IRFunc.wFrqDiv = Int32.Parse(wFrqDivStr, System.Globalization.NumberStyles.HexNumber);
                return IRFunc;
            }
            else 
            {
                return null;
            }
        }
        /// <summary>
        /// Tries Normal, Short, VeryShort and then Long, each on the original string, and returns
        /// the first non-null result; the Long result is returned even when null.
        /// </summary>
        public static IRFunction ProcessIR(String IRCode)
        {
            try
            {
                IRFunction IRFunc;
                IRFunc = ProcessIR(IRCode, MAX_OFF_TIME.Normal);
                if (IRFunc != null)
                {
                    return IRFunc;
                }
                IRFunc = ProcessIR(IRCode, MAX_OFF_TIME.Short);
                if (IRFunc != null)
                {
                    return IRFunc;
                }
                IRFunc = ProcessIR(IRCode, MAX_OFF_TIME.VeryShort);
                if (IRFunc != null)
                {
                    return IRFunc;
                }
                IRFunc = ProcessIR(IRCode, MAX_OFF_TIME.Long);
                return IRFunc;
            }
            catch
            {
                return null;
            }
        }

        /// <summary>
        /// Every group holds at least one burst, so true means each occurred exactly once; an empty
        /// list also gives true, a case BuildIR excludes first.
        /// </summary>
        private static bool Is_Header_Only(List<IRPattern> IRGroup)
        {
            foreach (IRPattern p in IRGroup)
            {
                if (p.Cnt > 1)
                    return false;
            }
            return true;
        }

        private static bool Is_Repeater_Only(List<IRPattern> IRGroup)
        {
            foreach (IRPattern p in IRGroup)
            {
                if (p.Cnt < 2)
                    return false;
            }
            return true;
        }

        /// <summary>
        /// Fails as soon as a single-occurrence group follows a repeated one, so it holds when all
        /// count-1 groups come first; the all-single and all-repeated cases also pass but are
        /// caught earlier in BuildIR.
        /// </summary>
        private static bool Is_HeaderAndRepeater(List<IRPattern> IRGroup)
        {
            int count = 0;
            foreach (IRPattern p in IRGroup)
            {
                if (p.Cnt == 1)
                {
                    if (count > 0)
                    {
                        return false;
                    }
                }
                else if (p.Cnt > 1)
                {
                    count += 1;
                }
            }
            return true;
        }

        private static bool CompareLen(String s1, String s2)
        {
            if (s1.Length == s2.Length)
                return true;
            else
                return false;
        }
        /// <summary>
        /// Walks s1's length, so it relies on CompareLen having matched the lengths. Levels must
        /// match exactly and each pair of durations may differ by at most 3: 0x40 against 0x43
        /// passes, 0x40 against 0x44 fails.
        /// </summary>
        private static bool CompareStr(String s1, String s2)
        {
            for (int i = 0; i < s1.Length / 4; i++)
            {
                String level1 = s1.Substring(i * 4, 2);
                String level2 = s2.Substring(i * 4, 2);
                if (level1 == level2)
                {
                    Byte duration1 = byte.Parse(s1.Substring(i * 4 + 2, 2), System.Globalization.NumberStyles.HexNumber);
                    Byte duration2 = byte.Parse(s2.Substring(i * 4 + 2, 2), System.Globalization.NumberStyles.HexNumber);
                    if (Math.Abs(duration1 - duration2) > 3)
                        return false;
                }
                else
                {
                    return false;
                }
            }
            return true;
        }
        /// <summary>
        /// Cuts after the last entry whose level is not "00": "012000500030" becomes "0120". A
        /// string with no such entry, including an empty one, comes back unchanged.
        /// </summary>
        private static String RemoveDummyString(String s)
        {
            for (int i = s.Length / 4 - 1; i >= 0; i--)
            {
                if (s.Substring(i * 4, 2) != "00")
                {
                    return s.Substring(0, (i + 1) * 4);
                }
            }
            return s;
        }
    }
}

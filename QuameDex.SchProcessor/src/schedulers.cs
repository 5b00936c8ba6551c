/*
 * Converts schedule definitions to and from a framed binary image, checking their settings on the
 * way in. Scheduler holds one schedule as strings. It validates them through SetCommonSettings and
 * the type-specific setters, writes one record with ToSchedulerByte and fills itself back from a
 * record with FromSchedulerByte. SchedulerCollection lays out holiday macros, macros, direct
 * commands and schedules in consecutive address ranges. The To* action methods record each entry's
 * address under its name or command text, and ToSchedulersByte runs after them to put those
 * addresses into each schedule record. Reading runs the other way: the From* action methods map
 * addresses back to names before FromSchedulersByte resolves each record's index.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Text;

namespace QuameDex.SchProcessor
{
    /// <summary>
    /// Values are written into the TYPE field of the schedule header and cast straight back from it
    /// on read, so each number is part of the stored format.
    /// </summary>
    public enum SCHEDULER_TYPE
    {
        ONCE = 0x00,
        DAILY = 0x01,
        WEEKLY = 0x02,
        MONTHLY_BY_DAY = 0x03,
        MONTHLY_BY_DAY_OF_WEEK = 0x04,
        HOLIDAY = 0x05,
        // Macro kinds kept in the schedule tables' MacroType column: schedule macros are stored
        // as 1, holiday macros as HOLIDAY; IR and network macros are only told apart in dialogs.
        MACRO = 0x01,
        CFIR = 0x06,
        MACRO_NETWORK = 0x07
    }

    /// <summary>
    /// The value is written as the first byte after a record's length field and cast back on read,
    /// with no check that the byte is one of these members.
    /// </summary>
    public enum ACTION_TYPE
    {
        MACRO = 0x4d,// M
        DIRECT_CMD = 0x44,// D
    }

    /// <summary>
    /// Keeps one schedule as strings in the formats the setters accept: dates as dd/MM/yyyy, times
    /// as HH:mm:ss, counts as decimal text and selections as one character per position. The fields
    /// are public and can be set directly without the setters' checks; ToSchedulerByte parses them
    /// and throws on a format it can't read.
    /// </summary>
    public class Scheduler
    {
        #region Public Variables
        public ACTION_TYPE type;
        public string name = "";
        public string action_data = "";
        public SCHEDULER_TYPE COMMON_SCH_Type;
        public bool COMMON_SCH_Enable = true;
        public string COMMON_StartDate = "00/00/0000";
        public string COMMON_StartTime = "00:00:00";
        public bool COMMON_RecurInterval_enable;
        public string COMMON_RecurInterval = "00:00:00";
        public bool COMMON_RecurLimit_enable;
        public string COMMON_RecurLimit = "00:00:00";
        public bool COMMON_End_enable;
        public string COMMON_EndDate = "00/00/0000";
        public string COMMON_EndTime = "00:00:00";

        public string HOLIDAY_End = "00:00:00";

        public string DAILY_Interval = "0";

        public string WEEKLY_Interval = "0";
        /// <summary>
        /// One character per weekday. After FromSchedulerByte, character i is bit i of the stored
        /// byte, so a stored 0x05 reads back as "1010000".
        /// </summary>
        public string WEEKLY_Days = "0000000";

        /// <summary>
        /// Twelve month positions, read back from a UInt16 with character i as bit i, the same way
        /// as WEEKLY_Days.
        /// </summary>
        public string MONTHLY_BY_DAY_Months = "000000000000";
        /// <summary>
        /// Thirty-two day positions, read back from a UInt32 with character i as bit i.
        /// </summary>
        public string MONTHLY_BY_DAY_Days = "00000000000000000000000000000000";

        public string MONTHLY_BY_DAY_OF_WEEK_Months = "000000000000";
        /// <summary>
        /// Five positions, read back from one byte with character i as bit i.
        /// </summary>
        public string MONTHLY_BY_DAY_OF_WEEK_Nth = "00000";
        public string MONTHLY_BY_DAY_OF_WEEK_Days = "0000000";

        #endregion

        public Scheduler()
        {
        }

        /// <summary>
        /// Sets only the identity and action, and every schedule field keeps its default until
        /// SetCommonSettings and a type setter run. action_data holds the command text for
        /// DIRECT_CMD and the macro name for MACRO, because SchedulerCollection looks up both kinds
        /// in one table.
        /// </summary>
        public Scheduler(string name, ACTION_TYPE type, string action_data)
        {
            this.name = name;
            this.action_data = action_data;
            this.type = type;
        }

        /// <summary>
        /// Stores the type first, because each type setter compares against COMMON_SCH_Type and
        /// throws unless it matches. Each string gets an exact invariant-culture parse, and the
        /// method throws at the first bad one, with fields assigned before that point keeping their
        /// new values. The recur and end strings are checked even when their flags are false.
        /// Callers must still pass parseable values, and "00/00/0000" fails the dd/MM/yyyy check.
        /// </summary>
        public void SetCommonSettings(SCHEDULER_TYPE Sch_type, bool Sch_enabled,
            string StartDate, string StartTime,
            bool recurInterval_enable, string recurInterval,
            bool recurLimit_enable, string recurLimit,
            bool end_enable, string endDate, string endTime)
        {
            DateTime result;

            this.COMMON_SCH_Type = Sch_type;
            this.COMMON_SCH_Enable = Sch_enabled;

            //valid StartDate string check
            if (DateTime.TryParseExact(StartDate, "dd/MM/yyyy", CultureInfo.InvariantCulture,
                                       DateTimeStyles.None, out result))
            {
            }
            else
            {
                throw new ArgumentException("Wrong Start Date Format. It must be in dd/MM/yyyy");
            }

            //valid StartTime string check
            if (DateTime.TryParseExact(StartTime, "HH:mm:ss", CultureInfo.InvariantCulture,
                                       DateTimeStyles.None, out result))
            {
            }
            else
            {
                throw new ArgumentException("Wrong Start Time Format. It must be in HH:mm:ss.");
            }

            //assign fields
            this.COMMON_StartDate = StartDate;
            this.COMMON_StartTime = StartTime;

            // Valid RecurInterval
            if (DateTime.TryParseExact(recurInterval, "HH:mm:ss", CultureInfo.InvariantCulture,
                                       DateTimeStyles.None, out result))
            {
            }
            else
            {
                throw new ArgumentException("Wrong RepeatIntervalTime Time Format. It must be in HH:mm:ss.");
            }

            // HH:mm:ss limits the interval entered here to at most 23:59:59, so through this
            // setter a repeat interval is always under one day.
            this.COMMON_RecurInterval_enable = recurInterval_enable;

            this.COMMON_RecurInterval = recurInterval;

            // Valid RecurIntervalStopon
            if (DateTime.TryParseExact(recurLimit, "HH:mm:ss", CultureInfo.InvariantCulture,
                                       DateTimeStyles.None, out result))
            {
            }
            else
            {
                throw new ArgumentException("Wrong RepeatStopTime Time Format. It must be in HH:mm:ss.");
            }

            // The limit is a clock time of day, not a duration; ToSchedulerByte turns it into
            // seconds after the start time.
            this.COMMON_RecurLimit_enable = recurLimit_enable;
            this.COMMON_RecurLimit = recurLimit;

            //valid EndDate string check
            if (DateTime.TryParseExact(endDate, "dd/MM/yyyy", CultureInfo.InvariantCulture,
                                       DateTimeStyles.None, out result))
            {
            }
            else
            {
                throw new ArgumentException("Wrong Expiry Date Format. It must be in dd/mm/yyyy.");

            }

            //valid EndTime string check

            if (DateTime.TryParseExact(endTime, "HH:mm:ss", CultureInfo.InvariantCulture,
                                       DateTimeStyles.None, out result))
            {
            }
            else
            {
                throw new ArgumentException("Wrong Expiry Time Format. It must be in hh:mm:ss.");
            }

            //assign fields
            this.COMMON_End_enable = end_enable;
            this.COMMON_EndDate = endDate;
            this.COMMON_EndTime = endTime;

            return;
        }

        #region Scheduler Setting Layer
        /// <summary>
        /// Requires COMMON_SCH_Type to be DAILY already, so SetCommonSettings must run first. The
        /// interval is a day count stored as text. ToSchedulerByte parses it as UInt32, so a
        /// negative value passes int.TryParse here but makes that parse throw on write.
        /// </summary>
        public void SetDailySettings(string interval)
        {
            int val;
            if (this.COMMON_SCH_Type != SCHEDULER_TYPE.DAILY)
            {
                throw new ArgumentException("<COMMON_SCH_Type> must set to DAILY to call this function");
            }
            if (int.TryParse(interval, out val))
            {
            }
            else
            {
                throw new ArgumentException("Wrong <interval> Format. It must be an integer in string representation");
            }
            this.DAILY_Interval = interval;
            return;
        }

        /// <summary>
        /// Only the length of days is checked here; the characters go to Helper.CFSCH_str_2_bit
        /// when the record is written. The interval is parsed as UInt16 on write, so a value above
        /// 65535 passes here and throws there.
        /// </summary>
        public void SetWeeklySettings(string interval, string days)
        {
            int val;
            if (this.COMMON_SCH_Type != SCHEDULER_TYPE.WEEKLY)
            {
                throw new ArgumentException("<COMMON_SCH_Type> must set to WEEKLY to call this function");
            }
            if (int.TryParse(interval, out val))
            {
            }
            else
            {
                throw new ArgumentException("Wrong <interval> Format. It must be an integer in string representation");
            }
            if (days.Length != 7)
            {
                throw new ArgumentException("<days> must be 7 bytes");
            }

            this.WEEKLY_Interval = interval;
            this.WEEKLY_Days = days;
        }
        /// <summary>
        /// Checks lengths only: 32 day positions and 12 month positions, written later as a UInt32
        /// and a UInt16.
        /// </summary>
        public void SetMonthlySettings_ByDay(string days, string months)
        {
            if (this.COMMON_SCH_Type != SCHEDULER_TYPE.MONTHLY_BY_DAY)
            {
                throw new ArgumentException("<COMMON_SCH_Type> must set to MONTHLY_BY_DAY to call this function");
            }
            if (days.Length != 32)
            {
                throw new ArgumentException("<days> must be 32 bytes");
            }
            if (months.Length != 12)
            {
                throw new ArgumentException("<months> must be 12 bytes");
            }
            this.MONTHLY_BY_DAY_Days = days;
            this.MONTHLY_BY_DAY_Months = months;
        }
        /// <summary>
        /// All three selections are checked by length only: 5 nth positions, 7 weekdays and 12
        /// months, written as one byte, one byte and a UInt16.
        /// </summary>
        public void SetMonthlySettings_ByDayOfWeek(string days, string months, string nth)
        {
            if (this.COMMON_SCH_Type != SCHEDULER_TYPE.MONTHLY_BY_DAY_OF_WEEK)
            {
                throw new ArgumentException("<COMMON_SCH_Type> must set to MONTHLY_BY_DAY_OF_WEEK to call this function");
            }
            if (nth.Length != 5)
            {
                throw new ArgumentException("<nth> must be 5 bytes");
            }
            if (days.Length != 7)
            {
                throw new ArgumentException("<days> must be 7 bytes");
            }
            if (months.Length != 12)
            {
                throw new ArgumentException("<months> must be 12 bytes");
            }

            this.MONTHLY_BY_DAY_OF_WEEK_Days = days;
            this.MONTHLY_BY_DAY_OF_WEEK_Months = months;
            this.MONTHLY_BY_DAY_OF_WEEK_Nth = nth;
        }
        /// <summary>
        /// Unlike the other setters it does not check COMMON_SCH_Type. HOLIDAY_End only reaches the
        /// record when the type is HOLIDAY.
        /// </summary>
        public void SetHolidaySettings(string end)
        {
            DateTime result;

            if (DateTime.TryParseExact(end, "HH:mm:ss", CultureInfo.InvariantCulture,
                                       DateTimeStyles.None, out result))
            {
            }
            else
            {
                throw new ArgumentException("Wrong <end> Time Format. It must be in hh:mm:ss.");
            }

            this.HOLIDAY_End = end;
        }
        #endregion

        #region Update Binary Data
        /// <summary>
        /// Builds one framed record: 0x7b, a UInt16 length, the header fields, the name bytes, then
        /// 0x7d. Each known type adds exactly 7 type-specific bytes, so with the 4-byte index
        /// ToSchedulersByte passes, the header part is 34 bytes. Those are 1 action type byte, 4
        /// index bytes, 2 header bytes, five UInt32 values and the 7 extra bytes. Multi-byte values
        /// come from BitConverter, so their byte order follows the host.
        /// </summary>
        public byte[] ToSchedulerByte(byte[] macro_index, bool week_start_on_mon)
        {
            ArrayList list = new ArrayList();

            // Encoding.ASCII turns each non-ASCII character into '?', so such a name reads back
            // changed.
            byte[] name_bytes = Encoding.ASCII.GetBytes(name);
            byte[] name_length_bytes = BitConverter.GetBytes((UInt16)name_bytes.Length);
            ArrayList header_data = new ArrayList();


            //Setup the scheduler header with local variables
            SCH_HEADER header = new SCH_HEADER();
            // ENABLE, TYPE and NAME_LENGTH are all set before header.data is read below to supply
            // the two header bytes.
            header.ENABLE = (UInt16)(this.COMMON_SCH_Enable ? 1 : 0);
            header.TYPE = (UInt16)this.COMMON_SCH_Type;
            header.NAME_LENGTH = (UInt16)name_bytes.Length;

            //Parse the common scheduler settings with local variables
            DateTime starting_datetime = DateTime.ParseExact(COMMON_StartDate + " 00:00:00", "dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture);
            // starting_date is the Helper timestamp of midnight on the start date, and
            // starting_time_secs is the timestamp of the start date plus the start time.
            // ParseExact throws if COMMON_StartDate still holds "00/00/0000".
            UInt32 starting_date = Helper.DateTime2Time_T(starting_datetime);
            DateTime starting_time = DateTime.ParseExact(COMMON_StartDate + " " + COMMON_StartTime, "dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture);
            UInt32 starting_time_secs = Helper.DateTime2Time_T(starting_time);

            // Zero stands for no repeat. FromSchedulerByte reads a stored 0 as disabled, so an
            // enabled "00:00:00" interval comes back disabled.
            UInt32 interval = 0;
            if (COMMON_RecurInterval_enable)
            {
                TimeSpan interval_time = TimeSpan.Parse(COMMON_RecurInterval);
                interval = (UInt32)interval_time.TotalSeconds;
            }

            UInt32 recur_limit_secs = 0;
            if (COMMON_RecurLimit_enable)
            {
                DateTime recur_interval_stopon_datetime = starting_datetime.Add(TimeSpan.Parse(COMMON_RecurLimit));
                recur_limit_secs = Helper.DateTime2Time_T(recur_interval_stopon_datetime);
                // The limit is a time of day on the start date. If it falls after the start, the
                // stored value is the seconds between them: start 08:00:00 and limit 17:00:00 give
                // 32400. Otherwise it is taken as that time on the next day.
                if (recur_limit_secs > starting_time_secs) // PM
                {
                    recur_limit_secs -= starting_time_secs;
                }
                else // AM
                {
                    // Treats the Helper values as seconds. Start 22:00:00 with limit 02:00:00
                    // gives starting_date + 86400 + 7200 - (starting_date + 79200) = 14400. A
                    // limit equal to the start also lands here and gives 86400.
                    recur_limit_secs = starting_date + 86400 + (UInt32)TimeSpan.Parse(COMMON_RecurLimit).TotalSeconds - starting_time_secs;
                }
            }

            // The expiry is parsed only when it is enabled, as a read-back scheduler without one
            // holds the placeholder "00/00/0000". Disabled, the written value is 0, which
            // FromSchedulerByte reads as "no expiry".
            UInt32 expire_datetime_secs = 0;
            if (COMMON_End_enable)
            {
                expire_datetime_secs = Helper.DateTime2Time_T(DateTime.ParseExact(COMMON_EndDate + " " + COMMON_EndTime, "dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture));
            }
            /*BYTE	            Type
			 * BYTE[4]		    Index of Macro
			 * UINT16			Sch_Header Bit field
			 * UINT32		    start_date
			 * UINT32		    start time
			 * UINT32		    time between each event repetition
			 * UINT32		    end date
			 * UINT32		    expire time
			 */
            header_data.Add((byte)this.type);
            header_data.AddRange(macro_index);
            header_data.AddRange(BitConverter.GetBytes(header.data));
            header_data.AddRange(BitConverter.GetBytes(starting_date));
            header_data.AddRange(BitConverter.GetBytes(starting_time_secs));
            header_data.AddRange(BitConverter.GetBytes(interval));
            header_data.AddRange(BitConverter.GetBytes(recur_limit_secs));
            header_data.AddRange(BitConverter.GetBytes(expire_datetime_secs));
            // Each case adds the same 7 bytes, so records of every known type share one header
            // size; the default case adds none.
            switch (this.COMMON_SCH_Type) // + Actions specific parameter
            {
                case SCHEDULER_TYPE.ONCE:
                    // ONCE has no extra parameters, only the 7 bytes of padding.
                    header_data.AddRange(new byte[7]);
                    break;
                case SCHEDULER_TYPE.DAILY: // + 4
                    {
                        UInt32 daily_interval = 0;
                        // Days become seconds: an interval of 2 is stored as 172800, and
                        // FromSchedulerByte divides by 86400 to get 2 back.
                        daily_interval = UInt32.Parse(DAILY_Interval) * 24 * 3600;
                        header_data.AddRange(BitConverter.GetBytes(daily_interval));
                        header_data.AddRange(new byte[3]);
                        break;
                    }
                case SCHEDULER_TYPE.WEEKLY:
                    // nearest_week is midnight of the first day of the week around the start date.
                    // DayOfWeek runs from Sunday = 0 to Saturday = 6, so with Monday weeks a
                    // Wednesday start gives offset 1 - 3 = -2, the Monday before.
                    UInt32 nearest_week = 0;
                    UInt16 interval_in_weeks = 0;
                    if (week_start_on_mon)
                    {
                        // A Sunday start gives offset +1 here, so the result is the following
                        // Monday, one day after the start date.
                        int offset = 1 - (int)starting_datetime.DayOfWeek;
                        DateTime nearest_week_datetime = starting_datetime.AddDays(offset);
                        nearest_week = Helper.DateTime2Time_T(nearest_week_datetime);
                    }
                    else // if sch start on sun
                    {
                        // With Sunday weeks the offset is never positive, so the result is the
                        // start date itself or the Sunday before it.
                        int offset = 0 - (int)starting_datetime.DayOfWeek;
                        DateTime nearest_week_datetime = starting_datetime.AddDays(offset);
                        nearest_week = Helper.DateTime2Time_T(nearest_week_datetime);
                    }
                    interval_in_weeks = UInt16.Parse(WEEKLY_Interval);
                    byte day_of_weeks = (byte)Helper.CFSCH_str_2_bit(WEEKLY_Days);
                    // Seven bytes in all: a UInt32 week start, a UInt16 interval in weeks and one
                    // byte of weekday bits.
                    header_data.AddRange(BitConverter.GetBytes(nearest_week));
                    header_data.AddRange(BitConverter.GetBytes(interval_in_weeks));
                    header_data.Add(day_of_weeks);
                    break;
                case SCHEDULER_TYPE.MONTHLY_BY_DAY:
                    {
                        // The 32 day positions fill a UInt32 and the 12 months fill a UInt16; one
                        // pad byte completes the 7.
                        UInt32 days = Helper.CFSCH_str_2_bit(MONTHLY_BY_DAY_Days);
                        UInt16 months = (UInt16)Helper.CFSCH_str_2_bit(MONTHLY_BY_DAY_Months);
                        header_data.AddRange(BitConverter.GetBytes(days));
                        header_data.AddRange(BitConverter.GetBytes(months));
                        header_data.AddRange(new byte[1]);
                    }
                    break;
                case SCHEDULER_TYPE.MONTHLY_BY_DAY_OF_WEEK:
                    {
                        // The casts keep only the low 16 and 8 bits of each Helper result. UInt16,
                        // two bytes and three pad bytes make the 7.
                        UInt16 months = (UInt16)Helper.CFSCH_str_2_bit(MONTHLY_BY_DAY_OF_WEEK_Months);
                        byte nth = (byte)Helper.CFSCH_str_2_bit(MONTHLY_BY_DAY_OF_WEEK_Nth);
                        byte days = (byte)Helper.CFSCH_str_2_bit(MONTHLY_BY_DAY_OF_WEEK_Days);
                        header_data.AddRange(BitConverter.GetBytes(months));
                        header_data.Add(nth);
                        header_data.Add(days);
                        header_data.AddRange(new byte[3]);
                    }
                    break;
                case SCHEDULER_TYPE.HOLIDAY: // + 4
                    {
                        UInt32 holiday_end = 0;
                        // The end time is stored as seconds since midnight, so 18:30:00 becomes
                        // 66600.
                        holiday_end = (UInt32)TimeSpan.Parse(HOLIDAY_End).TotalSeconds;
                        header_data.AddRange(BitConverter.GetBytes(holiday_end));
                        header_data.AddRange(new byte[3]);
                    }
                    break;
                default:
                    break;
            }
            //Start inserting scheduler data to collection
            list.Add((byte)0x7b);
            // The length counts header_data and the name but not the framing bytes or the length
            // itself, so a 34-byte header with a 5-character name gives 39.
            list.AddRange(BitConverter.GetBytes((UInt16)(header_data.Count + name_bytes.Length)));
            list.AddRange(header_data);
            list.AddRange(name_bytes);
            list.Add((byte)0x7d);

            return list.ToArray(typeof(byte)) as byte[];
        }

        /// <summary>
        /// Fills this instance from one record written by ToSchedulerByte and returns the 4-byte
        /// action address found in it. action_data is left for the caller to resolve. It throws if
        /// the record does not start with 0x7b and end with 0x7d. The start date and time are read
        /// at offsets 10 and 14, which match the written layout: 0x7b, two length bytes, the type
        /// byte, four index bytes and two header bytes come first.
        /// </summary>
        public UInt32 FromSchedulerByte(byte[] bytes)
        {
            UInt32 action_address_index = 0;
            if (bytes[0] != 0x7b || bytes[bytes.Length - 1] != 0x7d)
            {
                throw new ArgumentException("Error : SCH identifier not found!");
            }
            else
            {
                UInt16 size = BitConverter.ToUInt16(bytes, CFSCHBuilder.CFSCH_INDEX_LENGTH_SCH);
                type = (ACTION_TYPE)bytes[CFSCHBuilder.CFSCH_INDEX_ACTION_TYPE];
                action_address_index = BitConverter.ToUInt32(bytes, CFSCHBuilder.CFSCH_INDEX_MACRO_ADDR);

                byte[] name_bytes;
                UInt16 NAME_LENGTH;
                SCH_HEADER header = new SCH_HEADER();
                header.data = BitConverter.ToUInt16(bytes, CFSCHBuilder.CFSCH_INDEX_SCH_HEADER);

                // Any ENABLE value other than 1 reads as disabled.
                this.COMMON_SCH_Enable = (header.ENABLE == 1 ? true : false);
                this.COMMON_SCH_Type = (SCHEDULER_TYPE)header.TYPE;
                NAME_LENGTH = header.NAME_LENGTH;
                name_bytes = new byte[NAME_LENGTH];

                // CFSCH_DISPATCHTIME
                DateTime starting_datetime = Helper.Time_T2DateTime(BitConverter.ToUInt32(bytes, 10));
                // Formatting with the invariant culture gives back the same dd/MM/yyyy and
                // HH:mm:ss forms that SetCommonSettings accepts.
                this.COMMON_StartDate = starting_datetime.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture);

                // CFSCH_STARTTIME
                DateTime starting_time = Helper.Time_T2DateTime(BitConverter.ToUInt32(bytes, 14));
                this.COMMON_StartTime = starting_time.ToString("HH:mm:ss", CultureInfo.InvariantCulture);

                // UINT32 between event repetition
                if (BitConverter.ToUInt32(bytes, CFSCHBuilder.CFSCH_INDEX_RECURINTERVAL) == 0)
                {
                    // A stored 0 means the repeat is off, matching the 0 that ToSchedulerByte
                    // writes when it is disabled.
                    this.COMMON_RecurInterval_enable = false;
                    this.COMMON_RecurInterval = "00:00:00";
                }
                else
                {
                    this.COMMON_RecurInterval_enable = true;
                    TimeSpan ts = new TimeSpan(0, 0, (int)BitConverter.ToUInt32(bytes, CFSCHBuilder.CFSCH_INDEX_RECURINTERVAL));
                    // Only Hours, Minutes and Seconds go into the string, so whole days are
                    // dropped: 90000 seconds reads as "01:00:00".
                    this.COMMON_RecurInterval = ts.Hours.ToString().PadLeft(2, '0') + ":" + ts.Minutes.ToString().PadLeft(2, '0') + ":" + ts.Seconds.ToString().PadLeft(2, '0');
                }

                if (BitConverter.ToUInt32(bytes, CFSCHBuilder.CFSCH_INDEX_RECURLIMIT) == 0)
                {
                    this.COMMON_RecurLimit_enable = false;
                    this.COMMON_RecurLimit = "00:00:00";
                }
                else //CFSCH_RECURINTERVALSTOPON
                {
                    this.COMMON_RecurLimit_enable = true;
                    TimeSpan ts = new TimeSpan(0, 0, (int)BitConverter.ToUInt32(bytes, CFSCHBuilder.CFSCH_INDEX_RECURLIMIT));
                    // The stored value is seconds after the start, so adding it to the start date
                    // and time gives the clock time back. 08:00:00 plus 32400 is 17:00:00, and
                    // 22:00:00 plus 14400 is 02:00:00 on the next day, shown as 02:00:00.
                    DateTime recurintervalstopon_datetime = starting_time.AddSeconds(ts.TotalSeconds);
                    this.COMMON_RecurLimit = recurintervalstopon_datetime.ToString("HH:mm:ss", CultureInfo.InvariantCulture);
                }
                // UINT32 expire_datetime
                if (BitConverter.ToUInt32(bytes, CFSCHBuilder.CFSCH_INDEX_ENDDATE) == 0)
                {
                    this.COMMON_End_enable = false;
                    this.COMMON_EndDate = "00/00/0000";
                    this.COMMON_EndTime = "00:00:00";
                }
                else
                {
                    this.COMMON_End_enable = true;
                    DateTime expire_datetime = Helper.Time_T2DateTime(BitConverter.ToUInt32(bytes, CFSCHBuilder.CFSCH_INDEX_ENDDATE));
                    this.COMMON_EndDate = expire_datetime.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture);
                    this.COMMON_EndTime = expire_datetime.ToString("HH:mm:ss", CultureInfo.InvariantCulture);
                }

                switch (this.COMMON_SCH_Type)
                {
                    case SCHEDULER_TYPE.DAILY: // + 4 bytes
                        // Integer division turns seconds back into days, so 172800 gives 2.
                        this.DAILY_Interval = (BitConverter.ToInt32(bytes, CFSCHBuilder.CFSCH_INDEX_DAILY_INTERVAL) / 86400).ToString();
                        break;
                    case SCHEDULER_TYPE.WEEKLY:
                        this.WEEKLY_Interval = BitConverter.ToUInt16(bytes, CFSCHBuilder.CFSCH_INDEX_WEEKLY_INTERVAL).ToString();

                        // Convert.ToString with base 2 puts the highest bit first. Padding to 7
                        // and reversing puts bit 0 at index 0.
                        this.WEEKLY_Days = Convert.ToString(bytes[CFSCHBuilder.CFSCH_INDEX_WEEKLY_DAYS], 2).PadLeft(7, '0');
                        char[] days_reverse = this.WEEKLY_Days.ToCharArray();
                        Array.Reverse(days_reverse);
                        this.WEEKLY_Days = new string(days_reverse);

                        break;
                    case SCHEDULER_TYPE.MONTHLY_BY_DAY:
                        // The same reversal is applied to the 32 day bits and the 12 month bits,
                        // and mb_days_reverse is reused for the months.
                        UInt32 mb_days = BitConverter.ToUInt32(bytes, CFSCHBuilder.CFSCH_INDEX_MONTHLY_BY_DAY_DAYS);
                        UInt16 mb_months = BitConverter.ToUInt16(bytes, CFSCHBuilder.CFSCH_INDEX_MONTHLY_BY_DAY_MONTHS);

                        this.MONTHLY_BY_DAY_Days = Convert.ToString(mb_days, 2).PadLeft(32, '0');
                        char[] mb_days_reverse;
                        mb_days_reverse = this.MONTHLY_BY_DAY_Days.ToCharArray();
                        Array.Reverse(mb_days_reverse);
                        this.MONTHLY_BY_DAY_Days = new string(mb_days_reverse);

                        this.MONTHLY_BY_DAY_Months = Convert.ToString(mb_months, 2).PadLeft(12, '0');
                        mb_days_reverse = this.MONTHLY_BY_DAY_Months.ToCharArray();
                        Array.Reverse(mb_days_reverse);
                        this.MONTHLY_BY_DAY_Months = new string(mb_days_reverse);

                        break;
                    case SCHEDULER_TYPE.MONTHLY_BY_DAY_OF_WEEK:

                        // Months, nth and weekdays each go through the same pad-and-reverse,
                        // reusing one char array.
                        this.MONTHLY_BY_DAY_OF_WEEK_Months = Convert.ToString(BitConverter.ToUInt16(bytes, CFSCHBuilder.CFSCH_INDEX_MONTHLY_BY_DAY_OF_WEEK_MONTHS), 2).PadLeft(12, '0');
                        char[] reversed = this.MONTHLY_BY_DAY_OF_WEEK_Months.ToCharArray();
                        Array.Reverse(reversed);
                        this.MONTHLY_BY_DAY_OF_WEEK_Months = new string(reversed);

                        this.MONTHLY_BY_DAY_OF_WEEK_Nth = Convert.ToString(bytes[CFSCHBuilder.CFSCH_INDEX_MONTHLY_BY_DAY_OF_WEEK_NTH], 2).PadLeft(5, '0');
                        reversed = this.MONTHLY_BY_DAY_OF_WEEK_Nth.ToCharArray();
                        Array.Reverse(reversed);
                        this.MONTHLY_BY_DAY_OF_WEEK_Nth = new string(reversed);

                        this.MONTHLY_BY_DAY_OF_WEEK_Days = Convert.ToString(bytes[CFSCHBuilder.CFSCH_INDEX_MONTHLY_BY_DAY_OF_WEEK_DAYS], 2).PadLeft(7, '0');
                        reversed = this.MONTHLY_BY_DAY_OF_WEEK_Days.ToCharArray();
                        Array.Reverse(reversed);
                        this.MONTHLY_BY_DAY_OF_WEEK_Days = new string(reversed);

                        break;
                    case SCHEDULER_TYPE.HOLIDAY: // + 4 bytes
                        {
                            if (BitConverter.ToUInt32(bytes, CFSCHBuilder.CFSCH_INDEX_HOLIDAY_END) == 0)
                            {
                                this.HOLIDAY_End = "00:00:00";
                            }
                            else
                            {
                                TimeSpan ts = new TimeSpan(0, 0, (int)BitConverter.ToUInt32(bytes, CFSCHBuilder.CFSCH_INDEX_HOLIDAY_END));
                                this.HOLIDAY_End = ts.Hours.ToString().PadLeft(2, '0') + ":" + ts.Minutes.ToString().PadLeft(2, '0') + ":" + ts.Seconds.ToString().PadLeft(2, '0');
                            }
                        }
                        break;

                    default:
                        break;
                }
                // The name starts at CFSCH_INDEX_SCH_NAME, and its length comes from the header
                // bits, not from the record's UInt16 size.
                Array.Copy(bytes, CFSCHBuilder.CFSCH_INDEX_SCH_NAME, name_bytes, 0, NAME_LENGTH);
                name = Encoding.ASCII.GetString(name_bytes);

                return action_address_index;
            }
        }

        #endregion
    }

    /// <summary>
    /// The To* action methods add to macro_index_bank and the From* action methods add to
    /// action_data_bank. Neither table is cleared in this class, so repeating a pass on the same
    /// instance meets keys already present.
    /// </summary>
    public class SchedulerCollection
    {
        #region public variables
        /// <summary>
        /// Counts distinct direct command entries. ToDirectCmdsByte recounts it, and
        /// FromDirectCmdsByte sets it from the entries it reads.
        /// </summary>
        private int direct_cmds_count = 0;
        /// <summary>
        /// Written as the first byte of the schedule block and passed to every schedule for weekly
        /// alignment.
        /// </summary>
        public bool week_start_on_Monday = false;
        public List<SchHolidayMacro> holiday_macros = new List<SchHolidayMacro>();
        public List<SchMacro> macros = new List<SchMacro>();
        public List<Scheduler> schedulers = new List<Scheduler>();
        #endregion
        #region private variables
        /// <summary>
        /// Maps a macro name or a direct command string to its byte address in the image, for
        /// writing. Dictionary.Add throws on a duplicate key. That happens with two actions of the
        /// same name or a second To* pass on the same instance; identical direct command strings
        /// share one entry.
        /// </summary>
        private Dictionary<string, UInt32> macro_index_bank = new Dictionary<string, UInt32>();
        /// <summary>
        /// The reverse of macro_index_bank, used for reading: it maps an entry address to a macro
        /// name or command text. The From* action methods fill it, FromSchedulersByte reads it, and
        /// Add throws if two entries report the same address.
        /// </summary>
        private Dictionary<UInt32, string> action_data_bank = new Dictionary<UInt32, string>();
        #endregion
        public SchedulerCollection(bool week_start_on_Monday)
        {
            this.week_start_on_Monday = week_start_on_Monday;
        }

        public SchedulerCollection()
        {

        }

        public int Direct_cmd_count
        {
            get
            {
                return direct_cmds_count;
            }
        }

        /// <summary>
        /// Entries are laid out back to back, and each address is start_address plus the bytes
        /// already emitted. Start 100 with entries of 20 and 30 bytes gives addresses 100 and 120
        /// and next_available_address 150. An empty list returns no bytes and leaves
        /// next_available_address equal to start_address.
        /// </summary>
        public byte[] ToHolidayActionsByte(UInt32 start_address, out UInt32 next_available_address)
        {
            UInt32 entry_address = 0;
            ArrayList macros_data = new ArrayList();
            for (int i = 0; i < this.holiday_macros.Count; i++)
            {
                entry_address = start_address + (UInt32)(macros_data.Count);
                macros_data.AddRange(this.holiday_macros[i].ToHolidayActionByte());
                macro_index_bank.Add(this.holiday_macros[i].name, entry_address);
            }
            next_available_address = (UInt32)(start_address + macros_data.Count);
            return macros_data.ToArray(typeof(byte)) as byte[];
        }
        /// <summary>
        /// Rebuilds each address by summing the lengths of the sliced entries, so start_address
        /// must be the one the image was written with. It throws when Helper.slice_macro_entries
        /// finds a count other than macros_count.
        /// </summary>
        public void FromHolidayActionsByte(UInt32 start_address, UInt32 macros_count, byte[] bytes)
        {
            UInt32 entry_address = 0;
            List<byte[]> macros_bytes = Helper.slice_macro_entries(bytes);
            if (macros_bytes.Count != macros_count)
            {
                throw new ArgumentException("Error: Macro entries count not match!");
            }
            int from = 0;
            for (int i = 0; i < macros_count; i++)
            {
                entry_address = start_address + (UInt32)(from);
                from += macros_bytes[i].Length;
                SchHolidayMacro temp_macro = new SchHolidayMacro();
                temp_macro.FromHolidayActionByte(macros_bytes[i]);
                this.holiday_macros.Add(temp_macro);
                action_data_bank.Add(entry_address, temp_macro.name);
            }
        }
        /// <summary>
        /// Uses the same layout and address rule as ToHolidayActionsByte and shares
        /// macro_index_bank with it, so a macro and a holiday macro with the same name make Add
        /// throw.
        /// </summary>
        public byte[] ToMacrosByte(UInt32 start_address, out UInt32 next_available_address)
        {
            UInt32 entry_address = 0;
            ArrayList macros_data = new ArrayList();
            for (int i = 0; i < this.macros.Count; i++)
            {
                entry_address = start_address + (UInt32)(macros_data.Count);
                macros_data.AddRange(this.macros[i].ToMacroByte());
                macro_index_bank.Add(this.macros[i].name, entry_address);
            }
            next_available_address = (UInt32)(start_address + macros_data.Count);
            return macros_data.ToArray(typeof(byte)) as byte[];
        }
        /// <summary>
        /// Mirrors FromHolidayActionsByte for ordinary macros. Both add into one address table, so
        /// overlapping address ranges make Add throw.
        /// </summary>
        public void FromMacrosByte(UInt32 start_address, UInt32 macros_count, byte[] bytes)
        {
            UInt32 entry_address = 0;
            List<byte[]> macros_bytes = Helper.slice_macro_entries(bytes);
            if (macros_bytes.Count != macros_count)
            {
                throw new ArgumentException("Error: Macro entries count not match!");
            }
            int from = 0;
            for (int i = 0; i < macros_count; i++)
            {
                entry_address = start_address + (UInt32)(from);
                from += macros_bytes[i].Length;
                SchMacro temp_macro = new SchMacro();
                temp_macro.FromMacroByte(macros_bytes[i]);
                this.macros.Add(temp_macro);
                action_data_bank.Add(entry_address, temp_macro.name);
            }
        }
        /// <summary>
        /// Each new command is written as 0x7b, a UInt16 payload length, the bytes from
        /// Helper.cmd_string_to_cmd_bytes, then 0x7d. A 3-byte payload takes 6 bytes and moves the
        /// next address by 6. Schedules are walked in list order, so command addresses follow the
        /// order of first use.
        /// </summary>
        public byte[] ToDirectCmdsByte(UInt32 start_address, out UInt32 next_available_address)
        {
            UInt32 entry_address = 0;
            ArrayList directCmds_data = new ArrayList();
            this.direct_cmds_count = 0;
            for (int i = 0; i < this.schedulers.Count; i++)
            {
                // The ContainsKey test also matches macro names already placed. Command text equal
                // to such a name adds no entry, and the schedule later gets that macro's address.
                if (this.schedulers[i].type == ACTION_TYPE.DIRECT_CMD && !macro_index_bank.ContainsKey(this.schedulers[i].action_data))
                {
                    // Only schedulers with the DIRECT_CMD type add an entry here. The command
                    // string itself is the key, so schedulers with the same command text share
                    // one entry.
                    entry_address = start_address + (UInt32)(directCmds_data.Count);
                    byte[] direct_payload = Helper.cmd_string_to_cmd_bytes(this.schedulers[i].action_data);
                    // The counter starts again at 0 above, as a read-back collection holds the
                    // count it was read with.
                    this.direct_cmds_count++;
                    directCmds_data.Add((byte)0x7b);
                    directCmds_data.AddRange(BitConverter.GetBytes((UInt16)direct_payload.Length));
                    directCmds_data.AddRange(direct_payload);
                    directCmds_data.Add((byte)0x7d);
                    macro_index_bank.Add(this.schedulers[i].action_data, entry_address);
                }
            }
            next_available_address = (uint)(start_address + directCmds_data.Count);
            return directCmds_data.ToArray(typeof(byte)) as byte[];
        }

        /// <summary>
        /// Needs the start_address the commands were written at, because each address is rebuilt by
        /// summing entry sizes. direct_cmds_count is set from the sliced count before the loop.
        /// </summary>
        public void FromDirectCmdsByte(UInt32 start_address, UInt32 direct_cmd_entries_count, byte[] bytes)
        {
            UInt32 entry_address = 0;
            String cmdstring = "";
            List<byte[]> cmds_bytes = Helper.slice_direct_cmd_entries(bytes);
            if (cmds_bytes.Count != direct_cmd_entries_count)
            {
                throw new ArgumentException("Error: Direct command entries count not match!");
            }
            this.direct_cmds_count = cmds_bytes.Count;
            int from = 0;
            for (int i = 0; i < direct_cmd_entries_count; i++)
            {
                entry_address = start_address + (UInt32)(from);
                cmdstring = Helper.cmd_bytes_to_cmd_string(cmds_bytes[i]);
                // The three sizes add back the 0x7b, the UInt16 length and the 0x7d from the
                // framing in ToDirectCmdsByte, so the addresses stay in step with the written
                // image.
                from += cmds_bytes[i].Length + CFSCHBuilder.SIZE_OF_START_DIRECT_CMD_ID + CFSCHBuilder.SIZE_OF_DIRECT_CMD_LENGTH + CFSCHBuilder.SIZE_OF_END_DIRECT_CMD_ID;
                action_data_bank.Add(entry_address, cmdstring);
            }
        }
        /// <summary>
        /// Must run after the three action writers, because each schedule's action_data is looked
        /// up in macro_index_bank and a missing one throws for the whole block. With no schedules
        /// the result is empty, with no week flag byte.
        /// </summary>
        public byte[] ToSchedulersByte(UInt32 start_address)
        {
            ArrayList data = new ArrayList();

            if (schedulers.Count > 0)
            {
                data.Add((byte)(this.week_start_on_Monday ? 1 : 0));
                for (int i = 0; i < this.schedulers.Count; i++)
                {
                    string action_data = this.schedulers[i].action_data;
                    if (this.macro_index_bank.ContainsKey(action_data))
                    {
                        // The entry address becomes the 4-byte macro index inside the record.
                        byte[] macro_index = BitConverter.GetBytes(macro_index_bank[action_data]);
                        data.AddRange(this.schedulers[i].ToSchedulerByte(macro_index, this.week_start_on_Monday));
                    }
                    else
                    {
                        throw new ArgumentException("macro name/direct command doesn't exist in SCH name:" + this.schedulers[i].name);
                    }
                }
            }
            return data.ToArray(typeof(byte)) as byte[];
        }
        /// <summary>
        /// The first byte is the week flag, and the rest are framed records sliced by
        /// Helper.slice_sch_entries. A record whose action address is missing from action_data_bank
        /// is not added, so the list can end up shorter than sch_count. With sch_count 0 the bytes
        /// are not read.
        /// </summary>
        public void FromSchedulersByte(UInt32 start_address, UInt32 sch_count, byte[] bytes)
        {
            UInt32 action_index = 0;
           
            if (sch_count > 0)
            {
                // Only the value 1 selects Monday weeks.
                this.week_start_on_Monday = (bytes[0] == 0x01 ? true : false);
                // An empty array gives a length of -1 here, and the allocation throws.
                byte[] real_sch_data = new byte[bytes.Length - 1];
                Array.Copy(bytes, 1, real_sch_data, 0, real_sch_data.Length);
                List<byte[]> sch_bytes = Helper.slice_sch_entries(real_sch_data);
                if (sch_bytes.Count != sch_count)
                {
                    throw new ArgumentException("Error: sch entries count not match!");
                }
                for (int i = 0; i < sch_count; i++)
                {
                    Scheduler temp_sch = new Scheduler();
                    action_index = temp_sch.FromSchedulerByte(sch_bytes[i]);
                    if (action_data_bank.ContainsKey(action_index))
                    {
                        temp_sch.action_data = action_data_bank[action_index];
                        this.schedulers.Add(temp_sch);
                    }
                }
            }
        }
    }
}

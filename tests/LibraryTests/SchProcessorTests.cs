/*
 * Round-trips a SchedulerCollection through CFSCHBuilder: getBytes gives page lines, which
 * fromBytes reads back joined into one string. Schedules builds weekly, daily and holiday
 * schedulers that run a macro, a direct command and a holiday macro. The tests check that their
 * settings come back as the same text, also under a German culture, and that bad settings and bad
 * pages throw ArgumentException.
 */
using System;
using System.Globalization;
using System.Linq;
using QuameDex.SchProcessor;
using Xunit;

/// <summary>
/// Shares the named collection with IxdeNexTests, whose FlipChecksum it also uses.
/// </summary>
[Collection("HexDump files")]
public class SchProcessorTests
{
    const string Cmd = @"\xF2\x01\xF3TRLYSET\xF4R01:ON\xF5\xF5";

    static SchedulerCollection Schedules()
    {
        // true sets week_start_on_Monday, as the read-back check shows.
        SchedulerCollection col = new SchedulerCollection(true);
        SchMacro morning = new SchMacro("Morning");
        morning.actions.Add(new SchMacroAction(Cmd, 500));
        col.macros.Add(morning);
        SchHolidayMacro xmas = new SchHolidayMacro("Xmas");
        xmas.actions.Add(new SchHolidayAction(Cmd, 2));
        col.holiday_macros.Add(xmas);

        Scheduler wake = new Scheduler("Wake", ACTION_TYPE.MACRO, "Morning");
        // After type and enable come the start date and time (dd/MM/yyyy, HH:mm:ss), two flag and
        // time pairs for recurrence interval and limit, then the end flag, date and time.
        wake.SetCommonSettings(SCHEDULER_TYPE.WEEKLY, true, "05/03/2024", "07:30:00", false, "00:00:00",
            false, "00:00:00", true, "31/12/2024", "23:00:00");
        // Interval 2 and a seven-character day mask; a shorter mask is refused further down.
        wake.SetWeeklySettings("2", "1100000");
        Scheduler lamp = new Scheduler("Lamp", ACTION_TYPE.DIRECT_CMD, Cmd);
        lamp.SetCommonSettings(SCHEDULER_TYPE.DAILY, false, "05/03/2024", "07:30:00", true, "01:00:00",
            true, "17:00:00", false, "31/12/2024", "00:00:00");
        lamp.SetDailySettings("3");
        Scheduler hol = new Scheduler("Hol", ACTION_TYPE.MACRO, "Xmas");
        hol.SetCommonSettings(SCHEDULER_TYPE.HOLIDAY, true, "25/12/2024", "08:00:00", false, "00:00:00",
            false, "00:00:00", false, "31/12/2024", "00:00:00");
        // The holiday scheduler's extra setting is a time, read back as HOLIDAY_End.
        hol.SetHolidaySettings("18:30:00");
        col.schedulers.AddRange(new[] { wake, lamp, hol });
        return col;
    }

    [Fact]
    public void ScheduleImageReadsBackIntoSchedulers()
    {
        string[] lines = (string[])CFSCHBuilder.getBytes(Schedules());
        // Every line, the first included, is joined and read.
        SchedulerCollection back = CFSCHBuilder.fromBytes(string.Concat(lines));

        Assert.True(back.week_start_on_Monday);
        Assert.Equal(500u, back.macros.Single().actions.Single().delay);
        Assert.Equal(Cmd, back.macros[0].actions[0].command);
        Assert.Equal(2, back.holiday_macros.Single().actions.Single().repeats);
        Assert.Equal(new[] { "Morning", Cmd, "Xmas" }, back.schedulers.Select(s => s.action_data));

        Scheduler wake = back.schedulers[0], lamp = back.schedulers[1], hol = back.schedulers[2];
        // Text settings come back exactly as given, in the same slash and colon formats.
        Assert.Equal(new object[] { "Wake", SCHEDULER_TYPE.WEEKLY, true, "05/03/2024", "07:30:00", "31/12/2024", "23:00:00", "2", "1100000" },
            new object[] { wake.name, wake.COMMON_SCH_Type, wake.COMMON_End_enable, wake.COMMON_StartDate, wake.COMMON_StartTime,
                wake.COMMON_EndDate, wake.COMMON_EndTime, wake.WEEKLY_Interval, wake.WEEKLY_Days });
        Assert.Equal(new object[] { false, ACTION_TYPE.DIRECT_CMD, "01:00:00", "17:00:00", "3" },
            new object[] { lamp.COMMON_SCH_Enable, lamp.type, lamp.COMMON_RecurInterval, lamp.COMMON_RecurLimit, lamp.DAILY_Interval });
        Assert.Equal(new object[] { SCHEDULER_TYPE.HOLIDAY, "18:30:00", false },
            new object[] { hol.COMMON_SCH_Type, hol.HOLIDAY_End, hol.COMMON_End_enable });

        // A macros section longer than 65535 bytes reads back whole.
        SchedulerCollection many = Schedules();
        for (int i = 0; i < 2000; i++)
        {
            SchMacro m = new SchMacro("M" + i);
            m.actions.Add(new SchMacroAction(Cmd, 500));
            many.macros.Add(m);
        }
        back = CFSCHBuilder.fromBytes(string.Concat((string[])CFSCHBuilder.getBytes(many)));
        Assert.Equal(many.macros.Select(m => m.name), back.macros.Select(m => m.name));

        // Under a culture whose date separator is not a slash, a read-back collection (two
        // schedulers sending the same command, some without expiry) is written and read again.
        CultureInfo culture = CultureInfo.CurrentCulture;
        // de-DE writes dates with dots, so a date formatted or parsed with the current culture
        // would lose its slashes.
        CultureInfo.CurrentCulture = new CultureInfo("de-DE");
        try
        {
            SchedulerCollection twice = Schedules();
            Scheduler lamp2 = new Scheduler("Lamp2", ACTION_TYPE.DIRECT_CMD, Cmd);
            lamp2.SetCommonSettings(SCHEDULER_TYPE.DAILY, true, "06/03/2024", "19:00:00", false, "00:00:00",
                false, "00:00:00", false, "31/12/2024", "00:00:00");
            lamp2.SetDailySettings("1");
            twice.schedulers.Add(lamp2);
            // Written and read twice, so a collection that was read back must itself be writable.
            back = CFSCHBuilder.fromBytes(string.Concat((string[])CFSCHBuilder.getBytes(twice)));
            back = CFSCHBuilder.fromBytes(string.Concat((string[])CFSCHBuilder.getBytes(back)));
            // Both schedulers sending the same command are kept, in order.
            Assert.Equal(new[] { "Lamp", "Lamp2" }, back.schedulers.Where(s => s.action_data == Cmd).Select(s => s.name));
            Assert.Equal(new[] { "05/03/2024", "07:30:00", "31/12/2024", "23:00:00" }, new[] { back.schedulers[0].COMMON_StartDate,
                back.schedulers[0].COMMON_StartTime, back.schedulers[0].COMMON_EndDate, back.schedulers[0].COMMON_EndTime });
        }
        finally
        {
            // Restores the culture so later tests on this thread run under the culture they
            // started with.
            CultureInfo.CurrentCulture = culture;
        }
    }

    [Fact]
    public void SchedulerSettingsAreChecked()
    {
        Scheduler s = new Scheduler();
        // A start date not in dd/MM/yyyy form throws.
        Assert.Throws<ArgumentException>(() => s.SetCommonSettings(SCHEDULER_TYPE.WEEKLY, true, "2024-03-05", "07:30:00",
            false, "00:00:00", false, "00:00:00", false, "31/12/2024", "00:00:00"));
        // With the type WEEKLY, daily settings are refused, as is a two-character day mask.
        s.COMMON_SCH_Type = SCHEDULER_TYPE.WEEKLY;
        Assert.Throws<ArgumentException>(() => s.SetDailySettings("1"));
        Assert.Throws<ArgumentException>(() => s.SetWeeklySettings("1", "11"));

        SchedulerCollection col = Schedules();
        // A macro scheduler naming a macro not in the collection makes getBytes throw.
        col.schedulers[0].action_data = "Nowhere";
        Assert.Throws<ArgumentException>(() => CFSCHBuilder.getBytes(col));
    }

    [Fact]
    public void ScheduleImageChecksItsInput()
    {
        string[] lines = (string[])CFSCHBuilder.getBytes(Schedules());
        // Trailing text, a checksum replaced by FFFF3F00 and a flipped checksum bit each throw,
        // the second with "Invalid" in its message.
        Assert.Throws<ArgumentException>(() => CFSCHBuilder.fromBytes(string.Concat(lines) + "BAD"));
        Assert.Contains("Invalid", Assert.Throws<ArgumentException>(() => CFSCHBuilder.fromBytes("FFFF3F00" + lines[0].Substring(8))).Message);
        lines[0] = IxdeNexTests.FlipChecksum(lines[0]);
        Assert.Throws<ArgumentException>(() => CFSCHBuilder.fromBytes(string.Concat(lines)));
    }
}

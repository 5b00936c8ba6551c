/*
 * Round-trips IR codes and the two memory images built from them. ProcessIR splits a code into
 * header and repeater, and IRFunction converts between its text, byte and raw forms. CFIRXBuilder
 * turns IR files into page lines and back, and CFIRRLSBuilder does the same for rules and macros.
 * Bad input and pages with an altered checksum must throw ArgumentException.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using IxdeNex;
using Xunit;

/// <summary>
/// xUnit runs the test classes of one named collection one after another; SchProcessorTests is in
/// the same one.
/// </summary>
[Collection("HexDump files")]
public class IxdeNexTests
{
    // A header burst and a repeated burst (on/off pairs), each closed by 510 off; divider 0x6D.
    const string H = "0120001000FF00FF", R = "01080004010800FF00FF";
    /// <summary>
    /// 0x34 = 52 counts the hex characters after it, and 0x10 and 0x14 are the 16 and 20 characters
    /// of H and R.
    /// </summary>
    const string CodeStr = "0034030000100014006D" + H + R;
    const string Cmd = @"\xF2\x01\xF3TRLYSET\xF4R01:ON\xF5\xF5";

    [Fact]
    public void ProcessIRSplitsHeaderAndRepeaterAndTranslatesToStrHexRaw()
    {
        // The code given holds the repeater twice; the function keeps one copy.
        IRFunction f = IRAnalyzer.ProcessIR("006D" + H + R + R);
        Assert.Equal(H, f.IRData.Header);
        Assert.Equal(R, f.IRData.Repeater);
        Assert.Equal(CodeStr, f.Get_STR());

        byte[] hex = f.Get_HEX();
        // Here the values are 16-bit, low byte first, and count bytes rather than characters: 0x1A
        // = 26 for 52, 8 for 16 and 10 for 20.
        Assert.Equal(new byte[] { 0x1A, 0, 3, 0, 8, 0, 10, 0, 0x6D, 0 }, hex.Take(10).ToArray());
        IRFunction g = new IRFunction();
        g.Set_HEX(hex);
        Assert.Equal(CodeStr, g.Get_STR());

        string raw = f.Get_RAW();
        // After 0000 and the divider come the pair counts: 1 for the header, and 6 for the
        // repeater, whose single stored copy is written three times.
        Assert.Equal("0000 006D 0001 0006 001E 01F4" + string.Concat(Enumerable.Repeat(" 0007 0003 0007 01E4", 3)), raw);
        Assert.True(g.Set_RAW(raw));
        // Set_RAW rebuilds the text fields from the timings, giving this header rather than H and
        // a repeater holding all three bursts.
        Assert.Equal("011F00FF00FF000F", g.IRData.Header);
        Assert.Equal(string.Concat(Enumerable.Repeat("01070003010700FF00FE", 3)), g.IRData.Repeater);
    }

    [Fact]
    public void MalformedIRCodesAreRejected()
    {
        // A repeater ahead of the header gives null, not an exception.
        Assert.Null(IRAnalyzer.ProcessIR("006D" + R + H + R));
        IRFunction f = new IRFunction();
        Assert.Throws<ArgumentException>(() => f.Set_STR("0034"));
        // The two characters after the length, 03, become 00, and Set_STR throws.
        Assert.Throws<ArgumentException>(() => f.Set_STR(CodeStr.Substring(0, 4) + "00" + CodeStr.Substring(6)));
        Assert.False(f.Set_RAW("0000 006D 0001"));
        // Too few fields, or a header count of 2 with one pair given, make Set_RAW return false; a
        // function without a code then writes an empty raw string.
        Assert.False(f.Set_RAW("0000 006D 0002 0000 001E 01F4"));
        Assert.Equal("", f.Get_RAW());
    }

    // Flips one bit of the stored checksum, the first 4 bytes of the first page.
    internal static string FlipChecksum(string page) =>
        page.Substring(0, 8) + (Convert.ToInt32(page.Substring(8, 1), 16) ^ 1).ToString("X") + page.Substring(9);

    /// <summary>
    /// Each call builds new objects, so a test may change what it gets.
    /// </summary>
    static IRFile PowerFile()
    {
        IRFunction power = new IRFunction();
        power.FunctionID = "POWER";
        power.Set_STR(CodeStr);
        IRFile file = new IRFile();
        file.DeviceID = "TV1";
        file.Manufacturer = "Acme";
        file.DeviceFamily = "TV";
        file.IRFunctions.Add(power);
        return file;
    }

    [Fact]
    public void IRMemoryImageReadsBack()
    {
        string[] lines = (string[])CFIRXBuilder.getBytes(new List<IRFile> { PowerFile(), PowerFile() });
        List<IRFile> files = CFIRXBuilder.fromBytes(lines.ToList());
        Assert.Equal(2, files.Count);
        Assert.Equal("Acme", files[1].Manufacturer);
        Assert.Equal("TV", files[1].DeviceFamily);
        Assert.Equal("POWER", files[1].IRFunctions.Single().FunctionID);
        Assert.Equal(CodeStr, files[1].IRFunctions[0].Get_STR());

        // An IR file entry longer than 65535 bytes reads back whole.
        IRFile big = PowerFile();
        for (int i = 0; i < 2000; i++)
            big.IRFunctions.Add(big.IRFunctions[0]);
        // This time the first line is dropped before reading.
        files = CFIRXBuilder.fromBytes(((string[])CFIRXBuilder.getBytes(new List<IRFile> { big, PowerFile() })).Skip(1).ToList());
        Assert.Equal(new[] { 2001, 1 }, files.Select(f => f.IRFunctions.Count));

        // A code byte equal to the closing brace (here the divider, 0x7D) reads back as written.
        IRFile brace = PowerFile();
        brace.IRFunctions[0].Set_STR(CodeStr.Replace("006D", "007D"));
        files = CFIRXBuilder.fromBytes(((string[])CFIRXBuilder.getBytes(new List<IRFile> { brace, PowerFile() })).ToList());
        Assert.Equal(new[] { CodeStr.Replace("006D", "007D"), CodeStr }, files.Select(f => f.IRFunctions.Single().Get_STR()));
    }

    [Fact]
    public void IRMemoryImageChecksItsInput()
    {
        Assert.Throws<ArgumentException>(() => CFIRXBuilder.getBytes(new List<IRFile>()));
        // The vector pages hold 128 entries; a 129th vector would overwrite the first entry.
        Assert.Throws<ArgumentException>(() => CFIRXBuilder.getBytes(Enumerable.Range(0, 129).Select(i => PowerFile()).ToList()));
        IRFile file = PowerFile();
        // An eleven-character FunctionID is refused.
        file.IRFunctions[0].FunctionID = "TOOLONGNAME";
        Assert.Throws<ArgumentException>(() => CFIRXBuilder.getBytes(new List<IRFile> { file }));

        List<string> lines = ((string[])CFIRXBuilder.getBytes(new List<IRFile> { PowerFile() })).ToList();
        // Removing the first line leaves lines[0] as the first page, whose first 8 hex characters
        // are the checksum.
        lines.RemoveAt(0);
        // A checksum replaced by FFFF3F00 throws with "Invalid" in the message; a one-bit change
        // also throws.
        Assert.Contains("Invalid", Assert.Throws<ArgumentException>(() => CFIRXBuilder.fromBytes(new List<string> { "FFFF3F00" + lines[0].Substring(8) })).Message);
        lines[0] = FlipChecksum(lines[0]);
        Assert.Throws<ArgumentException>(() => CFIRXBuilder.fromBytes(lines));
    }

    /// <summary>
    /// R1 on port 1 runs M1, which sends Cmd with delay 100; R2 on port 2 sends the OFF command
    /// directly.
    /// </summary>
    static IRRuleCollection Rules()
    {
        IRRuleCollection rules = new IRRuleCollection();
        IRMacro m = new IRMacro("M1");
        m.actions.Add(new IRMacroAction(Cmd, 100));
        rules.macros.Add(m);
        rules.irrules.Add(new IRRule("R1", IRPORT_NO.PORT01, CodeStr, ACTION_TYPE.MACRO, "M1"));
        rules.irrules.Add(new IRRule("R2", IRPORT_NO.PORT02, CodeStr, ACTION_TYPE.DIRECT_CMD, Cmd.Replace("ON", "OFF")));
        return rules;
    }

    [Fact]
    public void IRRulesImageReadsBack()
    {
        string[] lines = (string[])CFIRRLSBuilder.getBytes(Rules());
        // This fromBytes takes one string: the lines after the first, joined.
        IRRuleCollection back = CFIRRLSBuilder.fromBytes(string.Concat(lines.Skip(1)));
        Assert.Equal("M1", back.macros.Single().name);
        Assert.Equal(100u, back.macros[0].actions.Single().delay);
        Assert.Equal(Cmd, back.macros[0].actions[0].command);
        Assert.Equal(new[] { "M1", Cmd.Replace("ON", "OFF") }, back.irrules.Select(r => r.action_data));
        Assert.Equal(ACTION_TYPE.DIRECT_CMD, back.irrules[1].type);
        Assert.Equal(IRPORT_NO.PORT02, back.irrules[1].port);
        Assert.Equal(CodeStr, back.irrules[1].ircode_str);

        // A rules section longer than 65535 bytes reads back whole.
        IRRuleCollection many = Rules();
        for (int i = 0; i < 1500; i++)
            many.irrules.Add(new IRRule("R" + i, IRPORT_NO.PORT01, CodeStr, ACTION_TYPE.MACRO, "M1"));
        back = CFIRRLSBuilder.fromBytes(string.Concat(((string[])CFIRRLSBuilder.getBytes(many)).Skip(1)));
        Assert.Equal(many.irrules.Select(r => r.name), back.irrules.Select(r => r.name));
    }

    [Fact]
    public void IRRulesImageChecksItsInput()
    {
        IRRuleCollection rules = Rules();
        // A rule naming a macro that does not exist makes getBytes throw.
        rules.irrules[0].action_data = "NOMACRO";
        Assert.Throws<ArgumentException>(() => CFIRRLSBuilder.getBytes(rules));

        string[] lines = ((string[])CFIRRLSBuilder.getBytes(Rules())).Skip(1).ToArray();
        // Changing the END text in the joined pages makes fromBytes throw.
        Assert.Throws<ArgumentException>(() => CFIRRLSBuilder.fromBytes(string.Concat(lines).Replace("END", "BAD")));
        Assert.Contains("Invalid", Assert.Throws<ArgumentException>(() => CFIRRLSBuilder.fromBytes("FFFF3F00" + lines[0].Substring(8))).Message);
        lines[0] = FlipChecksum(lines[0]);
        Assert.Throws<ArgumentException>(() => CFIRRLSBuilder.fromBytes(string.Concat(lines)));
    }
}

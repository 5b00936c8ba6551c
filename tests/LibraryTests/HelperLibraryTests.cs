/*
 * Checks the HelperLibrary pieces the builders rely on: framing a command, printing bytes as a hex
 * dump, and the Conversion helpers for escape strings, hex text, bit strings and Unix times, each
 * in both directions.
 */
using System;
using HelperLibrary;
using Xunit;

public class HelperLibraryTests
{
    [Fact]
    public void BuildCFMsgFramesCommandAndData()
    {
        // The frame is F2, the id byte, F3, the command, F4, the data, then two F5 bytes, with no
        // length field.
        byte[] msg = CFProtocol.BuildCFMsg(0x01, "AB", "12345");
        Assert.Equal(new byte[] { 0xF2, 0x01, 0xF3, (byte)'A', (byte)'B', 0xF4,
            (byte)'1', (byte)'2', (byte)'3', (byte)'4', (byte)'5', 0xF5, 0xF5 }, msg);
    }

    [Fact]
    public void HexDumpShowsAFrameRowByRow()
    {
        // A row is the eight-digit offset, three spaces and the hex bytes, with a wider gap after
        // the eighth, padded to 62 columns, then the text padded to 16; the 23-byte frame fills
        // one row and 7 bytes of the next.
        Func<string, string, string, string> row = (offset, hex, text) =>
            (offset + "   " + hex).PadRight(62) + text.PadRight(16) + Environment.NewLine;
        Assert.Equal(row("00000000", "F2 01 F3 54 43 46 58 53  54 41 F4 30 31 32 33 34", "\u00F2\u00B7\u00F3TCFXSTA\u00F401234")
            + row("00000010", "35 36 37 38 39 F5 F5", "56789\u00F5\u00F5"),
            Utils.HexDump(CFProtocol.BuildCFMsg(0x01, "TCFXSTA", "0123456789")));
    }

    [Fact]
    public void ConversionsGoBothWays()
    {
        byte[] cmd = Conversion.cmd_string_to_cmd_bytes(@"\xF2\x01\xF3AB\xF4\x0A}");
        Assert.Equal(new byte[] { 0xF2, 0x01, 0xF3, 0x41, 0x42, 0xF4, 0x0A, 0x7D }, cmd);
        Assert.Equal(@"\xF2\x01\xF3AB\xF4\x0A}", Conversion.cmd_bytes_to_cmd_string(cmd));

        Assert.Equal(new byte[] { 0x0A, 0xFF }, Conversion.convert_ascii_hex_to_hex("0AFF"));
        Assert.Equal("0AFF", Conversion.convert_hex_to_ascii_hex(new byte[] { 0x0A, 0xFF }));
        // The first character is bit 0, so "1100" sets bits 0 and 1, giving 3.
        Assert.Equal(3u, Conversion.CFSCH_str_2_bit("1100"));
        Assert.True(Conversion.GetBit(0x80000000, 31));
        Assert.Equal(86400u, Conversion.DateTime2Time_T(new DateTime(1970, 1, 2)));
        Assert.Equal(new DateTime(1970, 1, 2), Conversion.Time_T2DateTime(86400));
        Assert.Equal(5, Conversion.search_index(cmd, 0xF4));
        Assert.False(Conversion.compare_byte_array(new byte[] { 0xF2 }, cmd));
    }
}

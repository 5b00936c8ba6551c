using HelperLibrary;
using Xunit;

public class HelperLibraryTests
{
    [Fact]
    public void BuildCFMsgFramesCommandAndData()
    {
        byte[] msg = CFProtocol.BuildCFMsg(0x01, "AB", "12345");
        Assert.Equal(new byte[] { 0xF2, 0x01, 0xF3, (byte)'A', (byte)'B', 0xF4,
            (byte)'1', (byte)'2', (byte)'3', (byte)'4', (byte)'5', 0xF5, 0xF5 }, msg);
    }
}

// The 031 library's calls beyond what the calibration screen shows (one range of one slot).
using pac8014WNet;
using pac_i8014WNetCli;
using Xunit;

public class CalibrationLibraryTests
{
    [Fact]
    public void SettingsHoldPerSlotAndRangeAndRecoverBringsBackEveryRangeOfTheSlot()
    {
        ushort gain = 0, defaultGain = 0;
        short offset = 0, defaultOffset = 0;
        pac_i8014WCli.SetGainOffset_Info(6, 1, 30000, 5);
        pac_i8014WCli.SetGainOffset_Info(6, 3, 31000, -5);
        pac_i8014WCli.SetGainOffset_Info(7, 1, 32000, 7);
        pac_i8014WCli.RecoverDefaultSetting(6);
        foreach (short range in new short[] { 1, 3 })
        {
            pac_i8014WCli.LoadDefaultSetting(6, range, ref defaultGain, ref defaultOffset, 0);
            pac8014W.ReadGainOffset(6, range, ref gain, ref offset);
            Assert.Equal(new[] { defaultGain, (int)defaultOffset }, new[] { gain, (int)offset });
        }
        pac8014W.ReadGainOffset(7, 1, ref gain, ref offset);
        Assert.Equal(new[] { 32000, 7 }, new[] { gain, (int)offset });
    }
}

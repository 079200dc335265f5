using System;
using pac8017HWNet;
using pac_i8017HWNetCli;
using Xunit;

public class CliTests
{
    public CliTests()
    {
        Environment.SetEnvironmentVariable("PAC_AI", "1.25");
        Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "7");
    }

    static string Info(Int16 slot, Int16 range)
    {
        UInt16 gain = 0;
        Int16 offset = 0;
        Assert.Equal(0, pac_i8017HWCli.pac_i8017HW_ReadGainOffset_Info(slot, range, ref gain, ref offset));
        return gain + " " + offset;
    }

    // The code is scaled by gain / 32768, then the offset is added: the module's readings follow.
    [Fact]
    public void GainAndOffsetSetThroughTheWrapperCalibrateTheReadings()
    {
        Int16 code = 0;
        float volts = 0;
        Assert.Equal(0, pac_i8017HWCli.pac_i8017HW_SetGainOffset_Info(1, 0, 49152, -6));
        Assert.Equal("49152 -6", Info(1, 0));
        pac8017HW.ReadAIHex(1, 0, 0, ref code);
        pac8017HW.ReadAI(1, 0, 0, ref volts);
        Assert.Equal(0x17FA, code);
        Assert.Equal(6138 * 10f / 32768, volts);
        pac8017HW.ReadAIHex(1, 0, 1, ref code);
        Assert.Equal(0x2000, code);
    }

    [Fact]
    public void SaveKeepsADefaultThatLoadPutsInUseAndRecoverGoesBackToTheFactory()
    {
        UInt16 gain = 0;
        Int16 offset = 0;
        pac_i8017HWCli.pac_i8017HW_SetGainOffset_Info(2, 3, 33000, 12);
        Assert.Equal(0, pac_i8017HWCli.pac_i8017HW_SaveDefaultSetting(2, 3, 34000, -5, 0));
        Assert.Equal("33000 12", Info(2, 3));
        Assert.Equal(0, pac_i8017HWCli.pac_i8017HW_LoadDefaultSetting(2, 3, ref gain, ref offset));
        Assert.Equal("34000 -5 34000 -5", gain + " " + offset + " " + Info(2, 3));
        Assert.Equal(0, pac_i8017HWCli.pac_i8017HW_RecoverDefaultSetting(2));
        Assert.Equal("32768 0", Info(2, 3));
        pac_i8017HWCli.pac_i8017HW_LoadDefaultSetting(2, 3, ref gain, ref offset);
        Assert.Equal("32768 0", gain + " " + offset);
    }

    [Fact]
    public void AnEmptySlotOrAnUnknownRangeFails()
    {
        UInt16 gain = 0;
        Int16 offset = 0;
        Assert.NotEqual(0, pac_i8017HWCli.pac_i8017HW_SetGainOffset_Info(7, 0, 40000, 1));
        Assert.NotEqual(0, pac_i8017HWCli.pac_i8017HW_RecoverDefaultSetting(8));
        Assert.NotEqual(0, pac_i8017HWCli.pac_i8017HW_SaveDefaultSetting(3, 5, 40000, 1, 0));
        Assert.NotEqual(0, pac_i8017HWCli.pac_i8017HW_ReadGainOffset_Info(3, -1, ref gain, ref offset));
        Assert.Equal("32768 0", Info(3, 4));
    }
}

// Example of the 031 library: its calls on range 0 of the I-8014W in slot 0, with what comes back
// (the settings in use read back through pac8014WNet).
using System;
using pac8014WNet;
using pac_i8014WNetCli;

static class Example
{
    static void Main()
    {
        ushort gain = 0;
        short offset = 0;
        pac_i8014WCli.LoadDefaultSetting(0, 0, ref gain, ref offset, 0);
        Console.WriteLine("LoadDefaultSetting: gain {0}, offset {1}", gain, offset);
        pac_i8014WCli.SetGainOffset_Info(0, 0, 32768, 0);
        pac8014W.ReadGainOffset(0, 0, ref gain, ref offset);
        Console.WriteLine("SetGainOffset_Info(32768, 0), in use: gain {0}, offset {1}", gain, offset);
        pac_i8014WCli.RecoverDefaultSetting(0);
        pac8014W.ReadGainOffset(0, 0, ref gain, ref offset);
        Console.WriteLine("RecoverDefaultSetting, in use: gain {0}, offset {1}", gain, offset);
    }
}

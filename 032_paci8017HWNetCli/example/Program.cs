// Example of the 032 library: on slot 0, range 0 (+/-10 V), reads the calibration, sets one,
// saves another as the default and loads it, then recovers the factory setting.
using System;
using pac_i8017HWNetCli;

static class Example
{
    static void Main()
    {
        UInt16 gain = 0;
        Int16 offset = 0;
        Console.WriteLine("ReadGainOffset_Info: {0}, gain {1}, offset {2}", pac_i8017HWCli.pac_i8017HW_ReadGainOffset_Info(0, 0, ref gain, ref offset), gain, offset);
        Console.WriteLine("SetGainOffset_Info 33000, 12: {0}", pac_i8017HWCli.pac_i8017HW_SetGainOffset_Info(0, 0, 33000, 12));
        Console.WriteLine("ReadGainOffset_Info: {0}, gain {1}, offset {2}", pac_i8017HWCli.pac_i8017HW_ReadGainOffset_Info(0, 0, ref gain, ref offset), gain, offset);
        Console.WriteLine("SaveDefaultSetting 34000, -5: {0}", pac_i8017HWCli.pac_i8017HW_SaveDefaultSetting(0, 0, 34000, -5, 0));
        Console.WriteLine("LoadDefaultSetting: {0}, gain {1}, offset {2}", pac_i8017HWCli.pac_i8017HW_LoadDefaultSetting(0, 0, ref gain, ref offset), gain, offset);
        Console.WriteLine("RecoverDefaultSetting: {0}", pac_i8017HWCli.pac_i8017HW_RecoverDefaultSetting(0));
        Console.WriteLine("ReadGainOffset_Info: {0}, gain {1}, offset {2}", pac_i8017HWCli.pac_i8017HW_ReadGainOffset_Info(0, 0, ref gain, ref offset), gain, offset);
    }
}

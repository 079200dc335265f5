// Stand-in for the vendor's .NET library of the I-8017HW analog input module: a thin P/Invoke
// layer over the native pac_i8017HW stand-in, so that this library and the project's own wrapper
// (032) drive one simulated module. Each call returns the driver's status, 0 for success.
using System;
using System.Runtime.InteropServices;
using System.Text;

namespace pac8017HWNet
{
    public static class pac8017HW
    {
        const string Driver = "pac_i8017HW.dll";

        [DllImport(Driver, EntryPoint = "pac_i8017HW_Init")]
        public static extern Int16 Init(int slot);

        [DllImport(Driver, EntryPoint = "pac_i8017HW_GetLibVersion")]
        public static extern Int16 LibVersion();

        [DllImport(Driver, EntryPoint = "pac_i8017HW_GetLibDate")]
        static extern void GetLibDate(StringBuilder date);

        public static string LibDate()
        {
            StringBuilder date = new StringBuilder(32);
            GetLibDate(date);
            return date.ToString();
        }

        [DllImport(Driver, EntryPoint = "pac_i8017HW_GetFirmwareVersion")]
        public static extern Int16 FirmwareVersion(int slot, ref Int16 version);

        // 1 where the module is wired single-ended (16 channels), 0 differential (8).
        [DllImport(Driver, EntryPoint = "pac_i8017HW_GetSingleEndJumper")]
        public static extern Int16 SingleEndJumper(int slot, ref Int16 jumper);

        [DllImport(Driver, EntryPoint = "pac_i8017HW_ReadGainOffset_Info")]
        public static extern Int16 GainOffset_Info(int slot, Int16 gain, ref UInt16 gainValue, ref Int16 offsetValue);

        // gain is the input range: 0 +/-10 V, 1 +/-5 V, 2 +/-2.5 V, 3 +/-1.25 V, 4 +/-20 mA.
        [DllImport(Driver, EntryPoint = "pac_i8017HW_ReadAI")]
        public static extern Int16 ReadAI(int slot, int channel, int gain, ref float value);

        [DllImport(Driver, EntryPoint = "pac_i8017HW_ReadAIHex")]
        public static extern Int16 ReadAIHex(int slot, int channel, int gain, ref Int16 value);
    }
}

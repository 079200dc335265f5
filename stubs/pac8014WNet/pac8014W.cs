// Stand-in for the vendor's pac8014WNet library, the .NET calls of the I-8014W module: a thin
// P/Invoke layer over the native stand-in pac_i8014W (stubs/native/pac_i8014W.c), which simulates
// the module, so that it and the project's own wrapper (031) drive the same module.
using System.Runtime.InteropServices;

namespace pac8014WNet
{
    public class pac8014W
    {
        const string Driver = "pac_i8014W.dll";

        [DllImport(Driver, EntryPoint = "pac_i8014W_Init")]
        public static extern short Init(short slot);

        [DllImport(Driver, EntryPoint = "pac_i8014W_SingleEndJumper")]
        public static extern short SingleEndJumper(short slot);

        [DllImport(Driver, EntryPoint = "pac_i8014W_ConfigMagicScan")]
        public static extern short ConfigMagicScan(short slot, short[] chArr, short[] gainArr, short scanChCount,
            float sampleRate, short scanMode, short triggerSource, short triggerState, ref float realSampleRate);

        [DllImport(Driver, EntryPoint = "pac_i8014W_StartMagicScan")]
        public static extern short StartMagicScan(short slot);

        [DllImport(Driver, EntryPoint = "pac_i8014W_StopMagicScan")]
        public static extern short StopMagicScan(short slot);

        [DllImport(Driver, EntryPoint = "pac_i8014W_ReadFIFO")]
        public static extern short ReadFIFO(short slot, short[] data, short count, ref short read);

        [DllImport(Driver, EntryPoint = "pac_i8014W_ReadFIFO_BlockMode")]
        public static extern short ReadFIFO_BlockMode(short slot, short[] data, int count, ref int read);

        [DllImport(Driver, EntryPoint = "pac_i8014W_CalibrateData")]
        public static extern short CalibrateData(short slot, short gain, short hexValue, ref float value);

        [DllImport(Driver, EntryPoint = "pac_i8014W_LibVersion")]
        public static extern short LibVersion();

        [DllImport(Driver, EntryPoint = "pac_i8014W_FirmwareVer_L1")]
        public static extern short FirmwareVer_L1(short slot);

        [DllImport(Driver, EntryPoint = "pac_i8014W_FirmwareVer_L2")]
        public static extern short FirmwareVer_L2(short slot);

        [DllImport(Driver, EntryPoint = "pac_i8014W_ReadGainOffset")]
        public static extern short ReadGainOffset(short slot, short gain, ref ushort gainValue, ref short offsetValue);

        [DllImport(Driver, EntryPoint = "pac_i8014W_ReadAI")]
        public static extern short ReadAI(short slot, short ch, short gain, ref float value);

        [DllImport(Driver, EntryPoint = "pac_i8014W_ReadAIHex")]
        public static extern short ReadAIHex(short slot, short ch, short gain, ref short hexValue);

        [DllImport(Driver, EntryPoint = "pac_i8014W_ClearFIFO")]
        public static extern short ClearFIFO(short slot);
    }
}

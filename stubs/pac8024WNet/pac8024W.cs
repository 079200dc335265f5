// Stand-in for the .NET library of the I-8024W analog output module (pac8024WNet): a simulated
// module in each slot with four channels, each keeping the 16-bit code last written to it. Code
// 32768 is full scale: +/-10 V for the voltage calls, 20 mA for the current calls. Each write
// prints one line with the value and its code.
using System;
using System.Globalization;
using System.IO;

namespace pac8024WNet
{
    public static class pac8024W
    {
        const int Channels = 4;
        const float VoltFull = 10, CurrentFull = 20;
        static readonly short[,] codes = new short[8, Channels];

        // This library's own version (major in the high byte) and build date.
        public static uint LibVersion()
        {
            Version v = typeof(pac8024W).Assembly.GetName().Version;
            return (uint)(v.Major << 8 | v.Minor);
        }

        public static string LibDate()
        {
            return File.GetLastWriteTime(typeof(pac8024W).Assembly.Location).ToString("yyyy/MM/dd", CultureInfo.InvariantCulture);
        }

        // 0 where the slot holds a module, -1 where it is empty.
        public static short Init(short slot)
        {
            return (short)(Controller.HasModule(slot) ? 0 : -1);
        }

        public static short VoltageOut(short slot, short ch, float volts)
        {
            return Write(slot, ch, ToCode(volts, VoltFull), volts, "V");
        }

        public static short CurrentOut(short slot, short ch, float mA)
        {
            return Write(slot, ch, ToCode(mA, CurrentFull), mA, "mA");
        }

        public static short VoltageOut_Hex(short slot, short ch, short code)
        {
            return Write(slot, ch, code, code * VoltFull / 32768, "V");
        }

        public static short CurrentOut_Hex(short slot, short ch, short code)
        {
            return Write(slot, ch, code, code * CurrentFull / 32768, "mA");
        }

        static short ToCode(float value, float full)
        {
            return (short)Math.Max(short.MinValue, Math.Min(short.MaxValue, Math.Round(value / full * 32768)));
        }

        static short Write(short slot, short ch, short code, float value, string unit)
        {
            if (!Controller.HasModule(slot) || ch < 0 || ch >= Channels) return -1;
            codes[slot, ch] = code;
            Controller.Output("AO", slot, ch, string.Format(CultureInfo.InvariantCulture, "{0:0.####} {1} (code {2})", value, unit, code));
            return 0;
        }
    }
}

// Stand-in for the .NET library of the 8-channel analog output module that 001 drives
// (pac_i8028UNet): a simulated module in each slot, each channel keeping its range (the gain
// index) and the value last written, held within that range as a real output would be. Each write
// prints one line with the value.
using System;
using System.Globalization;

namespace pac_i8028UNet
{
    public static class pac8028U
    {
        const int Channels = 8;
        // Per gain index: 0~5 V, 0~10 V, +/-5 V, +/-10 V, 4~20 mA, 0~20 mA.
        static readonly float[] low = { 0, 0, -5, -10, 4, 0 };
        static readonly float[] high = { 5, 10, 5, 10, 20, 20 };
        static readonly short[,] gains = new short[8, Channels];
        static readonly float[,] outputs = new float[8, Channels];

        // 0 where the slot holds a module, -1 where it is empty.
        public static int Init(short slot)
        {
            return Controller.HasModule(slot) ? 0 : -1;
        }

        public static int WriteAO(short slot, short ch, short gain, float value)
        {
            if (!Controller.HasModule(slot) || ch < 0 || ch >= Channels || gain < 0 || gain >= low.Length) return -1;
            gains[slot, ch] = gain;
            outputs[slot, ch] = Math.Max(low[gain], Math.Min(high[gain], value));
            Controller.Output("AO", slot, ch, string.Format(CultureInfo.InvariantCulture, "{0:0.###} {1}", outputs[slot, ch], gain < 4 ? "V" : "mA"));
            return 0;
        }
    }
}

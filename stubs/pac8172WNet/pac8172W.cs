// Stand-in for the vendor's .NET library of the FRnet master modules in the controller's slots:
// each slot with a module holds a simulated master whose ports 0 to 3 and groups 0 to 15 answer
// online. AO (groups 0 to 7): each write is kept and printed. AI (groups 8 to 15): channel n reads
// the n-th value of PAC_AI (volts, or mA on a current range), as a code scaled to the range's full
// scale in 12-bit or 16-bit mode.
using System;
using System.Collections.Generic;

namespace pac8172WNet
{
    public static class pac8172W
    {
        // Per slot: the AO values written, each AI channel's range code and the next channel
        // that ReadAIHex answers with, keyed by "port.group.channel" (or "port.group").
        class Master
        {
            public readonly Dictionary<string, float> ao = new Dictionary<string, float>();
            public readonly Dictionary<string, short> range = new Dictionary<string, short>();
            public readonly Dictionary<string, short> next = new Dictionary<string, short>();
        }

        static readonly Dictionary<int, Master> masters = new Dictionary<int, Master>();

        static Master Find(int slot, int port, int group)
        {
            if (!Controller.HasModule(slot) || port < 0 || port > 3 || group < 0 || group > 15) return null;
            if (!masters.ContainsKey(slot)) masters[slot] = new Master();
            return masters[slot];
        }

        // A range's low and high end, in its own unit (V, mV or mA); false for an unknown code.
        static bool Range(short type, out float low, out float high)
        {
            switch (type)
            {
                case 7: low = 4; high = 20; return true;        // 4 ~ 20 mA
                case 8: low = -10; high = 10; return true;      // +/-10 V
                case 9: low = -5; high = 5; return true;        // +/-5 V
                case 10: low = -1; high = 1; return true;       // +/-1 V
                case 11: low = -500; high = 500; return true;   // +/-500 mV
                case 12: low = -150; high = 150; return true;   // +/-150 mV
                case 13: low = -20; high = 20; return true;     // +/-20 mA
                case 26: low = 0; high = 20; return true;       // 0 ~ 20 mA
                case 0x30: low = 0; high = 20; return true;     // AO 0 ~ 20 mA
                case 0x31: low = 4; high = 20; return true;     // AO 4 ~ 20 mA
                case 0x32: low = 0; high = 10; return true;     // AO 0 ~ +10 V
                case 0x33: low = -10; high = 10; return true;   // AO -10 ~ +10 V
                case 0x34: low = 0; high = 5; return true;      // AO 0 ~ +5 V
                case 0x35: low = -5; high = 5; return true;     // AO -5 ~ +5 V
            }
            low = high = 0;
            return false;
        }

        // The code of a range's full scale: 2047 in 12-bit mode, 32767 in 16-bit mode, 0 otherwise.
        static int FullCode(short bitMode)
        {
            return bitMode == 12 ? 2047 : bitMode == 16 ? 32767 : 0;
        }

        // An AI channel's code: its field value, held within the range, scaled to the range's full scale.
        static short AICode(short ch, short type, short bitMode)
        {
            float low, high;
            Range(type, out low, out high);
            double v = Controller.AnalogInput(ch) * (type == 11 || type == 12 ? 1000 : 1);
            v = Math.Max(low, Math.Min(high, v));
            return (short)Math.Round(v / Math.Max(Math.Abs(low), high) * FullCode(bitMode));
        }

        // Starts the slot's master afresh: no AO kept, every AI channel back to +/-10 V.
        public static int Init(int slot)
        {
            if (!Controller.HasModule(slot)) return -1;
            masters[slot] = new Master();
            return 0;
        }

        // 1 for an input group (8 to 15) that answers on the master, 0 otherwise.
        public static int ReadInputGroupStatus(int slot, int port, int group)
        {
            return Find(slot, port, group) != null && group >= 8 ? 1 : 0;
        }

        // The callers pass 0 as the last argument; nothing here depends on it.
        public static short WriteAOFloat(int slot, int port, int group, short bitMode, short ch, short type, float value, int reserved)
        {
            Master m = Find(slot, port, group);
            float low, high;
            if (m == null || group > 7 || ch < 0 || ch > 3 || type < 0x30 || !Range(type, out low, out high) || FullCode(bitMode) == 0) return -1;
            value = Math.Max(low, Math.Min(high, value));
            m.ao[port + "." + group + "." + ch] = value;
            Controller.Output("AO", slot, "port " + port + " group " + group + " ch " + ch, value + (type < 0x32 ? " mA" : " V"));
            return 0;
        }

        // One AI code per call, with the channel it belongs to: the channels answer in turn, 16 in
        // 12-bit mode, 1 in 16-bit mode, each in the range it was last read with (+/-10 V at first).
        public static short ReadAIHex(int slot, int port, int group, short bitMode, ref short ch, ref short hex)
        {
            Master m = Find(slot, port, group);
            if (m == null || group < 8 || FullCode(bitMode) == 0) return -1;
            string key = port + "." + group;
            short n = m.next.ContainsKey(key) ? m.next[key] : (short)0;
            if (n >= (bitMode == 16 ? 1 : 16)) n = 0;
            m.next[key] = (short)(n + 1);
            short type;
            if (!m.range.TryGetValue(key + "." + n, out type)) type = 8;
            ch = n;
            hex = AICode(n, type, bitMode);
            return 0;
        }

        public static short AIHexToFloat(short hex, short type, short bitMode, ref float value)
        {
            float low, high;
            if (type >= 0x30 || !Range(type, out low, out high) || FullCode(bitMode) == 0) return -1;
            value = (float)(hex * (double)Math.Max(Math.Abs(low), high) / FullCode(bitMode));
            return 0;
        }

        public static short ReadAI_Ch(int slot, int port, int group, short bitMode, short type, short ch, ref float value)
        {
            Master m = Find(slot, port, group);
            if (m == null || group < 8 || ch < 0 || ch >= (bitMode == 16 ? 1 : 16)) return -1;
            short hex = AICode(ch, type, bitMode);
            if (AIHexToFloat(hex, type, bitMode, ref value) < 0) return -1;
            m.range[port + "." + group + "." + ch] = type;
            return 0;
        }

        // Reads every channel that the mode has (16-bit: 1; 12-bit: 8 differential, jumper 0, or 16
        // single-ended) and gives back how many, or -1.
        public static short ReadAI_All(int slot, int port, int group, short bitMode, short jumper, short[] types, float[] values)
        {
            short count = (short)(bitMode == 16 ? 1 : jumper == 0 ? 8 : 16);
            for (short ch = 0; ch < count; ch++)
                if (ReadAI_Ch(slot, port, group, bitMode, types[ch], ch, ref values[ch]) < 0) return -1;
            return count;
        }
    }
}

// Stand-in for PACNET's PWM calls: each slot's eight PWM channels (frequency, duty, pulse count,
// mode) and its start mask kept in the controller's state. A started channel pulses from its start
// time: in burst count mode (mode 0) it stops after its pulse count, otherwise it runs until
// stopped. Each channel's DI is wired to its PWM output and reads the output's level now.
using System;
using System.Globalization;

namespace PACNET
{
    public static class PWM
    {
        public static bool SetPWMFrequency(IntPtr hPort, int slot, short ch, uint freq) { return Set(slot, ch, "freq", freq); }

        public static bool SetPWMDuty(IntPtr hPort, int slot, short ch, float duty) { return Set(slot, ch, "duty", BitConverter.DoubleToInt64Bits(duty)); }

        public static bool SetPWMPulseCount(IntPtr hPort, int slot, short ch, int count) { return Set(slot, ch, "count", count); }

        public static bool SetPWMMode(IntPtr hPort, int slot, short ch, short mode) { return Set(slot, ch, "mode", mode); }

        public static bool GetPWMFrequency(IntPtr hPort, int slot, short ch, ref uint freq) { long v; if (!Get(slot, ch, "freq", out v)) return false; freq = (uint)v; return true; }

        public static bool GetPWMDuty(IntPtr hPort, int slot, short ch, ref float duty) { long v; if (!Get(slot, ch, "duty", out v)) return false; duty = (float)BitConverter.Int64BitsToDouble(v); return true; }

        public static bool GetPWMPulseCount(IntPtr hPort, int slot, short ch, ref int count) { long v; if (!Get(slot, ch, "count", out v)) return false; count = (int)v; return true; }

        public static bool GetPWMMode(IntPtr hPort, int slot, short ch, ref int mode) { long v; if (!Get(slot, ch, "mode", out v)) return false; mode = (int)v; return true; }

        // Bit n starts channel n, a clear bit stops it; a channel already running keeps its start time.
        public static bool SetPWMStart(IntPtr hPort, int slot, short mask)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s)
            {
                for (int ch = 0; ch < 8; ch++)
                {
                    if ((mask >> ch & 1) != 0 && !Running(s, slot, ch)) s[Key(slot, ch, "started")] = State.Now;
                    s[Key(slot, ch, "on")] = mask >> ch & 1;
                }
            }
            Controller.Output("PWM", slot, "all", "start 0x" + mask.ToString("X"));
            return true;
        }

        // Per channel: 1 where its PWM runs, else 0; and 1 where its DI reads high, else 0.
        public static bool GetPWMDIOStatus(IntPtr hPort, int slot, byte[] pwmStatus, byte[] diStatus)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s)
            {
                for (int ch = 0; ch < 8; ch++)
                {
                    bool on = Running(s, slot, ch);
                    double cycles = Cycles(s, slot, ch);
                    pwmStatus[ch] = (byte)(on ? 1 : 0);
                    diStatus[ch] = (byte)(on && (cycles - Math.Floor(cycles)) * 100 < BitConverter.Int64BitsToDouble(s[Key(slot, ch, "duty")]) ? 1 : 0);
                }
            }
            return true;
        }

        // Keeps the slot's channel settings as the ones the module starts with.
        public static bool SavePWMConfig(IntPtr hPort, int slot)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s)
            {
                foreach (string name in new[] { "freq", "duty", "count", "mode" })
                    for (int ch = 0; ch < 8; ch++) s[Key(slot, ch, "saved." + name)] = s[Key(slot, ch, name)];
            }
            return true;
        }

        static string Key(int slot, int ch, string name) { return slot + ".pwm." + ch + "." + name; }

        static bool Set(int slot, short ch, string name, long value)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s) s[Key(slot, ch, name)] = value;
            Controller.Output("PWM", slot, ch, string.Format(CultureInfo.InvariantCulture, "{0} {1}", name, name == "duty" ? BitConverter.Int64BitsToDouble(value) : value));
            return true;
        }

        static bool Get(int slot, short ch, string name, out long value)
        {
            State s;
            value = 0;
            if (!State.Open(slot, out s)) return false;
            using (s) value = s[Key(slot, ch, name)];
            return true;
        }

        // Periods of the channel's output since it started.
        static double Cycles(State s, int slot, int ch)
        {
            return (State.Now - s[Key(slot, ch, "started")]) / 1000.0 * s[Key(slot, ch, "freq")];
        }

        static bool Running(State s, int slot, int ch)
        {
            return s[Key(slot, ch, "on")] != 0 && (s[Key(slot, ch, "mode")] != 0 || Cycles(s, slot, ch) < s[Key(slot, ch, "count")]);
        }
    }
}

// Stand-in for PACNET's digital input calls: a DIO module's inputs are wired to its own outputs,
// so DI reads the slot's DO word. Its latches and counters follow the inputs as SetDO changes
// them: the high latch keeps the inputs that went high since its last clear, the low latch those
// that went low, and each channel's counter counts the rising edges on it.
namespace PACNET
{
    public static partial class PAC_IO
    {
        public static bool ReadDI(System.IntPtr hPort, int slot, int iDI_TotalCh, ref uint lDI_Value)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s) lDI_Value = (uint)s[slot + ".do"] & Mask(iDI_TotalCh);
            return true;
        }

        public static bool ReadDIO(System.IntPtr hPort, int slot, int iDI_TotalCh, int iDO_TotalCh, ref uint lDI_Value, ref uint lDO_Value)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s)
            {
                lDI_Value = (uint)s[slot + ".do"] & Mask(iDI_TotalCh);
                lDO_Value = (uint)s[slot + ".do"] & Mask(iDO_TotalCh);
            }
            return true;
        }

        public static bool ReadDIO_MF(System.IntPtr hPort, int slot, int iDI_TotalCh, int iDO_TotalCh, ref uint lDI_Value, ref uint lDO_Value)
        {
            return ReadDIO(hPort, slot, iDI_TotalCh, iDO_TotalCh, ref lDI_Value, ref lDO_Value);
        }

        // iLatchType 1 reads the high latch, 0 the low one.
        public static bool ReadDILatch(System.IntPtr hPort, int slot, int iDI_TotalCh, int iLatchType, ref int lDI_Latch_Value)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s) lDI_Latch_Value = (int)((uint)s[slot + Latch("di", iLatchType)] & Mask(iDI_TotalCh));
            return true;
        }

        public static bool ClearDILatch(System.IntPtr hPort, int slot)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s) s[slot + Latch("di", 1)] = s[slot + Latch("di", 0)] = 0;
            return true;
        }

        public static bool ReadDIOLatch(System.IntPtr hPort, int slot, int iDI_TotalCh, int iDO_TotalCh, int iLatchType, ref uint lDI_Latch_Value, ref uint lDO_Latch_Value)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s)
            {
                lDI_Latch_Value = (uint)s[slot + Latch("di", iLatchType)] & Mask(iDI_TotalCh);
                lDO_Latch_Value = (uint)s[slot + Latch("do", iLatchType)] & Mask(iDO_TotalCh);
            }
            return true;
        }

        public static bool ClearDIOLatch(System.IntPtr hPort, int slot)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s) s[slot + Latch("di", 1)] = s[slot + Latch("di", 0)] = s[slot + Latch("do", 1)] = s[slot + Latch("do", 0)] = 0;
            return true;
        }

        public static bool ReadDICNT(System.IntPtr hPort, int slot, int iChannel, int iDI_TotalCh, ref uint lCounter_Value)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s) lCounter_Value = (uint)s[slot + ".di.cnt." + iChannel];
            return true;
        }

        public static bool ReadDICNT_MF(System.IntPtr hPort, int slot, int iChannel, int iDI_TotalCh, ref uint lCounter_Value)
        {
            return ReadDICNT(hPort, slot, iChannel, iDI_TotalCh, ref lCounter_Value);
        }

        public static bool ClearDICNT(System.IntPtr hPort, int slot, int iChannel, int iDI_TotalCh)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s) s[slot + ".di.cnt." + iChannel] = 0;
            return true;
        }

        // Called by SetDO before a slot's outputs, and so its inputs, change from one word to the other.
        static void InputsChange(State s, int slot, uint from, uint to)
        {
            uint rising = ~from & to, falling = from & ~to;
            foreach (string side in new[] { "di", "do" })
            {
                s[slot + Latch(side, 1)] |= rising;
                s[slot + Latch(side, 0)] |= falling;
            }
            for (int ch = 0; ch < 32; ch++)
                if ((rising >> ch & 1) != 0) s[slot + ".di.cnt." + ch] = (uint)(s[slot + ".di.cnt." + ch] + 1);
        }

        static string Latch(string side, int latchType)
        {
            return "." + side + ".latch." + (latchType == 1 ? "high" : "low");
        }
    }
}

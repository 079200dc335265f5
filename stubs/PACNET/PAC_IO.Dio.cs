// Stand-in for PACNET's digital output calls: each slot's DO word kept in the controller's state.
namespace PACNET
{
    public static partial class PAC_IO
    {
        public static bool WriteDO(System.IntPtr hPort, int slot, int iDO_TotalCh, uint lDO_Value)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s) SetDO(s, slot, lDO_Value & Mask(iDO_TotalCh));
            return true;
        }

        public static bool ReadDO(System.IntPtr hPort, int slot, int iDO_TotalCh, ref uint lDO_Value)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s) lDO_Value = (uint)s[slot + ".do"] & Mask(iDO_TotalCh);
            return true;
        }

        // Every change of a slot's outputs passes here: the DO word is kept and printed, and the
        // inputs wired to it move their latches and counters.
        internal static void SetDO(State s, int slot, uint value)
        {
            InputsChange(s, slot, (uint)s[slot + ".do"], value);
            s[slot + ".do"] = value;
            Controller.Output("DO", slot, "all", "0x" + value.ToString("X"));
        }

        // The bits of a module's first n channels.
        internal static uint Mask(int channels)
        {
            return channels >= 32 ? uint.MaxValue : channels <= 0 ? 0 : (1u << channels) - 1;
        }
    }
}

// Stand-in for PACNET's module watchdog calls: each slot's WDT, with its timeout in seconds, kept
// in the controller's state. An enabled WDT that is not refreshed within its timeout expires.
namespace PACNET
{
    public static partial class PAC_IO
    {
        public static bool SetModuleWDTConfig(System.IntPtr hPort, int slot, short enable, int timeout, int ifWDT_Overwrite)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s)
            {
                s[slot + ".wdt.enable"] = enable;
                s[slot + ".wdt.timeout"] = timeout;
                s[slot + ".wdt.overwrite"] = ifWDT_Overwrite;
                s[slot + ".wdt.refreshed"] = State.Now;
                s[slot + ".wdt.expired"] = 0;
            }
            return true;
        }

        public static bool GetModuleWDTConfig(System.IntPtr hPort, int slot, ref short enable, ref int timeout, ref int ifWDT_Overwrite)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s)
            {
                enable = (short)s[slot + ".wdt.enable"];
                timeout = (int)s[slot + ".wdt.timeout"];
                ifWDT_Overwrite = (int)s[slot + ".wdt.overwrite"];
            }
            return true;
        }

        // Clears an expiry; the countdown starts again.
        public static bool ResetModuleWDT(System.IntPtr hPort, int slot)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s)
            {
                s[slot + ".wdt.expired"] = 0;
                s[slot + ".wdt.refreshed"] = State.Now;
            }
            return true;
        }

        public static bool RefreshModuleWDT(System.IntPtr hPort, int slot)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s)
            {
                if (!WdtExpired(s, slot)) s[slot + ".wdt.refreshed"] = State.Now;
            }
            return true;
        }

        // 0 while the WDT is disabled, 2 while it is enabled, -1 once it has expired; -2 where the
        // slot holds no module.
        public static short GetModuleLastOutputSource(System.IntPtr hPort, int slot)
        {
            State s;
            if (!State.Open(slot, out s)) return -2;
            using (s)
            {
                if (WdtExpired(s, slot)) return -1;
                return (short)(s[slot + ".wdt.enable"] != 0 ? 2 : 0);
            }
        }

        // An enabled WDT expires once its timeout passes without a refresh, putting the slot's safe
        // value on its DO; it stays expired until it is reset or configured again.
        internal static bool WdtExpired(State s, int slot)
        {
            if (s[slot + ".wdt.expired"] != 0) return true;
            if (s[slot + ".wdt.enable"] == 0 || State.Now - s[slot + ".wdt.refreshed"] <= s[slot + ".wdt.timeout"] * 1000) return false;
            s[slot + ".wdt.expired"] = 1;
            SetDO(s, slot, (uint)s[slot + ".safe.do"]);
            return true;
        }
    }
}

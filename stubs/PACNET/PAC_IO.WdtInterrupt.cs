// Stand-in for PACNET's module safe value and WDT interrupt calls: each slot's DO safe value kept
// in the controller's state (an expired WDT puts it on the DO), and a callback per slot that a
// timer calls, as the module's interrupt would, when the slot's WDT expires.
using System.Collections.Generic;
using System.Threading;

namespace PACNET
{
    public delegate int PAC_CALLBACK_FUNC();

    public static partial class PAC_IO
    {
        static readonly Dictionary<int, PAC_CALLBACK_FUNC> wdtCallbacks = new Dictionary<int, PAC_CALLBACK_FUNC>();
        static readonly Dictionary<int, bool> wdtInterruptOn = new Dictionary<int, bool>();
        static readonly Dictionary<int, bool> wdtSignalled = new Dictionary<int, bool>();
        static Timer wdtWatcher;

        public static bool WriteModuleSafeValueDO(System.IntPtr hPort, int slot, int iDO_TotalCh, uint lValue)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s) s[slot + ".safe.do"] = lValue & Mask(iDO_TotalCh);
            return true;
        }

        public static bool ReadModuleSafeValueDO(System.IntPtr hPort, int slot, int iDO_TotalCh, ref uint lValue)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            using (s) lValue = (uint)s[slot + ".safe.do"] & Mask(iDO_TotalCh);
            return true;
        }

        // Registers the function that the slot's WDT interrupt calls; the watcher starts with the first.
        public static bool InitModuleWDTInterrupt(int slot, PAC_CALLBACK_FUNC func)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            s.Dispose();
            lock (wdtCallbacks)
            {
                wdtCallbacks[slot] = func;
                if (wdtWatcher == null) wdtWatcher = new Timer(WatchWdt, null, 100, 100);
            }
            return true;
        }

        // 1 turns the slot's WDT interrupt on, 0 off.
        public static bool SetModuleWDTInterruptStatus(int slot, short enable)
        {
            State s;
            if (!State.Open(slot, out s)) return false;
            s.Dispose();
            lock (wdtCallbacks) wdtInterruptOn[slot] = enable != 0;
            return true;
        }

        // Each tick: an expiry that a slot with its interrupt on has not yet signalled calls its callback.
        static void WatchWdt(object unused)
        {
            List<PAC_CALLBACK_FUNC> due = new List<PAC_CALLBACK_FUNC>();
            lock (wdtCallbacks)
            {
                foreach (KeyValuePair<int, PAC_CALLBACK_FUNC> kv in wdtCallbacks)
                {
                    bool on, expired;
                    if (!wdtInterruptOn.TryGetValue(kv.Key, out on) || !on || !Controller.HasModule(kv.Key)) continue;
                    using (State s = State.Open()) expired = WdtExpired(s, kv.Key);
                    bool signalled;
                    wdtSignalled.TryGetValue(kv.Key, out signalled);
                    if (expired && !signalled) due.Add(kv.Value);
                    wdtSignalled[kv.Key] = expired;
                }
            }
            foreach (PAC_CALLBACK_FUNC func in due) func();
        }
    }
}

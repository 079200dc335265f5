// Stand-in for the controller vendor's PACNET library: the port handle, the error codes, and the
// controller's state, kept in one small file (PAC_STATE, else pacnet-state.txt in the temp folder)
// so that what one program writes another reads, as on one controller.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Threading;

namespace PACNET
{
    public enum ErrCode : uint
    {
        NoError = 0,
        SlotOutOfRange = 0x10001,
        ModuleNotFound = 0x10002,
        RegistryKeyNotFound = 0x50001,
        InvalidRegistryRoot = 0x50002,
    }

    public static class ErrHandling
    {
        static uint lastError;

        public static uint GetLastError() { return lastError; }

        internal static void SetLastError(ErrCode code) { lastError = (uint)code; }
    }

    public static class UART
    {
        // "" is the local controller; its handle is never IntPtr.Zero.
        public static IntPtr Open(string connectionString) { return new IntPtr(1); }

        public static bool Close(IntPtr hPort) { return true; }
    }

    // The controller's state as key=value lines, read and written whole under a lock.
    internal sealed class State : IDisposable
    {
        static readonly object gate = new object();
        readonly FileStream file;
        readonly Dictionary<string, string> values = new Dictionary<string, string>();

        static string FilePath
        {
            get { return Environment.GetEnvironmentVariable("PAC_STATE") ?? Path.Combine(Path.GetTempPath(), "pacnet-state.txt"); }
        }

        State()
        {
            Monitor.Enter(gate);
            for (int tries = 0; ; tries++)
            {
                try { file = new FileStream(FilePath, FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.None); break; }
                catch (IOException) { if (tries > 200) throw; Thread.Sleep(10); }
            }
            StreamReader reader = new StreamReader(file);
            string line;
            while ((line = reader.ReadLine()) != null)
            {
                int eq = line.IndexOf('=');
                if (eq > 0) values[line.Substring(0, eq)] = line.Substring(eq + 1);
            }
        }

        // Opens the state for a call on a slot: false, with the ErrCode set, where the slot holds no module.
        // The slot's WDT is checked first, so that every call sees an expiry that has passed.
        public static bool Open(int slot, out State state)
        {
            state = null;
            if (!Controller.HasModule(slot))
            {
                ErrHandling.SetLastError(slot < 0 || slot > 7 ? ErrCode.SlotOutOfRange : ErrCode.ModuleNotFound);
                return false;
            }
            ErrHandling.SetLastError(ErrCode.NoError);
            state = new State();
            PAC_IO.WdtExpired(state, slot);
            return true;
        }

        public static State Open() { return new State(); }

        public long this[string key]
        {
            get { string v; return values.TryGetValue(key, out v) ? long.Parse(v, CultureInfo.InvariantCulture) : 0; }
            set { values[key] = value.ToString(CultureInfo.InvariantCulture); }
        }

        public static long Now { get { return DateTime.UtcNow.Ticks / TimeSpan.TicksPerMillisecond; } }

        public void Dispose()
        {
            file.SetLength(0);
            StreamWriter writer = new StreamWriter(file);
            foreach (KeyValuePair<string, string> kv in values) writer.WriteLine(kv.Key + "=" + kv.Value);
            writer.Flush();
            file.Dispose();
            Monitor.Exit(gate);
        }
    }
}

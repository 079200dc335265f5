/*
 * Each public static method passes its arguments unchanged to the pac_i8014W.dll export of the
 * same name with a pac_i8014W_ prefix, which the runtime binds through platform invoke when first
 * called.
 */
using System.Runtime.InteropServices;

namespace pac_i8014WNetCli {
    public class pac_i8014WCli {
        /// <summary>
        /// gainValue and offsetValue go by reference, so any values the native function writes into
        /// them are visible to the caller after the call returns.
        /// </summary>
        public static void LoadDefaultSetting(short slot, short gain, ref ushort gainValue, ref short offsetValue, short RegistryType) {
            NativeMethods.pac_i8014W_LoadDefaultSetting(slot, gain, ref gainValue, ref offsetValue, RegistryType);
        }

        public static void RecoverDefaultSetting(short slot) {
            NativeMethods.pac_i8014W_RecoverDefaultSetting(slot);
        }

        public static void SetGainOffset_Info(short slot, short Gain, ushort GainValue, short offsetValue) {
            NativeMethods.pac_i8014W_SetGainOffset_Info(slot, Gain, GainValue, offsetValue);
        }

        public static void SetChannelGain(short slot, short ch, short Gain) {
            NativeMethods.pac_i8014W_SetChannelGain(slot, ch, Gain);
        }

        /// <summary>
        /// Being private and nested, these declarations are reachable only through the wrappers
        /// above; short and ushort parameters marshal as 16-bit integers, so each signature must
        /// match the native export.
        /// </summary>
        private class NativeMethods {
            [DllImport("pac_i8014W.dll")]
            public static extern short pac_i8014W_SaveDefaultSetting(short slot, short Gain, ushort GainValue, short OffsetValue, short RegistorType);
            [DllImport("pac_i8014W.dll")]
            public static extern short pac_i8014W_QCLoadDefaultSetting(short slot, short Gain, ref ushort GainValue, ref short OffsetValue, short RegistorType);
            [DllImport("pac_i8014W.dll")]
            public static extern short pac_i8014W_LoadDefaultSetting(short slot, short Gain, ref ushort GainValue, ref short OffsetValue, short RegistorType);
            [DllImport("pac_i8014W.dll")]
            public static extern short pac_i8014W_RecoverDefaultSetting(short slot);
            [DllImport("pac_i8014W.dll")]
            public static extern short pac_i8014W_SetGainOffset_Info(short slot, short Gain, ushort GainValue, short offsetValue);
            [DllImport("pac_i8014W.dll")]
            public static extern short pac_i8014W_SetChannelGain(short slot, short ch, short Gain);
        }
    }
}

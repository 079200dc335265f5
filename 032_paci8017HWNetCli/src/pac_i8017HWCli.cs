/*
 * Exposes functions of the native pac_i8017HW.dll as static P/Invoke methods that take a slot
 * number and work with per-gain gain and offset values; each returns the native Int16 result
 * unchanged.
 */
using System;
using System.Runtime.InteropServices;

namespace pac_i8017HWNetCli
{
    public class pac_i8017HWCli
    {
        [DllImport("pac_i8017HW.dll")]
        public static extern Int16 pac_i8017HW_SaveDefaultSetting(Int16 slot, Int16 Gain, UInt16 GainValue, Int16 OffsetValue, Int16 RegistorType);
        [DllImport("pac_i8017HW.dll")]
        public static extern Int16 pac_i8017HW_ReadGainOffset_Info(Int16 slot, Int16 Gain, ref UInt16 GainValue, ref Int16 OffsetValue);
        [DllImport("pac_i8017HW.dll")]
        public static extern Int16 pac_i8017HW_LoadDefaultSetting(Int16 slot, Int16 Gain, ref UInt16 GainValue, ref Int16 OffsetValue);
        [DllImport("pac_i8017HW.dll")]
        public static extern Int16 pac_i8017HW_RecoverDefaultSetting(Int16 slot);
        [DllImport("pac_i8017HW.dll")]
        public static extern Int16 pac_i8017HW_SetGainOffset_Info(Int16 slot, Int16 Gain, UInt16 GainValue, Int16 offsetValue);
    }
}

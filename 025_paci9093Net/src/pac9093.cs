using System;
using System.Text;


namespace pac_i9093Net
{
    /// <summary>
    /// Static wrapper over the native I-9093 driver. Each call forwards its arguments unchanged and
    /// hands back the driver's Int16 status code. The wrapper checks no slot, channel or value
    /// range itself, so any range rule is enforced only by the driver.
    /// </summary>
    public class pac9093
    {
        // 取得 Library 版本
        public static short LibVersion()
        {
            return(NativeMethods.pac_i9093_GetLibVersion());
        }
        //取得韌體版本
        public static short FirmwareVersion(int slot)
        {
            return(NativeMethods.pac_i9093_GetFirmwareVersion(slot));
        }

        // 取得API函式庫的release日期
        public static string LibDate()
        {
            // The driver writes the date text into this caller-owned 32-byte buffer. The buffer
            // must exist before the call because the native side only fills it and does not
            // allocate.
            byte[] pac9093LibDate = new byte[32];
            // The buffer is passed as a byte array so the native function can write the date bytes
            // in place. Any bytes it leaves untouched stay zero.
            NativeMethods.pac_i9093_GetLibDate(pac9093LibDate);
            // The driver fills the buffer with ASCII bytes, so they are decoded here instead of
            // being used as a .NET string.
            return (AscArr2Str(pac9093LibDate));
        }

        #region 初始 Slot
        /// <summary>
        ///  I-9093 初始化動作
        /// </summary>
        /// <param name="slot">Slot</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 Init(int slot)
        {
            Console.WriteLine("dotnet 9093");
            // Initialization is per slot. Other calls on the same slot expect it to have run
            // first, and its status should equal ERR_NoError.
            return (NativeMethods.pac_i9093_Init(slot));
        }
        #endregion


        #region 設定通道模式
        /// <summary>
        /// I-9093 設定 Mode 模式
        /// </summary>
        /// <param name="Slot">Module插入之槽號</param>
        /// <param name="Channel">Channel Index</param>
        /// <param name="Mode">工作 Mode 的模式</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 SetChannelMode(int Slot, int Channel, int Mode)
        {
            // The mode number is passed straight to the driver. An unsupported value is reported
            // only through the returned status.
            return (NativeMethods.pac_i9093_SetMode(Slot, Channel, Mode));
        }

        /// <summary>
        /// I-9093 讀取工作 Mode 模式
        /// </summary>
        /// <param name="Slot">Module插入之槽號</param>
        /// <param name="Channel">Channel Index </param>
        /// <param name="Mode"> Mode指標，回傳工作模式</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 ReadChannelMode(int Slot, int Channel, ref int Mode)
        {
            // Mode is an in/out ref. It holds the driver's value only when the call succeeds.
            return (NativeMethods.pac_i9093_GetMode(Slot, Channel, ref Mode));
        }
        #endregion

       
         #region XOR設定
        /// <summary>
        /// I-9093 讀取 XOR 設定
        /// </summary>
        /// <param name="Slot">Module插入之槽號 </param>
        /// <param name="Channel">Channel Index </param>
        /// <param name="XorReg">XOR的指標，回傳XOR</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 ReadXor(int Slot, int Channel, ref int XorReg)
        {
            // XorReg receives the channel's current XOR setting from the driver.
            return (NativeMethods.pac_i9093_GetXOR(Slot, Channel, ref XorReg));
        }

        /// <summary>
        /// Writes the channel's XOR setting. It is the counterpart of ReadXor, and the same value
        /// should read back after a successful call.
        /// </summary>
        public static Int16 SetXor(int Slot, int Channel, int XorReg)
        {
            return (NativeMethods.pac_i9093_SetXOR(Slot, Channel, XorReg));
        }
        #endregion


        #region 設定Preset值
        /// <summary>
        /// I-9093 設定 Preset Value
        /// </summary>
        /// <param name="Slot">Module插入之槽號</param>
        /// <param name="Channel">Channel Index</param>
        /// <param name="Preset"> preset 的值</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 SetPreset(int Slot, int Channel, int Preset)
        {
            // Stores the channel's preset value in the driver. GetPreset reads it back.
            return (NativeMethods.pac_i9093_SetPresetValue(Slot, Channel, Preset));
        }

        /// <summary>
        /// Preset is filled by the driver and keeps its incoming value if the driver does not write
        /// it.
        /// </summary>
        public static Int16 GetPreset(int Slot, int Channel, ref int Preset)
        {
            return (NativeMethods.pac_i9093_GetPresetValue(Slot, Channel, ref Preset));
        }
        #endregion


        #region 設定通道濾波

        /// <summary>
        ///  i9093 設定濾波狀態
        /// </summary>
        /// <param name="Slot">Module插入之槽號</param>
        /// <param name="Channel">Channel Index</param>
        /// <param name="filter">The set of Low Pass Filter</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 SetLowPassFilter(int Slot, int Channel, int filter)
        {
            // The filter setting is passed as an int with no range check on this side.
            return (NativeMethods.pac_i9093_SetLowPassFilter(Slot, Channel, filter));
        }

        public static Int16 GetLowPassFilter(int Slot, int Channel, ref int filter)
        {
            return (NativeMethods.pac_i9093_GetLowPassFilter(Slot, Channel, ref filter));
        }

        #endregion


        #region 讀取編碼器狀態
        /// <summary>
        /// I-9093 讀取編碼器
        /// </summary>
        /// <param name="Slot">Module插入之槽號</param>
        /// <param name="Channel">Channel Index </param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 ReadEncoder(int Slot, int Channel, ref Int32 EncoderVal)
        {
            // A local is used so that EncoderVal is assigned only after the native call returns,
            // whatever that call did with its ref argument.
            Int32 encoderValue = 0;
            // The count is a signed 32-bit value, so a position below zero reads back as a
            // negative number.
            Int16 iret = NativeMethods.pac_i9093_Read32BitEncoder(Slot, Channel,ref encoderValue);
            // The caller's variable receives whatever the driver left in the local, even when iret
            // reports an error.
            EncoderVal = encoderValue;
            // The driver status is returned as is. Check it before trusting EncoderVal.
            return iret;
        }

        /// <summary>
        /// I-9093 清除編碼器
        /// </summary>
        /// <param name="Slot">Module插入之槽號</param>
        /// <param name="Channel">Channel Index</param>
        public static void ResetEncoder(int Slot, int Channel)
        {
            // The driver returns a status for this call, but this method does not pass it on.
            // Callers cannot tell whether the reset succeeded.
            NativeMethods.pac_i9093_ResetEncoder(Slot, Channel);
        }

        /// <summary>
        /// I-9093 讀取 Line 狀態
        /// </summary>
        /// <param name="Slot">Module插入之槽號</param>
        /// <param name="Channel">Channel Index </param>
        /// <param name="A_Status">A 相狀態</param>
        /// <param name="B_Status">B 相狀態</param>
        /// <param name="C_Status">C 相狀態</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 ReadLineStatus(int Slot, int Channel,  ref int A_Status, ref int B_Status, ref int C_Status)
        {
             // The three ref arguments are written in A, B, C order, matching the native
             // signature. Their positions must stay in that order.
             return (NativeMethods.pac_i9093_GetLineStatus(Slot, Channel, ref A_Status, ref B_Status, ref C_Status));
        }

        /// <summary>
        /// I-9093 讀取 Index狀態
        /// </summary>
        /// <param name="Slot">Module插入之槽號</param>
        /// <param name="Channel">Channel Index </param>
        /// <param name="C_Status">C Index</param>
        public static void ReadIndex(int Slot, int Channel,  ref int C_Status)
        {
             // The driver's status is dropped here as well. C_Status may keep its incoming value
             // if the read fails.
             NativeMethods.pac_i9093_GetIndex(Slot, Channel, ref C_Status);
        }


        /// <summary>
        /// I-9093 讀取鎖存計數值
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <param name="ch">Channel Index</param>
        /// <param name="Data32">LatchedPosition計數值是以32bit來儲存的</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 ReadLatchedPosition(int slot, int ch, ref int Data32)
        {
            // The latched count comes back as a 32-bit value through Data32. Use it only when the
            // returned status is ERR_NoError.
            return (NativeMethods.pac_i9093_ReadLatchedPosition(slot, ch, ref Data32));
        }

        /// <summary>
        /// I-9093 讀取過來的計數值(已經移除不需要的計數值)   在Edge和Level的模式使用
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <param name="ch">Channel Index</param>
        /// <param name="Data32">NextPosition計數值是以32bit來儲存的</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 ReadNextPosition(int slot, int ch, ref int Data32)
        {
            // NextPosition applies to the Edge and Level modes, as the summary above says.
            // ClearNextPosition resets it.
            return (NativeMethods.pac_i9093_ReadNextPosition(slot, ch, ref Data32));
        }
        #endregion

        #region 外部觸發設定
        /// <summary>
        /// I-9093 設定外部觸發模式
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <param name="ch">Channel Index</param>
        /// <param name="Mode">觸發模式</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 SetExTrigMode(int slot, int ch, byte Mode)
        {
            // The mode is a single byte in the native signature, so values above 255 cannot be
            // expressed.
            return (NativeMethods.pac_i9093_SetExTrigMode(slot, ch, Mode));
        }

        /// <summary>
        /// I-9093 取得外部觸發模式
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <param name="ch">Channel Index</param>
        /// <param name="Mode">觸發模式</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 GetExTrigMode(int slot, int ch, ref byte Mode)
        {
            return (NativeMethods.pac_i9093_GetExTrigMode(slot, ch, ref Mode));
        }

        /// <summary>
        /// I-9093 設定外部訊號觸發方式
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <param name="Edge">觸發模式</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 SetExSignal(int slot, byte Edge)
        {
            // The edge setting applies to the whole slot, not to one channel, so it takes no
            // channel argument.
            return (NativeMethods.pac_i9093_SetExSignal(slot, Edge));
        }

        /// <summary>
        /// I-9093 讀取外部訊號觸發方式
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <param name="Edge">觸發模式</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 GetExSignal(int slot, ref byte Edge)
        {
            return (NativeMethods.pac_i9093_GetExSignal(slot, ref Edge));
        }


        /// <summary>
        /// I-9093 設定第一次觸發位置
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <param name="ch">Channel Index</param>
        /// <param name="Position">第一次觸發位置</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 SetFirstTrigPosition(int slot, int ch, Int32 Position)
        {
            // The first trigger position is a signed 32-bit count, on the same scale as the
            // encoder value.
            return (NativeMethods.pac_i9093_SetFirstTrigPosition(slot, ch, Position));
        }

        /// <summary>
        /// I-9093 讀取第一次觸發位置
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <param name="ch">Channel Index</param>
        /// <param name="Position">第一次觸發位置</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 GetFirstTrigPosition(int slot, int ch, ref int Position)
        {
            return (NativeMethods.pac_i9093_GetFirstTrigPosition(slot, ch, ref Position));
        }

        /// <summary>
        /// I-9093 設定觸發距離
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 SetTrigDistance(int slot, int ch, int Distance)
        {
            // The distance is passed to the driver unchanged. How it relates to the first trigger
            // position is decided natively.
            return (NativeMethods.pac_i9093_SetTrigDistance(slot, ch, Distance));
        }

        /// <summary>
        /// I-9093 讀取觸發距離
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <param name="ch">Channel Index</param>
        /// <param name="Distance">觸發距離</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 GetTrigDistance(int slot, int ch, ref int Distance)
        {
            return (NativeMethods.pac_i9093_GetTrigDistance(slot, ch, ref Distance));
        }

        /// <summary>
        /// I-9093 設定預備觸發步驟
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <param name="ch">Channel Index</param>
        /// <param name="Steps">the steps of PreTrigger(0 ~ 255)</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 SetPreTriggerSteps(int slot, int ch, byte Steps)
        {
            // The steps value is a byte, which matches the documented 0 to 255 range, so the type
            // itself rules out larger values.
            return (NativeMethods.pac_i9093_SetPreTriggerSteps(slot, ch, Steps));
        }

        /// <summary>
        /// I-9093 讀取預備觸發步驟
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <param name="ch">Channel Index</param>
        /// <param name="Steps">the steps of PreTrigger(0 ~ 255)</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 GetPreTriggerSteps(int slot, int ch, ref byte Steps)
        {
            return (NativeMethods.pac_i9093_GetPreTriggerSteps(slot, ch, ref Steps));
        }

        /// <summary>
        /// I-9093 設定通道能否產生輸出觸發訊號
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <param name="ch">Channel Index</param>
        /// <param name="enStatus">The status of ch:0-Disable,1-Enable</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 ConfigTriggerOut(int slot, int ch, byte enStatus)
        {
            // Use 0 to disable and 1 to enable trigger output on this channel, as documented
            // above.
            return (NativeMethods.pac_i9093_ConfigTriggerOut(slot, ch, enStatus));
        }

        /// <summary>
        /// I-9093 取得通道能否產生輸出觸發訊號的狀態
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <param name="ch">Channel Index</param>
        /// <param name="enStatus">The status of ch:0-Disable,1-Enable</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 GetTriggerOutConfig(int slot, int ch, ref byte enStatus)
        {
            return (NativeMethods.pac_i9093_GetTriggerOutConfig(slot, ch, ref enStatus));
        }

        /// <summary>
        /// I-9093 Clears next position, this function clears next position, this means 
        /// wheither the first trigger or the second trigger is not occured.
        /// </summary>
        /// <param name="slot">Module插入之槽號</param>
        /// <param name="ch">Channel Index</param>
        /// <returns name="">return(成功時回傳值 = ERR_NoError)</returns>
        public static Int16 ClearNextPosition(int slot, int ch)
        {
            // Clears the pending next position, so that neither the first nor the second trigger
            // counts as having occurred.
            return (NativeMethods.pac_i9093_ClearNextPosition(slot, ch));
        }

        #endregion





        // 轉換整數陣列為 ASCII
        private static string AscArr2Str(byte[] b)
        {
            // Each ASCII byte is widened to a two-byte UTF-16 code unit before decoding. For
            // example, the 32 bytes of the date buffer become 64 UTF-16 bytes, all decoded. The
            // zero bytes after the text are trimmed.
            return (System.Text.Encoding.Unicode.GetString(System.Text.Encoding.Convert(System.Text.Encoding.ASCII,
                                                                                        System.Text.Encoding.Unicode,
                                                                                        b
                                                                                       ),
                                                           0,
                                                           2 * b.Length).TrimEnd('\0')
                   );
        }

        // 轉換字串陣列為 UCS-2/UTF-16
        public static string Arr2Str(byte[] buffer)
        {
            // The buffer is read as UTF-16 little-endian, two bytes per character. A six-byte
            // buffer therefore yields three characters, and an empty buffer yields an empty
            // string. A null buffer throws before any decoding happens.
            return new UnicodeEncoding().GetString(buffer, 0, buffer.Length);
        }

        /// <summary>
        /// Holds the P/Invoke entry points into pac_i9093.dll. The parameter types and order here
        /// must match the native exports exactly, because a mismatch corrupts arguments or the
        /// stack at call time. It is private, so callers reach the driver only through the wrappers
        /// above.
        /// </summary>
        private class NativeMethods
        {
            #region I-9093 DLL Dependency

            // 取得韌體版本
            [System.Runtime.InteropServices.DllImport ("pac_i9093.dll")]
            public static extern Int16 pac_i9093_GetFirmwareVersion(int Slot);

            // 取得API函式庫版本
            [System.Runtime.InteropServices.DllImport ("pac_i9093.dll")]
            public static extern Int16 pac_i9093_GetLibVersion();

            // 取得API函式庫日期
            [System.Runtime.InteropServices.DllImport ("pac_i9093.dll")]
            public static extern void pac_i9093_GetLibDate(byte[] libDate);

            // I-9093 初始化動作
            [System.Runtime.InteropServices.DllImport ("pac_i9093.dll")]
            public static extern Int16 pac_i9093_Init(int Slot);

            // I-9093 設定 Mode 模式
            [System.Runtime.InteropServices.DllImport ("pac_i9093.dll")]
            public static extern Int16 pac_i9093_SetMode(int Slot, int Channel, int Mode);

            // I-9093 取得 Mode
            [System.Runtime.InteropServices.DllImport ("pac_i9093.dll")]
            public static extern Int16 pac_i9093_GetMode(int Slot, int Channel, ref int Mode);
            
            // I-9093 讀取 Line 狀態
            [System.Runtime.InteropServices.DllImport ("pac_i9093.dll")]
            public static extern Int16 pac_i9093_GetLineStatus(int Slot, int Channel, ref int A_Status,
                                                               ref int B_Status, ref int C_Status);
    
            //  i9093 讀取 C Index狀態
            [System.Runtime.InteropServices.DllImport ("pac_i9093.dll")]
            public static extern Int16 pac_i9093_GetIndex(int Slot, int Channel, ref int C_Index);

            // I-9093 設定XOR值
            [System.Runtime.InteropServices.DllImport ("pac_i9093.dll")]
            public static extern Int16 pac_i9093_SetXOR(int Slot, int Channel, int XOR);

            // I-9093 取得XOR值
            [System.Runtime.InteropServices.DllImport ("pac_i9093.dll")]
            public static extern Int16 pac_i9093_GetXOR(int Slot, int Channel, ref int XOR);

            // I-9093 讀取編碼值
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_Read32BitEncoder(int Slot, int Channel, ref int EncoderValue);

            // I-9093 清除編碼值
            [System.Runtime.InteropServices.DllImport ("pac_i9093.dll")]
            public static extern Int16 pac_i9093_ResetEncoder(int Slot, int Channel);

            // I-9093 設定Preset值
            [System.Runtime.InteropServices.DllImport ("pac_i9093.dll")]
            public static extern Int16 pac_i9093_SetPresetValue(int Slot, int Channel, int preset);

            //  i9093 讀取 Preset值
            [System.Runtime.InteropServices.DllImport ("pac_i9093.dll")]
            public static extern Int16 pac_i9093_GetPresetValue(int slot,int channel,ref int presetValue);
            
            // i9093 設定濾波狀態
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_SetLowPassFilter(int Slot, int Channel, int filter);
            
            //  i9093 讀取濾波狀態
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_GetLowPassFilter(int slot, int channel, ref int filter);

            
            // I-9093 讀取鎖存計數值
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_ReadLatchedPosition(int slot, int ch, ref int Data32);

            // I-9093 讀取新的計數值    在Edge和Level的模式使用
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_ReadNextPosition(int slot, int ch, ref int Data32);

            // I-9093 設定外部觸發模式
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_SetExTrigMode(int slot, int ch, byte Mode);

            // I-9093 取得外部觸發模式
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_GetExTrigMode(int slot, int ch, ref byte Mode);

            // I-9093 設定外部訊號觸發方式
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_SetExSignal(int slot, byte Edge);

            // I-9093 讀取外部訊號觸發方式
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_GetExSignal(int slot, ref byte Edge);

            // I-9093 設定第一次觸發位置
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_SetFirstTrigPosition(int slot, int ch, Int32 Position);

            // I-9093 讀取第一次觸發位置
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_GetFirstTrigPosition(int slot, int ch, ref int Position);

            // I-9093 設定觸發距離
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_SetTrigDistance(int slot, int ch, int Distance);

            // I-9093 讀取觸發距離
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_GetTrigDistance(int slot, int ch, ref int Distance);

            // I-9093 設定預備觸發步驟
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_SetPreTriggerSteps(int slot, int ch, byte Steps);

            // I-9093 讀取預備觸發步驟
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_GetPreTriggerSteps(int slot, int ch, ref byte Steps);

            // I-9093 設定通道能否產生輸出觸發訊號
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_ConfigTriggerOut(int slot, int ch, byte enStatus);

            // I-9093 取得通道能否產生輸出觸發訊號的狀態
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_GetTriggerOutConfig(int slot, int ch, ref byte enStatus);

            // I-9093 Clears next position, this function clears next position, this means
            // wheither the first trigger or the second trigger is not occured.
            [System.Runtime.InteropServices.DllImport("pac_i9093.dll")]
            public static extern Int16 pac_i9093_ClearNextPosition(int slot, int ch);
            #endregion
        }
    }
}

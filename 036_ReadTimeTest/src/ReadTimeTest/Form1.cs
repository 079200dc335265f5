/*
 * Reads four analog channels from an I-8017W module at a fixed rate, using a multimedia timer, and
 * lists the samples. The Start handler checks the inputs, writes a registry priority, starts the
 * periodic timer and then stays in RunMonitor. Each timer callback adds one four-channel sample to
 * buff and advances loop and dataCnt. RunMonitor polls those fields until runFlag turns false,
 * then prints buff to the list box. A slot must first be chosen in the combo box so that s17W
 * holds an initialised module.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using PACNET;
using System.Threading;

namespace ReadTimeTest
{
    public partial class Form1 : Form
    {
        [DllImport("mmtimer.dll", EntryPoint = "timeBeginPeriod")]
        private static extern UInt32 timeBeginPeriod(UInt32 period);
        [DllImport("mmtimer.dll", EntryPoint = "timeEndPeriod")]
        private static extern UInt32 timeEndPeriod(UInt32 period);
        [DllImport("mmtimer.dll", EntryPoint = "timeSetEvent")]
        private static extern UInt32 timeSetEvent(UInt32 uDelay, UInt32 uResolution, TimerCallback lpTimeProc, UIntPtr dwUser, UInt32 fuEvent);
        [DllImport("mmtimer.dll", EntryPoint = "timeKillEvent")]
        private static extern UInt32 timeKillEvent(UInt32 uTimerID);

        /// <summary>
        /// TIME_ONESHOT and TIME_CALLBACK_FUNCTION are both 0, so only TIME_PERIODIC sets a bit;
        /// the value passed to the timer is 1.
        /// </summary>
        [Flags]
        public enum fuEvent : uint
        {
            TIME_ONESHOT = 0,  /* program timer for single event */
            TIME_PERIODIC = 1,  /* program for continuous periodic event */
            TIME_CALLBACK_FUNCTION = 0,  /* callback is function */
        }
        //********** Callback 宣告
        private delegate void TimerCallback(uint uTimerID, uint uMsg, UIntPtr dwUser, UIntPtr dw1, UIntPtr dw2);

        private bool runFlag;

        public int i, ch, loop, testCnt, dataCnt;
        public float[] buff = new float[8000];
        public uint ticks;

        TimerCallback _timeproc = null;			// Keeps user callback from being garbage collected

        short s17W = -1;
        private int wFlag;
        private float value;

        private uint uiTimerID;
        //***********************

        public Form1()
        {
            InitializeComponent();
        }

        //******TimerCallback
        private void TimeProc_(uint uID, uint uMsg, UIntPtr dwUser, UIntPtr dw1, UIntPtr dw2)
        {
            // Each call stores channels 0 to 3 in buff[dataCnt] to buff[dataCnt+3]; the third call
            // (dataCnt 8) fills buff[8] to buff[11].
            for (ch = 0; ch < 4; ch++)
            {
                pac8017HWNet.pac8017HW.ReadAI(s17W, ch, 0, ref value);
                buff[dataCnt + ch] = value;
            }
            loop++;
            dataCnt = dataCnt + 4;
            // After testCnt calls the callback stops its own timer and clears runFlag, which ends
            // RunMonitor's wait.
            if (loop >= testCnt)
            {
                timeKillEvent(uiTimerID);
                timeEndPeriod(1);
                runFlag = false;
            }
        }

        private void btntimeSetEvent_Click(object sender, EventArgs e)
        {
            if (runFlag)
                return;
            // s17W stays -1 until cboSlot_SelectedIndexChanged initialises a module.
            if (s17W == -1)
            {
                MessageBox.Show("Module not selec");
                return;
            }
            if (Convert.ToInt16(txtInterval.Text) < 2)
            {
                MessageBox.Show("Interval should more then 2ms");
                return;
            }
            // Each loop uses four floats, so the 8000-entry buffer allows at most 2000 loops; the
            // default 50 uses 200 entries.
            if (Convert.ToInt16(txtloop.Text) > buff.Length / 4)
            {
                MessageBox.Show("Loop should be " + (buff.Length / 4).ToString() + " or less");
                return;
            }
            bool blResult;
            // The key is created if it is missing, so that the Priority256 value can be written
            // under it.
            blResult = PAC_Reg.RegKeyExist(@"HKEY_LOCAL_MACHINE\System\MMTIMER\");
            if (!blResult)
            {
                Console.WriteLine("not exist and to set reg ");
                blResult = PAC_Reg.RegCreateKey(@"HKEY_LOCAL_MACHINE\System\MMTIMER\");

                if (!blResult)
                {
                    uint ErrVal;
                    ErrVal = ErrHandling.GetLastError();
                    MessageBox.Show(((PACNET.ErrCode)ErrVal).ToString() + "\nError Code: 0x" + ErrVal.ToString("X"));
                    return;
                }
            }
            uint Priority = Convert.ToUInt32(txtPriority.Text);
            blResult = PAC_Reg.RegSetDWORD(@"HKEY_LOCAL_MACHINE\System\MMTIMER\Priority256", Priority);

            if (!blResult)
            {
                uint ErrVal;
                ErrVal = ErrHandling.GetLastError();
                MessageBox.Show(((PACNET.ErrCode)ErrVal).ToString() + "\nError Code: 0x" + ErrVal.ToString("X"));
                return;
            }
            testCnt = Convert.ToInt16(txtloop.Text);
            // The bar's maximum equals the loop count, so RunMonitor can copy loop straight into
            // pBar.Value.
            pBar.Maximum = testCnt;
            pBar.Value = 0;
            //***********
            loop = 0;
            dataCnt = 0;
            uint timerInterval = Convert.ToUInt32(txtInterval.Text);
            //*******
            timeBeginPeriod(1);
            // The timeBeginPeriod(1) above is matched by timeEndPeriod(1) in whichever path stops
            // the timer: the callback after the last loop, or the Stop button.
            fuEvent eventType = fuEvent.TIME_PERIODIC;
            _timeproc = new TimerCallback(TimeProc_);
            // start timer
            uiTimerID = timeSetEvent(timerInterval, 1, _timeproc, UIntPtr.Zero, (uint)eventType);
            runFlag = true;
            // RunMonitor returns only after runFlag is false, so this click handler stays active
            // for the whole run.
            RunMonitor();
        }

        /// <summary>
        /// Polls the shared counters every 10 ms. Application.DoEvents keeps the form processing
        /// input during the wait, which lets Stop be clicked.
        /// </summary>
        private void RunMonitor()
        {
            while (runFlag)
            {
                this.Text = loop.ToString();
                pBar.Value = loop;
                Thread.Sleep(10);
                Application.DoEvents();
            }
            //**************
            for (i = 0; i < dataCnt; i = i + 4)
            {
                // One row per sample: "[index],ch0,ch1,ch2,ch3", where index is i/4; for example,
                // i = 8 gives row [2].
                string inStr = string.Format("[{0}],{1},{2},{3},{4}", i / 4, buff[i], buff[i + 1], buff[i + 2], buff[i + 3]);
                listBox1.Items.Add(inStr);
            }
            pBar.Value = 0;  
        }

        private void btntimeKillEvent_Click(object sender, EventArgs e)
        {
            // The runFlag check kills the timer only once. After the callback has already stopped
            // it, this returns at once.
            if (!runFlag)
                return;
            timeKillEvent(uiTimerID);
            timeEndPeriod(1);
            runFlag = false;
        }

        private void cboSlot_SelectedIndexChanged(object sender, EventArgs e)
        {
            short a, b;
            a = (Int16)cboSlot.SelectedIndex;
            b = -1;
            // Only a zero result stores the slot in s17W; on failure s17W keeps its previous
            // value.
            b = pac8017HWNet.pac8017HW.Init(a);
            if (b == 0)
                s17W = a;
            else
            {
                MessageBox.Show("Can not init I-8017W at slot " + a.ToString());
            }
        }

        private void butclr_Click(object sender, EventArgs e)
        {
            listBox1.Items.Clear();
        }

        //******** save file
        private void butsave_Click(object sender, EventArgs e)
        {
            int ii;
            if (saveFileDialog1.ShowDialog() != DialogResult.OK)
                return;
            // ".CSV" is always added to the chosen name, so "data" is written as "data.CSV".
            string strm = saveFileDialog1.FileName + ".CSV";
            int linecnt = listBox1.Items.Count;
            System.IO.StreamWriter writer = new System.IO.StreamWriter(strm);
            for (ii = 0; ii < linecnt; ii++)
            {
                writer.WriteLine(listBox1.Items[ii].ToString());
            }
            writer.Flush();
            writer.Close();
            MessageBox.Show("Save file compalte");
        }

    }
}

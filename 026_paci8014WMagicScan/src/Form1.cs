/*
 * Drives an I-8014W analog input module through the pac8014WNet wrapper. Picking a slot runs Init
 * and shows the jumper setting. Setting copies the channel and gain choices into chArr and gainArr
 * and configures the scan. Start launches ReadFUN on a background thread, which fills hexData and
 * advances totalScanned while timer1 polls those fields on the UI thread. When the run ends,
 * ShowAI calibrates and lists the readings, and the save button writes the same calibrated values
 * as CSV beside the executable.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Windows.Forms;
using System.Threading;
using System.IO;
using pac8014WNet;

namespace pac_i8014W_MagicScan
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// GetTickCount returns milliseconds; T1 is taken at Start, and T2 holds the elapsed time
        /// when ReadFUN stops the scan.
        /// </summary>
        [System.Runtime.InteropServices.DllImport("coredll.dll")]
        private static extern UInt32 GetTickCount();
        [System.Runtime.InteropServices.DllImport("coredll.dll")]
        private static extern UInt32 GetModuleFileName(IntPtr hModule, System.Text.StringBuilder lpFileName, int nSize);  //for getting  the module path (the process program path)

        /// <summary>
        /// Sizes the per-read buffer in ReadFUN, so one ReadFIFO call delivers at most 4096
        /// samples.
        /// </summary>
        private static Int16 MAX_FIFO=4096;
        /// <summary>
        /// slotIndex changes only when Init succeeds for the chosen slot; jumper is used as an
        /// index into JumperStr.
        /// </summary>
        private static Int16 slotIndex=0, jumper=0;
        private static Int16 maxCh = 8;
        private static Int32 runCnt=0;
        private Int16 scanChCount;
        /// <summary>
        /// Only the first scanChCount entries are refreshed by Setting; later entries keep older
        /// values, but the whole arrays are passed to ConfigMagicScan along with the count.
        /// </summary>
        private Int16[] chArr = new Int16[16];
        private Int16[] gainArr = new Int16[16];
        private UInt32 T1, T2;
        private Single sampleRate, realsampleRate=0;
        private Int16 scanMode;
        private Int16 triggerSource;
        private Int16 triggerState;
        /// <summary>
        /// Raw readings in scan order; sample j belongs to scan position j % scanChCount. Its
        /// length of 8192 is the upper bound Setting enforces on TargetCnt.
        /// </summary>
        private Int16[] hexData = new Int16[8192];
        /// <summary>
        /// Written by the scan thread and read by timer1_Tick, ShowAI and SaveAI; reset to 0 on
        /// each Start.
        /// </summary>
        private Int16 totalScanned=0;
        private Int16 TargetCnt;
        private Thread ScanThread;
        private string[] GainStr = {"+/-10V", "+/-5V", "+/-2.5V", "+/-1.25V", "+/-20mA" };
        private string[] ModeStr = {"M1:Standard ", "M2:Sample and Hold "};
        private string[] SourceStr = { "Software Command","Internal Interrupt Signal", "External Trigger Signal" };
        private string[] StateStr = { "High", "Low" };
        /// <summary>
        /// Set only at the end of a valid Setting, and cleared when the rate or count is rejected;
        /// Start refuses to run while it is false.
        /// </summary>
        private bool ConfigFlag = false;
        /// <summary>
        /// Keeps ReadFUN looping; it is set before the thread starts and cleared when the run ends.
        /// </summary>
        private bool ThreadFlag = false;
        private DateTime startTime = DateTime.Now; 

        public Form1()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Selecting the first item of every combo keeps SelectedIndex from being -1 when
        /// btnSet_Click casts it. cboSlot is left unselected, so slotIndex stays 0 until a slot is
        /// picked.
        /// </summary>
        private void Form1_Load(object sender, EventArgs e)
        {
            ComboBox[] cboType = {cboType0,cboType1,cboType2,cboType3,cboType4,cboType5,cboType6,cboType7,
                                    cboType8,cboType9,cboType10,cboType11,cboType12,cboType13,cboType14,cboType15};
            ComboBox[] cboChArr = {cboChArr0,cboChArr1,cboChArr2,cboChArr3,cboChArr4,cboChArr5,cboChArr6,cboChArr7,
                                    cboChArr8,cboChArr9,cboChArr10,cboChArr11,cboChArr12,cboChArr13,cboChArr14,cboChArr15};
            cboChCnt.SelectedIndex=0;
            cboScanMode.SelectedIndex=0;
            cboTrigSrc.SelectedIndex=0;
            cboTrigState.SelectedIndex=0;
            for (int n=0; n<16; n++)
            {
               cboType[n].SelectedIndex=0;
               cboChArr[n].SelectedIndex=0;
            }
        }
        
        private void timer1_Tick(object sender, EventArgs e)
        {                
            // The UI thread polls the shared counter that the scan thread advances. Readings are
            // listed once the target count is reached, or the scan thread has ended on a timeout.
            if ( totalScanned >= TargetCnt || !ScanThread.IsAlive)
            {
                timer1.Enabled = false;
                ShowAI();
            }         
            // T2 is not reset on Start, so until the new run ends this box shows the previous
            // run's time.
            txtDataCnt .Text = totalScanned.ToString();
            txtTicks.Text = T2.ToString();
        }

        private void cboSlot_SelectedIndexChanged(object sender, EventArgs e)
        {
            Int32 nRet=-1;
            String[] JumperStr = new String[2];
            JumperStr[0] = "Differential";
            JumperStr[1] = "Single Ended" ;   
            // A return of 0 is treated as success; on any other value slotIndex and lbJumper keep
            // their previous state.
            nRet = pac8014W.Init((Int16)cboSlot.SelectedIndex);
            if( nRet ==0){
                slotIndex = (Int16)cboSlot.SelectedIndex;
                jumper = pac8014W.SingleEndJumper(slotIndex);
                // SingleEndJumper's result indexes JumperStr: 0 is Differential, 1 is Single
                // Ended.
                lbJumper.Text = JumperStr[jumper];
            }else
            {
                MessageBox.Show("I-8014W is not at slot "+cboSlot.SelectedIndex.ToString());   
            }
        }

        private void btnStart_Click(object sender, EventArgs e)
        {
            // Ignored while the scan thread still reads: a second one would share hexData and
            // totalScanned with it.
            if (ScanThread != null && ScanThread.IsAlive)
                return;
            if(ConfigFlag==false)
            {
                MessageBox.Show("Please Configure the Magic Scan Parameters first","Error");
            }else
            {
                if(triggerSource == 2)
                {
                    lstMsg.Items.Add(string.Format("Wait for external trigger signal source to {0} .....",StateStr[triggerState]));
                }                                 
                // Reset before StartMagicScan so the new run writes hexData from index 0.
                totalScanned =0;
                pac8014W.StartMagicScan(slotIndex);
                T1 = GetTickCount();
                ScanThread = new Thread(new ThreadStart(ReadFUN));
                // ThreadFlag must be true before the thread starts, or the do-while would exit
                // after one read.
                ThreadFlag = true;
                ScanThread.Start();
                timer1.Enabled = true;     
            } 
        }

        /// <summary>
        /// Each pass asks ReadFIFO for only the samples still missing and appends what arrives at
        /// offset totalScanned. For example, with TargetCnt 200 and 150 already held, the next
        /// request is for 50.
        /// </summary>
        private void ReadFUN()
        {
	    Int16 nRet;
	    Int16[] DataBuffer=new Int16[MAX_FIFO];
	    Int16 nRead=0;	    
	    do{
		nRet = pac8014W.ReadFIFO(slotIndex, DataBuffer, (Int16)(TargetCnt-totalScanned), ref nRead);
		// A return of -6 from ReadFIFO ends the run. The elapsed time is recorded and the scan is
		// stopped; the loop then ends, and the timer sees the thread end and lists the data.
		if (nRet == -6) {
		    T2 = GetTickCount()-T1;              
		    pac8014W.StopMagicScan(slotIndex);
		    ThreadFlag=false;
		}		
            
		if (nRead >0)
		{
		    for (int k=0; k<nRead; k++)
		    {
			hexData[totalScanned+k] = DataBuffer[k];
		    }		  
		    totalScanned +=nRead;
		    // Reaching the target records the elapsed time, stops the module and clears ThreadFlag
		    // before the thread ends itself.
		    if (totalScanned>=TargetCnt)
		    {
			T2 = GetTickCount()-T1;              
			pac8014W.StopMagicScan(slotIndex);
			ThreadFlag=false;
			ScanThread.Abort();
			ScanThread.Join();
			timer1.Enabled = false;            
		    }		 		    		  
		}
		// The 10 ms pause between reads lets the module's FIFO collect more samples.
		Thread.Sleep(10);
	    }while(ThreadFlag);
		       
        }

        /// <summary>
        /// Each raw sample is calibrated with the gain of its scan position. For example, with
        /// scanChCount 3, sample 4 is at position 1 and uses chArr[1] and gainArr[1].
        /// </summary>
        private void ShowAI()
        {
           float AI=0;
           lstData.Items.Clear(); 
           for (int j=0; j<totalScanned ;j++)
            {   
               pac8014W.CalibrateData(slotIndex,gainArr[j % scanChCount], hexData[j], ref AI);
               lstData.Items.Add(string.Format("CH[{0}]= {1}", chArr[j % scanChCount],AI));
            }  
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            Application.Exit();
        }

        private void SaveAI()
        {
            // The name has month, day, hour, minute and second but no year; a second save within
            // the same second overwrites the file, because append is false.
            String datetim = string.Format("{0:00}_{1:00}_{2:00}_{3:00}_{4:00}", DateTime.Now.Month,DateTime.Now.Day,
                                            DateTime.Now.Hour,DateTime.Now.Minute,DateTime.Now.Second);
            String filename = GetAppPath() + @"\SampleData"+datetim+".csv";
            String strLine=String.Empty;
            System.IO.StreamWriter sw = new System.IO.StreamWriter(filename, false, Encoding.Default);
            float AIvalue=0;
            // Writes one CSV row per scan round, starting with the index of the round's first
            // sample. With scanChCount 2 and 5 samples, the rows are "0,v0,v1", "2,v2,v3" and
            // "4,v4". With no samples, a single empty line is written.
            for (int a=0; a<totalScanned; a++)
            {
                pac8014W.CalibrateData(slotIndex,gainArr[a % scanChCount],hexData[a], ref AIvalue);
                if ((a % scanChCount)!=0)
                    strLine=strLine+","+AIvalue;        //same row, append the next channel
                else
                {
                    if(a!=0)
                        sw.WriteLine(strLine);      // ready write to csv
                    strLine = a + "," + AIvalue;    //newline have new pin and data
                }                
            }
            sw.WriteLine(strLine);
            sw.Flush();
            sw.Close();
        }

        private void btnSet_Click(object sender, EventArgs e)
        {
            Int16 n;
            ComboBox[] cboType = {cboType0,cboType1,cboType2,cboType3,cboType4,cboType5,cboType6,cboType7,
                                    cboType8,cboType9,cboType10,cboType11,cboType12,cboType13,cboType14,cboType15};
            ComboBox[] cboChArr = {cboChArr0,cboChArr1,cboChArr2,cboChArr3,cboChArr4,cboChArr5,cboChArr6,cboChArr7,
                                    cboChArr8,cboChArr9,cboChArr10,cboChArr11,cboChArr12,cboChArr13,cboChArr14,cboChArr15};
            // Ignored while the scan thread still reads: a count below what it holds would leave it
            // reading forever.
            if (ScanThread != null && ScanThread.IsAlive)
                return;
            
            lstMsg.Items.Clear(); 
            // The combo index runs 0 to 15, so scanChCount runs 1 to 16 and only that many rows of
            // combos are read.
            scanChCount = (Int16)(cboChCnt.SelectedIndex+1);
           
            for(n=0; n<scanChCount; n++)
            {
                chArr[n] = (Int16)cboChArr[n].SelectedIndex;
                gainArr[n] = (Int16)cboType[n].SelectedIndex;
                lstMsg.Items.Add(string.Format("Selected Magic Scan Channel Gain Array[{0}] C = {1}  G ={2}", n,chArr[n],gainArr[n]));                 
            }      
           
            // A rate or count that is not a number, or a count that hexData cannot hold, is refused
            // before the module is configured, and Start stays blocked until a valid Setting.
            if (!Single.TryParse(txtSampleRate.Text, out sampleRate) || !Int16.TryParse(txtTargetCnt.Text, out TargetCnt) || TargetCnt < 1 || TargetCnt > hexData.Length)
            {
                ConfigFlag = false;
                MessageBox.Show("Please enter a number for the sample rate and a target count of 1 to " + hexData.Length.ToString(), "Error");
                return;
            }
            // Gives mode 1 or 2, which is why ModeStr is indexed with scanMode-1.
            scanMode = (Int16)(cboScanMode.SelectedIndex+1);
            // Only the first item maps to 0; both other trigger items become source 2. So the wait
            // message in Start and the trigger-state line apply to either of them.
            if(cboTrigSrc.SelectedIndex ==0 ) 
                triggerSource = (Int16)cboTrigSrc.SelectedIndex;
            else 
                triggerSource = 2;            
            triggerState = (Int16)(cboTrigState.SelectedIndex);
            // realsampleRate comes back by ref from ConfigMagicScan and is shown next to the
            // requested rate.
            pac8014W.ConfigMagicScan(slotIndex, chArr, gainArr, scanChCount, 
                                sampleRate, scanMode, triggerSource, triggerState, ref realsampleRate);            
            lstMsg.Items.Add(string.Format("The Magic Scan Configurations of I-8014W are:"));            
            lstMsg.Items.Add(string.Format("Scan channel count = {0}, Total sample count ={1}", scanChCount,TargetCnt));            
            for(n=0; n<scanChCount; n++)
            {
                lstMsg.Items.Add(string.Format("CH[{0}]= {1} Gain[{2}]= {3} ( {4} )", n,chArr[n],n,gainArr[n],GainStr[gainArr[n]]));
            }
            lstMsg.Items.Add(string.Format("Scan Mode = {0} ( {1} )", scanMode, ModeStr[scanMode-1]));
            lstMsg.Items.Add(string.Format("Trigger Source = {0} ( {1} )", triggerSource, SourceStr[triggerSource]));
            if(triggerSource ==2) 
                lstMsg.Items.Add(string.Format("Trigger State = {0} ( {1} )", triggerState,StateStr[triggerState]));            
            else
                lstMsg.Items.Add(string.Format("Trigger State = {0} ( No need for External Trigger Signal )", triggerState));                
            lstMsg.Items.Add(string.Format("Set Sample Rate = {0}  Real Sample Rate = {1}", sampleRate,realsampleRate));
            ConfigFlag = true;                 
        }
                
        private void btnStop_Click(object sender, EventArgs e)
        {
            SaveAI();
        }
        //////////////////////////////////////////
// Execution file path
private string GetAppPath()
{
    // GetModuleFileName with a null handle gives the running executable's full path. Characters
    // are then trimmed until it ends in a backslash, so "\Temp\app.exe" becomes "\Temp\". If the
    // call fails, the empty result makes SaveAI write "\SampleData….csv" at the root.
    string path = "";
    System.Text.StringBuilder sb = new System.Text.StringBuilder(256);
    uint res = GetModuleFileName(IntPtr.Zero, sb, sb.Capacity);
    if (res != 0)
        path = sb.ToString();
    else
        return string.Empty;
    while (!path.EndsWith("\\"))
    {
        path = path.Remove(path.Length - 1, 1);
    }
    return path;
}
        
    }
}

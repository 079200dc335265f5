/*
 * Configures and runs a buffered multichannel analog scan on an I-8014W module through
 * pac8014WNet, then shows and saves the calibrated readings. Choosing a slot calls Init and reads
 * the wiring jumper. Setting copies the per-position channel and gain choices, checks the rate and
 * count, and configures the module. Start launches ReadFUN on a background thread, which appends
 * raw values to hexData and advances totalScanned, while a 1 ms UI timer polls that count and
 * shows the data once the target is reached or the thread ends. The calls must come in this order:
 * slot, Setting, Start, then Save.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using System.Threading;
using System.IO;
using pac8014WNet;

namespace pac_i8014W_MagicScan
{
	public class Form1 : System.Windows.Forms.Form
	{
		private System.ComponentModel.IContainer components;

		public Form1()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
		}

	


		/// <summary>PInvoke.The GetTickCount function retrieves the number of milliseconds that have elapsed since WindowsCE was started.
		/// </summary>
		[DllImport("coredll.dll")]private static extern UInt32 GetTickCount(); //in winbase.h

		/// <summary>PInvoke.This function obtains the fully quialified path of the file that contains the specified module. 
		/// </summary>
		[DllImport("coredll.dll")]private static extern UInt32 GetModuleFileName(IntPtr hModule, System.Text.StringBuilder lpFileName,int nSize); 

		/// <summary>The GetAppPath function get an applications's detail fill path
		/// </summary>
		private string GetAppPath()
		{
			string appPath = "";
			System.Text.StringBuilder appName = new System.Text.StringBuilder(256);
			
			// A zero hModule asks for the running executable's own path; a zero return means
			// nothing was copied, and then an empty string is returned.
			if (GetModuleFileName(IntPtr.Zero, appName, appName.Capacity) > 0)
			{
				appPath = appName.ToString();
			}
			else
				return string.Empty;

			int i = 0;
			// Characters are dropped from the end until the path ends in a backslash, leaving the
			// executable's folder: "\Program Files\App\App.exe" becomes "\Program Files\App\".
			while(!appPath.EndsWith("\\"))
			{
				i = appPath.Length-1;
				appPath = appPath.Remove(i,1);
			}
			return appPath;
		}

		/// <summary>
		/// These hold the channel index and gain index for each scan position. Setting fills the
		/// first scanChCount entries, and ShowAI and SaveAI read position i % scanChCount for
		/// sample i.
		/// </summary>
		private short[] chArr = new short[16];
		private short[] gainArr = new short[16];
	
		/// <summary>
		/// This is the size of ReadFUN's per-read buffer, 4096 values.
		/// </summary>
		private static short MAX_FIFO = 1024*4;
		private static short slotIndex = 0;
		private static short jumper = 0;   //0:Differential   1:Single-Ended
		private static short maxCh = 8;
		private static int runCnt=0;

		/// <summary>
		/// Room for two FIFOs' worth of raw samples, 8192 values; Setting refuses a TargetCnt above
		/// this size.
		/// </summary>
		private short[] hexData = new short[MAX_FIFO*2];


		/// <summary>
		/// These tables are indexed directly by settings: GainStr by gainArr, ModeStr by
		/// scanMode-1, SourceStr by triggerSource and StateStr by triggerState.
		/// </summary>
		private string[] GainStr = new string[] {"+/-10V", "+/-5V","+/-2.5V","+/-1.25V","+/-20mA"};
		private string[] ModeStr = new string[] {"M1:Standard ", "M2:Sample and Hold "};
		private string[] SourceStr = new string[] {"Software Command","Internal Interrupt Signal", "External Trigger Signal"};
		private string[] StateStr = new string[] {"High", "Low"};
		
		System.DateTime startTime = System.DateTime.Now;
		
		
		/// <summary>
		/// The timer runs every 1 ms and is enabled only from Start until the scan finishes.
		/// </summary>
		private System.Windows.Forms.Timer timer1;

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.timer1 = new System.Windows.Forms.Timer();
			this.tb14w = new System.Windows.Forms.TabControl();
			this.tbConfig = new System.Windows.Forms.TabPage();
			this.btnSet = new System.Windows.Forms.Button();
			this.cboChArr15 = new System.Windows.Forms.ComboBox();
			this.cboChArr14 = new System.Windows.Forms.ComboBox();
			this.cboChArr13 = new System.Windows.Forms.ComboBox();
			this.cboChArr12 = new System.Windows.Forms.ComboBox();
			this.cboChArr11 = new System.Windows.Forms.ComboBox();
			this.cboChArr10 = new System.Windows.Forms.ComboBox();
			this.cboChArr9 = new System.Windows.Forms.ComboBox();
			this.cboChArr8 = new System.Windows.Forms.ComboBox();
			this.cboChArr7 = new System.Windows.Forms.ComboBox();
			this.cboChArr6 = new System.Windows.Forms.ComboBox();
			this.cboChArr5 = new System.Windows.Forms.ComboBox();
			this.cboChArr4 = new System.Windows.Forms.ComboBox();
			this.cboChArr3 = new System.Windows.Forms.ComboBox();
			this.cboChArr2 = new System.Windows.Forms.ComboBox();
			this.cboChArr1 = new System.Windows.Forms.ComboBox();
			this.cboChArr0 = new System.Windows.Forms.ComboBox();
			this.cboType15 = new System.Windows.Forms.ComboBox();
			this.cboType14 = new System.Windows.Forms.ComboBox();
			this.cboType13 = new System.Windows.Forms.ComboBox();
			this.cboType12 = new System.Windows.Forms.ComboBox();
			this.cboType11 = new System.Windows.Forms.ComboBox();
			this.cboType10 = new System.Windows.Forms.ComboBox();
			this.cboType9 = new System.Windows.Forms.ComboBox();
			this.cboType8 = new System.Windows.Forms.ComboBox();
			this.cboType7 = new System.Windows.Forms.ComboBox();
			this.cboType6 = new System.Windows.Forms.ComboBox();
			this.cboType5 = new System.Windows.Forms.ComboBox();
			this.cboType4 = new System.Windows.Forms.ComboBox();
			this.cboType3 = new System.Windows.Forms.ComboBox();
			this.cboType2 = new System.Windows.Forms.ComboBox();
			this.cboType1 = new System.Windows.Forms.ComboBox();
			this.cboType0 = new System.Windows.Forms.ComboBox();
			this.tbScan = new System.Windows.Forms.TabPage();
			this.label10 = new System.Windows.Forms.Label();
			this.btnExit = new System.Windows.Forms.Button();
			this.label11 = new System.Windows.Forms.Label();
			this.txtDataCnt = new System.Windows.Forms.TextBox();
			this.lbtotal = new System.Windows.Forms.Label();
			this.txtTicks = new System.Windows.Forms.TextBox();
			this.label8 = new System.Windows.Forms.Label();
			this.lstData = new System.Windows.Forms.ListBox();
			this.lstMsg = new System.Windows.Forms.ListBox();
			this.btnStop = new System.Windows.Forms.Button();
			this.btnStart = new System.Windows.Forms.Button();
			this.txtTargetCnt = new System.Windows.Forms.TextBox();
			this.txtSampleRate = new System.Windows.Forms.TextBox();
			this.label7 = new System.Windows.Forms.Label();
			this.label6 = new System.Windows.Forms.Label();
			this.cboTrigState = new System.Windows.Forms.ComboBox();
			this.label5 = new System.Windows.Forms.Label();
			this.cboTrigSrc = new System.Windows.Forms.ComboBox();
			this.label4 = new System.Windows.Forms.Label();
			this.cboScanMode = new System.Windows.Forms.ComboBox();
			this.label3 = new System.Windows.Forms.Label();
			this.cboChCnt = new System.Windows.Forms.ComboBox();
			this.label2 = new System.Windows.Forms.Label();
			this.lbJumper = new System.Windows.Forms.Label();
			this.label21 = new System.Windows.Forms.Label();
			this.cboSlot = new System.Windows.Forms.ComboBox();
			this.label1 = new System.Windows.Forms.Label();
			this.tb14w.SuspendLayout();
			this.tbConfig.SuspendLayout();
			this.tbScan.SuspendLayout();
			this.SuspendLayout();
			// 
			// timer1
			// 
			this.timer1.Interval = 1;
			this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
			// 
			// tb14w
			// 
			this.tb14w.Controls.Add(this.tbConfig);
			this.tb14w.Controls.Add(this.tbScan);
			this.tb14w.Location = new System.Drawing.Point(8, 7);
			this.tb14w.Name = "tb14w";
			this.tb14w.SelectedIndex = 0;
			this.tb14w.Size = new System.Drawing.Size(597, 405);
			this.tb14w.TabIndex = 0;
			// 
			// tbConfig
			// 
			this.tbConfig.Controls.Add(this.txtTargetCnt);
			this.tbConfig.Controls.Add(this.txtSampleRate);
			this.tbConfig.Controls.Add(this.label7);
			this.tbConfig.Controls.Add(this.label6);
			this.tbConfig.Controls.Add(this.cboTrigState);
			this.tbConfig.Controls.Add(this.label5);
			this.tbConfig.Controls.Add(this.cboTrigSrc);
			this.tbConfig.Controls.Add(this.label4);
			this.tbConfig.Controls.Add(this.cboScanMode);
			this.tbConfig.Controls.Add(this.label3);
			this.tbConfig.Controls.Add(this.cboChCnt);
			this.tbConfig.Controls.Add(this.label2);
			this.tbConfig.Controls.Add(this.lbJumper);
			this.tbConfig.Controls.Add(this.label21);
			this.tbConfig.Controls.Add(this.cboSlot);
			this.tbConfig.Controls.Add(this.label1);
			this.tbConfig.Controls.Add(this.btnSet);
			this.tbConfig.Controls.Add(this.cboChArr15);
			this.tbConfig.Controls.Add(this.cboChArr14);
			this.tbConfig.Controls.Add(this.cboChArr13);
			this.tbConfig.Controls.Add(this.cboChArr12);
			this.tbConfig.Controls.Add(this.cboChArr11);
			this.tbConfig.Controls.Add(this.cboChArr10);
			this.tbConfig.Controls.Add(this.cboChArr9);
			this.tbConfig.Controls.Add(this.cboChArr8);
			this.tbConfig.Controls.Add(this.cboChArr7);
			this.tbConfig.Controls.Add(this.cboChArr6);
			this.tbConfig.Controls.Add(this.cboChArr5);
			this.tbConfig.Controls.Add(this.cboChArr4);
			this.tbConfig.Controls.Add(this.cboChArr3);
			this.tbConfig.Controls.Add(this.cboChArr2);
			this.tbConfig.Controls.Add(this.cboChArr1);
			this.tbConfig.Controls.Add(this.cboChArr0);
			this.tbConfig.Controls.Add(this.cboType15);
			this.tbConfig.Controls.Add(this.cboType14);
			this.tbConfig.Controls.Add(this.cboType13);
			this.tbConfig.Controls.Add(this.cboType12);
			this.tbConfig.Controls.Add(this.cboType11);
			this.tbConfig.Controls.Add(this.cboType10);
			this.tbConfig.Controls.Add(this.cboType9);
			this.tbConfig.Controls.Add(this.cboType8);
			this.tbConfig.Controls.Add(this.cboType7);
			this.tbConfig.Controls.Add(this.cboType6);
			this.tbConfig.Controls.Add(this.cboType5);
			this.tbConfig.Controls.Add(this.cboType4);
			this.tbConfig.Controls.Add(this.cboType3);
			this.tbConfig.Controls.Add(this.cboType2);
			this.tbConfig.Controls.Add(this.cboType1);
			this.tbConfig.Controls.Add(this.cboType0);
			this.tbConfig.Location = new System.Drawing.Point(4, 25);
			this.tbConfig.Name = "tbConfig";
			this.tbConfig.Size = new System.Drawing.Size(589, 376);
			this.tbConfig.Text = "Configure Magic Scan";
			// 
			// btnSet
			// 
			this.btnSet.Location = new System.Drawing.Point(403, 164);
			this.btnSet.Name = "btnSet";
			this.btnSet.Size = new System.Drawing.Size(123, 34);
			this.btnSet.TabIndex = 577;
			this.btnSet.Text = "Setting";
			this.btnSet.Click += new System.EventHandler(this.btnSet_Click);
			// 
			// cboChArr15
			// 
			this.cboChArr15.Items.Add("CH:0");
			this.cboChArr15.Items.Add("CH:1");
			this.cboChArr15.Items.Add("CH:2");
			this.cboChArr15.Items.Add("CH:3");
			this.cboChArr15.Items.Add("CH:4");
			this.cboChArr15.Items.Add("CH:5");
			this.cboChArr15.Items.Add("CH:6");
			this.cboChArr15.Items.Add("CH:7");
			this.cboChArr15.Items.Add("CH:8");
			this.cboChArr15.Items.Add("CH:9");
			this.cboChArr15.Items.Add("CH:10");
			this.cboChArr15.Items.Add("CH:11");
			this.cboChArr15.Items.Add("CH:12");
			this.cboChArr15.Items.Add("CH:13");
			this.cboChArr15.Items.Add("CH:14");
			this.cboChArr15.Items.Add("CH:15");
			this.cboChArr15.Location = new System.Drawing.Point(201, 349);
			this.cboChArr15.Name = "cboChArr15";
			this.cboChArr15.Size = new System.Drawing.Size(81, 23);
			this.cboChArr15.TabIndex = 562;
			// 
			// cboChArr14
			// 
			this.cboChArr14.Items.Add("CH:0");
			this.cboChArr14.Items.Add("CH:1");
			this.cboChArr14.Items.Add("CH:2");
			this.cboChArr14.Items.Add("CH:3");
			this.cboChArr14.Items.Add("CH:4");
			this.cboChArr14.Items.Add("CH:5");
			this.cboChArr14.Items.Add("CH:6");
			this.cboChArr14.Items.Add("CH:7");
			this.cboChArr14.Items.Add("CH:8");
			this.cboChArr14.Items.Add("CH:9");
			this.cboChArr14.Items.Add("CH:10");
			this.cboChArr14.Items.Add("CH:11");
			this.cboChArr14.Items.Add("CH:12");
			this.cboChArr14.Items.Add("CH:13");
			this.cboChArr14.Items.Add("CH:14");
			this.cboChArr14.Items.Add("CH:15");
			this.cboChArr14.Location = new System.Drawing.Point(201, 321);
			this.cboChArr14.Name = "cboChArr14";
			this.cboChArr14.Size = new System.Drawing.Size(81, 23);
			this.cboChArr14.TabIndex = 561;
			// 
			// cboChArr13
			// 
			this.cboChArr13.Items.Add("CH:0");
			this.cboChArr13.Items.Add("CH:1");
			this.cboChArr13.Items.Add("CH:2");
			this.cboChArr13.Items.Add("CH:3");
			this.cboChArr13.Items.Add("CH:4");
			this.cboChArr13.Items.Add("CH:5");
			this.cboChArr13.Items.Add("CH:6");
			this.cboChArr13.Items.Add("CH:7");
			this.cboChArr13.Items.Add("CH:8");
			this.cboChArr13.Items.Add("CH:9");
			this.cboChArr13.Items.Add("CH:10");
			this.cboChArr13.Items.Add("CH:11");
			this.cboChArr13.Items.Add("CH:12");
			this.cboChArr13.Items.Add("CH:13");
			this.cboChArr13.Items.Add("CH:14");
			this.cboChArr13.Items.Add("CH:15");
			this.cboChArr13.Location = new System.Drawing.Point(201, 291);
			this.cboChArr13.Name = "cboChArr13";
			this.cboChArr13.Size = new System.Drawing.Size(81, 23);
			this.cboChArr13.TabIndex = 560;
			// 
			// cboChArr12
			// 
			this.cboChArr12.Items.Add("CH:0");
			this.cboChArr12.Items.Add("CH:1");
			this.cboChArr12.Items.Add("CH:2");
			this.cboChArr12.Items.Add("CH:3");
			this.cboChArr12.Items.Add("CH:4");
			this.cboChArr12.Items.Add("CH:5");
			this.cboChArr12.Items.Add("CH:6");
			this.cboChArr12.Items.Add("CH:7");
			this.cboChArr12.Items.Add("CH:8");
			this.cboChArr12.Items.Add("CH:9");
			this.cboChArr12.Items.Add("CH:10");
			this.cboChArr12.Items.Add("CH:11");
			this.cboChArr12.Items.Add("CH:12");
			this.cboChArr12.Items.Add("CH:13");
			this.cboChArr12.Items.Add("CH:14");
			this.cboChArr12.Items.Add("CH:15");
			this.cboChArr12.Location = new System.Drawing.Point(201, 263);
			this.cboChArr12.Name = "cboChArr12";
			this.cboChArr12.Size = new System.Drawing.Size(81, 23);
			this.cboChArr12.TabIndex = 559;
			// 
			// cboChArr11
			// 
			this.cboChArr11.Items.Add("CH:0");
			this.cboChArr11.Items.Add("CH:1");
			this.cboChArr11.Items.Add("CH:2");
			this.cboChArr11.Items.Add("CH:3");
			this.cboChArr11.Items.Add("CH:4");
			this.cboChArr11.Items.Add("CH:5");
			this.cboChArr11.Items.Add("CH:6");
			this.cboChArr11.Items.Add("CH:7");
			this.cboChArr11.Items.Add("CH:8");
			this.cboChArr11.Items.Add("CH:9");
			this.cboChArr11.Items.Add("CH:10");
			this.cboChArr11.Items.Add("CH:11");
			this.cboChArr11.Items.Add("CH:12");
			this.cboChArr11.Items.Add("CH:13");
			this.cboChArr11.Items.Add("CH:14");
			this.cboChArr11.Items.Add("CH:15");
			this.cboChArr11.Location = new System.Drawing.Point(201, 234);
			this.cboChArr11.Name = "cboChArr11";
			this.cboChArr11.Size = new System.Drawing.Size(81, 23);
			this.cboChArr11.TabIndex = 558;
			// 
			// cboChArr10
			// 
			this.cboChArr10.Items.Add("CH:0");
			this.cboChArr10.Items.Add("CH:1");
			this.cboChArr10.Items.Add("CH:2");
			this.cboChArr10.Items.Add("CH:3");
			this.cboChArr10.Items.Add("CH:4");
			this.cboChArr10.Items.Add("CH:5");
			this.cboChArr10.Items.Add("CH:6");
			this.cboChArr10.Items.Add("CH:7");
			this.cboChArr10.Items.Add("CH:8");
			this.cboChArr10.Items.Add("CH:9");
			this.cboChArr10.Items.Add("CH:10");
			this.cboChArr10.Items.Add("CH:11");
			this.cboChArr10.Items.Add("CH:12");
			this.cboChArr10.Items.Add("CH:13");
			this.cboChArr10.Items.Add("CH:14");
			this.cboChArr10.Items.Add("CH:15");
			this.cboChArr10.Location = new System.Drawing.Point(201, 205);
			this.cboChArr10.Name = "cboChArr10";
			this.cboChArr10.Size = new System.Drawing.Size(81, 23);
			this.cboChArr10.TabIndex = 557;
			// 
			// cboChArr9
			// 
			this.cboChArr9.Items.Add("CH:0");
			this.cboChArr9.Items.Add("CH:1");
			this.cboChArr9.Items.Add("CH:2");
			this.cboChArr9.Items.Add("CH:3");
			this.cboChArr9.Items.Add("CH:4");
			this.cboChArr9.Items.Add("CH:5");
			this.cboChArr9.Items.Add("CH:6");
			this.cboChArr9.Items.Add("CH:7");
			this.cboChArr9.Items.Add("CH:8");
			this.cboChArr9.Items.Add("CH:9");
			this.cboChArr9.Items.Add("CH:10");
			this.cboChArr9.Items.Add("CH:11");
			this.cboChArr9.Items.Add("CH:12");
			this.cboChArr9.Items.Add("CH:13");
			this.cboChArr9.Items.Add("CH:14");
			this.cboChArr9.Items.Add("CH:15");
			this.cboChArr9.Location = new System.Drawing.Point(201, 176);
			this.cboChArr9.Name = "cboChArr9";
			this.cboChArr9.Size = new System.Drawing.Size(81, 23);
			this.cboChArr9.TabIndex = 556;
			// 
			// cboChArr8
			// 
			this.cboChArr8.Items.Add("CH:0");
			this.cboChArr8.Items.Add("CH:1");
			this.cboChArr8.Items.Add("CH:2");
			this.cboChArr8.Items.Add("CH:3");
			this.cboChArr8.Items.Add("CH:4");
			this.cboChArr8.Items.Add("CH:5");
			this.cboChArr8.Items.Add("CH:6");
			this.cboChArr8.Items.Add("CH:7");
			this.cboChArr8.Items.Add("CH:8");
			this.cboChArr8.Items.Add("CH:9");
			this.cboChArr8.Items.Add("CH:10");
			this.cboChArr8.Items.Add("CH:11");
			this.cboChArr8.Items.Add("CH:12");
			this.cboChArr8.Items.Add("CH:13");
			this.cboChArr8.Items.Add("CH:14");
			this.cboChArr8.Items.Add("CH:15");
			this.cboChArr8.Location = new System.Drawing.Point(201, 147);
			this.cboChArr8.Name = "cboChArr8";
			this.cboChArr8.Size = new System.Drawing.Size(81, 23);
			this.cboChArr8.TabIndex = 555;
			// 
			// cboChArr7
			// 
			this.cboChArr7.Items.Add("CH:0");
			this.cboChArr7.Items.Add("CH:1");
			this.cboChArr7.Items.Add("CH:2");
			this.cboChArr7.Items.Add("CH:3");
			this.cboChArr7.Items.Add("CH:4");
			this.cboChArr7.Items.Add("CH:5");
			this.cboChArr7.Items.Add("CH:6");
			this.cboChArr7.Items.Add("CH:7");
			this.cboChArr7.Items.Add("CH:8");
			this.cboChArr7.Items.Add("CH:9");
			this.cboChArr7.Items.Add("CH:10");
			this.cboChArr7.Items.Add("CH:11");
			this.cboChArr7.Items.Add("CH:12");
			this.cboChArr7.Items.Add("CH:13");
			this.cboChArr7.Items.Add("CH:14");
			this.cboChArr7.Items.Add("CH:15");
			this.cboChArr7.Location = new System.Drawing.Point(18, 350);
			this.cboChArr7.Name = "cboChArr7";
			this.cboChArr7.Size = new System.Drawing.Size(81, 23);
			this.cboChArr7.TabIndex = 554;
			// 
			// cboChArr6
			// 
			this.cboChArr6.Items.Add("CH:0");
			this.cboChArr6.Items.Add("CH:1");
			this.cboChArr6.Items.Add("CH:2");
			this.cboChArr6.Items.Add("CH:3");
			this.cboChArr6.Items.Add("CH:4");
			this.cboChArr6.Items.Add("CH:5");
			this.cboChArr6.Items.Add("CH:6");
			this.cboChArr6.Items.Add("CH:7");
			this.cboChArr6.Items.Add("CH:8");
			this.cboChArr6.Items.Add("CH:9");
			this.cboChArr6.Items.Add("CH:10");
			this.cboChArr6.Items.Add("CH:11");
			this.cboChArr6.Items.Add("CH:12");
			this.cboChArr6.Items.Add("CH:13");
			this.cboChArr6.Items.Add("CH:14");
			this.cboChArr6.Items.Add("CH:15");
			this.cboChArr6.Location = new System.Drawing.Point(18, 321);
			this.cboChArr6.Name = "cboChArr6";
			this.cboChArr6.Size = new System.Drawing.Size(81, 23);
			this.cboChArr6.TabIndex = 553;
			// 
			// cboChArr5
			// 
			this.cboChArr5.Items.Add("CH:0");
			this.cboChArr5.Items.Add("CH:1");
			this.cboChArr5.Items.Add("CH:2");
			this.cboChArr5.Items.Add("CH:3");
			this.cboChArr5.Items.Add("CH:4");
			this.cboChArr5.Items.Add("CH:5");
			this.cboChArr5.Items.Add("CH:6");
			this.cboChArr5.Items.Add("CH:7");
			this.cboChArr5.Items.Add("CH:8");
			this.cboChArr5.Items.Add("CH:9");
			this.cboChArr5.Items.Add("CH:10");
			this.cboChArr5.Items.Add("CH:11");
			this.cboChArr5.Items.Add("CH:12");
			this.cboChArr5.Items.Add("CH:13");
			this.cboChArr5.Items.Add("CH:14");
			this.cboChArr5.Items.Add("CH:15");
			this.cboChArr5.Location = new System.Drawing.Point(18, 292);
			this.cboChArr5.Name = "cboChArr5";
			this.cboChArr5.Size = new System.Drawing.Size(81, 23);
			this.cboChArr5.TabIndex = 552;
			// 
			// cboChArr4
			// 
			this.cboChArr4.Items.Add("CH:0");
			this.cboChArr4.Items.Add("CH:1");
			this.cboChArr4.Items.Add("CH:2");
			this.cboChArr4.Items.Add("CH:3");
			this.cboChArr4.Items.Add("CH:4");
			this.cboChArr4.Items.Add("CH:5");
			this.cboChArr4.Items.Add("CH:6");
			this.cboChArr4.Items.Add("CH:7");
			this.cboChArr4.Items.Add("CH:8");
			this.cboChArr4.Items.Add("CH:9");
			this.cboChArr4.Items.Add("CH:10");
			this.cboChArr4.Items.Add("CH:11");
			this.cboChArr4.Items.Add("CH:12");
			this.cboChArr4.Items.Add("CH:13");
			this.cboChArr4.Items.Add("CH:14");
			this.cboChArr4.Items.Add("CH:15");
			this.cboChArr4.Location = new System.Drawing.Point(18, 263);
			this.cboChArr4.Name = "cboChArr4";
			this.cboChArr4.Size = new System.Drawing.Size(81, 23);
			this.cboChArr4.TabIndex = 551;
			// 
			// cboChArr3
			// 
			this.cboChArr3.Items.Add("CH:0");
			this.cboChArr3.Items.Add("CH:1");
			this.cboChArr3.Items.Add("CH:2");
			this.cboChArr3.Items.Add("CH:3");
			this.cboChArr3.Items.Add("CH:4");
			this.cboChArr3.Items.Add("CH:5");
			this.cboChArr3.Items.Add("CH:6");
			this.cboChArr3.Items.Add("CH:7");
			this.cboChArr3.Items.Add("CH:8");
			this.cboChArr3.Items.Add("CH:9");
			this.cboChArr3.Items.Add("CH:10");
			this.cboChArr3.Items.Add("CH:11");
			this.cboChArr3.Items.Add("CH:12");
			this.cboChArr3.Items.Add("CH:13");
			this.cboChArr3.Items.Add("CH:14");
			this.cboChArr3.Items.Add("CH:15");
			this.cboChArr3.Location = new System.Drawing.Point(18, 234);
			this.cboChArr3.Name = "cboChArr3";
			this.cboChArr3.Size = new System.Drawing.Size(81, 23);
			this.cboChArr3.TabIndex = 550;
			// 
			// cboChArr2
			// 
			this.cboChArr2.Items.Add("CH:0");
			this.cboChArr2.Items.Add("CH:1");
			this.cboChArr2.Items.Add("CH:2");
			this.cboChArr2.Items.Add("CH:3");
			this.cboChArr2.Items.Add("CH:4");
			this.cboChArr2.Items.Add("CH:5");
			this.cboChArr2.Items.Add("CH:6");
			this.cboChArr2.Items.Add("CH:7");
			this.cboChArr2.Items.Add("CH:8");
			this.cboChArr2.Items.Add("CH:9");
			this.cboChArr2.Items.Add("CH:10");
			this.cboChArr2.Items.Add("CH:11");
			this.cboChArr2.Items.Add("CH:12");
			this.cboChArr2.Items.Add("CH:13");
			this.cboChArr2.Items.Add("CH:14");
			this.cboChArr2.Items.Add("CH:15");
			this.cboChArr2.Location = new System.Drawing.Point(18, 205);
			this.cboChArr2.Name = "cboChArr2";
			this.cboChArr2.Size = new System.Drawing.Size(81, 23);
			this.cboChArr2.TabIndex = 549;
			// 
			// cboChArr1
			// 
			this.cboChArr1.Items.Add("CH:0");
			this.cboChArr1.Items.Add("CH:1");
			this.cboChArr1.Items.Add("CH:2");
			this.cboChArr1.Items.Add("CH:3");
			this.cboChArr1.Items.Add("CH:4");
			this.cboChArr1.Items.Add("CH:5");
			this.cboChArr1.Items.Add("CH:6");
			this.cboChArr1.Items.Add("CH:7");
			this.cboChArr1.Items.Add("CH:8");
			this.cboChArr1.Items.Add("CH:9");
			this.cboChArr1.Items.Add("CH:10");
			this.cboChArr1.Items.Add("CH:11");
			this.cboChArr1.Items.Add("CH:12");
			this.cboChArr1.Items.Add("CH:13");
			this.cboChArr1.Items.Add("CH:14");
			this.cboChArr1.Items.Add("CH:15");
			this.cboChArr1.Location = new System.Drawing.Point(18, 176);
			this.cboChArr1.Name = "cboChArr1";
			this.cboChArr1.Size = new System.Drawing.Size(81, 23);
			this.cboChArr1.TabIndex = 548;
			// 
			// cboChArr0
			// 
			this.cboChArr0.Items.Add("CH:0");
			this.cboChArr0.Items.Add("CH:1");
			this.cboChArr0.Items.Add("CH:2");
			this.cboChArr0.Items.Add("CH:3");
			this.cboChArr0.Items.Add("CH:4");
			this.cboChArr0.Items.Add("CH:5");
			this.cboChArr0.Items.Add("CH:6");
			this.cboChArr0.Items.Add("CH:7");
			this.cboChArr0.Items.Add("CH:8");
			this.cboChArr0.Items.Add("CH:9");
			this.cboChArr0.Items.Add("CH:10");
			this.cboChArr0.Items.Add("CH:11");
			this.cboChArr0.Items.Add("CH:12");
			this.cboChArr0.Items.Add("CH:13");
			this.cboChArr0.Items.Add("CH:14");
			this.cboChArr0.Items.Add("CH:15");
			this.cboChArr0.Location = new System.Drawing.Point(18, 147);
			this.cboChArr0.Name = "cboChArr0";
			this.cboChArr0.Size = new System.Drawing.Size(81, 23);
			this.cboChArr0.TabIndex = 547;
			// 
			// cboType15
			// 
			this.cboType15.Items.Add("+/- 10.0 V");
			this.cboType15.Items.Add("+/-  5.0 V");
			this.cboType15.Items.Add("+/-  2.5 V");
			this.cboType15.Items.Add("+/-  1.25 V");
			this.cboType15.Items.Add("+/- 20.0 mA");
			this.cboType15.Location = new System.Drawing.Point(280, 349);
			this.cboType15.Name = "cboType15";
			this.cboType15.Size = new System.Drawing.Size(106, 23);
			this.cboType15.TabIndex = 545;
			// 
			// cboType14
			// 
			this.cboType14.Items.Add("+/- 10.0 V");
			this.cboType14.Items.Add("+/-  5.0 V");
			this.cboType14.Items.Add("+/-  2.5 V");
			this.cboType14.Items.Add("+/-  1.25 V");
			this.cboType14.Items.Add("+/- 20.0 mA");
			this.cboType14.Location = new System.Drawing.Point(280, 320);
			this.cboType14.Name = "cboType14";
			this.cboType14.Size = new System.Drawing.Size(106, 23);
			this.cboType14.TabIndex = 544;
			// 
			// cboType13
			// 
			this.cboType13.Items.Add("+/- 10.0 V");
			this.cboType13.Items.Add("+/-  5.0 V");
			this.cboType13.Items.Add("+/-  2.5 V");
			this.cboType13.Items.Add("+/-  1.25 V");
			this.cboType13.Items.Add("+/- 20.0 mA");
			this.cboType13.Location = new System.Drawing.Point(280, 291);
			this.cboType13.Name = "cboType13";
			this.cboType13.Size = new System.Drawing.Size(106, 23);
			this.cboType13.TabIndex = 543;
			// 
			// cboType12
			// 
			this.cboType12.Items.Add("+/- 10.0 V");
			this.cboType12.Items.Add("+/-  5.0 V");
			this.cboType12.Items.Add("+/-  2.5 V");
			this.cboType12.Items.Add("+/-  1.25 V");
			this.cboType12.Items.Add("+/- 20.0 mA");
			this.cboType12.Location = new System.Drawing.Point(280, 262);
			this.cboType12.Name = "cboType12";
			this.cboType12.Size = new System.Drawing.Size(106, 23);
			this.cboType12.TabIndex = 542;
			// 
			// cboType11
			// 
			this.cboType11.Items.Add("+/- 10.0 V");
			this.cboType11.Items.Add("+/-  5.0 V");
			this.cboType11.Items.Add("+/-  2.5 V");
			this.cboType11.Items.Add("+/-  1.25 V");
			this.cboType11.Items.Add("+/- 20.0 mA");
			this.cboType11.Location = new System.Drawing.Point(280, 234);
			this.cboType11.Name = "cboType11";
			this.cboType11.Size = new System.Drawing.Size(106, 23);
			this.cboType11.TabIndex = 541;
			// 
			// cboType10
			// 
			this.cboType10.Items.Add("+/- 10.0 V");
			this.cboType10.Items.Add("+/-  5.0 V");
			this.cboType10.Items.Add("+/-  2.5 V");
			this.cboType10.Items.Add("+/-  1.25 V");
			this.cboType10.Items.Add("+/- 20.0 mA");
			this.cboType10.Location = new System.Drawing.Point(280, 205);
			this.cboType10.Name = "cboType10";
			this.cboType10.Size = new System.Drawing.Size(106, 23);
			this.cboType10.TabIndex = 540;
			// 
			// cboType9
			// 
			this.cboType9.Items.Add("+/- 10.0 V");
			this.cboType9.Items.Add("+/-  5.0 V");
			this.cboType9.Items.Add("+/-  2.5 V");
			this.cboType9.Items.Add("+/-  1.25 V");
			this.cboType9.Items.Add("+/- 20.0 mA");
			this.cboType9.Location = new System.Drawing.Point(280, 176);
			this.cboType9.Name = "cboType9";
			this.cboType9.Size = new System.Drawing.Size(106, 23);
			this.cboType9.TabIndex = 539;
			// 
			// cboType8
			// 
			this.cboType8.Items.Add("+/- 10.0 V");
			this.cboType8.Items.Add("+/-  5.0 V");
			this.cboType8.Items.Add("+/-  2.5 V");
			this.cboType8.Items.Add("+/-  1.25 V");
			this.cboType8.Items.Add("+/- 20.0 mA");
			this.cboType8.Location = new System.Drawing.Point(280, 147);
			this.cboType8.Name = "cboType8";
			this.cboType8.Size = new System.Drawing.Size(106, 23);
			this.cboType8.TabIndex = 538;
			// 
			// cboType7
			// 
			this.cboType7.Items.Add("+/- 10.0 V");
			this.cboType7.Items.Add("+/-  5.0 V");
			this.cboType7.Items.Add("+/-  2.5 V");
			this.cboType7.Items.Add("+/-  1.25 V");
			this.cboType7.Items.Add("+/- 20.0 mA");
			this.cboType7.Location = new System.Drawing.Point(97, 349);
			this.cboType7.Name = "cboType7";
			this.cboType7.Size = new System.Drawing.Size(106, 23);
			this.cboType7.TabIndex = 537;
			// 
			// cboType6
			// 
			this.cboType6.Items.Add("+/- 10.0 V");
			this.cboType6.Items.Add("+/-  5.0 V");
			this.cboType6.Items.Add("+/-  2.5 V");
			this.cboType6.Items.Add("+/-  1.25 V");
			this.cboType6.Items.Add("+/- 20.0 mA");
			this.cboType6.Location = new System.Drawing.Point(97, 320);
			this.cboType6.Name = "cboType6";
			this.cboType6.Size = new System.Drawing.Size(106, 23);
			this.cboType6.TabIndex = 536;
			// 
			// cboType5
			// 
			this.cboType5.Items.Add("+/- 10.0 V");
			this.cboType5.Items.Add("+/-  5.0 V");
			this.cboType5.Items.Add("+/-  2.5 V");
			this.cboType5.Items.Add("+/-  1.25 V");
			this.cboType5.Items.Add("+/- 20.0 mA");
			this.cboType5.Location = new System.Drawing.Point(97, 291);
			this.cboType5.Name = "cboType5";
			this.cboType5.Size = new System.Drawing.Size(106, 23);
			this.cboType5.TabIndex = 535;
			// 
			// cboType4
			// 
			this.cboType4.Items.Add("+/- 10.0 V");
			this.cboType4.Items.Add("+/-  5.0 V");
			this.cboType4.Items.Add("+/-  2.5 V");
			this.cboType4.Items.Add("+/-  1.25 V");
			this.cboType4.Items.Add("+/- 20.0 mA");
			this.cboType4.Location = new System.Drawing.Point(97, 262);
			this.cboType4.Name = "cboType4";
			this.cboType4.Size = new System.Drawing.Size(106, 23);
			this.cboType4.TabIndex = 534;
			// 
			// cboType3
			// 
			this.cboType3.Items.Add("+/- 10.0 V");
			this.cboType3.Items.Add("+/-  5.0 V");
			this.cboType3.Items.Add("+/-  2.5 V");
			this.cboType3.Items.Add("+/-  1.25 V");
			this.cboType3.Items.Add("+/- 20.0 mA");
			this.cboType3.Location = new System.Drawing.Point(97, 234);
			this.cboType3.Name = "cboType3";
			this.cboType3.Size = new System.Drawing.Size(106, 23);
			this.cboType3.TabIndex = 533;
			// 
			// cboType2
			// 
			this.cboType2.Items.Add("+/- 10.0 V");
			this.cboType2.Items.Add("+/-  5.0 V");
			this.cboType2.Items.Add("+/-  2.5 V");
			this.cboType2.Items.Add("+/-  1.25 V");
			this.cboType2.Items.Add("+/- 20.0 mA");
			this.cboType2.Location = new System.Drawing.Point(97, 205);
			this.cboType2.Name = "cboType2";
			this.cboType2.Size = new System.Drawing.Size(106, 23);
			this.cboType2.TabIndex = 532;
			// 
			// cboType1
			// 
			this.cboType1.Items.Add("+/- 10.0 V");
			this.cboType1.Items.Add("+/-  5.0 V");
			this.cboType1.Items.Add("+/-  2.5 V");
			this.cboType1.Items.Add("+/-  1.25 V");
			this.cboType1.Items.Add("+/- 20.0 mA");
			this.cboType1.Location = new System.Drawing.Point(97, 176);
			this.cboType1.Name = "cboType1";
			this.cboType1.Size = new System.Drawing.Size(106, 23);
			this.cboType1.TabIndex = 531;
			// 
			// cboType0
			// 
			this.cboType0.Items.Add("+/- 10.0 V");
			this.cboType0.Items.Add("+/-  5.0 V");
			this.cboType0.Items.Add("+/-  2.5 V");
			this.cboType0.Items.Add("+/-  1.25 V");
			this.cboType0.Items.Add("+/- 20.0 mA");
			this.cboType0.Location = new System.Drawing.Point(97, 147);
			this.cboType0.Name = "cboType0";
			this.cboType0.Size = new System.Drawing.Size(106, 23);
			this.cboType0.TabIndex = 530;
			// 
			// tbScan
			// 
			this.tbScan.Controls.Add(this.label10);
			this.tbScan.Controls.Add(this.btnExit);
			this.tbScan.Controls.Add(this.label11);
			this.tbScan.Controls.Add(this.txtDataCnt);
			this.tbScan.Controls.Add(this.lbtotal);
			this.tbScan.Controls.Add(this.txtTicks);
			this.tbScan.Controls.Add(this.label8);
			this.tbScan.Controls.Add(this.lstData);
			this.tbScan.Controls.Add(this.lstMsg);
			this.tbScan.Controls.Add(this.btnStop);
			this.tbScan.Controls.Add(this.btnStart);
			this.tbScan.Location = new System.Drawing.Point(4, 25);
			this.tbScan.Name = "tbScan";
			this.tbScan.Size = new System.Drawing.Size(589, 376);
			this.tbScan.Text = "Start Magic Scan";
			// 
			// label10
			// 
			this.label10.Location = new System.Drawing.Point(352, 14);
			this.label10.Name = "label10";
			this.label10.Size = new System.Drawing.Size(65, 18);
			this.label10.Text = "Samples";
			// 
			// btnExit
			// 
			this.btnExit.Location = new System.Drawing.Point(487, 9);
			this.btnExit.Name = "btnExit";
			this.btnExit.Size = new System.Drawing.Size(79, 29);
			this.btnExit.TabIndex = 572;
			this.btnExit.Text = "Exit";
			this.btnExit.Click += new System.EventHandler(this.btnExit_Click);
			// 
			// label11
			// 
			this.label11.Location = new System.Drawing.Point(352, 37);
			this.label11.Name = "label11";
			this.label11.Size = new System.Drawing.Size(31, 18);
			this.label11.Text = "ms";
			// 
			// txtDataCnt
			// 
			this.txtDataCnt.Location = new System.Drawing.Point(280, 9);
			this.txtDataCnt.Name = "txtDataCnt";
			this.txtDataCnt.Size = new System.Drawing.Size(66, 23);
			this.txtDataCnt.TabIndex = 579;
			// 
			// lbtotal
			// 
			this.lbtotal.Location = new System.Drawing.Point(179, 9);
			this.lbtotal.Name = "lbtotal";
			this.lbtotal.Size = new System.Drawing.Size(95, 18);
			this.lbtotal.Text = "Total Scaned";
			// 
			// txtTicks
			// 
			this.txtTicks.Location = new System.Drawing.Point(280, 37);
			this.txtTicks.Name = "txtTicks";
			this.txtTicks.Size = new System.Drawing.Size(66, 23);
			this.txtTicks.TabIndex = 577;
			// 
			// label8
			// 
			this.label8.Location = new System.Drawing.Point(179, 37);
			this.label8.Name = "label8";
			this.label8.Size = new System.Drawing.Size(83, 18);
			this.label8.Text = "Spend Time";
			// 
			// lstData
			// 
			this.lstData.Location = new System.Drawing.Point(325, 67);
			this.lstData.Name = "lstData";
			this.lstData.Size = new System.Drawing.Size(250, 306);
			this.lstData.TabIndex = 575;
			// 
			// lstMsg
			// 
			this.lstMsg.Location = new System.Drawing.Point(0, 67);
			this.lstMsg.Name = "lstMsg";
			this.lstMsg.Size = new System.Drawing.Size(319, 306);
			this.lstMsg.TabIndex = 574;
			// 
			// btnStop
			// 
			this.btnStop.Location = new System.Drawing.Point(3, 32);
			this.btnStop.Name = "btnStop";
			this.btnStop.Size = new System.Drawing.Size(145, 29);
			this.btnStop.TabIndex = 573;
			this.btnStop.Text = "Save Data to file";
			this.btnStop.Click += new System.EventHandler(this.btnStop_Click);
			// 
			// btnStart
			// 
			this.btnStart.Location = new System.Drawing.Point(0, 3);
			this.btnStart.Name = "btnStart";
			this.btnStart.Size = new System.Drawing.Size(148, 24);
			this.btnStart.TabIndex = 571;
			this.btnStart.Text = "Start Magic Scan";
			this.btnStart.Click += new System.EventHandler(this.btnStart_Click);
			// 
			// txtTargetCnt
			// 
			this.txtTargetCnt.Location = new System.Drawing.Point(463, 115);
			this.txtTargetCnt.Name = "txtTargetCnt";
			this.txtTargetCnt.Size = new System.Drawing.Size(84, 23);
			this.txtTargetCnt.TabIndex = 609;
			this.txtTargetCnt.Text = "200";
			// 
			// txtSampleRate
			// 
			this.txtSampleRate.Location = new System.Drawing.Point(151, 115);
			this.txtSampleRate.Name = "txtSampleRate";
			this.txtSampleRate.Size = new System.Drawing.Size(152, 23);
			this.txtSampleRate.TabIndex = 608;
			this.txtSampleRate.Text = "2000";
			// 
			// label7
			// 
			this.label7.Location = new System.Drawing.Point(320, 118);
			this.label7.Name = "label7";
			this.label7.Size = new System.Drawing.Size(137, 20);
			this.label7.Text = "Target Sample Count";
			// 
			// label6
			// 
			this.label6.Location = new System.Drawing.Point(20, 115);
			this.label6.Name = "label6";
			this.label6.Size = new System.Drawing.Size(96, 20);
			this.label6.Text = "Sample Rate";
			// 
			// cboTrigState
			// 
			this.cboTrigState.Items.Add("High");
			this.cboTrigState.Items.Add("Low");
			this.cboTrigState.Location = new System.Drawing.Point(150, 89);
			this.cboTrigState.Name = "cboTrigState";
			this.cboTrigState.Size = new System.Drawing.Size(153, 23);
			this.cboTrigState.TabIndex = 607;
			// 
			// label5
			// 
			this.label5.Location = new System.Drawing.Point(16, 89);
			this.label5.Name = "label5";
			this.label5.Size = new System.Drawing.Size(97, 20);
			this.label5.Text = "Trigger State";
			// 
			// cboTrigSrc
			// 
			this.cboTrigSrc.Items.Add("Software Command");
			this.cboTrigSrc.Items.Add("Internal Signal");
			this.cboTrigSrc.Items.Add("External Signal");
			this.cboTrigSrc.Location = new System.Drawing.Point(150, 64);
			this.cboTrigSrc.Name = "cboTrigSrc";
			this.cboTrigSrc.Size = new System.Drawing.Size(152, 23);
			this.cboTrigSrc.TabIndex = 606;
			// 
			// label4
			// 
			this.label4.Location = new System.Drawing.Point(16, 64);
			this.label4.Name = "label4";
			this.label4.Size = new System.Drawing.Size(106, 20);
			this.label4.Text = "Trigger Source";
			// 
			// cboScanMode
			// 
			this.cboScanMode.Items.Add("M1:Standard");
			this.cboScanMode.Items.Add("M2:Sample and Hold");
			this.cboScanMode.Location = new System.Drawing.Point(366, 36);
			this.cboScanMode.Name = "cboScanMode";
			this.cboScanMode.Size = new System.Drawing.Size(206, 23);
			this.cboScanMode.TabIndex = 605;
			// 
			// label3
			// 
			this.label3.Location = new System.Drawing.Point(258, 38);
			this.label3.Name = "label3";
			this.label3.Size = new System.Drawing.Size(82, 20);
			this.label3.Text = "Scan Mode";
			// 
			// cboChCnt
			// 
			this.cboChCnt.Items.Add("1");
			this.cboChCnt.Items.Add("2");
			this.cboChCnt.Items.Add("3");
			this.cboChCnt.Items.Add("4");
			this.cboChCnt.Items.Add("5");
			this.cboChCnt.Items.Add("6");
			this.cboChCnt.Items.Add("7");
			this.cboChCnt.Items.Add("8");
			this.cboChCnt.Items.Add("9");
			this.cboChCnt.Items.Add("10");
			this.cboChCnt.Items.Add("11");
			this.cboChCnt.Items.Add("12");
			this.cboChCnt.Items.Add("13");
			this.cboChCnt.Items.Add("14");
			this.cboChCnt.Items.Add("15");
			this.cboChCnt.Items.Add("16");
			this.cboChCnt.Location = new System.Drawing.Point(150, 37);
			this.cboChCnt.Name = "cboChCnt";
			this.cboChCnt.Size = new System.Drawing.Size(102, 23);
			this.cboChCnt.TabIndex = 604;
			// 
			// label2
			// 
			this.label2.Location = new System.Drawing.Point(20, 38);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(128, 22);
			this.label2.Text = "Scan Channel Count";
			// 
			// lbJumper
			// 
			this.lbJumper.BackColor = System.Drawing.Color.White;
			this.lbJumper.Location = new System.Drawing.Point(434, 12);
			this.lbJumper.Name = "lbJumper";
			this.lbJumper.Size = new System.Drawing.Size(138, 18);
			// 
			// label21
			// 
			this.label21.Location = new System.Drawing.Point(258, 12);
			this.label21.Name = "label21";
			this.label21.Size = new System.Drawing.Size(168, 20);
			this.label21.Text = "Single-Ended/ Differential";
			// 
			// cboSlot
			// 
			this.cboSlot.Items.Add("Slot 0");
			this.cboSlot.Items.Add("Slot 1");
			this.cboSlot.Items.Add("Slot 2");
			this.cboSlot.Items.Add("Slot 3");
			this.cboSlot.Items.Add("Slot 4");
			this.cboSlot.Items.Add("Slot 5");
			this.cboSlot.Items.Add("Slot 6");
			this.cboSlot.Items.Add("Slot 7");
			this.cboSlot.Location = new System.Drawing.Point(150, 10);
			this.cboSlot.Name = "cboSlot";
			this.cboSlot.Size = new System.Drawing.Size(102, 23);
			this.cboSlot.TabIndex = 603;
			this.cboSlot.SelectedIndexChanged += new System.EventHandler(this.cboSlot_SelectedIndexChanged);
			// 
			// label1
			// 
			this.label1.Location = new System.Drawing.Point(18, 10);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(130, 28);
			this.label1.Text = "I-8014W slot Index";
			// 
			// Form1
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
			this.AutoScroll = true;
			this.ClientSize = new System.Drawing.Size(608, 419);
			this.Controls.Add(this.tb14w);
			this.Name = "Form1";
			this.Text = "Form1";
			this.Load += new System.EventHandler(this.Form1_Load);
			this.tb14w.ResumeLayout(false);
			this.tbConfig.ResumeLayout(false);
			this.tbScan.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion

		private System.Windows.Forms.TabControl tb14w;
		private System.Windows.Forms.TabPage tbConfig;
		private System.Windows.Forms.TabPage tbScan;
		private System.Windows.Forms.ComboBox cboChArr15;
		private System.Windows.Forms.ComboBox cboChArr14;
		private System.Windows.Forms.ComboBox cboChArr13;
		private System.Windows.Forms.ComboBox cboChArr12;
		private System.Windows.Forms.ComboBox cboChArr11;
		private System.Windows.Forms.ComboBox cboChArr10;
		private System.Windows.Forms.ComboBox cboChArr9;
		private System.Windows.Forms.ComboBox cboChArr8;
		private System.Windows.Forms.ComboBox cboChArr7;
		private System.Windows.Forms.ComboBox cboChArr6;
		private System.Windows.Forms.ComboBox cboChArr5;
		private System.Windows.Forms.ComboBox cboChArr4;
		private System.Windows.Forms.ComboBox cboChArr3;
		private System.Windows.Forms.ComboBox cboChArr2;
		private System.Windows.Forms.ComboBox cboChArr1;
		private System.Windows.Forms.ComboBox cboChArr0;
		private System.Windows.Forms.ComboBox cboType15;
		private System.Windows.Forms.ComboBox cboType14;
		private System.Windows.Forms.ComboBox cboType13;
		private System.Windows.Forms.ComboBox cboType12;
		private System.Windows.Forms.ComboBox cboType11;
		private System.Windows.Forms.ComboBox cboType10;
		private System.Windows.Forms.ComboBox cboType9;
		private System.Windows.Forms.ComboBox cboType8;
		private System.Windows.Forms.ComboBox cboType7;
		private System.Windows.Forms.ComboBox cboType6;
		private System.Windows.Forms.ComboBox cboType5;
		private System.Windows.Forms.ComboBox cboType4;
		private System.Windows.Forms.ComboBox cboType3;
		private System.Windows.Forms.ComboBox cboType2;
		private System.Windows.Forms.ComboBox cboType1;
		private System.Windows.Forms.ComboBox cboType0;
		private System.Windows.Forms.ListBox lstData;
		private System.Windows.Forms.ListBox lstMsg;
		private System.Windows.Forms.Button btnStop;
		private System.Windows.Forms.Button btnExit;
		private System.Windows.Forms.Button btnStart;
		private System.Windows.Forms.Label label8;
		private System.Windows.Forms.TextBox txtDataCnt;
		private System.Windows.Forms.Label lbtotal;
		private System.Windows.Forms.TextBox txtTicks;

		/// <summary>
		/// scanChCount is 0 until the first Setting and 1 to 16 afterwards. T1 is the tick count at
		/// Start, and T2 is the elapsed milliseconds, recorded only when the reader finishes or
		/// times out.
		/// </summary>
		private short scanChCount=0;
		private uint T1=0, T2=0;
		private float sampleRate=0;
		/// <summary>
		/// ConfigMagicScan fills this by ref with the rate the module actually uses, which is shown
		/// next to the requested one.
		/// </summary>
		private float realsampleRate=0;
		private short scanMode =0;
		private short triggerSource=0;
		private short triggerState =0;
		/// <summary>
		/// totalScanned is the number of raw values stored so far in hexData; Start resets it and
		/// ReadFUN advances it.
		/// </summary>
		private short totalScanned=0;
		private bool ConfigFlag = false;

		private short TargetCnt=0;
		private System.Threading.Thread ScanThread=null;
		private bool ThreadFlag=false;
		private System.Windows.Forms.Button btnSet;
		private System.Windows.Forms.Label label10;
		private System.Windows.Forms.Label label11;
		private System.Windows.Forms.TextBox txtTargetCnt;
		private System.Windows.Forms.TextBox txtSampleRate;
		private System.Windows.Forms.Label label7;
		private System.Windows.Forms.Label label6;
		private System.Windows.Forms.ComboBox cboTrigState;
		private System.Windows.Forms.Label label5;
		private System.Windows.Forms.ComboBox cboTrigSrc;
		private System.Windows.Forms.Label label4;
		private System.Windows.Forms.ComboBox cboScanMode;
		private System.Windows.Forms.Label label3;
		private System.Windows.Forms.ComboBox cboChCnt;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.Label lbJumper;
		private System.Windows.Forms.Label label21;
		private System.Windows.Forms.ComboBox cboSlot;
		private System.Windows.Forms.Label label1;

		/// <summary>
		/// Every combo box except the slot gets its first item selected here, so Setting never
		/// reads a SelectedIndex of -1. No slot is selected, so Init is not called until the user
		/// picks one.
		/// </summary>
		private void Form1_Load(object sender, System.EventArgs e)
		{
			int i;
			ComboBox[] cboTypeArr = new ComboBox[16]{this.cboType0,this.cboType1,this.cboType2,this.cboType3,this.cboType4,this.cboType5,this.cboType6,this.cboType7,this.cboType8,this.cboType9,this.cboType10,this.cboType11,this.cboType12,this.cboType13,this.cboType14,this.cboType15};
			ComboBox[] cboChArr = new ComboBox[16]{this.cboChArr0,this.cboChArr1,this.cboChArr2,this.cboChArr3,this.cboChArr4,this.cboChArr5,this.cboChArr6,this.cboChArr7,this.cboChArr8,this.cboChArr9,this.cboChArr10,this.cboChArr11,this.cboChArr12,this.cboChArr13,this.cboChArr14,this.cboChArr15};
			cboChCnt.SelectedIndex =0;
			cboScanMode.SelectedIndex =0;
			cboTrigSrc.SelectedIndex =0;
			cboTrigState.SelectedIndex =0;
			for(i=0;i<16;i++)
			{
				cboTypeArr[i].SelectedIndex = 0;
				cboChArr[i].SelectedIndex =0 ;
			}
		}

		private void timer1_Tick(object sender, System.EventArgs e)
		{
			// Completion is detected on the UI thread by polling the count the scan thread
			// updates, or the end of that thread after a timeout; ShowAI fills the list box here so
			// that controls are touched only from the UI thread.
			if(totalScanned >= TargetCnt || !ScanThread.IsAlive)
			{
				timer1.Enabled = false;
				ShowAI();
			}
			// T2 changes only when a run ends, so while a scan runs this box still shows the
			// previous run's time, which is 0 on the first run.
			txtDataCnt.Text = totalScanned.ToString();
			txtTicks.Text = T2.ToString();		
		}

		private void cboSlot_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			int iret = -1;
			string[] JumperStr = new string[2]{"Differential","Single Ended"};
			// A return of 0 is taken as the module being found. Only then do slotIndex and the
			// jumper label change, so a failed pick keeps the earlier slot.
			iret = pac8014WNet.pac8014W.Init ((short)cboSlot.SelectedIndex);
			if(iret == 0 )
			{
				slotIndex = (short)cboSlot.SelectedIndex;
				jumper = pac8014WNet.pac8014W.SingleEndJumper(slotIndex);
				lbJumper.Text = JumperStr[jumper];
			}
			else
				MessageBox.Show ("I-8014W is not at slot "+ cboSlot.SelectedIndex.ToString());
		}

		private void btnStart_Click(object sender, System.EventArgs e)
		{
			if(ConfigFlag == false)
			{
				MessageBox.Show ("Please Configure the Magic Scan Parameters first","Error");
				return;
			}
			// Ignored while the scan thread still reads: a second one would share hexData and
			// totalScanned with it.
			if(ScanThread != null && ScanThread.IsAlive)
				return;

			if(triggerSource == 2)
				lstMsg.Items.Add (string.Format("Wait for external trigger signal source to {0} .....",StateStr[triggerState]));
	
			// The count is cleared before the thread starts, so ReadFUN writes from hexData[0] and
			// asks for the full TargetCnt.
			totalScanned =0;

			pac8014WNet.pac8014W.StartMagicScan (slotIndex);
			T1 = GetTickCount();
			ScanThread = new System.Threading.Thread(new ThreadStart(ReadFUN));
			// The flag is set before Start so the loop's first check passes. The timer is enabled
			// last, after ScanThread exists, because its tick reads ScanThread.IsAlive.
			ThreadFlag = true;
			ScanThread.Start();
			timer1.Enabled = true;
		}
		
		private void ReadFUN()
		{
			short iRet;				
			short[] tmpData = new short[MAX_FIFO];
			short scanCount =0;
			while(ThreadFlag == true )
			{
				// Each read asks only for the values still missing. For example, with TargetCnt
				// 200 and 150 already stored, it requests 50. scanCount receives how many values
				// were returned into tmpData.
				iRet = pac8014WNet.pac8014W.ReadFIFO (slotIndex,tmpData,(short)(TargetCnt -totalScanned),ref scanCount);

				// A return of -6 is treated as a timeout: the scan is stopped and the loop ends
				// with whatever was collected; the timer sees the thread end, stops and shows it.
				if(iRet == -6)//timeout
				{
					T2 = GetTickCount() - T1;
					pac8014WNet.pac8014W.StopMagicScan (slotIndex);
					ThreadFlag = false;
				}
			
				// Values are appended in arrival order, so hexData holds the scan positions
				// interleaved: with 3 channels, indices 0, 3 and 6 belong to position 0.
				if(scanCount >0)
				{
					for(int i=0;i<scanCount;i++)
						hexData[totalScanned+i] = tmpData[i];
					// totalScanned is a short written here on the scan thread and read by the
					// timer on the UI thread; Setting keeps TargetCnt within hexData's 8192.
					totalScanned += scanCount;
					// On reaching the target, the reader records the elapsed time and stops the
					// module before the thread ends. The UI timer then sees the count reached and
					// shows the data.
					if(totalScanned >= TargetCnt)
					{
						T2 = GetTickCount() - T1;
						pac8014WNet.pac8014W.StopMagicScan (slotIndex);
						ThreadFlag = false;
						ScanThread.Abort();
						ScanThread.Join();
						timer1.Enabled = false;
					}
				}

				// The 10 ms pause between FIFO reads keeps this loop from spinning on an empty
				// FIFO.
				Thread.Sleep(10);
			}
		}

		/// <summary>
		/// Each raw value is converted with the gain of its scan position and labelled with that
		/// position's channel. With scanChCount 3, sample 4 uses gainArr[1] and chArr[1].
		/// totalScanned can only be nonzero after a Start, and Start needs a prior Setting, so
		/// scanChCount is at least 1 here.
		/// </summary>
		private void ShowAI()
		{
			int i;
			float volt=0f;
			lstData.Items.Clear();
			for(i=0;i<totalScanned;i++)
			{
				pac8014WNet.pac8014W.CalibrateData (slotIndex,gainArr[i%scanChCount],hexData[i],ref volt);
				lstData.Items.Add(string.Format("CH[{0}]= {1}",chArr[i%scanChCount],volt));
			}
		

		}
		private void btnExit_Click(object sender, System.EventArgs e)
		{
			Application.Exit();
		}

		private void SaveAI()
		{
			int i;
			// The file name stamp holds month, day, hour, minute and second but no year. The
			// writer is opened with append false, so two saves in the same second overwrite each
			// other.
			string occDate = string.Format("{0:00}_{1:00}_{2:00}_{3:00}_{4:00}",
											System.DateTime.Now.Month,
											System.DateTime.Now.Day,
											System.DateTime.Now.Hour,
											System.DateTime.Now.Minute,
											System.DateTime.Now.Second);
			string fileName = GetAppPath() + "\\SampleData" + occDate + ".csv";	
	
            string strLine = string.Empty;
			
			StreamWriter file=new StreamWriter(fileName,false,System.Text.Encoding.Default);
			float volt=0f;

			// Each CSV row holds one full scan, and its first column is the index of the row's
			// first sample. With scanChCount 3 and 7 samples, the rows start at 0, 3 and 6, and
			// the last row has one value.
			for(i=0;i<totalScanned;i++)
			{
				pac8014WNet.pac8014W.CalibrateData (slotIndex,gainArr[i%scanChCount],hexData[i],ref volt);
			
				if( (i%scanChCount) != 0)
				{
					strLine = strLine+ "," +volt.ToString() ;
				}
				else
				{
					// A row is written only when the next one begins, so the loop never writes a
					// row before it is complete.
					if(i!=0)
						file.WriteLine(strLine);
					strLine =  i.ToString() + "," +volt.ToString() ;
				}
			}

			// The last row, which may be partial, is written after the loop. With no samples this
			// writes an empty line.
			file.WriteLine(strLine);
			file.Flush();
			file.Close();			
		}

		private void btnSet_Click(object sender, System.EventArgs e)
		{

			int i;
			ComboBox[] cboTypeArr = new ComboBox[16]{this.cboType0,this.cboType1,this.cboType2,this.cboType3,this.cboType4,this.cboType5,this.cboType6,this.cboType7,this.cboType8,this.cboType9,this.cboType10,this.cboType11,this.cboType12,this.cboType13,this.cboType14,this.cboType15};
			ComboBox[] cboChArr = new ComboBox[16]{this.cboChArr0,this.cboChArr1,this.cboChArr2,this.cboChArr3,this.cboChArr4,this.cboChArr5,this.cboChArr6,this.cboChArr7,this.cboChArr8,this.cboChArr9,this.cboChArr10,this.cboChArr11,this.cboChArr12,this.cboChArr13,this.cboChArr14,this.cboChArr15};
			// Ignored while the scan thread still reads: a count below what it holds would leave it
			// reading forever.
			if(ScanThread != null && ScanThread.IsAlive)
				return;
			this.lstMsg.Items.Clear();

			// The list index maps to a count of 1 to 16. Only that many positions are copied from
			// the combo boxes; positions beyond it keep whatever values they held before.
			scanChCount = (short)(cboChCnt.SelectedIndex+1);
			for(i=0;i<scanChCount ;i++)
			{
				chArr[i] = (short)cboChArr[i].SelectedIndex;
				gainArr[i] = (short) cboTypeArr[i].SelectedIndex ;
				lstMsg.Items.Add(string.Format("Selected Magic Scan Channel Gain Array[{0}] C = {1}  G ={2}",i,chArr[i],gainArr[i]));
			}

			// A rate or count that is not a number, or a count that hexData cannot hold, is refused
			// before the module is configured, and Start stays blocked until a valid Setting.
			if(!float.TryParse(this.txtSampleRate.Text, out sampleRate) || !short.TryParse(this.txtTargetCnt.Text, out TargetCnt) || TargetCnt < 1 || TargetCnt > hexData.Length)
			{
				ConfigFlag = false;
				MessageBox.Show ("Please enter a number for the sample rate and a target count of 1 to "+ hexData.Length.ToString(),"Error");
				return;
			}
			// The mode list index plus one gives mode 1 or 2, so ModeStr is read at scanMode-1.
			// The trigger source is 0 to 2, where 2 means an external signal.
			scanMode = (short)(cboScanMode.SelectedIndex +1);
			triggerSource = (short)cboTrigSrc.SelectedIndex ;
			triggerState = (short)cboTrigState.SelectedIndex ;
			//config
			pac8014WNet.pac8014W.ConfigMagicScan (slotIndex,
													chArr,
													gainArr,
													scanChCount,
													sampleRate,
													scanMode,
													triggerSource,
													triggerState,
													ref realsampleRate);


			//Show Info
			lstMsg.Items.Add (string.Format("The Magic Scan Configurations of I-8014W are:"));
			lstMsg.Items.Add(string.Format("Scan channel count = {0}, Total sample count ={1}",scanChCount,TargetCnt));

			for(i=0;i<scanChCount;i++)
				lstMsg.Items.Add (string.Format("CH[{0}]= {1} Gain[{2}]= {3} ( {4} )",i,chArr[i],i,gainArr[i],GainStr[gainArr[i]]));
			lstMsg.Items.Add (string.Format("Scan Mode = {0} ( {1} )",scanMode,ModeStr[scanMode-1]));
			lstMsg.Items.Add (string.Format("Trigger Source = {0} ( {1} )",triggerSource,SourceStr[triggerSource]));
			if(triggerSource == 2) //external signal
				lstMsg.Items.Add (string.Format("Trigger State = {0} ( {1} )",triggerState,StateStr[triggerState]));
			else
				lstMsg.Items.Add (string.Format("Trigger State = {0} ( No need for External Trigger Signal )",triggerState));
			lstMsg.Items.Add (string.Format("Set Sample Rate = {0}  Real Sample Rate = {1}",sampleRate,realsampleRate));
			// ConfigFlag becomes true only after every check has passed and the module has been
			// configured, and this is what lets Start run.
			this.ConfigFlag = true;
	}

		/// <summary>
		/// This button only writes the collected samples to CSV; it does not stop a running scan.
		/// </summary>
		private void btnStop_Click(object sender, System.EventArgs e)
		{
			SaveAI();
		}

	}
}

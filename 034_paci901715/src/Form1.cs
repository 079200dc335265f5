/*
 * Shows live readings and running maxima and minima for up to 30 analog input channels of a module
 * in a chosen slot, read through pac8017HW. Choosing a slot initializes the module, shows library
 * and firmware versions, and reads the jumper setting that fixes how many channels are scanned.
 * After the form is activated, a range or input type change goes through UpdateFlag. UpdateFlag
 * reseeds the extremes and enters RunMonitor, a loop on the UI thread that reads each channel,
 * fills the text boxes and keeps the window responsive with DoEvents. The state they share is the
 * static settings plus runFlag and hasIO, and closing the form clears runFlag so the loop ends.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using pac8017HWNet;

namespace pac_i9017_15
{
	/// <summary>
	/// Summary description for Form1.
	/// </summary>
    public class Form1 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Set only after a successful Init; while it is false, RunMonitor skips hardware reads but
        /// still sleeps and pumps messages.
        /// </summary>
        private bool hasIO = false;
        /// <summary>
        /// Serves as RunMonitor's loop condition and as the gate for the selection handlers; it is
        /// set on activation, cleared on closing, and briefly cleared by UpdateFlag.
        /// </summary>
        private bool runFlag = false;
        private bool actived = false;

        /// <summary>
        /// Length of every per-channel array and text box array, and the widest scan bound.
        /// </summary>
        const Int16 nAI = 30;

        /// <summary>
        /// Running float extremes, indexed by channel number; RunMonitor is only entered through
        /// UpdateFlag, so they are always reseeded before use.
        /// </summary>
        float[] maxF = new float[nAI], minF = new float[nAI];
        /// <summary>
        /// Raw 16-bit extremes, kept apart from the float ones so a format switch does not mix
        /// units. They are compared as signed values, so a raw FFFF (-1) counts as lower than 0001.
        /// </summary>
        Int16[] maxH = new Int16[nAI], minH = new Int16[nAI];

        /// <summary>
        /// These settings are static, so every Form1 instance shares them; RunMonitor reads them on
        /// each channel read, so a change applies from the next read.
        /// </summary>
        private static Int16 slotIndex = 0;
        private static Int16 jumper = 0;
        /// <summary>
        /// Exclusive upper bound of the channel loop: 15 scans channels 0 to 14, and nAI scans 0 to
        /// 29.
        /// </summary>
        private static Int16 maxCh = 15;
        private static Int16 selectGain = 0;
        /// <summary>
        /// 0 selects ReadAI with four-decimal floats; any other value selects ReadAIHex with four
        /// hex digits.
        /// </summary>
        private static Int16 format = 0;

        private static Int16 preSlot = -1;
        private static Int16 preGain = -1;
        private static Int16 preFormat = -1;
        private static Int16 preJumper = -1;

        private System.Windows.Forms.TextBox txtFirmware;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox txtLibDate;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.TextBox txtLibVer;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.RadioButton irdo;
        private System.Windows.Forms.RadioButton frdo;
        private System.Windows.Forms.ComboBox cboRange;
        private System.Windows.Forms.ComboBox cboSlotIndex;
        private System.Windows.Forms.TextBox txtAI15;
        private System.Windows.Forms.Label label25;
        private System.Windows.Forms.TextBox txtAI14;
        private System.Windows.Forms.Label label24;
        private System.Windows.Forms.TextBox txtAI13;
        private System.Windows.Forms.Label label23;
        private System.Windows.Forms.TextBox txtAI12;
        private System.Windows.Forms.Label label22;
        private System.Windows.Forms.TextBox txtAI11;
        private System.Windows.Forms.Label label21;
        private System.Windows.Forms.TextBox txtAI10;
        private System.Windows.Forms.Label label20;
        private System.Windows.Forms.TextBox txtAI09;
        private System.Windows.Forms.Label label19;
        private System.Windows.Forms.TextBox txtAI08;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.TextBox txtAI07;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.TextBox txtAI06;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.TextBox txtAI05;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.TextBox txtAI04;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.TextBox txtAI03;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.TextBox txtAI02;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.TextBox txtAI01;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.TextBox txtAI00;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.ComboBox cboInputType;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.TextBox txtAI29;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.TextBox txtAI28;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.TextBox txtAI27;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.TextBox txtAI26;
        private System.Windows.Forms.Label label26;
        private System.Windows.Forms.TextBox txtAI25;
        private System.Windows.Forms.Label label27;
        private System.Windows.Forms.TextBox txtAI24;
        private System.Windows.Forms.Label label28;
        private System.Windows.Forms.TextBox txtAI23;
        private System.Windows.Forms.Label label29;
        private System.Windows.Forms.TextBox txtAI22;
        private System.Windows.Forms.Label label30;
        private System.Windows.Forms.TextBox txtAI21;
        private System.Windows.Forms.Label label31;
        private System.Windows.Forms.TextBox txtAI20;
        private System.Windows.Forms.Label label32;
        private System.Windows.Forms.TextBox txtAI19;
        private System.Windows.Forms.Label label33;
        private System.Windows.Forms.TextBox txtAI18;
        private System.Windows.Forms.Label label34;
        private System.Windows.Forms.TextBox txtAI17;
        private System.Windows.Forms.Label label35;
        private System.Windows.Forms.TextBox txtAI16;
        private System.Windows.Forms.Label label36;
        private System.Windows.Forms.TextBox txtMax00;
        private System.Windows.Forms.TextBox txtMax01;
        private System.Windows.Forms.TextBox txtMax02;
        private System.Windows.Forms.TextBox txtMax03;
        private System.Windows.Forms.TextBox txtMax04;
        private System.Windows.Forms.TextBox txtMax05;
        private System.Windows.Forms.TextBox txtMax06;
        private System.Windows.Forms.TextBox txtMax07;
        private System.Windows.Forms.TextBox txtMax08;
        private System.Windows.Forms.TextBox txtMax09;
        private System.Windows.Forms.TextBox txtMax10;
        private System.Windows.Forms.TextBox txtMax11;
        private System.Windows.Forms.TextBox txtMax12;
        private System.Windows.Forms.TextBox txtMax13;
        private System.Windows.Forms.TextBox txtMax14;
        private System.Windows.Forms.TextBox txtMax15;
        private System.Windows.Forms.TextBox txtMax16;
        private System.Windows.Forms.TextBox txtMax17;
        private System.Windows.Forms.TextBox txtMax18;
        private System.Windows.Forms.TextBox txtMax19;
        private System.Windows.Forms.TextBox txtMax20;
        private System.Windows.Forms.TextBox txtMax21;
        private System.Windows.Forms.TextBox txtMax22;
        private System.Windows.Forms.TextBox txtMax23;
        private System.Windows.Forms.TextBox txtMax24;
        private System.Windows.Forms.TextBox txtMax25;
        private System.Windows.Forms.TextBox txtMax26;
        private System.Windows.Forms.TextBox txtMax27;
        private System.Windows.Forms.TextBox txtMax28;
        private System.Windows.Forms.TextBox txtMax29;
        private System.Windows.Forms.TextBox txtMin00;
        private System.Windows.Forms.TextBox txtMin01;
        private System.Windows.Forms.TextBox txtMin02;
        private System.Windows.Forms.TextBox txtMin03;
        private System.Windows.Forms.TextBox txtMin04;
        private System.Windows.Forms.TextBox txtMin05;
        private System.Windows.Forms.TextBox txtMin06;
        private System.Windows.Forms.TextBox txtMin07;
        private System.Windows.Forms.TextBox txtMin08;
        private System.Windows.Forms.TextBox txtMin09;
        private System.Windows.Forms.TextBox txtMin10;
        private System.Windows.Forms.TextBox txtMin11;
        private System.Windows.Forms.TextBox txtMin12;
        private System.Windows.Forms.TextBox txtMin13;
        private System.Windows.Forms.TextBox txtMin14;
        private System.Windows.Forms.TextBox txtMin15;
        private System.Windows.Forms.TextBox txtMin16;
        private System.Windows.Forms.TextBox txtMin17;
        private System.Windows.Forms.TextBox txtMin18;
        private System.Windows.Forms.TextBox txtMin19;
        private System.Windows.Forms.TextBox txtMin20;
        private System.Windows.Forms.TextBox txtMin21;
        private System.Windows.Forms.TextBox txtMin22;
        private System.Windows.Forms.TextBox txtMin23;
        private System.Windows.Forms.TextBox txtMin24;
        private System.Windows.Forms.TextBox txtMin25;
        private System.Windows.Forms.TextBox txtMin26;
        private System.Windows.Forms.TextBox txtMin27;
        private System.Windows.Forms.TextBox txtMin28;
        private System.Windows.Forms.TextBox txtMin29;


        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.Container components = null;

        public Form1()
        {
            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();
        }

        private void cboSlotIndex_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            Int32 ret = -1;
            Int16 fv = 0, lv;

            // Init gets the raw combo index. A nonzero return leaves slotIndex, hasIO and the
            // displays unchanged and only shows the code.
            ret = pac8017HW.Init(cboSlotIndex.SelectedIndex);
            if (ret == 0)
            {
                // slotIndex must be stored before the version and jumper calls below, which take
                // it as their slot argument.
                slotIndex = (Int16)cboSlotIndex.SelectedIndex;
                lv = pac8017HW.LibVersion();
                // The library version is shown in hex, e.g. 0x105 appears as 105, while the
                // firmware value below is shown in decimal.
                txtLibVer.Text = lv.ToString("X");
                pac8017HW.FirmwareVersion(slotIndex, ref fv);
                txtFirmware.Text = fv.ToString(); 

                // The jumper value read back picks both the channel count and the initial input
                // type entry.
                pac8017HW.SingleEndJumper(slotIndex, ref jumper);
                if (jumper==0)
                    maxCh = 15;
                else
                    maxCh = nAI;
                // hasIO is set before the combo assignments because those can fire handlers that
                // start RunMonitor.
                hasIO = true;
                // This raises cboInputType_SelectedIndexChanged only if the index actually
                // changes. While runFlag is set, that handler enters UpdateFlag and does not
                // return until the loop ends, so the lines after it wait until then.
                cboInputType.SelectedIndex = jumper;

                cboRange.SelectedIndex = selectGain;
                format = 0;
                // format is reset to 0 directly here, because the frdo handler ignores changes
                // while runFlag is clear.
                frdo.Checked = true;
            }
            else
            {
                MessageBox.Show("ret = " + ret.ToString());
            }
        }

        private void Form1_Activated(object sender, System.EventArgs e)
        {
            // Activated fires each time the form regains focus; this handler only sets runFlag and
            // never starts the loop itself.
            runFlag = true;
        }

        private void RunMonitor()
        {
            // Each array maps a channel index to its text box, so aiTxt[ch], maxTxt[ch] and
            // minTxt[ch] form one row alongside maxF[ch] and minF[ch].
            TextBox[] aiTxt = {
                                  txtAI00, txtAI01, txtAI02, txtAI03, txtAI04, txtAI05, txtAI06, txtAI07,
								  txtAI08, txtAI09, txtAI10, txtAI11, txtAI12, txtAI13, txtAI14, txtAI15,
								  txtAI16, txtAI17, txtAI18, txtAI19, txtAI20, txtAI21, txtAI22, txtAI23,
								  txtAI24, txtAI25, txtAI26, txtAI27, txtAI28, txtAI29
							  };

            TextBox[] maxTxt = {
                                   txtMax00, txtMax01, txtMax02, txtMax03, txtMax04, txtMax05, txtMax06, txtMax07,
								   txtMax08, txtMax09, txtMax10, txtMax11, txtMax12, txtMax13, txtMax14, txtMax15,
								   txtMax16, txtMax17, txtMax18, txtMax19, txtMax20, txtMax21, txtMax22, txtMax23,
								   txtMax24, txtMax25, txtMax26, txtMax27, txtMax28, txtMax29
							   };

            TextBox[] minTxt = {
                                   txtMin00, txtMin01, txtMin02, txtMin03, txtMin04, txtMin05, txtMin06, txtMin07,
								   txtMin08, txtMin09, txtMin10, txtMin11, txtMin12, txtMin13, txtMin14, txtMin15,
								   txtMin16, txtMin17, txtMin18, txtMin19, txtMin20, txtMin21, txtMin22, txtMin23,
								   txtMin24, txtMin25, txtMin26, txtMin27, txtMin28, txtMin29
							   };
            Int16 ch = 0;
            float fAD = 0;
            Int16 hAD = 0;

            // runFlag is checked once per pass, after a full sweep of channels and a DoEvents
            // call.
            while (runFlag)
            {
                if (hasIO)
                {
                    for (ch = 0; ch < maxCh; ch++)
                    {
                        if (format == 0)
                        {
                            // selectGain is the range combo's index, passed straight through as
                            // the gain argument.
                            pac8017HW.ReadAI(slotIndex, ch, selectGain, ref fAD);

                            // Example: readings 0.8 and then 1.1 leave max at 1.1 and min at 0.8,
                            // shown as 1.1000 and 0.8000.
                            if (fAD > maxF[ch]) maxF[ch] = fAD;
                            if (fAD < minF[ch]) minF[ch] = fAD;
                            aiTxt[ch].Text = fAD.ToString("0.0000");
                            maxTxt[ch].Text = maxF[ch].ToString("0.0000");
                            minTxt[ch].Text = minF[ch].ToString("0.0000");
                        }
                        else
                        {
                            pac8017HW.ReadAIHex(slotIndex, ch, selectGain, ref hAD);
                            if (hAD > maxH[ch]) maxH[ch] = hAD;
                            if (hAD < minH[ch]) minH[ch] = hAD;
                            // X4 prints the 16-bit two's complement, so -1 shows as FFFF and 4660
                            // shows as 1234.
                            aiTxt[ch].Text = hAD.ToString("X4");
                            maxTxt[ch].Text = maxH[ch].ToString("X4");
                            minTxt[ch].Text = minH[ch].ToString("X4");
                        }
                    }  // END_Of_ForLoop
                }

                // Handlers for clicks, combo changes and closing only run during DoEvents, so this
                // is where changes to runFlag, format and the settings reach the loop.
                System.Threading.Thread.Sleep(2);

                Application.DoEvents();
            }
        }

        private void cboRange_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // Selection changes take effect only when runFlag is set; otherwise they are ignored.
            if (runFlag)
            {
                // This only stores the new index without re-initializing the hardware; UpdateFlag
                // then restarts the extremes for the new range.
                selectGain = (Int16)cboRange.SelectedIndex;
                UpdateFlag();
            }
        }

        private void cboInputType_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            if (runFlag)
            {
                // The chosen input type overwrites jumper but not maxCh, which is only set in the
                // slot handler.
                jumper = (Int16)cboInputType.SelectedIndex;
                UpdateFlag();
            }
        }

        /// <summary>
        /// Runs on the UI thread from a selection handler. It reseeds the max/min arrays and
        /// starts RunMonitor, which does not return until runFlag is cleared. A later call arrives
        /// through DoEvents inside that loop and nests a fresh loop within it.
        /// </summary>
        private void UpdateFlag()
        {
			runFlag = false;
			System.Threading.Thread.Sleep(100);

			for (int i=0; i<nAI; i++)
			{
				// Seeds lie beyond any expected reading, so the first sample replaces both. For
				// example, a first reading of 1.25 becomes both max and min.
				maxF[i] = -32768.0f;
				minF[i] = 32767.0f;
				// The Int16 seeds are the type's own limits, so every first raw reading becomes
				// both maxH and minH, even a reading equal to a limit.
				maxH[i] = -32768;
				minH[i] = 32767;
			}

            // runFlag must be true again before RunMonitor is entered, or its loop would exit at
            // once.
            runFlag = true;
			RunMonitor();
        }

        private void frdo_CheckedChanged(object sender, System.EventArgs e)
        {
            if (runFlag)
            {
                // irdo and frdo sit in the same panel and are mutually exclusive, so checking irdo
                // unchecks frdo and raises this handler. A format switch does not reseed the
                // extremes, so each format keeps its own running values.
                if (frdo.Checked)
                    format = 0;
                else
                    format = 1;
            }
        }

        private void Form1_Closing(object sender, System.ComponentModel.CancelEventArgs e)
        {
            // Once this handler returns to the DoEvents call inside RunMonitor, the loop finds
            // runFlag false and exits.
            runFlag = false;
            System.Threading.Thread.Sleep(100);
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose( bool disposing )
        {
            if( disposing )
            {
                if(components != null)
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
            this.txtFirmware = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.txtLibDate = new System.Windows.Forms.TextBox();
            this.label6 = new System.Windows.Forms.Label();
            this.txtLibVer = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.panel1 = new System.Windows.Forms.Panel();
            this.irdo = new System.Windows.Forms.RadioButton();
            this.frdo = new System.Windows.Forms.RadioButton();
            this.cboRange = new System.Windows.Forms.ComboBox();
            this.cboSlotIndex = new System.Windows.Forms.ComboBox();
            this.txtAI15 = new System.Windows.Forms.TextBox();
            this.label25 = new System.Windows.Forms.Label();
            this.txtAI14 = new System.Windows.Forms.TextBox();
            this.label24 = new System.Windows.Forms.Label();
            this.txtAI13 = new System.Windows.Forms.TextBox();
            this.label23 = new System.Windows.Forms.Label();
            this.txtAI12 = new System.Windows.Forms.TextBox();
            this.label22 = new System.Windows.Forms.Label();
            this.txtAI11 = new System.Windows.Forms.TextBox();
            this.label21 = new System.Windows.Forms.Label();
            this.txtAI10 = new System.Windows.Forms.TextBox();
            this.label20 = new System.Windows.Forms.Label();
            this.txtAI09 = new System.Windows.Forms.TextBox();
            this.label19 = new System.Windows.Forms.Label();
            this.txtAI08 = new System.Windows.Forms.TextBox();
            this.label18 = new System.Windows.Forms.Label();
            this.txtAI07 = new System.Windows.Forms.TextBox();
            this.label17 = new System.Windows.Forms.Label();
            this.txtAI06 = new System.Windows.Forms.TextBox();
            this.label16 = new System.Windows.Forms.Label();
            this.txtAI05 = new System.Windows.Forms.TextBox();
            this.label15 = new System.Windows.Forms.Label();
            this.txtAI04 = new System.Windows.Forms.TextBox();
            this.label14 = new System.Windows.Forms.Label();
            this.txtAI03 = new System.Windows.Forms.TextBox();
            this.label13 = new System.Windows.Forms.Label();
            this.txtAI02 = new System.Windows.Forms.TextBox();
            this.label12 = new System.Windows.Forms.Label();
            this.txtAI01 = new System.Windows.Forms.TextBox();
            this.label11 = new System.Windows.Forms.Label();
            this.txtAI00 = new System.Windows.Forms.TextBox();
            this.label10 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.txtAI29 = new System.Windows.Forms.TextBox();
            this.label5 = new System.Windows.Forms.Label();
            this.txtAI28 = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.txtAI27 = new System.Windows.Forms.TextBox();
            this.label9 = new System.Windows.Forms.Label();
            this.txtAI26 = new System.Windows.Forms.TextBox();
            this.label26 = new System.Windows.Forms.Label();
            this.txtAI25 = new System.Windows.Forms.TextBox();
            this.label27 = new System.Windows.Forms.Label();
            this.txtAI24 = new System.Windows.Forms.TextBox();
            this.label28 = new System.Windows.Forms.Label();
            this.txtAI23 = new System.Windows.Forms.TextBox();
            this.label29 = new System.Windows.Forms.Label();
            this.txtAI22 = new System.Windows.Forms.TextBox();
            this.label30 = new System.Windows.Forms.Label();
            this.txtAI21 = new System.Windows.Forms.TextBox();
            this.label31 = new System.Windows.Forms.Label();
            this.txtAI20 = new System.Windows.Forms.TextBox();
            this.label32 = new System.Windows.Forms.Label();
            this.txtAI19 = new System.Windows.Forms.TextBox();
            this.label33 = new System.Windows.Forms.Label();
            this.txtAI18 = new System.Windows.Forms.TextBox();
            this.label34 = new System.Windows.Forms.Label();
            this.txtAI17 = new System.Windows.Forms.TextBox();
            this.label35 = new System.Windows.Forms.Label();
            this.txtAI16 = new System.Windows.Forms.TextBox();
            this.label36 = new System.Windows.Forms.Label();
            this.cboInputType = new System.Windows.Forms.ComboBox();
            this.label7 = new System.Windows.Forms.Label();
            this.txtMax00 = new System.Windows.Forms.TextBox();
            this.txtMax01 = new System.Windows.Forms.TextBox();
            this.txtMax02 = new System.Windows.Forms.TextBox();
            this.txtMax03 = new System.Windows.Forms.TextBox();
            this.txtMax04 = new System.Windows.Forms.TextBox();
            this.txtMax05 = new System.Windows.Forms.TextBox();
            this.txtMax06 = new System.Windows.Forms.TextBox();
            this.txtMax07 = new System.Windows.Forms.TextBox();
            this.txtMax08 = new System.Windows.Forms.TextBox();
            this.txtMax09 = new System.Windows.Forms.TextBox();
            this.txtMax10 = new System.Windows.Forms.TextBox();
            this.txtMax11 = new System.Windows.Forms.TextBox();
            this.txtMax12 = new System.Windows.Forms.TextBox();
            this.txtMax13 = new System.Windows.Forms.TextBox();
            this.txtMax14 = new System.Windows.Forms.TextBox();
            this.txtMax15 = new System.Windows.Forms.TextBox();
            this.txtMax16 = new System.Windows.Forms.TextBox();
            this.txtMax17 = new System.Windows.Forms.TextBox();
            this.txtMax18 = new System.Windows.Forms.TextBox();
            this.txtMax19 = new System.Windows.Forms.TextBox();
            this.txtMax20 = new System.Windows.Forms.TextBox();
            this.txtMax21 = new System.Windows.Forms.TextBox();
            this.txtMax22 = new System.Windows.Forms.TextBox();
            this.txtMax23 = new System.Windows.Forms.TextBox();
            this.txtMax24 = new System.Windows.Forms.TextBox();
            this.txtMax25 = new System.Windows.Forms.TextBox();
            this.txtMax26 = new System.Windows.Forms.TextBox();
            this.txtMax27 = new System.Windows.Forms.TextBox();
            this.txtMax28 = new System.Windows.Forms.TextBox();
            this.txtMax29 = new System.Windows.Forms.TextBox();
            this.txtMin00 = new System.Windows.Forms.TextBox();
            this.txtMin01 = new System.Windows.Forms.TextBox();
            this.txtMin02 = new System.Windows.Forms.TextBox();
            this.txtMin03 = new System.Windows.Forms.TextBox();
            this.txtMin04 = new System.Windows.Forms.TextBox();
            this.txtMin05 = new System.Windows.Forms.TextBox();
            this.txtMin06 = new System.Windows.Forms.TextBox();
            this.txtMin07 = new System.Windows.Forms.TextBox();
            this.txtMin08 = new System.Windows.Forms.TextBox();
            this.txtMin09 = new System.Windows.Forms.TextBox();
            this.txtMin10 = new System.Windows.Forms.TextBox();
            this.txtMin11 = new System.Windows.Forms.TextBox();
            this.txtMin12 = new System.Windows.Forms.TextBox();
            this.txtMin13 = new System.Windows.Forms.TextBox();
            this.txtMin14 = new System.Windows.Forms.TextBox();
            this.txtMin15 = new System.Windows.Forms.TextBox();
            this.txtMin16 = new System.Windows.Forms.TextBox();
            this.txtMin17 = new System.Windows.Forms.TextBox();
            this.txtMin18 = new System.Windows.Forms.TextBox();
            this.txtMin19 = new System.Windows.Forms.TextBox();
            this.txtMin20 = new System.Windows.Forms.TextBox();
            this.txtMin21 = new System.Windows.Forms.TextBox();
            this.txtMin22 = new System.Windows.Forms.TextBox();
            this.txtMin23 = new System.Windows.Forms.TextBox();
            this.txtMin24 = new System.Windows.Forms.TextBox();
            this.txtMin25 = new System.Windows.Forms.TextBox();
            this.txtMin26 = new System.Windows.Forms.TextBox();
            this.txtMin27 = new System.Windows.Forms.TextBox();
            this.txtMin28 = new System.Windows.Forms.TextBox();
            this.txtMin29 = new System.Windows.Forms.TextBox();
            this.panel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // txtFirmware
            // 
            this.txtFirmware.Location = new System.Drawing.Point(546, 39);
            this.txtFirmware.Name = "txtFirmware";
            this.txtFirmware.ReadOnly = true;
            this.txtFirmware.Size = new System.Drawing.Size(90, 23);
            this.txtFirmware.TabIndex = 142;
            // 
            // label2
            // 
            this.label2.Location = new System.Drawing.Point(425, 40);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(117, 24);
            this.label2.Text = "Firmware Version";
            // 
            // txtLibDate
            // 
            this.txtLibDate.Location = new System.Drawing.Point(311, 36);
            this.txtLibDate.Name = "txtLibDate";
            this.txtLibDate.ReadOnly = true;
            this.txtLibDate.Size = new System.Drawing.Size(90, 23);
            this.txtLibDate.TabIndex = 141;
            // 
            // label6
            // 
            this.label6.Location = new System.Drawing.Point(221, 40);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(100, 24);
            this.label6.Text = "Library Date";
            // 
            // txtLibVer
            // 
            this.txtLibVer.Location = new System.Drawing.Point(125, 40);
            this.txtLibVer.Name = "txtLibVer";
            this.txtLibVer.ReadOnly = true;
            this.txtLibVer.Size = new System.Drawing.Size(90, 23);
            this.txtLibVer.TabIndex = 140;
            // 
            // label4
            // 
            this.label4.Location = new System.Drawing.Point(7, 40);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(100, 24);
            this.label4.Text = "Library Version";
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.irdo);
            this.panel1.Controls.Add(this.frdo);
            this.panel1.Location = new System.Drawing.Point(642, 34);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(139, 32);
            // 
            // irdo
            // 
            this.irdo.Location = new System.Drawing.Point(83, 9);
            this.irdo.Name = "irdo";
            this.irdo.Size = new System.Drawing.Size(50, 14);
            this.irdo.TabIndex = 1;
            this.irdo.TabStop = false;
            this.irdo.Text = " hex";
            // 
            // frdo
            // 
            this.frdo.Checked = true;
            this.frdo.Location = new System.Drawing.Point(13, 9);
            this.frdo.Name = "frdo";
            this.frdo.Size = new System.Drawing.Size(64, 14);
            this.frdo.TabIndex = 0;
            this.frdo.Text = " float";
            this.frdo.CheckedChanged += new System.EventHandler(this.frdo_CheckedChanged);
            // 
            // cboRange
            // 
            this.cboRange.Items.Add("+/- 10.0 V");
            this.cboRange.Items.Add("+/-  5.0 V");
            this.cboRange.Items.Add("+/-  2.5 V");
            this.cboRange.Items.Add("+/-  1.25 V");
            this.cboRange.Items.Add("+/- 20.0 mA");
            this.cboRange.Location = new System.Drawing.Point(311, 7);
            this.cboRange.Name = "cboRange";
            this.cboRange.Size = new System.Drawing.Size(173, 23);
            this.cboRange.TabIndex = 138;
            this.cboRange.SelectedIndexChanged += new System.EventHandler(this.cboRange_SelectedIndexChanged);
            // 
            // cboSlotIndex
            // 
            this.cboSlotIndex.Items.Add("0");
            this.cboSlotIndex.Items.Add("1");
            this.cboSlotIndex.Items.Add("2");
            this.cboSlotIndex.Items.Add("3");
            this.cboSlotIndex.Items.Add("4");
            this.cboSlotIndex.Items.Add("5");
            this.cboSlotIndex.Items.Add("6");
            this.cboSlotIndex.Items.Add("7");
            this.cboSlotIndex.Location = new System.Drawing.Point(125, 7);
            this.cboSlotIndex.Name = "cboSlotIndex";
            this.cboSlotIndex.Size = new System.Drawing.Size(98, 23);
            this.cboSlotIndex.TabIndex = 137;
            this.cboSlotIndex.SelectedIndexChanged += new System.EventHandler(this.cboSlotIndex_SelectedIndexChanged);
            // 
            // txtAI15
            // 
            this.txtAI15.Location = new System.Drawing.Point(467, 75);
            this.txtAI15.Name = "txtAI15";
            this.txtAI15.Size = new System.Drawing.Size(80, 23);
            this.txtAI15.TabIndex = 134;
            // 
            // label25
            // 
            this.label25.Location = new System.Drawing.Point(401, 74);
            this.label25.Name = "label25";
            this.label25.Size = new System.Drawing.Size(42, 28);
            this.label25.Text = "CH:15";
            // 
            // txtAI14
            // 
            this.txtAI14.Location = new System.Drawing.Point(69, 481);
            this.txtAI14.Name = "txtAI14";
            this.txtAI14.Size = new System.Drawing.Size(80, 23);
            this.txtAI14.TabIndex = 133;
            // 
            // label24
            // 
            this.label24.Location = new System.Drawing.Point(10, 481);
            this.label24.Name = "label24";
            this.label24.Size = new System.Drawing.Size(42, 28);
            this.label24.Text = "CH:14";
            // 
            // txtAI13
            // 
            this.txtAI13.Location = new System.Drawing.Point(69, 452);
            this.txtAI13.Name = "txtAI13";
            this.txtAI13.Size = new System.Drawing.Size(80, 23);
            this.txtAI13.TabIndex = 132;
            // 
            // label23
            // 
            this.label23.Location = new System.Drawing.Point(10, 452);
            this.label23.Name = "label23";
            this.label23.Size = new System.Drawing.Size(42, 28);
            this.label23.Text = "CH:13";
            // 
            // txtAI12
            // 
            this.txtAI12.Location = new System.Drawing.Point(69, 423);
            this.txtAI12.Name = "txtAI12";
            this.txtAI12.Size = new System.Drawing.Size(80, 23);
            this.txtAI12.TabIndex = 131;
            // 
            // label22
            // 
            this.label22.Location = new System.Drawing.Point(10, 423);
            this.label22.Name = "label22";
            this.label22.Size = new System.Drawing.Size(42, 28);
            this.label22.Text = "CH:12";
            // 
            // txtAI11
            // 
            this.txtAI11.Location = new System.Drawing.Point(69, 394);
            this.txtAI11.Name = "txtAI11";
            this.txtAI11.Size = new System.Drawing.Size(80, 23);
            this.txtAI11.TabIndex = 130;
            // 
            // label21
            // 
            this.label21.Location = new System.Drawing.Point(10, 394);
            this.label21.Name = "label21";
            this.label21.Size = new System.Drawing.Size(42, 28);
            this.label21.Text = "CH:11";
            // 
            // txtAI10
            // 
            this.txtAI10.Location = new System.Drawing.Point(69, 365);
            this.txtAI10.Name = "txtAI10";
            this.txtAI10.Size = new System.Drawing.Size(80, 23);
            this.txtAI10.TabIndex = 129;
            // 
            // label20
            // 
            this.label20.Location = new System.Drawing.Point(10, 365);
            this.label20.Name = "label20";
            this.label20.Size = new System.Drawing.Size(42, 28);
            this.label20.Text = "CH:10";
            // 
            // txtAI09
            // 
            this.txtAI09.Location = new System.Drawing.Point(69, 336);
            this.txtAI09.Name = "txtAI09";
            this.txtAI09.Size = new System.Drawing.Size(80, 23);
            this.txtAI09.TabIndex = 128;
            // 
            // label19
            // 
            this.label19.Location = new System.Drawing.Point(10, 336);
            this.label19.Name = "label19";
            this.label19.Size = new System.Drawing.Size(42, 28);
            this.label19.Text = "CH:09";
            // 
            // txtAI08
            // 
            this.txtAI08.Location = new System.Drawing.Point(69, 307);
            this.txtAI08.Name = "txtAI08";
            this.txtAI08.Size = new System.Drawing.Size(80, 23);
            this.txtAI08.TabIndex = 127;
            // 
            // label18
            // 
            this.label18.Location = new System.Drawing.Point(10, 307);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(42, 28);
            this.label18.Text = "CH:08";
            // 
            // txtAI07
            // 
            this.txtAI07.Location = new System.Drawing.Point(69, 278);
            this.txtAI07.Name = "txtAI07";
            this.txtAI07.Size = new System.Drawing.Size(80, 23);
            this.txtAI07.TabIndex = 126;
            // 
            // label17
            // 
            this.label17.Location = new System.Drawing.Point(10, 278);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(42, 28);
            this.label17.Text = "CH:07";
            // 
            // txtAI06
            // 
            this.txtAI06.Location = new System.Drawing.Point(69, 249);
            this.txtAI06.Name = "txtAI06";
            this.txtAI06.Size = new System.Drawing.Size(80, 23);
            this.txtAI06.TabIndex = 125;
            // 
            // label16
            // 
            this.label16.Location = new System.Drawing.Point(10, 249);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(42, 28);
            this.label16.Text = "CH:06";
            // 
            // txtAI05
            // 
            this.txtAI05.Location = new System.Drawing.Point(69, 220);
            this.txtAI05.Name = "txtAI05";
            this.txtAI05.Size = new System.Drawing.Size(80, 23);
            this.txtAI05.TabIndex = 124;
            // 
            // label15
            // 
            this.label15.Location = new System.Drawing.Point(10, 220);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(42, 28);
            this.label15.Text = "CH:05";
            // 
            // txtAI04
            // 
            this.txtAI04.Location = new System.Drawing.Point(69, 191);
            this.txtAI04.Name = "txtAI04";
            this.txtAI04.Size = new System.Drawing.Size(80, 23);
            this.txtAI04.TabIndex = 123;
            // 
            // label14
            // 
            this.label14.Location = new System.Drawing.Point(10, 191);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(42, 28);
            this.label14.Text = "CH:04";
            // 
            // txtAI03
            // 
            this.txtAI03.Location = new System.Drawing.Point(69, 162);
            this.txtAI03.Name = "txtAI03";
            this.txtAI03.Size = new System.Drawing.Size(80, 23);
            this.txtAI03.TabIndex = 122;
            // 
            // label13
            // 
            this.label13.Location = new System.Drawing.Point(10, 162);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(42, 28);
            this.label13.Text = "CH:03";
            // 
            // txtAI02
            // 
            this.txtAI02.Location = new System.Drawing.Point(69, 133);
            this.txtAI02.Name = "txtAI02";
            this.txtAI02.Size = new System.Drawing.Size(80, 23);
            this.txtAI02.TabIndex = 121;
            // 
            // label12
            // 
            this.label12.Location = new System.Drawing.Point(10, 133);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(42, 28);
            this.label12.Text = "CH:02";
            // 
            // txtAI01
            // 
            this.txtAI01.Location = new System.Drawing.Point(69, 104);
            this.txtAI01.Name = "txtAI01";
            this.txtAI01.Size = new System.Drawing.Size(80, 23);
            this.txtAI01.TabIndex = 120;
            // 
            // label11
            // 
            this.label11.Location = new System.Drawing.Point(10, 104);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(42, 28);
            this.label11.Text = "CH:01";
            // 
            // txtAI00
            // 
            this.txtAI00.Location = new System.Drawing.Point(69, 75);
            this.txtAI00.Name = "txtAI00";
            this.txtAI00.Size = new System.Drawing.Size(80, 23);
            this.txtAI00.TabIndex = 119;
            // 
            // label10
            // 
            this.label10.Location = new System.Drawing.Point(10, 75);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(42, 28);
            this.label10.Text = "CH:00";
            // 
            // label3
            // 
            this.label3.Location = new System.Drawing.Point(229, 7);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(76, 28);
            this.label3.Text = "Input range";
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(7, 7);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(126, 22);
            this.label1.Text = "9017-15 slot Index";
            // 
            // cboInputType
            // 
            this.cboInputType.Items.Add("DIfferential");
            this.cboInputType.Items.Add("Single-Ended");
            this.cboInputType.Location = new System.Drawing.Point(578, 7);
            this.cboInputType.Name = "cboInputType";
            this.cboInputType.Size = new System.Drawing.Size(173, 23);
            this.cboInputType.TabIndex = 167;
            this.cboInputType.SelectedIndexChanged += new System.EventHandler(this.cboInputType_SelectedIndexChanged);
            // 
            // label7
            // 
            this.label7.Location = new System.Drawing.Point(496, 7);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(76, 28);
            this.label7.Text = "Input type";
            // 
            // txtAI29
            // 
            this.txtAI29.Location = new System.Drawing.Point(467, 481);
            this.txtAI29.Name = "txtAI29";
            this.txtAI29.Size = new System.Drawing.Size(80, 23);
            this.txtAI29.TabIndex = 196;
            // 
            // label5
            // 
            this.label5.Location = new System.Drawing.Point(401, 481);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(42, 28);
            this.label5.Text = "CH:29";
            // 
            // txtAI28
            // 
            this.txtAI28.Location = new System.Drawing.Point(467, 452);
            this.txtAI28.Name = "txtAI28";
            this.txtAI28.Size = new System.Drawing.Size(80, 23);
            this.txtAI28.TabIndex = 195;
            // 
            // label8
            // 
            this.label8.Location = new System.Drawing.Point(401, 452);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(42, 28);
            this.label8.Text = "CH:28";
            // 
            // txtAI27
            // 
            this.txtAI27.Location = new System.Drawing.Point(467, 423);
            this.txtAI27.Name = "txtAI27";
            this.txtAI27.Size = new System.Drawing.Size(80, 23);
            this.txtAI27.TabIndex = 194;
            // 
            // label9
            // 
            this.label9.Location = new System.Drawing.Point(401, 423);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(42, 28);
            this.label9.Text = "CH:27";
            // 
            // txtAI26
            // 
            this.txtAI26.Location = new System.Drawing.Point(467, 394);
            this.txtAI26.Name = "txtAI26";
            this.txtAI26.Size = new System.Drawing.Size(80, 23);
            this.txtAI26.TabIndex = 193;
            // 
            // label26
            // 
            this.label26.Location = new System.Drawing.Point(401, 394);
            this.label26.Name = "label26";
            this.label26.Size = new System.Drawing.Size(42, 28);
            this.label26.Text = "CH:26";
            // 
            // txtAI25
            // 
            this.txtAI25.Location = new System.Drawing.Point(467, 365);
            this.txtAI25.Name = "txtAI25";
            this.txtAI25.Size = new System.Drawing.Size(80, 23);
            this.txtAI25.TabIndex = 192;
            // 
            // label27
            // 
            this.label27.Location = new System.Drawing.Point(401, 365);
            this.label27.Name = "label27";
            this.label27.Size = new System.Drawing.Size(42, 28);
            this.label27.Text = "CH:25";
            // 
            // txtAI24
            // 
            this.txtAI24.Location = new System.Drawing.Point(467, 336);
            this.txtAI24.Name = "txtAI24";
            this.txtAI24.Size = new System.Drawing.Size(80, 23);
            this.txtAI24.TabIndex = 191;
            // 
            // label28
            // 
            this.label28.Location = new System.Drawing.Point(401, 336);
            this.label28.Name = "label28";
            this.label28.Size = new System.Drawing.Size(42, 28);
            this.label28.Text = "CH:24";
            // 
            // txtAI23
            // 
            this.txtAI23.Location = new System.Drawing.Point(467, 307);
            this.txtAI23.Name = "txtAI23";
            this.txtAI23.Size = new System.Drawing.Size(80, 23);
            this.txtAI23.TabIndex = 190;
            // 
            // label29
            // 
            this.label29.Location = new System.Drawing.Point(401, 307);
            this.label29.Name = "label29";
            this.label29.Size = new System.Drawing.Size(42, 28);
            this.label29.Text = "CH:23";
            // 
            // txtAI22
            // 
            this.txtAI22.Location = new System.Drawing.Point(467, 278);
            this.txtAI22.Name = "txtAI22";
            this.txtAI22.Size = new System.Drawing.Size(80, 23);
            this.txtAI22.TabIndex = 189;
            // 
            // label30
            // 
            this.label30.Location = new System.Drawing.Point(401, 278);
            this.label30.Name = "label30";
            this.label30.Size = new System.Drawing.Size(42, 28);
            this.label30.Text = "CH:22";
            // 
            // txtAI21
            // 
            this.txtAI21.Location = new System.Drawing.Point(467, 249);
            this.txtAI21.Name = "txtAI21";
            this.txtAI21.Size = new System.Drawing.Size(80, 23);
            this.txtAI21.TabIndex = 188;
            // 
            // label31
            // 
            this.label31.Location = new System.Drawing.Point(401, 249);
            this.label31.Name = "label31";
            this.label31.Size = new System.Drawing.Size(42, 28);
            this.label31.Text = "CH:21";
            // 
            // txtAI20
            // 
            this.txtAI20.Location = new System.Drawing.Point(467, 220);
            this.txtAI20.Name = "txtAI20";
            this.txtAI20.Size = new System.Drawing.Size(80, 23);
            this.txtAI20.TabIndex = 187;
            // 
            // label32
            // 
            this.label32.Location = new System.Drawing.Point(401, 220);
            this.label32.Name = "label32";
            this.label32.Size = new System.Drawing.Size(42, 28);
            this.label32.Text = "CH:20";
            // 
            // txtAI19
            // 
            this.txtAI19.Location = new System.Drawing.Point(467, 191);
            this.txtAI19.Name = "txtAI19";
            this.txtAI19.Size = new System.Drawing.Size(80, 23);
            this.txtAI19.TabIndex = 186;
            // 
            // label33
            // 
            this.label33.Location = new System.Drawing.Point(401, 191);
            this.label33.Name = "label33";
            this.label33.Size = new System.Drawing.Size(42, 28);
            this.label33.Text = "CH:19";
            // 
            // txtAI18
            // 
            this.txtAI18.Location = new System.Drawing.Point(467, 162);
            this.txtAI18.Name = "txtAI18";
            this.txtAI18.Size = new System.Drawing.Size(80, 23);
            this.txtAI18.TabIndex = 185;
            // 
            // label34
            // 
            this.label34.Location = new System.Drawing.Point(401, 162);
            this.label34.Name = "label34";
            this.label34.Size = new System.Drawing.Size(42, 28);
            this.label34.Text = "CH:18";
            // 
            // txtAI17
            // 
            this.txtAI17.Location = new System.Drawing.Point(467, 133);
            this.txtAI17.Name = "txtAI17";
            this.txtAI17.Size = new System.Drawing.Size(80, 23);
            this.txtAI17.TabIndex = 184;
            // 
            // label35
            // 
            this.label35.Location = new System.Drawing.Point(401, 133);
            this.label35.Name = "label35";
            this.label35.Size = new System.Drawing.Size(42, 28);
            this.label35.Text = "CH:17";
            // 
            // txtAI16
            // 
            this.txtAI16.Location = new System.Drawing.Point(467, 104);
            this.txtAI16.Name = "txtAI16";
            this.txtAI16.Size = new System.Drawing.Size(80, 23);
            this.txtAI16.TabIndex = 183;
            // 
            // label36
            // 
            this.label36.Location = new System.Drawing.Point(401, 104);
            this.label36.Name = "label36";
            this.label36.Size = new System.Drawing.Size(42, 28);
            this.label36.Text = "CH:16";
            // 
            // txtMax00
            // 
            this.txtMax00.Location = new System.Drawing.Point(155, 75);
            this.txtMax00.Name = "txtMax00";
            this.txtMax00.Size = new System.Drawing.Size(80, 23);
            this.txtMax00.TabIndex = 211;
            // 
            // txtMax01
            // 
            this.txtMax01.Location = new System.Drawing.Point(155, 104);
            this.txtMax01.Name = "txtMax01";
            this.txtMax01.Size = new System.Drawing.Size(80, 23);
            this.txtMax01.TabIndex = 212;
            // 
            // txtMax02
            // 
            this.txtMax02.Location = new System.Drawing.Point(155, 133);
            this.txtMax02.Name = "txtMax02";
            this.txtMax02.Size = new System.Drawing.Size(80, 23);
            this.txtMax02.TabIndex = 213;
            // 
            // txtMax03
            // 
            this.txtMax03.Location = new System.Drawing.Point(155, 162);
            this.txtMax03.Name = "txtMax03";
            this.txtMax03.Size = new System.Drawing.Size(80, 23);
            this.txtMax03.TabIndex = 214;
            // 
            // txtMax04
            // 
            this.txtMax04.Location = new System.Drawing.Point(155, 191);
            this.txtMax04.Name = "txtMax04";
            this.txtMax04.Size = new System.Drawing.Size(80, 23);
            this.txtMax04.TabIndex = 215;
            // 
            // txtMax05
            // 
            this.txtMax05.Location = new System.Drawing.Point(155, 220);
            this.txtMax05.Name = "txtMax05";
            this.txtMax05.Size = new System.Drawing.Size(80, 23);
            this.txtMax05.TabIndex = 216;
            // 
            // txtMax06
            // 
            this.txtMax06.Location = new System.Drawing.Point(155, 249);
            this.txtMax06.Name = "txtMax06";
            this.txtMax06.Size = new System.Drawing.Size(80, 23);
            this.txtMax06.TabIndex = 217;
            // 
            // txtMax07
            // 
            this.txtMax07.Location = new System.Drawing.Point(155, 278);
            this.txtMax07.Name = "txtMax07";
            this.txtMax07.Size = new System.Drawing.Size(80, 23);
            this.txtMax07.TabIndex = 225;
            // 
            // txtMax08
            // 
            this.txtMax08.Location = new System.Drawing.Point(155, 307);
            this.txtMax08.Name = "txtMax08";
            this.txtMax08.Size = new System.Drawing.Size(80, 23);
            this.txtMax08.TabIndex = 224;
            // 
            // txtMax09
            // 
            this.txtMax09.Location = new System.Drawing.Point(155, 336);
            this.txtMax09.Name = "txtMax09";
            this.txtMax09.Size = new System.Drawing.Size(80, 23);
            this.txtMax09.TabIndex = 223;
            // 
            // txtMax10
            // 
            this.txtMax10.Location = new System.Drawing.Point(155, 365);
            this.txtMax10.Name = "txtMax10";
            this.txtMax10.Size = new System.Drawing.Size(80, 23);
            this.txtMax10.TabIndex = 222;
            // 
            // txtMax11
            // 
            this.txtMax11.Location = new System.Drawing.Point(155, 394);
            this.txtMax11.Name = "txtMax11";
            this.txtMax11.Size = new System.Drawing.Size(80, 23);
            this.txtMax11.TabIndex = 221;
            // 
            // txtMax12
            // 
            this.txtMax12.Location = new System.Drawing.Point(155, 423);
            this.txtMax12.Name = "txtMax12";
            this.txtMax12.Size = new System.Drawing.Size(80, 23);
            this.txtMax12.TabIndex = 220;
            // 
            // txtMax13
            // 
            this.txtMax13.Location = new System.Drawing.Point(155, 452);
            this.txtMax13.Name = "txtMax13";
            this.txtMax13.Size = new System.Drawing.Size(80, 23);
            this.txtMax13.TabIndex = 219;
            // 
            // txtMax14
            // 
            this.txtMax14.Location = new System.Drawing.Point(155, 481);
            this.txtMax14.Name = "txtMax14";
            this.txtMax14.Size = new System.Drawing.Size(80, 23);
            this.txtMax14.TabIndex = 218;
            // 
            // txtMax15
            // 
            this.txtMax15.Location = new System.Drawing.Point(556, 75);
            this.txtMax15.Name = "txtMax15";
            this.txtMax15.Size = new System.Drawing.Size(80, 23);
            this.txtMax15.TabIndex = 240;
            // 
            // txtMax16
            // 
            this.txtMax16.Location = new System.Drawing.Point(556, 104);
            this.txtMax16.Name = "txtMax16";
            this.txtMax16.Size = new System.Drawing.Size(80, 23);
            this.txtMax16.TabIndex = 239;
            // 
            // txtMax17
            // 
            this.txtMax17.Location = new System.Drawing.Point(556, 133);
            this.txtMax17.Name = "txtMax17";
            this.txtMax17.Size = new System.Drawing.Size(80, 23);
            this.txtMax17.TabIndex = 238;
            // 
            // txtMax18
            // 
            this.txtMax18.Location = new System.Drawing.Point(556, 162);
            this.txtMax18.Name = "txtMax18";
            this.txtMax18.Size = new System.Drawing.Size(80, 23);
            this.txtMax18.TabIndex = 237;
            // 
            // txtMax19
            // 
            this.txtMax19.Location = new System.Drawing.Point(556, 191);
            this.txtMax19.Name = "txtMax19";
            this.txtMax19.Size = new System.Drawing.Size(80, 23);
            this.txtMax19.TabIndex = 236;
            // 
            // txtMax20
            // 
            this.txtMax20.Location = new System.Drawing.Point(556, 220);
            this.txtMax20.Name = "txtMax20";
            this.txtMax20.Size = new System.Drawing.Size(80, 23);
            this.txtMax20.TabIndex = 235;
            // 
            // txtMax21
            // 
            this.txtMax21.Location = new System.Drawing.Point(556, 249);
            this.txtMax21.Name = "txtMax21";
            this.txtMax21.Size = new System.Drawing.Size(80, 23);
            this.txtMax21.TabIndex = 234;
            // 
            // txtMax22
            // 
            this.txtMax22.Location = new System.Drawing.Point(556, 278);
            this.txtMax22.Name = "txtMax22";
            this.txtMax22.Size = new System.Drawing.Size(80, 23);
            this.txtMax22.TabIndex = 233;
            // 
            // txtMax23
            // 
            this.txtMax23.Location = new System.Drawing.Point(556, 307);
            this.txtMax23.Name = "txtMax23";
            this.txtMax23.Size = new System.Drawing.Size(80, 23);
            this.txtMax23.TabIndex = 232;
            // 
            // txtMax24
            // 
            this.txtMax24.Location = new System.Drawing.Point(556, 336);
            this.txtMax24.Name = "txtMax24";
            this.txtMax24.Size = new System.Drawing.Size(80, 23);
            this.txtMax24.TabIndex = 231;
            // 
            // txtMax25
            // 
            this.txtMax25.Location = new System.Drawing.Point(556, 365);
            this.txtMax25.Name = "txtMax25";
            this.txtMax25.Size = new System.Drawing.Size(80, 23);
            this.txtMax25.TabIndex = 230;
            // 
            // txtMax26
            // 
            this.txtMax26.Location = new System.Drawing.Point(556, 394);
            this.txtMax26.Name = "txtMax26";
            this.txtMax26.Size = new System.Drawing.Size(80, 23);
            this.txtMax26.TabIndex = 229;
            // 
            // txtMax27
            // 
            this.txtMax27.Location = new System.Drawing.Point(556, 423);
            this.txtMax27.Name = "txtMax27";
            this.txtMax27.Size = new System.Drawing.Size(80, 23);
            this.txtMax27.TabIndex = 228;
            // 
            // txtMax28
            // 
            this.txtMax28.Location = new System.Drawing.Point(556, 452);
            this.txtMax28.Name = "txtMax28";
            this.txtMax28.Size = new System.Drawing.Size(80, 23);
            this.txtMax28.TabIndex = 227;
            // 
            // txtMax29
            // 
            this.txtMax29.Location = new System.Drawing.Point(556, 481);
            this.txtMax29.Name = "txtMax29";
            this.txtMax29.Size = new System.Drawing.Size(80, 23);
            this.txtMax29.TabIndex = 226;
            // 
            // txtMin00
            // 
            this.txtMin00.Location = new System.Drawing.Point(241, 75);
            this.txtMin00.Name = "txtMin00";
            this.txtMin00.Size = new System.Drawing.Size(80, 23);
            this.txtMin00.TabIndex = 241;
            // 
            // txtMin01
            // 
            this.txtMin01.Location = new System.Drawing.Point(241, 104);
            this.txtMin01.Name = "txtMin01";
            this.txtMin01.Size = new System.Drawing.Size(80, 23);
            this.txtMin01.TabIndex = 255;
            // 
            // txtMin02
            // 
            this.txtMin02.Location = new System.Drawing.Point(241, 133);
            this.txtMin02.Name = "txtMin02";
            this.txtMin02.Size = new System.Drawing.Size(80, 23);
            this.txtMin02.TabIndex = 254;
            // 
            // txtMin03
            // 
            this.txtMin03.Location = new System.Drawing.Point(241, 162);
            this.txtMin03.Name = "txtMin03";
            this.txtMin03.Size = new System.Drawing.Size(80, 23);
            this.txtMin03.TabIndex = 253;
            // 
            // txtMin04
            // 
            this.txtMin04.Location = new System.Drawing.Point(241, 191);
            this.txtMin04.Name = "txtMin04";
            this.txtMin04.Size = new System.Drawing.Size(80, 23);
            this.txtMin04.TabIndex = 252;
            // 
            // txtMin05
            // 
            this.txtMin05.Location = new System.Drawing.Point(241, 220);
            this.txtMin05.Name = "txtMin05";
            this.txtMin05.Size = new System.Drawing.Size(80, 23);
            this.txtMin05.TabIndex = 251;
            // 
            // txtMin06
            // 
            this.txtMin06.Location = new System.Drawing.Point(241, 249);
            this.txtMin06.Name = "txtMin06";
            this.txtMin06.Size = new System.Drawing.Size(80, 23);
            this.txtMin06.TabIndex = 250;
            // 
            // txtMin07
            // 
            this.txtMin07.Location = new System.Drawing.Point(241, 278);
            this.txtMin07.Name = "txtMin07";
            this.txtMin07.Size = new System.Drawing.Size(80, 23);
            this.txtMin07.TabIndex = 249;
            // 
            // txtMin08
            // 
            this.txtMin08.Location = new System.Drawing.Point(241, 307);
            this.txtMin08.Name = "txtMin08";
            this.txtMin08.Size = new System.Drawing.Size(80, 23);
            this.txtMin08.TabIndex = 248;
            // 
            // txtMin09
            // 
            this.txtMin09.Location = new System.Drawing.Point(241, 336);
            this.txtMin09.Name = "txtMin09";
            this.txtMin09.Size = new System.Drawing.Size(80, 23);
            this.txtMin09.TabIndex = 247;
            // 
            // txtMin10
            // 
            this.txtMin10.Location = new System.Drawing.Point(241, 365);
            this.txtMin10.Name = "txtMin10";
            this.txtMin10.Size = new System.Drawing.Size(80, 23);
            this.txtMin10.TabIndex = 246;
            // 
            // txtMin11
            // 
            this.txtMin11.Location = new System.Drawing.Point(241, 394);
            this.txtMin11.Name = "txtMin11";
            this.txtMin11.Size = new System.Drawing.Size(80, 23);
            this.txtMin11.TabIndex = 245;
            // 
            // txtMin12
            // 
            this.txtMin12.Location = new System.Drawing.Point(241, 423);
            this.txtMin12.Name = "txtMin12";
            this.txtMin12.Size = new System.Drawing.Size(80, 23);
            this.txtMin12.TabIndex = 244;
            // 
            // txtMin13
            // 
            this.txtMin13.Location = new System.Drawing.Point(241, 452);
            this.txtMin13.Name = "txtMin13";
            this.txtMin13.Size = new System.Drawing.Size(80, 23);
            this.txtMin13.TabIndex = 243;
            // 
            // txtMin14
            // 
            this.txtMin14.Location = new System.Drawing.Point(241, 481);
            this.txtMin14.Name = "txtMin14";
            this.txtMin14.Size = new System.Drawing.Size(80, 23);
            this.txtMin14.TabIndex = 242;
            // 
            // txtMin15
            // 
            this.txtMin15.Location = new System.Drawing.Point(642, 75);
            this.txtMin15.Name = "txtMin15";
            this.txtMin15.Size = new System.Drawing.Size(80, 23);
            this.txtMin15.TabIndex = 270;
            // 
            // txtMin16
            // 
            this.txtMin16.Location = new System.Drawing.Point(642, 104);
            this.txtMin16.Name = "txtMin16";
            this.txtMin16.Size = new System.Drawing.Size(80, 23);
            this.txtMin16.TabIndex = 269;
            // 
            // txtMin17
            // 
            this.txtMin17.Location = new System.Drawing.Point(642, 133);
            this.txtMin17.Name = "txtMin17";
            this.txtMin17.Size = new System.Drawing.Size(80, 23);
            this.txtMin17.TabIndex = 268;
            // 
            // txtMin18
            // 
            this.txtMin18.Location = new System.Drawing.Point(642, 162);
            this.txtMin18.Name = "txtMin18";
            this.txtMin18.Size = new System.Drawing.Size(80, 23);
            this.txtMin18.TabIndex = 267;
            // 
            // txtMin19
            // 
            this.txtMin19.Location = new System.Drawing.Point(642, 191);
            this.txtMin19.Name = "txtMin19";
            this.txtMin19.Size = new System.Drawing.Size(80, 23);
            this.txtMin19.TabIndex = 266;
            // 
            // txtMin20
            // 
            this.txtMin20.Location = new System.Drawing.Point(642, 220);
            this.txtMin20.Name = "txtMin20";
            this.txtMin20.Size = new System.Drawing.Size(80, 23);
            this.txtMin20.TabIndex = 265;
            // 
            // txtMin21
            // 
            this.txtMin21.Location = new System.Drawing.Point(642, 249);
            this.txtMin21.Name = "txtMin21";
            this.txtMin21.Size = new System.Drawing.Size(80, 23);
            this.txtMin21.TabIndex = 264;
            // 
            // txtMin22
            // 
            this.txtMin22.Location = new System.Drawing.Point(642, 278);
            this.txtMin22.Name = "txtMin22";
            this.txtMin22.Size = new System.Drawing.Size(80, 23);
            this.txtMin22.TabIndex = 263;
            // 
            // txtMin23
            // 
            this.txtMin23.Location = new System.Drawing.Point(642, 307);
            this.txtMin23.Name = "txtMin23";
            this.txtMin23.Size = new System.Drawing.Size(80, 23);
            this.txtMin23.TabIndex = 262;
            // 
            // txtMin24
            // 
            this.txtMin24.Location = new System.Drawing.Point(642, 336);
            this.txtMin24.Name = "txtMin24";
            this.txtMin24.Size = new System.Drawing.Size(80, 23);
            this.txtMin24.TabIndex = 261;
            // 
            // txtMin25
            // 
            this.txtMin25.Location = new System.Drawing.Point(642, 365);
            this.txtMin25.Name = "txtMin25";
            this.txtMin25.Size = new System.Drawing.Size(80, 23);
            this.txtMin25.TabIndex = 260;
            // 
            // txtMin26
            // 
            this.txtMin26.Location = new System.Drawing.Point(642, 394);
            this.txtMin26.Name = "txtMin26";
            this.txtMin26.Size = new System.Drawing.Size(80, 23);
            this.txtMin26.TabIndex = 259;
            // 
            // txtMin27
            // 
            this.txtMin27.Location = new System.Drawing.Point(642, 423);
            this.txtMin27.Name = "txtMin27";
            this.txtMin27.Size = new System.Drawing.Size(80, 23);
            this.txtMin27.TabIndex = 258;
            // 
            // txtMin28
            // 
            this.txtMin28.Location = new System.Drawing.Point(642, 452);
            this.txtMin28.Name = "txtMin28";
            this.txtMin28.Size = new System.Drawing.Size(80, 23);
            this.txtMin28.TabIndex = 257;
            // 
            // txtMin29
            // 
            this.txtMin29.Location = new System.Drawing.Point(642, 481);
            this.txtMin29.Name = "txtMin29";
            this.txtMin29.Size = new System.Drawing.Size(80, 23);
            this.txtMin29.TabIndex = 256;
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.AutoScroll = true;
            this.ClientSize = new System.Drawing.Size(797, 522);
            this.Controls.Add(this.txtMin15);
            this.Controls.Add(this.txtMin16);
            this.Controls.Add(this.txtMin17);
            this.Controls.Add(this.txtMin18);
            this.Controls.Add(this.txtMin19);
            this.Controls.Add(this.txtMin20);
            this.Controls.Add(this.txtMin21);
            this.Controls.Add(this.txtMin22);
            this.Controls.Add(this.txtMin23);
            this.Controls.Add(this.txtMin24);
            this.Controls.Add(this.txtMin25);
            this.Controls.Add(this.txtMin26);
            this.Controls.Add(this.txtMin27);
            this.Controls.Add(this.txtMin28);
            this.Controls.Add(this.txtMin29);
            this.Controls.Add(this.txtMin01);
            this.Controls.Add(this.txtMin02);
            this.Controls.Add(this.txtMin03);
            this.Controls.Add(this.txtMin04);
            this.Controls.Add(this.txtMin05);
            this.Controls.Add(this.txtMin06);
            this.Controls.Add(this.txtMin07);
            this.Controls.Add(this.txtMin08);
            this.Controls.Add(this.txtMin09);
            this.Controls.Add(this.txtMin10);
            this.Controls.Add(this.txtMin11);
            this.Controls.Add(this.txtMin12);
            this.Controls.Add(this.txtMin13);
            this.Controls.Add(this.txtMin14);
            this.Controls.Add(this.txtMin00);
            this.Controls.Add(this.txtMax15);
            this.Controls.Add(this.txtMax16);
            this.Controls.Add(this.txtMax17);
            this.Controls.Add(this.txtMax18);
            this.Controls.Add(this.txtMax19);
            this.Controls.Add(this.txtMax20);
            this.Controls.Add(this.txtMax21);
            this.Controls.Add(this.txtMax22);
            this.Controls.Add(this.txtMax23);
            this.Controls.Add(this.txtMax24);
            this.Controls.Add(this.txtMax25);
            this.Controls.Add(this.txtMax26);
            this.Controls.Add(this.txtMax27);
            this.Controls.Add(this.txtMax28);
            this.Controls.Add(this.txtMax29);
            this.Controls.Add(this.txtMax07);
            this.Controls.Add(this.txtMax08);
            this.Controls.Add(this.txtMax09);
            this.Controls.Add(this.txtMax10);
            this.Controls.Add(this.txtMax11);
            this.Controls.Add(this.txtMax12);
            this.Controls.Add(this.txtMax13);
            this.Controls.Add(this.txtMax14);
            this.Controls.Add(this.txtMax06);
            this.Controls.Add(this.txtMax05);
            this.Controls.Add(this.txtMax04);
            this.Controls.Add(this.txtMax03);
            this.Controls.Add(this.txtMax02);
            this.Controls.Add(this.txtMax01);
            this.Controls.Add(this.txtMax00);
            this.Controls.Add(this.txtAI29);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.txtAI28);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.txtAI27);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.txtAI26);
            this.Controls.Add(this.label26);
            this.Controls.Add(this.txtAI25);
            this.Controls.Add(this.label27);
            this.Controls.Add(this.txtAI24);
            this.Controls.Add(this.label28);
            this.Controls.Add(this.txtAI23);
            this.Controls.Add(this.label29);
            this.Controls.Add(this.txtAI22);
            this.Controls.Add(this.label30);
            this.Controls.Add(this.txtAI21);
            this.Controls.Add(this.label31);
            this.Controls.Add(this.txtAI20);
            this.Controls.Add(this.label32);
            this.Controls.Add(this.txtAI19);
            this.Controls.Add(this.label33);
            this.Controls.Add(this.txtAI18);
            this.Controls.Add(this.label34);
            this.Controls.Add(this.txtAI17);
            this.Controls.Add(this.label35);
            this.Controls.Add(this.txtAI16);
            this.Controls.Add(this.label36);
            this.Controls.Add(this.cboInputType);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.txtFirmware);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.txtLibDate);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.txtLibVer);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.cboRange);
            this.Controls.Add(this.cboSlotIndex);
            this.Controls.Add(this.txtAI15);
            this.Controls.Add(this.label25);
            this.Controls.Add(this.txtAI14);
            this.Controls.Add(this.label24);
            this.Controls.Add(this.txtAI13);
            this.Controls.Add(this.label23);
            this.Controls.Add(this.txtAI12);
            this.Controls.Add(this.label22);
            this.Controls.Add(this.txtAI11);
            this.Controls.Add(this.label21);
            this.Controls.Add(this.txtAI10);
            this.Controls.Add(this.label20);
            this.Controls.Add(this.txtAI09);
            this.Controls.Add(this.label19);
            this.Controls.Add(this.txtAI08);
            this.Controls.Add(this.label18);
            this.Controls.Add(this.txtAI07);
            this.Controls.Add(this.label17);
            this.Controls.Add(this.txtAI06);
            this.Controls.Add(this.label16);
            this.Controls.Add(this.txtAI05);
            this.Controls.Add(this.label15);
            this.Controls.Add(this.txtAI04);
            this.Controls.Add(this.label14);
            this.Controls.Add(this.txtAI03);
            this.Controls.Add(this.label13);
            this.Controls.Add(this.txtAI02);
            this.Controls.Add(this.label12);
            this.Controls.Add(this.txtAI01);
            this.Controls.Add(this.label11);
            this.Controls.Add(this.txtAI00);
            this.Controls.Add(this.label10);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label1);
            this.Name = "Form1";
            this.Text = "Form1";
            this.Activated += new System.EventHandler(this.Form1_Activated);
            this.Closing += new System.ComponentModel.CancelEventHandler(this.Form1_Closing);
            this.panel1.ResumeLayout(false);
            this.ResumeLayout(false);
        }
        #endregion
    }
}

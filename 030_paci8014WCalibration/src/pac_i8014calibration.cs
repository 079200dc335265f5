/*
 * Calibrates analog input channel 0 of an I-8014W module in a chosen slot through a two-point
 * procedure driven by form events. Choosing a slot calls Init and shows version and jumper
 * information; choosing a range stores the range index and shows the current and default gain and
 * offset for it. Point 1 and point 2 each turn an entered voltage into an expected code and
 * average channel 0 FIFO samples into a measured code, and point 2 derives a new gain and offset
 * from the two pairs. Save writes that pair for the current range, and Recover restores the
 * defaults. The steps share state through static fields, so slot, then range, then point 1, point
 * 2 and save must be done in that order.
 */
using System;
using System.Windows.Forms;
using pac8014cal = pac_i8014WNetCli.pac_i8014WCli;

namespace pac_i8014W_Calibration
{
    public partial class pac_i8014calibration : Form
    {
        /// <summary>
        /// Module state shared by every handler: the slot and range index pick the target, and the
        /// other fields carry results from one step to the next.
        /// </summary>
        static short slotIndex = 0;
        static short jumper = 0;
        static short maxCh = 8;
        static short gain = 0;
        /// <summary>
        /// Expected codes for the two calibration points, computed from the voltages typed by the
        /// user.
        /// </summary>
        static Single y1;
        static Single y2;
        /// <summary>
        /// Measured codes for the two points, each a trimmed average of channel 0 FIFO samples.
        /// </summary>
        static Int16 x1;
        static Int16 x2;
        /// <summary>
        /// Gain and offset computed at point 2 and written by the save handler.
        /// </summary>
        static UInt16 saveGain = 0;
        static Int16 saveOffset = 0;

        public pac_i8014calibration()
        {
            InitializeComponent();
        }

        private void cboType0_SelectedIndexChanged_2(object sender, EventArgs e)
        {

        }        

        private void btnCal1_Click(object sender, EventArgs e)
        {

        }

        private void btnCal2_Click(object sender, EventArgs e)
        {

        }

        private void btnSaveCali_Click_1(object sender, EventArgs e)
        {

        }

        private void btnRecover_Click(object sender, EventArgs e)
        {
            
        }

        private void cboSlot_SelectedIndexChanged_1(object sender, EventArgs e)
        {
            
        }

        private void cboSlot_SelectedIndexChanged(object sender, EventArgs e)
        {
	        int            ret;
        	Int16 version1,version2, ver;
	        String[] jmpTypeName = new string[] { "Differential", "Single Ended" };

	        // slotIndex changes only when Init does not return -1, so later steps keep using the
	        // last slot that initialised.
	        ret = pac8014WNet.pac8014W.Init((Int16)cboSlot.SelectedIndex);
	        if (ret != -1)
	        {
                slotIndex = (Int16)cboSlot.SelectedIndex;

                // The library version is shown in hex, while the two firmware versions are shown
                // in decimal.
                ver = pac8014WNet.pac8014W.LibVersion();
                lbVer.Text = ver.ToString("X");
      
		        // Test FirmwareVer();
		        version1 = pac8014WNet.pac8014W.FirmwareVer_L1(slotIndex);
                lbFirm1.Text = version1.ToString();
		        version2 = pac8014WNet.pac8014W.FirmwareVer_L2(slotIndex);
                lbFirm2.Text = version2.ToString();		        

		        // Test SingleEndJumper();
		        jumper = pac8014WNet.pac8014W.SingleEndJumper(slotIndex);
                // The jumper value indexes the two-entry name table, so 0 shows "Differential" and
                // 1 shows "Single Ended".
                lbJumper.Text = jmpTypeName[jumper];
            }
	        else
	        {
                String asTemp = "I-8017HW init fail or not at slot " + cboSlot.SelectedIndex.ToString() + " ,ret code = " + ret;
                MessageBox.Show(asTemp);
                MessageBox.Show("I-8014W is not at slot " + cboSlot.SelectedIndex.ToString());
            }
           
        }

        /// <summary>
        /// The selected index becomes the range index passed to every later read, calibration and
        /// save call.
        /// </summary>
        private void cboType0_SelectedIndexChanged(object sender, EventArgs e)
        {
	        UInt16 hGain = 0;
            Int16 bOffset = 0;
            Int16 bGainCalibrated = 0;

            // Test ReadGainOffset();
	        gain = (Int16)cboType0.SelectedIndex;
	        // The same two variables first receive the values in use and are then overwritten with
	        // the defaults, so the using labels must be filled before LoadDefaultSetting runs.
	        pac8014WNet.pac8014W.ReadGainOffset(slotIndex, gain, ref hGain, ref bOffset);
            lbGain.Text = hGain.ToString();
            lbOffset.Text = bOffset.ToString();

            // Test Load Default GainOffset
            pac8014cal.LoadDefaultSetting(slotIndex, gain, ref hGain, ref bOffset, bGainCalibrated);
            lbdefaultGain.Text = hGain.ToString();
            lbdefaultOffset.Text = bOffset.ToString();   
        }

        /// <summary>
        /// Records calibration point 1 on channel 0: y1 is the expected code and x1 the averaged
        /// measured code; point 2 uses both.
        /// </summary>
        private void btnCal1_Click_1(object sender, EventArgs e)
        {
            Single fValue;
            Int32 hRetValue, hValMin, hValMax;
            Int16 i, ret = 0, ret22 = 0;
            Int16 bValue = 0;
            Single fValueAI = 0;

            if (!Single.TryParse(txtVoltage1.Text, out fValue))
            {
                MessageBox.Show("The first voltage is not a number: " + txtVoltage1.Text);
                return;
            }
            // Range indexes 0 to 4 match the five entries of the range list; any other index
            // leaves y1 at its earlier value.
            switch (gain)
            {
                case 0:
                    // Scales the entered voltage to a full-scale code of 32768: 9.0 V at ±10 V
                    // gives 29491.2. On range index 4 (±20 mA) the value is in milliamps.
                    y1 = ((fValue / 10) * 32768);
                    break;
                case 1:
                    y1 = ((fValue / 5) * 32768);
                    break;
                case 2:
                    y1 = (Single)((fValue / 2.5) * 32768);
                    break;
                case 3:
                    y1 = (Single)((fValue / 1.25) * 32768);
                    break;
                case 4:
                    y1 = ((fValue / 20) * 32768);
                    break;
            }

            pac8014WNet.pac8014W.ReadAI(slotIndex, 0, gain, ref fValueAI);
            x1 = bValue;

            // Get Values of Channel 0;
            pac8014WNet.pac8014W.ClearFIFO(slotIndex);           
            pac8014cal.SetChannelGain(slotIndex, 0, gain);
            
            Int16[] values = new Int16[4096];
            hRetValue = 0; hValMax = -32767; hValMin = 32767; i = 0;
            // Twelve single-sample FIFO reads are summed while tracking the smallest and largest
            // value.
            while (i < 12)
            {
                ret = pac8014WNet.pac8014W.ReadFIFO(slotIndex, values, 1, ref ret22);                
                bValue = values[0];
                hRetValue += bValue;
                if (bValue < hValMin) hValMin = bValue;
                if (bValue > hValMax) hValMax = bValue;
                i++;
            }

            // Dropping the smallest and largest samples leaves ten, hence the division by 10. For
            // example ten samples of 100 plus one of 90 and one of 130 sum to 1220, minus 220
            // gives 1000, so x1 is 100.
            hRetValue = hRetValue - hValMin - hValMax;
            x1 = (Int16)(hRetValue / 10);

            // Readback Calibrated Values x1
            tbhexAI1.Text = "0x" + bValue.ToString("X");
            pac8014WNet.pac8014W.ReadAIHex(slotIndex, 0, gain, ref bValue);
            textBox1.Text = "H0x" + bValue.ToString("X") + " ;read FIFO ret22=" + ret.ToString();
            tbFloatAI1.Text = fValueAI.ToString();
        }

        /// <summary>
        /// Records point 2 the same way as point 1, then fits a line through both points to get the
        /// new gain and offset.
        /// </summary>
        private void btnCal2_Click_1(object sender, EventArgs e)
        {
            Single fValue, fSlope, fShift;
            Int16 ret = 0, ret22 = 0;
            Int32 hRetValue, hValMin, hValMax;
            Int16 i;
            Int16 bValue = 0;
            Single fValueAI = 0;

            if (!Single.TryParse(txtVoltage2.Text, out fValue))
            {
                MessageBox.Show("The second voltage is not a number: " + txtVoltage2.Text);
                return;
            }
            switch (gain)
            {
                case 0:
                    y2 = ((fValue / 10) * 32768);
                    break;
                case 1:
                    y2 = ((fValue / 5) * 32768);
                    break;
                case 2:
                    y2 = (Single)((fValue / 2.5) * 32768);
                    break;
                case 3:
                    y2 = (Single)((fValue / 1.25) * 32768);
                    break;
                case 4:
                    y2 = ((fValue / 20) * 32768);
                    break;
            }

            // Readback Calibrated Values x2
            pac8014WNet.pac8014W.ReadAI(slotIndex, 0, gain, ref fValueAI);            
            x2 = bValue;
            pac8014WNet.pac8014W.ClearFIFO(slotIndex);
            pac8014cal.SetChannelGain(slotIndex, 0, gain);
            
            Int16[] values = new Int16[4096];
            hRetValue = 0; hValMax = -32767; hValMin = 32767; i = 0;
            while (i < 12)
            {
                ret = pac8014WNet.pac8014W.ReadFIFO(slotIndex, values, 1, ref ret22);                
                bValue = values[0];
                hRetValue += values[0];
                // The running sum after each sample, the extremes and the results are appended to
                // the multi-line box for display.
                textBox4.Text += " j" + i.ToString() + "=" + hRetValue.ToString();
                if (bValue < hValMin) hValMin = bValue;
                if (bValue > hValMax) hValMax = bValue;
                i++;
            }
            textBox4.Text += " hVal_Max = " + hValMax.ToString();
            textBox4.Text += " hVal_Min = " + hValMin.ToString();
            hRetValue = hRetValue - hValMin - hValMax;
            x2 = (Int16)(hRetValue / 10);
            textBox4.Text += " hValTotal = " + hRetValue.ToString();
            textBox4.Text += " bx2 = " + x2.ToString();

            tbhexAI2.Text = bValue.ToString("X");
            tbFloatAI2.Text = fValueAI.ToString();

            textBox3.Text = "float (y2-y1)=" + (y2 - y1).ToString() + " x2 - x1=" + (x2 - x1).ToString();
            if (x2 == x1)
            {
                MessageBox.Show("Point 2 reads the same as point 1: " + x2.ToString());
                return;
            }
            // The slope maps measured codes to expected codes. With 9.0 and -9.0 V at ±10 V, y1 is
            // 29491.2 and y2 is -29491.2; if x1 is 29000 and x2 is -29000, the slope is about
            // 1.01694.
            fSlope = (y2 - y1) / (x2 - x1);            
            // Adding 0.5 and taking the floor rounds to the nearest, also below zero. In the
            // example the shift is 0.5, which becomes offset 0.
            fShift = (Single)(y2 - fSlope * x2 + 0.5);
            // The slope is scaled by 32768 to give the gain value; the example slope gives
            // 33323.02, which the cast below turns into 33323.
            fSlope = fSlope * 32768;

            saveGain = (UInt16)fSlope;
            saveOffset = (Int16)Math.Floor(fShift);
            lbNewGain.Text = saveGain.ToString();
            lbNewOffset.Text = saveOffset.ToString();

            pac8014WNet.pac8014W.ReadAIHex(slotIndex, 0, gain, ref bValue);
            textBox2.Text = "H0x" + bValue.ToString("X") + " ;read FIFO ret22=" + ret.ToString();
        }

        /// <summary>
        /// Writes the gain and offset from point 2 for the current slot and range, then reads them
        /// back so the labels show what the module holds.
        /// </summary>
        private void btnSaveCali_Click(object sender, EventArgs e)
        {
            UInt16 hValue = 0;
            Int16 bOffset = 0;

            // Save new Calibration parameter
            pac8014cal.SetGainOffset_Info(slotIndex, gain, saveGain, saveOffset);
            pac8014WNet.pac8014W.ReadGainOffset(slotIndex, gain, ref hValue, ref bOffset);
            lbGain.Text = hValue.ToString();
            lbOffset.Text = bOffset.ToString();
        }

        private void btnRecover_Click_1(object sender, EventArgs e)
        {
            Int16 bflag = 0;
            UInt16 hValue = 0; 
            Int16 bOffset = 0;

            // Recover Default Value;
            pac8014cal.LoadDefaultSetting(slotIndex, gain, ref hValue, ref bOffset, bflag);
            // The defaults loaded with flag 0 are written as the gain and offset for the current
            // range before RecoverDefaultSetting is called for the whole slot.
            pac8014cal.SetGainOffset_Info(slotIndex, gain, hValue, bOffset);
            pac8014cal.RecoverDefaultSetting(slotIndex);

            // Readback GetGainOffset();
            pac8014WNet.pac8014W.ReadGainOffset(slotIndex, gain, ref hValue, ref bOffset);
            lbGain.Text = hValue.ToString();
            lbOffset.Text = bOffset.ToString();
        }
    }
}

/*
 * Lets the user pick a slot, an output type and a channel, then writes a typed-in value to an
 * analog output module through the pac8024W library. The constructor fills the label arrays, and
 * Form1_Load copies them into the combo boxes and shows the library version and date. Choosing a
 * slot calls Init and reports the result. The AO Output button checks the text against the chosen
 * type's range and calls one of four write methods.
 */
using System;
using System.Windows.Forms;

namespace pac_i8024W_Dotnet
{
    public partial class Form1 : Form
    {
        //Define A/O type
        private string[] typeStr = new string[5];
        //Define Slot
        private string[] slotStr = new string[8];
        //Define Channle
        private string[] chStr = new string[4];  
        

        /// <summary>
        /// The label arrays are filled before InitializeComponent, so they are ready when the Load
        /// event copies them into the combo boxes.
        /// </summary>
        public Form1()
        {
            // Each entry's position is its combo index, which btnAO_Click switches on: 0 and 1
            // take a float in volts or milliamps, and 2 and 3 take an integer code.
            typeStr[0] = "Voltage(+/- 10.0)(unit: V)";
            typeStr[1] = "Current(0.0 ~ 20.0)(unit: mA)";
            typeStr[2] = "Voltage(-32768~32767)(unit: none)";
            typeStr[3] = "Current(0~32768)(unit: none)";
            

            
            slotStr[0] = "Slot 0";
            slotStr[1] = "Slot 1";
            slotStr[2] = "Slot 2";
            slotStr[3] = "Slot 3";
            slotStr[4] = "Slot 4";
            slotStr[5] = "Slot 5";
            slotStr[6] = "Slot 6";
            slotStr[7] = "Slot 7";

            chStr[0] = "Channel 0";
            chStr[1] = "Channel 1";
            chStr[2] = "Channel 2";
            chStr[3] = "Channel 3";

            InitializeComponent();
        }

        private void Form1_Load(object sender, EventArgs e)
        {
            //Initial A/O Type ComboBox
            for (int i = 0; i < 4; ++i)
            {
                cboRange.Items.Add(typeStr[i]);
            }
            //Initial Slot ComboBox
            for (int i = 0; i < 8; ++i)
            {
                cboSlotIndex.Items.Add(slotStr[i]);
            }
            //Initial Channel ComboBox
            for (int i = 0; i < 4; ++i)
            {
                cboChIndex.Items.Add(chStr[i]);
            }
            //--Initial Library Version--//
            txtLibVer.Text = String.Format("{0:X4}", pac8024WNet.pac8024W.LibVersion());
            txtLibDate.Text = pac8024WNet.pac8024W.LibDate();


        }

        private void btnExit_Click(object sender, EventArgs e)
        {

            Application.Exit();//Exit
        }

        private void btnAO_Click(object sender, EventArgs e)
        {

            // The slot and channel are the combo positions cast to Int16. No Init is called here;
            // only selecting a slot calls it.
            Int16 slot = (Int16)cboSlotIndex.SelectedIndex;
            float value;
            Int32 code;

            // Text that the type's conversion below cannot take is reported, and nothing is
            // written; an unselected type matches no case, so the button does nothing.
            if (cboRange.SelectedIndex < 2 ? !Single.TryParse(txtAO.Text, out value) : !Int32.TryParse(txtAO.Text, out code))
            {
                sBar.Text = "Output Data is not a number";
                return;
            }
            switch (cboRange.SelectedIndex)//User Define Value according to A/O Range
            {
                case 0:
                    // Accepts -10.0 through 10.0 inclusive, so "10.5" is reported out of range and
                    // nothing is written.
                    if (Convert.ToSingle(txtAO.Text) > 10.0 || Convert.ToSingle(txtAO.Text) < -10)
                    {
                        sBar.Text = "Output Data out of range";

                    }
                    else
                    {
                        pac8024WNet.pac8024W.VoltageOut(slot, (Int16)(cboChIndex.SelectedIndex), Convert.ToSingle(txtAO.Text));
                        sBar.Text = "";

                    }
                    break;
                case 1:
                    if (Convert.ToSingle(txtAO.Text) > 20 || Convert.ToSingle(txtAO.Text) < 0 )
                    {
                        sBar.Text = "Output Data out of range";

                    }
                    else
                    {
                        pac8024WNet.pac8024W.CurrentOut(slot, (Int16)(cboChIndex.SelectedIndex), Convert.ToSingle(txtAO.Text));
                        sBar.Text = "";
                    }
                    break;
                case 2:
                    // The Int32 value is checked against the Int16 limits first, so the
                    // Convert.ToInt16 below cannot overflow. For example, "40000" parses as an
                    // Int32 but is reported out of range.
                    if (Convert.ToInt32(txtAO.Text) > 32767 || Convert.ToInt32(txtAO.Text) < -32768)
                    {
                        sBar.Text = "Output Data out of range";

                    }
                    else
                    {
                        pac8024WNet.pac8024W.VoltageOut_Hex(slot, (Int16)(cboChIndex.SelectedIndex), Convert.ToInt16(txtAO.Text));
                        sBar.Text = "";
                    }
                    break;
                case 3:
                    // Accepts 0 through 32767, which keeps the Int16 conversion in range and
                    // non-negative.
                    if (Convert.ToInt32(txtAO.Text) > 32767 || Convert.ToInt32(txtAO.Text) < 0)
                    {
                        sBar.Text = "Output Data out of range";

                    }
                    else
                    {
                        pac8024WNet.pac8024W.CurrentOut_Hex(slot, (Int16)(cboChIndex.SelectedIndex), Convert.ToInt16(txtAO.Text));
                        sBar.Text = "";
                    }
                    break;
            }
        }
        private void cboSlotIndex_SelectedIndexChanged(object sender, EventArgs e)
        {
            
            Int16 slot = (Int16)cboSlotIndex.SelectedIndex;
            // A zero from Init is shown as a module found at the slot, and any other value as
            // none.
            Int16 err = pac8024WNet.pac8024W.Init(slot);
            if (err == 0)
            {
                lbID.Text = "Find a 8024W at slot " + slot;

            }
            else
            {
                lbID.Text = "No 8024W at slot " + slot;

            }

        }
    }
}

/*
 * Drives the analog outputs of a slot-mounted module through pac8028U. Picking a slot calls Init
 * and, on success, stores the slot and enables Start. Start or a gain change sets minAO and maxAO
 * from the gain index, and a 3-second timer then writes one shared value to every channel below
 * maxCh, stepping by one and wrapping back to minAO. Each Write AO button instead writes its own
 * text box's value once. cboID chooses whether 8 or 4 channels are swept.
 */
using System;
using System.Windows.Forms;
using pac_i8028UNet;

namespace _9028_Testing
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Stays -1 until Init returns 0 for a slot; every WriteAO call passes it as the slot.
        /// </summary>
        short slotIndex = -1;
        float maxAO;
        float minAO;
        float OutputAO;
        /// <summary>
        /// Channel count the timer sweeps: 8 when the first cboID item is selected, 4 otherwise.
        /// </summary>
        short maxCh = 8;

        public Form1()
        {
            InitializeComponent();
        }

        private void Form1_Load(object sender, EventArgs e)
        {
            cboID.SelectedIndex = 0;
            cboDAGain0.SelectedIndex = 0;
            maxCh = 8;
        }

        private void btnStart_Click(object sender, EventArgs e)
        {
            // The combo index is both the range choice and the gain code sent to WriteAO; for
            // example, index 2 gives the range -5 to 5.
            short gain = (short)cboDAGain0.SelectedIndex;
            switch (gain)
            {
                case 0:
                    {
                        maxAO = 5;
                        minAO = 0;
                        break;
                    }
                case 1:
                    {
                        maxAO = 10;
                        minAO = 0;
                        break;
                    }
                case 2:
                    {
                        maxAO = 5;
                        minAO = -5;
                        break;
                    }
                case 3:
                    {
                        maxAO = 10;
                        minAO = -10;
                        break;
                    }
                case 4:
                    {
                        maxAO = 20;
                        minAO = 4;
                        break;
                    }
                case 5:
                    {
                        maxAO = 20;
                        minAO = 0;
                        break;
                    }
            }

            // Restarts the sweep at the bottom of the chosen range before the timer begins.
            OutputAO = minAO;

            timer1.Interval = 3000;
            timer1.Enabled = true;
        }

        private void Write_AO(object sender, EventArgs e)
        {
            TextBox[] ReadList = new TextBox[]{txtDA0, txtDA1,
                                               txtDA2, txtDA3,
                                               txtDA4, txtDA5,
                                               txtDA6, txtDA7};
            // The button's Tag holds its channel number, "0" to "7", which indexes ReadList and is
            // passed to WriteAO.
            short ch = Convert.ToInt16(((Button)sender).Tag.ToString());
            short gain = (short)cboDAGain0.SelectedIndex;
            Single ao = 0;
            
            // Text that is not a number is reported, and nothing is written.
            if (!Single.TryParse(ReadList[ch].Text, out ao))
            {
                MessageBox.Show("Output Value is not a number");
                return;
            }
            // Uses the gain currently selected in cboDAGain0, the same one the timer uses.
            pac8028U.WriteAO(slotIndex, ch, gain, ao);
        }

        void Output(short ch, short gain, float ao)
        {
            pac8028U.WriteAO(slotIndex, ch, gain, ao);
        }


        private void timer1_Tick(object sender, EventArgs e)
        {
            TextBox[] ReadList = new TextBox[]{txtDA0, txtDA1,
                                               txtDA2, txtDA3,
                                               txtDA4, txtDA5,
                                               txtDA6, txtDA7};
            short ch = 0;
            short gain = (short)cboDAGain0.SelectedIndex;

            for (ch = 0; ch < maxCh; ch++)
            {
                // Each channel's box shows the value being written, with three decimals, for
                // example "4.000".
                ReadList[ch].Text = OutputAO.ToString("0.000");
                Output(ch, gain, OutputAO);
            }
            // With index 4 (4 to 20) the sweep writes 4, 5, …, 20; the next step gives 21, which
            // is above maxAO and resets to 4. With index 0 it runs 0 to 5 and back to 0.
            OutputAO++;
            if (OutputAO > maxAO)
            {
                OutputAO = minAO;
            }
        }

        private void cboID_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Index 0 is the "28U" item.
            if (cboID.SelectedIndex == 0)
            {
                maxCh = 8;
            }
            else
            {
                maxCh = 4;
            }
        }

        private void cboDAGain0_SelectedIndexChanged(object sender, EventArgs e)
        {
            short gain = (short)cboDAGain0.SelectedIndex;
            switch (gain)
            {
                case 0:
                    {
                        maxAO = 5;
                        minAO = 0;
                        break;
                    }
                case 1:
                    {
                        maxAO = 10;
                        minAO = 0;
                        break;
                    }
                case 2:
                    {
                        maxAO = 5;
                        minAO = -5;
                        break;
                    }
                case 3:
                    {
                        maxAO = 10;
                        minAO = -10;
                        break;
                    }
                case 4:
                    {
                        maxAO = 20;
                        minAO = 4;
                        break;
                    }
                case 5:
                    {
                        maxAO = 20;
                        minAO = 0;
                        break;
                    }
            }
            // Resets the sweep to the new lower bound, even while the timer keeps running.
            OutputAO = minAO;
        }

        private void btnStop_Click(object sender, EventArgs e)
        {
            timer1.Enabled = false;
        }

        private void cboSlot_SelectedIndexChanged(object sender, EventArgs e)
        {
            int status = -1;
            short slot = (short)cboSlot.SelectedIndex;

            // A status of 0 means success; any other status disables Start and leaves slotIndex
            // unchanged.
            status = pac8028U.Init(slot);
            if (status == 0)
            {
                slotIndex = slot;
                // Returns the gain to its first range; if the index actually changes, this raises
                // cboDAGain0_SelectedIndexChanged, which also resets the range.
                cboDAGain0.SelectedIndex = 0;
                btnStart.Enabled = true;
            }
            else
            {
                btnStart.Enabled = false;
            }
        }
    }
}

/*
 * Reads analog inputs from a selected slot, port and group through the pac8172W library and shows
 * each channel's converted value in a text box. The combo-box handlers copy the user's choices
 * into static fields, and the three read buttons pass those fields to the library, so the choices
 * must be set before reading; Form1_Load sets the defaults. Each read path first works out how
 * many channels to fill: one in 16-bit mode, otherwise 8 or 16 depending on the jumper setting. It
 * then turns each channel's type box into a numeric type code before reading.
 */
using System;
using System.Windows.Forms;
using pac8172WNet;

namespace pac_i8172AI
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Selection state shared by every handler. Form1_Load selects no slot, so Init runs only
        /// after the user picks one, and slotIndex stays 0 until then.
        /// </summary>
        private static int slotIndex = 0;
        private static int port = 0;
        private static int group = 8;
        private static short bitMode = 12;
        private static short jumper = 0;

        public Form1()
        {
            InitializeComponent();
        
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            Application.Exit();
        }

        private void cboSlot_SelectedIndexChanged(object sender, EventArgs e)
        {           
            int stat = -1;

            // slotIndex changes only when Init returns zero, so after a failed attempt the
            // previously accepted slot is still the one used.
            stat = pac8172W.Init(cboSlot.SelectedIndex);

            if (stat == 0)
            {
                slotIndex = cboSlot.SelectedIndex;
            }
            else
            {
                MessageBox.Show("I-8172W is not at slot " + cboSlot.SelectedIndex.ToString());
            }
        }

        private void Form1_Load(object sender, EventArgs e)
        {
            int i;

            ComboBox[] cboType = new ComboBox[16] 
                {cboType0,cboType1,cboType2,cboType3,cboType4,cboType5,cboType6,cboType7,
                cboType8,cboType9,cboType10,cboType11,cboType12,cboType13,cboType14,cboType15};

            // Setting SelectedIndex fires each box's SelectedIndexChanged handler, which sets port
            // 0, group 8, jumper 0 and bitMode 12 through those handlers.
            cboPort.SelectedIndex = 0;
            cboGroup.SelectedIndex = 0;
            cboJumper.SelectedIndex = 0;
            cboBit.SelectedIndex = 0;

            for (i = 0; i < 16; i++)
            {
                // Index 1 is the "[0x8] +/-10 V" entry, so every channel starts with type code 8
                // (1 + 7).
                cboType[i].SelectedIndex = 1;
            }
        }
       
        private void btnAIHex_Click(object sender, EventArgs e)
        {
            short stat;
            short complete = -1;            
            short i, m;           

            short[] cntInput = new short[16];
            short[] intType = new short[16];
            short[] inHex = new short[16];

            short inHex0 = 0;
            float fodata = 0;
            int maxCh = 8;

            short ioNum = 0;
            int onLine;
            int start = Environment.TickCount;

            TextBox[] txtAI = new TextBox[16]
                { txtAI0, txtAI1, txtAI2, txtAI3, txtAI4, txtAI5, txtAI6, txtAI7,
                txtAI8, txtAI9, txtAI10, txtAI11, txtAI12, txtAI13, txtAI14, txtAI15};

            ComboBox [] cboType = new ComboBox[16] 
                {cboType0,cboType1,cboType2,cboType3,cboType4,cboType5,cboType6,cboType7,
                cboType8,cboType9,cboType10,cboType11,cboType12,cboType13,cboType14,cboType15};

            // The status label is updated before reading, but an offline result does not stop the
            // read loop below.
            onLine = pac8172W.ReadInputGroupStatus(slotIndex, port, group);

            if (onLine == 1)
                lbGroupStatus.Text = "Online";
            else
                lbGroupStatus.Text = "Offline";

            // Channel count example: in 12-bit mode with jumper index 1 (Single-Ended) this gives
            // 16, with index 0 (Differential) it gives 8, and 16-bit mode always gives 1.
            if (bitMode == 16)
            {
                maxCh = 1;
            }
            else
            {
                if (jumper == 0)
                    maxCh = 8;
                else
                    maxCh = 16;
            }

            for (i = 0; i < maxCh; i++)
            {
                inHex[i] = 0;
                cntInput[i] = 0;

                // Items 0 to 6 map to index + 7 (for example index 3 gives 10, the "[0xa]" entry),
                // and item 7 maps to 26, the "[0x1a]" entry. The codes follow the hex prefix in
                // each item's text.
                if (cboType[i].SelectedIndex == 7)
                    intType[i] = 26;
                else
                    intType[i] = (short)(cboType[i].SelectedIndex + 7);
            }

            // Polls ReadAIHex until every channel below maxCh has reported at least once, then
            // converts and shows them all together. After a second without that (group offline,
            // reads failing, a channel silent) it gives up and the boxes keep their old values.
            while (Environment.TickCount - start < 1000)
            {
                stat = pac8172W.ReadAIHex(slotIndex, port, group, bitMode, ref ioNum, ref inHex0);

                if (stat >= 0)
                {
                    complete = 1;
                    // ioNum tells which channel this value belongs to. A later read of the same
                    // channel overwrites the earlier value, and its count records that the channel
                    // has reported.
                    inHex[ioNum] = inHex0;
                    cntInput[ioNum]++;
                }

                // complete goes back to -1 while any channel below maxCh has not reported, so a
                // single successful read cannot end the loop early.
                for (m = 0; m < maxCh; m++)
                {
                    if (cntInput[m] == 0)
                    {
                        complete = -1;
                        break;
                    }
                }

                if (complete == 1)
                {
                    for (m = 0; m < maxCh; m++)
                    {
                        // Each channel is converted with its own type code and the current bit
                        // mode, so changing a type box between reads changes only how that channel
                        // is scaled.
                        pac8172W.AIHexToFloat(inHex[m], intType[m], bitMode, ref fodata);
                        txtAI[m].Text = fodata.ToString();
                    }
                    break;
                }
            }
        }

        private void cboPort_SelectedIndexChanged(object sender, EventArgs e)
        {
            port = cboPort.SelectedIndex;
        }

        private void cboGroup_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The list starts at "Group 8", so index 0 gives group 8 and index 7 gives group 15.
            group = cboGroup.SelectedIndex + 8;
        }

        private void cboJumper_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Index 0 is Differential and 1 is Single-Ended. The read handlers treat any nonzero
            // value as 16 channels.
            jumper = (short)cboJumper.SelectedIndex;
        }

        private void cboBit_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Index 0 selects 12-bit and any other index selects 16-bit, which limits the read
            // handlers to one channel.
            if (cboBit.SelectedIndex == 0)
                bitMode = 12;
            else
                bitMode = 16;
        }

        private void btnAICh_Click(object sender, EventArgs e)
        {
            short stat;
            short chNum;
            short maxCh = 8;
            short i;

            short[] intType = new short[16];
            float fodata = 0;
            float[] inFloat = new float[16];

            TextBox[] txtAI = new TextBox[16]
                { txtAI0, txtAI1, txtAI2, txtAI3, txtAI4, txtAI5, txtAI6, txtAI7,
                txtAI8, txtAI9, txtAI10, txtAI11, txtAI12, txtAI13, txtAI14, txtAI15};

            ComboBox[] cboType = new ComboBox[16] 
                {cboType0,cboType1,cboType2,cboType3,cboType4,cboType5,cboType6,cboType7,
                cboType8,cboType9,cboType10,cboType11,cboType12,cboType13,cboType14,cboType15};
            
            if (bitMode == 16)
            {
                maxCh = 1;
            }
            else
            {
                if (jumper == 0)
                    maxCh = 8;
                else
                    maxCh = 16;
            }

            for (i = 0; i < maxCh; i++)
            {
                if (cboType[i].SelectedIndex == 7)
                    intType[i] = 26;
                else
                    intType[i] = (short)(cboType[i].SelectedIndex + 7);
            }

            for (chNum = 0; chNum < maxCh; chNum++)
            {
                
                // Channels are read one at a time. A negative status skips only that channel, so
                // its box keeps its previous text while the others are updated.
                stat = pac8172W.ReadAI_Ch(slotIndex, port, group, bitMode, intType[chNum], chNum, ref fodata);

                if (stat < 0) continue;

                txtAI[chNum].Text = fodata.ToString();
            }
        }

        private void btnAIAll_Click(object sender, EventArgs e)
        {
            short stat;
            short idxCh;
            short maxCh = 8;
            short i;

            short[] intType = new short[16];
            float[] inFloat = new float[16];

            TextBox[] txtAI = new TextBox[16]
                { txtAI0, txtAI1, txtAI2, txtAI3, txtAI4, txtAI5, txtAI6, txtAI7,
                txtAI8, txtAI9, txtAI10, txtAI11, txtAI12, txtAI13, txtAI14, txtAI15};

            ComboBox[] cboType = new ComboBox[16] 
                {cboType0,cboType1,cboType2,cboType3,cboType4,cboType5,cboType6,cboType7,
                cboType8,cboType9,cboType10,cboType11,cboType12,cboType13,cboType14,cboType15};



            if (bitMode == 16)
            {
                maxCh = 1;
            }
            else
            {
                if (jumper == 0)
                    maxCh = 8;
                else
                    maxCh = 16;
            }

            for (i = 0; i < maxCh; i++)
            {
                if (cboType[i].SelectedIndex == 7)
                    intType[i] = 26;
                else
                    intType[i] = (short)(cboType[i].SelectedIndex + 7);
            }
                       
            // One call fills inFloat for all channels, using the jumper and the per-channel type
            // codes.
            stat = pac8172W.ReadAI_All(slotIndex, port, group, bitMode, jumper, intType, inFloat);

           // Results are shown only when stat is above zero, so a zero or negative result leaves
           // every box unchanged.
           if (stat > 0)
           {
               for (idxCh = 0; idxCh < maxCh; idxCh++)
               {
                   txtAI[idxCh].Text = inFloat[idxCh].ToString();
               }
           }
        }

        private void cboModule_SelectedIndexChanged(object sender, EventArgs e)
        {
            cboPort.Items.Clear();

            int i;

            // Index 2 (I-8174W) gets four ports and the other modules get two. The list is rebuilt
            // from scratch so that a port from a wider module cannot remain selected.
            if (cboModule.SelectedIndex == 2)
            {
                for (i = 0; i < 4; i++)
                    cboPort.Items.Add("Port " + i.ToString());
            }
            else
            {
                for (i =0;i<2;i++)
                    cboPort.Items.Add("Port " + i.ToString());
            }
            // Selecting the first entry fires cboPort_SelectedIndexChanged, which resets port to 0
            // after a module change.
            cboPort.SelectedIndex = 0;
        }
    }    
}

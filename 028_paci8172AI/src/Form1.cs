/*
 * Shows analog input readings for a selectable slot, port and group, using calls to
 * pac8172WNet.pac8172W. The selection combo boxes write static fields (slotIndex, port, group,
 * jumper, bitMode) that every read button passes to the driver. Each read handler works out the
 * channel count from bitMode and jumper, and turns each channel's range combo into a range code.
 * There are three read paths: polling raw hex samples and converting them, reading one channel at
 * a time as floats, and reading all channels in one call. Init runs only when the user picks a
 * slot, and Form1_Load sets the other defaults.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

using pac8172WNet;

namespace pac_i8172AI
{
    public class Form1 : Form
    {
        IContainer components;
        /// <summary>
        /// These values are shared by all handlers and start equal to each combo's first item
        /// (group 8, 12-bit, differential), so reads work before any selection changes.
        /// </summary>
        static int slotIndex = 0;
        static int port = 0;
        /// <summary>
        /// Holds the real group number, which is the combo index plus 8, so item 0 ("Group 8")
        /// gives 8 and the last item gives 15.
        /// </summary>
        static int group = 8;
        static short bitMode = 12;
        /// <summary>
        /// 0 means the first item ("Differential") and 1 means "Single-Ended"; in 12-bit mode this
        /// gives 8 or 16 channels.
        /// </summary>
        static short jumper = 0;
        ComboBox cboPort;
        ComboBox cboSlot;
        Label label3;
        Label label1;
        Label label69;
        ComboBox cboGroup;
        Label label2;
        ComboBox cboJumper;
        Label label4;
        ComboBox cboBit;
        Label label5;
        Label label6;
        Label label7;
        Label label8;
        Label label9;
        Label label10;
        Label label11;
        Label label12;
        ComboBox cboType0;
        ComboBox cboType1;
        ComboBox cboType2;
        ComboBox cboType3;
        ComboBox cboType4;
        ComboBox cboType5;
        ComboBox cboType6;
        ComboBox cboType7;
        TextBox txtAI0;
        TextBox txtAI1;
        TextBox txtAI2;
        TextBox txtAI3;
        TextBox txtAI4;
        TextBox txtAI5;
        TextBox txtAI6;
        TextBox txtAI7;
        TextBox txtAI15;
        TextBox txtAI14;
        TextBox txtAI13;
        TextBox txtAI12;
        TextBox txtAI11;
        TextBox txtAI10;
        TextBox txtAI9;
        TextBox txtAI8;
        ComboBox cboType15;
        ComboBox cboType14;
        ComboBox cboType13;
        ComboBox cboType12;
        ComboBox cboType11;
        ComboBox cboType10;
        ComboBox cboType9;
        ComboBox cboType8;
        Label label13;
        Label label14;
        Label label15;
        Label label16;
        Label label17;
        Label label18;
        Label label19;
        Label label20;
        Button btnAIHex;
        Button btnAICh;
        Button btnAIAll;
        Button btnExit;
        Label label21;
        Label lbGroupStatus;

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Every type combo gets the same eight range entries in the same order, because the read
        /// handlers map the selected index to a range code by position.
        /// </summary>
        private void InitializeComponent()
        {
            this.cboPort = new System.Windows.Forms.ComboBox();
            this.cboSlot = new System.Windows.Forms.ComboBox();
            this.label3 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.label69 = new System.Windows.Forms.Label();
            this.cboGroup = new System.Windows.Forms.ComboBox();
            this.label2 = new System.Windows.Forms.Label();
            this.cboJumper = new System.Windows.Forms.ComboBox();
            this.label4 = new System.Windows.Forms.Label();
            this.cboBit = new System.Windows.Forms.ComboBox();
            this.label5 = new System.Windows.Forms.Label();
            this.label6 = new System.Windows.Forms.Label();
            this.label7 = new System.Windows.Forms.Label();
            this.label8 = new System.Windows.Forms.Label();
            this.label9 = new System.Windows.Forms.Label();
            this.label10 = new System.Windows.Forms.Label();
            this.label11 = new System.Windows.Forms.Label();
            this.label12 = new System.Windows.Forms.Label();
            this.cboType0 = new System.Windows.Forms.ComboBox();
            this.cboType1 = new System.Windows.Forms.ComboBox();
            this.cboType2 = new System.Windows.Forms.ComboBox();
            this.cboType3 = new System.Windows.Forms.ComboBox();
            this.cboType4 = new System.Windows.Forms.ComboBox();
            this.cboType5 = new System.Windows.Forms.ComboBox();
            this.cboType6 = new System.Windows.Forms.ComboBox();
            this.cboType7 = new System.Windows.Forms.ComboBox();
            this.txtAI0 = new System.Windows.Forms.TextBox();
            this.txtAI1 = new System.Windows.Forms.TextBox();
            this.txtAI2 = new System.Windows.Forms.TextBox();
            this.txtAI3 = new System.Windows.Forms.TextBox();
            this.txtAI4 = new System.Windows.Forms.TextBox();
            this.txtAI5 = new System.Windows.Forms.TextBox();
            this.txtAI6 = new System.Windows.Forms.TextBox();
            this.txtAI7 = new System.Windows.Forms.TextBox();
            this.txtAI15 = new System.Windows.Forms.TextBox();
            this.txtAI14 = new System.Windows.Forms.TextBox();
            this.txtAI13 = new System.Windows.Forms.TextBox();
            this.txtAI12 = new System.Windows.Forms.TextBox();
            this.txtAI11 = new System.Windows.Forms.TextBox();
            this.txtAI10 = new System.Windows.Forms.TextBox();
            this.txtAI9 = new System.Windows.Forms.TextBox();
            this.txtAI8 = new System.Windows.Forms.TextBox();
            this.cboType15 = new System.Windows.Forms.ComboBox();
            this.cboType14 = new System.Windows.Forms.ComboBox();
            this.cboType13 = new System.Windows.Forms.ComboBox();
            this.cboType12 = new System.Windows.Forms.ComboBox();
            this.cboType11 = new System.Windows.Forms.ComboBox();
            this.cboType10 = new System.Windows.Forms.ComboBox();
            this.cboType9 = new System.Windows.Forms.ComboBox();
            this.cboType8 = new System.Windows.Forms.ComboBox();
            this.label13 = new System.Windows.Forms.Label();
            this.label14 = new System.Windows.Forms.Label();
            this.label15 = new System.Windows.Forms.Label();
            this.label16 = new System.Windows.Forms.Label();
            this.label17 = new System.Windows.Forms.Label();
            this.label18 = new System.Windows.Forms.Label();
            this.label19 = new System.Windows.Forms.Label();
            this.label20 = new System.Windows.Forms.Label();
            this.btnAIHex = new System.Windows.Forms.Button();
            this.btnAICh = new System.Windows.Forms.Button();
            this.btnAIAll = new System.Windows.Forms.Button();
            this.btnExit = new System.Windows.Forms.Button();
            this.label21 = new System.Windows.Forms.Label();
            this.lbGroupStatus = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // cboPort
            // 
            this.cboPort.Items.Add("Port 0");
            this.cboPort.Items.Add("Port 1");
            this.cboPort.Location = new System.Drawing.Point(123, 30);
            this.cboPort.Name = "cboPort";
            this.cboPort.Size = new System.Drawing.Size(94, 23);
            this.cboPort.TabIndex = 72;
            this.cboPort.SelectedIndexChanged += new System.EventHandler(this.cboPort_SelectedIndexChanged);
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
            this.cboSlot.Location = new System.Drawing.Point(123, 5);
            this.cboSlot.Name = "cboSlot";
            this.cboSlot.Size = new System.Drawing.Size(94, 23);
            this.cboSlot.TabIndex = 71;
            this.cboSlot.SelectedIndexChanged += new System.EventHandler(this.cboSlot_SelectedIndexChanged);
            // 
            // label3
            // 
            this.label3.Location = new System.Drawing.Point(6, 31);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(98, 28);
            this.label3.Text = "I-8172W Port";
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(6, 7);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(122, 28);
            this.label1.Text = "I-8172W slot Index";
            // 
            // label69
            // 
            this.label69.Location = new System.Drawing.Point(264, 5);
            this.label69.Name = "label69";
            this.label69.Size = new System.Drawing.Size(119, 22);
            this.label69.Text = "FR-2017 AI Group";
            // 
            // cboGroup
            // 
            this.cboGroup.Items.Add("Group 8");
            this.cboGroup.Items.Add("Group 9");
            this.cboGroup.Items.Add("Group 10");
            this.cboGroup.Items.Add("Group 11");
            this.cboGroup.Items.Add("Group 12");
            this.cboGroup.Items.Add("Group 13");
            this.cboGroup.Items.Add("Group 14");
            this.cboGroup.Items.Add("Group 15");
            this.cboGroup.Location = new System.Drawing.Point(389, 4);
            this.cboGroup.Name = "cboGroup";
            this.cboGroup.Size = new System.Drawing.Size(98, 23);
            this.cboGroup.TabIndex = 166;
            this.cboGroup.SelectedIndexChanged += new System.EventHandler(this.cboGroup_SelectedIndexChanged);
            // 
            // label2
            // 
            this.label2.Location = new System.Drawing.Point(223, 30);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(160, 24);
            this.label2.Text = "Single_Ended/Differential";
            // 
            // cboJumper
            // 
            this.cboJumper.Items.Add("Differential");
            this.cboJumper.Items.Add("Single-Ended");
            this.cboJumper.Location = new System.Drawing.Point(389, 29);
            this.cboJumper.Name = "cboJumper";
            this.cboJumper.Size = new System.Drawing.Size(98, 23);
            this.cboJumper.TabIndex = 168;
            this.cboJumper.SelectedIndexChanged += new System.EventHandler(this.cboJumper_SelectedIndexChanged);
            // 
            // label4
            // 
            this.label4.Location = new System.Drawing.Point(264, 53);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(119, 24);
            this.label4.Text = "12-Bit/16-Bit Mode";
            // 
            // cboBit
            // 
            this.cboBit.Items.Add("12-Bit");
            this.cboBit.Items.Add("16-Bit");
            this.cboBit.Location = new System.Drawing.Point(389, 56);
            this.cboBit.Name = "cboBit";
            this.cboBit.Size = new System.Drawing.Size(98, 23);
            this.cboBit.TabIndex = 171;
            this.cboBit.SelectedIndexChanged += new System.EventHandler(this.cboBit_SelectedIndexChanged);
            // 
            // label5
            // 
            this.label5.Location = new System.Drawing.Point(6, 85);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(46, 23);
            this.label5.Text = "CH:0";
            // 
            // label6
            // 
            this.label6.Location = new System.Drawing.Point(6, 237);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(46, 23);
            this.label6.Text = "CH:6";
            // 
            // label7
            // 
            this.label7.Location = new System.Drawing.Point(6, 210);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(46, 23);
            this.label7.Text = "CH:5";
            // 
            // label8
            // 
            this.label8.Location = new System.Drawing.Point(6, 185);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(46, 23);
            this.label8.Text = "CH:4";
            // 
            // label9
            // 
            this.label9.Location = new System.Drawing.Point(6, 160);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(46, 23);
            this.label9.Text = "CH:3";
            // 
            // label10
            // 
            this.label10.Location = new System.Drawing.Point(6, 135);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(46, 23);
            this.label10.Text = "CH:2";
            // 
            // label11
            // 
            this.label11.Location = new System.Drawing.Point(6, 110);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(46, 23);
            this.label11.Text = "CH:1";
            // 
            // label12
            // 
            this.label12.Location = new System.Drawing.Point(6, 260);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(46, 23);
            this.label12.Text = "CH:7";
            // 
            // cboType0
            // 
            this.cboType0.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType0.Items.Add("[0x8]  +/-10 V           ");
            this.cboType0.Items.Add("[0x9]  +/-5 V            ");
            this.cboType0.Items.Add("[0xa]  +/-1 V            ");
            this.cboType0.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType0.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType0.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType0.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType0.Location = new System.Drawing.Point(46, 85);
            this.cboType0.Name = "cboType0";
            this.cboType0.Size = new System.Drawing.Size(98, 23);
            this.cboType0.TabIndex = 188;
            // 
            // cboType1
            // 
            this.cboType1.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType1.Items.Add("[0x8]  +/-10 V           ");
            this.cboType1.Items.Add("[0x9]  +/-5 V            ");
            this.cboType1.Items.Add("[0xa]  +/-1 V            ");
            this.cboType1.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType1.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType1.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType1.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType1.Location = new System.Drawing.Point(46, 110);
            this.cboType1.Name = "cboType1";
            this.cboType1.Size = new System.Drawing.Size(98, 23);
            this.cboType1.TabIndex = 189;
            // 
            // cboType2
            // 
            this.cboType2.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType2.Items.Add("[0x8]  +/-10 V           ");
            this.cboType2.Items.Add("[0x9]  +/-5 V            ");
            this.cboType2.Items.Add("[0xa]  +/-1 V            ");
            this.cboType2.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType2.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType2.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType2.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType2.Location = new System.Drawing.Point(46, 135);
            this.cboType2.Name = "cboType2";
            this.cboType2.Size = new System.Drawing.Size(98, 23);
            this.cboType2.TabIndex = 190;
            // 
            // cboType3
            // 
            this.cboType3.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType3.Items.Add("[0x8]  +/-10 V           ");
            this.cboType3.Items.Add("[0x9]  +/-5 V            ");
            this.cboType3.Items.Add("[0xa]  +/-1 V            ");
            this.cboType3.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType3.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType3.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType3.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType3.Location = new System.Drawing.Point(46, 160);
            this.cboType3.Name = "cboType3";
            this.cboType3.Size = new System.Drawing.Size(98, 23);
            this.cboType3.TabIndex = 191;
            // 
            // cboType4
            // 
            this.cboType4.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType4.Items.Add("[0x8]  +/-10 V           ");
            this.cboType4.Items.Add("[0x9]  +/-5 V            ");
            this.cboType4.Items.Add("[0xa]  +/-1 V            ");
            this.cboType4.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType4.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType4.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType4.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType4.Location = new System.Drawing.Point(46, 184);
            this.cboType4.Name = "cboType4";
            this.cboType4.Size = new System.Drawing.Size(98, 23);
            this.cboType4.TabIndex = 192;
            // 
            // cboType5
            // 
            this.cboType5.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType5.Items.Add("[0x8]  +/-10 V           ");
            this.cboType5.Items.Add("[0x9]  +/-5 V            ");
            this.cboType5.Items.Add("[0xa]  +/-1 V            ");
            this.cboType5.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType5.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType5.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType5.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType5.Location = new System.Drawing.Point(46, 209);
            this.cboType5.Name = "cboType5";
            this.cboType5.Size = new System.Drawing.Size(98, 23);
            this.cboType5.TabIndex = 193;
            // 
            // cboType6
            // 
            this.cboType6.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType6.Items.Add("[0x8]  +/-10 V           ");
            this.cboType6.Items.Add("[0x9]  +/-5 V            ");
            this.cboType6.Items.Add("[0xa]  +/-1 V            ");
            this.cboType6.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType6.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType6.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType6.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType6.Location = new System.Drawing.Point(46, 234);
            this.cboType6.Name = "cboType6";
            this.cboType6.Size = new System.Drawing.Size(98, 23);
            this.cboType6.TabIndex = 194;
            // 
            // cboType7
            // 
            this.cboType7.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType7.Items.Add("[0x8]  +/-10 V           ");
            this.cboType7.Items.Add("[0x9]  +/-5 V            ");
            this.cboType7.Items.Add("[0xa]  +/-1 V            ");
            this.cboType7.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType7.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType7.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType7.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType7.Location = new System.Drawing.Point(46, 259);
            this.cboType7.Name = "cboType7";
            this.cboType7.Size = new System.Drawing.Size(98, 23);
            this.cboType7.TabIndex = 195;
            // 
            // txtAI0
            // 
            this.txtAI0.Location = new System.Drawing.Point(150, 85);
            this.txtAI0.Name = "txtAI0";
            this.txtAI0.Size = new System.Drawing.Size(88, 23);
            this.txtAI0.TabIndex = 220;
            // 
            // txtAI1
            // 
            this.txtAI1.Location = new System.Drawing.Point(150, 110);
            this.txtAI1.Name = "txtAI1";
            this.txtAI1.Size = new System.Drawing.Size(88, 23);
            this.txtAI1.TabIndex = 221;
            // 
            // txtAI2
            // 
            this.txtAI2.Location = new System.Drawing.Point(150, 135);
            this.txtAI2.Name = "txtAI2";
            this.txtAI2.Size = new System.Drawing.Size(88, 23);
            this.txtAI2.TabIndex = 222;
            // 
            // txtAI3
            // 
            this.txtAI3.Location = new System.Drawing.Point(150, 160);
            this.txtAI3.Name = "txtAI3";
            this.txtAI3.Size = new System.Drawing.Size(88, 23);
            this.txtAI3.TabIndex = 223;
            // 
            // txtAI4
            // 
            this.txtAI4.Location = new System.Drawing.Point(150, 185);
            this.txtAI4.Name = "txtAI4";
            this.txtAI4.Size = new System.Drawing.Size(88, 23);
            this.txtAI4.TabIndex = 224;
            // 
            // txtAI5
            // 
            this.txtAI5.Location = new System.Drawing.Point(150, 210);
            this.txtAI5.Name = "txtAI5";
            this.txtAI5.Size = new System.Drawing.Size(88, 23);
            this.txtAI5.TabIndex = 225;
            // 
            // txtAI6
            // 
            this.txtAI6.Location = new System.Drawing.Point(150, 235);
            this.txtAI6.Name = "txtAI6";
            this.txtAI6.Size = new System.Drawing.Size(88, 23);
            this.txtAI6.TabIndex = 226;
            // 
            // txtAI7
            // 
            this.txtAI7.Location = new System.Drawing.Point(150, 260);
            this.txtAI7.Name = "txtAI7";
            this.txtAI7.Size = new System.Drawing.Size(88, 23);
            this.txtAI7.TabIndex = 227;
            // 
            // txtAI15
            // 
            this.txtAI15.Location = new System.Drawing.Point(399, 260);
            this.txtAI15.Name = "txtAI15";
            this.txtAI15.Size = new System.Drawing.Size(88, 23);
            this.txtAI15.TabIndex = 251;
            // 
            // txtAI14
            // 
            this.txtAI14.Location = new System.Drawing.Point(399, 235);
            this.txtAI14.Name = "txtAI14";
            this.txtAI14.Size = new System.Drawing.Size(88, 23);
            this.txtAI14.TabIndex = 250;
            // 
            // txtAI13
            // 
            this.txtAI13.Location = new System.Drawing.Point(399, 210);
            this.txtAI13.Name = "txtAI13";
            this.txtAI13.Size = new System.Drawing.Size(88, 23);
            this.txtAI13.TabIndex = 249;
            // 
            // txtAI12
            // 
            this.txtAI12.Location = new System.Drawing.Point(399, 185);
            this.txtAI12.Name = "txtAI12";
            this.txtAI12.Size = new System.Drawing.Size(88, 23);
            this.txtAI12.TabIndex = 248;
            // 
            // txtAI11
            // 
            this.txtAI11.Location = new System.Drawing.Point(399, 160);
            this.txtAI11.Name = "txtAI11";
            this.txtAI11.Size = new System.Drawing.Size(88, 23);
            this.txtAI11.TabIndex = 247;
            // 
            // txtAI10
            // 
            this.txtAI10.Location = new System.Drawing.Point(399, 135);
            this.txtAI10.Name = "txtAI10";
            this.txtAI10.Size = new System.Drawing.Size(88, 23);
            this.txtAI10.TabIndex = 246;
            // 
            // txtAI9
            // 
            this.txtAI9.Location = new System.Drawing.Point(399, 110);
            this.txtAI9.Name = "txtAI9";
            this.txtAI9.Size = new System.Drawing.Size(88, 23);
            this.txtAI9.TabIndex = 245;
            // 
            // txtAI8
            // 
            this.txtAI8.Location = new System.Drawing.Point(399, 85);
            this.txtAI8.Name = "txtAI8";
            this.txtAI8.Size = new System.Drawing.Size(88, 23);
            this.txtAI8.TabIndex = 244;
            // 
            // cboType15
            // 
            this.cboType15.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType15.Items.Add("[0x8]  +/-10 V           ");
            this.cboType15.Items.Add("[0x9]  +/-5 V            ");
            this.cboType15.Items.Add("[0xa]  +/-1 V            ");
            this.cboType15.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType15.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType15.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType15.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType15.Location = new System.Drawing.Point(295, 259);
            this.cboType15.Name = "cboType15";
            this.cboType15.Size = new System.Drawing.Size(98, 23);
            this.cboType15.TabIndex = 243;
            // 
            // cboType14
            // 
            this.cboType14.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType14.Items.Add("[0x8]  +/-10 V           ");
            this.cboType14.Items.Add("[0x9]  +/-5 V            ");
            this.cboType14.Items.Add("[0xa]  +/-1 V            ");
            this.cboType14.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType14.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType14.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType14.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType14.Location = new System.Drawing.Point(295, 234);
            this.cboType14.Name = "cboType14";
            this.cboType14.Size = new System.Drawing.Size(98, 23);
            this.cboType14.TabIndex = 242;
            // 
            // cboType13
            // 
            this.cboType13.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType13.Items.Add("[0x8]  +/-10 V           ");
            this.cboType13.Items.Add("[0x9]  +/-5 V            ");
            this.cboType13.Items.Add("[0xa]  +/-1 V            ");
            this.cboType13.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType13.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType13.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType13.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType13.Location = new System.Drawing.Point(295, 209);
            this.cboType13.Name = "cboType13";
            this.cboType13.Size = new System.Drawing.Size(98, 23);
            this.cboType13.TabIndex = 241;
            // 
            // cboType12
            // 
            this.cboType12.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType12.Items.Add("[0x8]  +/-10 V           ");
            this.cboType12.Items.Add("[0x9]  +/-5 V            ");
            this.cboType12.Items.Add("[0xa]  +/-1 V            ");
            this.cboType12.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType12.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType12.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType12.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType12.Location = new System.Drawing.Point(295, 184);
            this.cboType12.Name = "cboType12";
            this.cboType12.Size = new System.Drawing.Size(98, 23);
            this.cboType12.TabIndex = 240;
            // 
            // cboType11
            // 
            this.cboType11.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType11.Items.Add("[0x8]  +/-10 V           ");
            this.cboType11.Items.Add("[0x9]  +/-5 V            ");
            this.cboType11.Items.Add("[0xa]  +/-1 V            ");
            this.cboType11.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType11.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType11.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType11.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType11.Location = new System.Drawing.Point(295, 160);
            this.cboType11.Name = "cboType11";
            this.cboType11.Size = new System.Drawing.Size(98, 23);
            this.cboType11.TabIndex = 239;
            // 
            // cboType10
            // 
            this.cboType10.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType10.Items.Add("[0x8]  +/-10 V           ");
            this.cboType10.Items.Add("[0x9]  +/-5 V            ");
            this.cboType10.Items.Add("[0xa]  +/-1 V            ");
            this.cboType10.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType10.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType10.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType10.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType10.Location = new System.Drawing.Point(295, 135);
            this.cboType10.Name = "cboType10";
            this.cboType10.Size = new System.Drawing.Size(98, 23);
            this.cboType10.TabIndex = 238;
            // 
            // cboType9
            // 
            this.cboType9.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType9.Items.Add("[0x8]  +/-10 V           ");
            this.cboType9.Items.Add("[0x9]  +/-5 V            ");
            this.cboType9.Items.Add("[0xa]  +/-1 V            ");
            this.cboType9.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType9.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType9.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType9.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType9.Location = new System.Drawing.Point(295, 110);
            this.cboType9.Name = "cboType9";
            this.cboType9.Size = new System.Drawing.Size(98, 23);
            this.cboType9.TabIndex = 237;
            // 
            // cboType8
            // 
            this.cboType8.Items.Add("[0x7]  4 ~ 20 mA         ");
            this.cboType8.Items.Add("[0x8]  +/-10 V           ");
            this.cboType8.Items.Add("[0x9]  +/-5 V            ");
            this.cboType8.Items.Add("[0xa]  +/-1 V            ");
            this.cboType8.Items.Add("[0xb]  +/-500 mV         ");
            this.cboType8.Items.Add("[0xc]  +/-150 mV         ");
            this.cboType8.Items.Add("[0xd]  +/-20 mA          ");
            this.cboType8.Items.Add("[0x1a] 0 ~ 20 mA         ");
            this.cboType8.Location = new System.Drawing.Point(295, 85);
            this.cboType8.Name = "cboType8";
            this.cboType8.Size = new System.Drawing.Size(98, 23);
            this.cboType8.TabIndex = 236;
            // 
            // label13
            // 
            this.label13.Location = new System.Drawing.Point(250, 260);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(46, 23);
            this.label13.Text = "CH:15";
            // 
            // label14
            // 
            this.label14.Location = new System.Drawing.Point(250, 110);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(46, 23);
            this.label14.Text = "CH:9";
            // 
            // label15
            // 
            this.label15.Location = new System.Drawing.Point(250, 135);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(46, 23);
            this.label15.Text = "CH:10";
            // 
            // label16
            // 
            this.label16.Location = new System.Drawing.Point(250, 160);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(46, 23);
            this.label16.Text = "CH:11";
            // 
            // label17
            // 
            this.label17.Location = new System.Drawing.Point(250, 185);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(46, 23);
            this.label17.Text = "CH:12";
            // 
            // label18
            // 
            this.label18.Location = new System.Drawing.Point(250, 210);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(46, 23);
            this.label18.Text = "CH:13";
            // 
            // label19
            // 
            this.label19.Location = new System.Drawing.Point(250, 237);
            this.label19.Name = "label19";
            this.label19.Size = new System.Drawing.Size(46, 23);
            this.label19.Text = "CH:14";
            // 
            // label20
            // 
            this.label20.Location = new System.Drawing.Point(250, 85);
            this.label20.Name = "label20";
            this.label20.Size = new System.Drawing.Size(46, 23);
            this.label20.Text = "CH:8";
            // 
            // btnAIHex
            // 
            this.btnAIHex.Location = new System.Drawing.Point(6, 288);
            this.btnAIHex.Name = "btnAIHex";
            this.btnAIHex.Size = new System.Drawing.Size(91, 29);
            this.btnAIHex.TabIndex = 260;
            this.btnAIHex.Text = "Read AI Hex";
            this.btnAIHex.Click += new System.EventHandler(this.btnAIHex_Click);
            // 
            // btnAICh
            // 
            this.btnAICh.Location = new System.Drawing.Point(120, 288);
            this.btnAICh.Name = "btnAICh";
            this.btnAICh.Size = new System.Drawing.Size(105, 29);
            this.btnAICh.TabIndex = 261;
            this.btnAICh.Text = "Read AI by Ch";
            this.btnAICh.Click += new System.EventHandler(this.btnAICh_Click);
            // 
            // btnAIAll
            // 
            this.btnAIAll.Location = new System.Drawing.Point(251, 288);
            this.btnAIAll.Name = "btnAIAll";
            this.btnAIAll.Size = new System.Drawing.Size(91, 29);
            this.btnAIAll.TabIndex = 262;
            this.btnAIAll.Text = "Read AI All";
            this.btnAIAll.Click += new System.EventHandler(this.btnAIAll_Click);
            // 
            // btnExit
            // 
            this.btnExit.Location = new System.Drawing.Point(359, 288);
            this.btnExit.Name = "btnExit";
            this.btnExit.Size = new System.Drawing.Size(91, 29);
            this.btnExit.TabIndex = 263;
            this.btnExit.Text = "Exit";
            this.btnExit.Click += new System.EventHandler(this.btnExit_Click);
            // 
            // label21
            // 
            this.label21.Location = new System.Drawing.Point(6, 60);
            this.label21.Name = "label21";
            this.label21.Size = new System.Drawing.Size(85, 17);
            this.label21.Text = "Group Status";
            // 
            // lbGroupStatus
            // 
            this.lbGroupStatus.Location = new System.Drawing.Point(111, 60);
            this.lbGroupStatus.Name = "lbGroupStatus";
            this.lbGroupStatus.Size = new System.Drawing.Size(91, 14);
            this.lbGroupStatus.Text = "Offline";
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.AutoScroll = true;
            this.ClientSize = new System.Drawing.Size(501, 331);
            this.Controls.Add(this.lbGroupStatus);
            this.Controls.Add(this.label21);
            this.Controls.Add(this.btnExit);
            this.Controls.Add(this.btnAIAll);
            this.Controls.Add(this.btnAICh);
            this.Controls.Add(this.btnAIHex);
            this.Controls.Add(this.txtAI15);
            this.Controls.Add(this.txtAI14);
            this.Controls.Add(this.txtAI13);
            this.Controls.Add(this.txtAI12);
            this.Controls.Add(this.txtAI11);
            this.Controls.Add(this.txtAI10);
            this.Controls.Add(this.txtAI9);
            this.Controls.Add(this.txtAI8);
            this.Controls.Add(this.cboType15);
            this.Controls.Add(this.cboType14);
            this.Controls.Add(this.cboType13);
            this.Controls.Add(this.cboType12);
            this.Controls.Add(this.cboType11);
            this.Controls.Add(this.cboType10);
            this.Controls.Add(this.cboType9);
            this.Controls.Add(this.cboType8);
            this.Controls.Add(this.label13);
            this.Controls.Add(this.label14);
            this.Controls.Add(this.label15);
            this.Controls.Add(this.label16);
            this.Controls.Add(this.label17);
            this.Controls.Add(this.label18);
            this.Controls.Add(this.label19);
            this.Controls.Add(this.label20);
            this.Controls.Add(this.txtAI7);
            this.Controls.Add(this.txtAI6);
            this.Controls.Add(this.txtAI5);
            this.Controls.Add(this.txtAI4);
            this.Controls.Add(this.txtAI3);
            this.Controls.Add(this.txtAI2);
            this.Controls.Add(this.txtAI1);
            this.Controls.Add(this.txtAI0);
            this.Controls.Add(this.cboType7);
            this.Controls.Add(this.cboType6);
            this.Controls.Add(this.cboType5);
            this.Controls.Add(this.cboType4);
            this.Controls.Add(this.cboType3);
            this.Controls.Add(this.cboType2);
            this.Controls.Add(this.cboType1);
            this.Controls.Add(this.cboType0);
            this.Controls.Add(this.label12);
            this.Controls.Add(this.label11);
            this.Controls.Add(this.label10);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.cboBit);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.cboJumper);
            this.Controls.Add(this.label69);
            this.Controls.Add(this.cboGroup);
            this.Controls.Add(this.cboPort);
            this.Controls.Add(this.cboSlot);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label1);
            this.Name = "Form1";
            this.Text = "Form1";
            this.Load += new System.EventHandler(this.Form1_Load);
            this.ResumeLayout(false);

        }
        /// <summary>
        /// No state is set here; the default selections are applied in Form1_Load once the form
        /// loads.
        /// </summary>
        public Form1()
        {
            InitializeComponent();
        }



        private void btnExit_Click(object sender, EventArgs e)
        {
            Application.Exit();
        }

        /// <summary>
        /// slotIndex changes only when Init returns 0, so after a failure the previous slot stays
        /// in use and a message box reports the slot that was tried.
        /// </summary>
        private void cboSlot_SelectedIndexChanged(object sender, EventArgs e)
        {
            int retVal = -1;

            retVal = pac8172WNet.pac8172W.Init(cboSlot.SelectedIndex);

            if (retVal == 0)
            {
                slotIndex = cboSlot.SelectedIndex;
            }
            else
            {
                MessageBox.Show("I-8172W is not at slot " + (cboSlot.SelectedIndex).ToString());
            }
        }




        /// <summary>
        /// Setting SelectedIndex raises SelectedIndexChanged, so the port, group, jumper and bit
        /// handlers run here and write their static fields. cboSlot is left unselected, so Init is
        /// not called.
        /// </summary>
        private void Form1_Load(object sender, EventArgs e)
        {
            Int32 i;
            ComboBox[] cboType = new ComboBox[16] {cboType0,cboType1,cboType2,cboType3,cboType4,cboType5,cboType6,cboType7,cboType8,cboType9,cboType10,cboType11,cboType12,cboType13,cboType14,cboType15};

            cboPort.SelectedIndex = 0;
            cboGroup.SelectedIndex = 0;
            cboJumper.SelectedIndex = 0;
            cboBit.SelectedIndex = 0;

            // Index 1 is the "+/-10 V" entry, which the read handlers map to range code 8.
            for (i = 0; i < 16; i++) cboType[i].SelectedIndex = 1;
        }




        /// <summary>
        /// Reads raw hex samples as the driver delivers them, keyed by the channel index it
        /// reports. After every channel has arrived, each sample is converted to a float using that
        /// channel's range code.
        /// </summary>
        private void btnAIHex_Click(object sender, EventArgs e)
        {
            short hex = 0;
            short nvFlag = -1;
            short setCh = 0;
            short retVal = -1;
            float floatVal = 0;
            int chCount = 8;
            short i;
            TextBox[] txtAIs = new TextBox[16] { txtAI0,txtAI1,txtAI2,txtAI3,txtAI4,txtAI5,txtAI6,txtAI7,txtAI8,txtAI9,txtAI10,txtAI11,txtAI12,txtAI13,txtAI14,txtAI15 };
            ComboBox[] cboType = new ComboBox[16] { cboType0, cboType1, cboType2, cboType3, cboType4, cboType5, cboType6, cboType7, cboType8, cboType9, cboType10, cboType11, cboType12, cboType13, cboType14, cboType15 };


            short[] cflag;
            short[] RConfigs;
            short[] AIdata;

            cflag = new short[16];
            RConfigs = new short[16];
            AIdata = new short[16];

            int online;
            int start = Environment.TickCount;

            // Only the status label depends on this result; the read below runs whether the group
            // is online or not.
            online = pac8172WNet.pac8172W.ReadInputGroupStatus(slotIndex, port, group);
            if (online == 1)
            {
                lbGroupStatus.Text = "Online";
            }
            else
            {
                lbGroupStatus.Text = "Offline";
            }


            // 16-bit mode reads one channel. Otherwise differential reads 8 and single-ended reads
            // 16. For example, bitMode 12 with jumper 1 gives 16.
            if (bitMode == 16) chCount = 1;
            else if (jumper == 0)
            {
                chCount = 8;
            }
            else
            {
                chCount = 16;
            }



            for (i = 0; i < chCount; i++)
            {
                AIdata[i] = 0;
                cflag[i] = 0;
                // Indexes 0 to 6 map to codes 7 to 13 (index 2 gives 9), and index 7 maps to 26,
                // matching the hex prefix shown in each item's text.
                if (cboType[i].SelectedIndex == 7)
                {
                    RConfigs[i] = 26;
                }
                else
                {
                    RConfigs[i] = (short)(cboType[i].SelectedIndex + 7);
                }
            }

            // Polls until every channel below chCount has reported at least once. Each successful
            // read stores the sample under the channel index the driver returns in setCh. After a
            // second without that (group offline, reads failing, a channel silent) the loop gives
            // up and the boxes keep their old values.
            do
            {
                retVal = pac8172WNet.pac8172W.ReadAIHex(slotIndex, port, group, bitMode, ref setCh, ref hex);
                if (retVal >= 0)
                {
                    nvFlag = 1;
                    // setCh comes from the driver and indexes arrays of length 16. A channel at or
                    // above chCount is stored but does not count toward completion.
                    AIdata[setCh] = hex;
                    cflag[setCh]++;

                }

                // A successful read sets nvFlag to 1, and this scan sets it back to -1 while any
                // channel below chCount still has a zero count. The loop therefore ends only when
                // every channel has reported at least once or the time limit is reached.
                for (i = 0; i < chCount; i++)
                {
                    if (cflag[i] == 0)
                    {
                        nvFlag = -1;
                        break;
                    }
                }
            }
            while (nvFlag != 1 && Environment.TickCount - start < 1000);
            // On timeout, the method returns without touching the text boxes.
            if (nvFlag != 1) return;



            for (i = 0; i < chCount; i++)
            {
                // Conversion uses the same range code and bit mode the sample was read with, so a
                // changed range selection applies from the next click.
                pac8172WNet.pac8172W.AIHexToFloat(AIdata[i], RConfigs[i], bitMode, ref floatVal);
                txtAIs[i].Text = floatVal.ToString();
            }
        }

        private void cboPort_SelectedIndexChanged(object sender, EventArgs e)
        {
            port = cboPort.SelectedIndex;
        }

        private void cboGroup_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Index 0 gives group 8 and index 7 gives group 15.
            group = (cboGroup.SelectedIndex + 8);
        }

        private void cboJumper_SelectedIndexChanged(object sender, EventArgs e)
        {
            jumper = (short)cboJumper.SelectedIndex;
        }

        private void cboBit_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Index 0 ("12-Bit") gives 12. Any other index, including -1 when nothing is selected,
            // gives 16.
            if (cboBit.SelectedIndex == 0)
            {
                bitMode = 12;
            }
            else
            {
                bitMode = 16;
            }
        }

        /// <summary>
        /// Makes one driver call per channel, each returning a float directly. A channel whose call
        /// returns a negative value keeps its old text while the remaining channels are still read.
        /// </summary>
        private void btnAICh_Click(object sender, EventArgs e)
        {
            short retVal, i, ch;
            short[] RConfigs;
            float fData = 0;
            int CHCount = 8;
            TextBox[] txtAIs = new TextBox[16] { txtAI0, txtAI1, txtAI2, txtAI3, txtAI4, txtAI5, txtAI6, txtAI7, txtAI8, txtAI9, txtAI10, txtAI11, txtAI12, txtAI13, txtAI14, txtAI15 };
            ComboBox[] cboType = new ComboBox[16] {cboType0,cboType1,cboType2,cboType3,cboType4,cboType5,cboType6,cboType7,cboType8,cboType9,cboType10,cboType11,cboType12,cboType13,cboType14,cboType15};
            RConfigs = new short[16];

            if (bitMode == 16) CHCount = 1;
            else if (jumper == 0)
            {
                CHCount = 8;
            }
            else
            {
                CHCount = 16;
            }

            for (i = 0; i < CHCount; i++)
            {
                if (cboType[i].SelectedIndex == 7)
                {
                    RConfigs[i] = 26;
                }
                else
                {
                    RConfigs[i] = (short)(cboType[i].SelectedIndex + 7);
                }

            }


            for (ch = 0; ch < CHCount; ch++)
            {
                // The loop counter is passed as the channel number, so RConfigs[ch] and txtAIs[ch]
                // always refer to that same channel.
                retVal = pac8172WNet.pac8172W.ReadAI_Ch(slotIndex, port, group, bitMode, RConfigs[ch], ch, ref fData);
                if (retVal >= 0)
                {
                    txtAIs[ch].Text = fData.ToString();
                }
            }
        }

        /// <summary>
        /// Reads every channel in a single driver call that fills fData. jumper is passed so the
        /// driver knows the wiring mode as well as the range codes.
        /// </summary>
        private void btnAIAll_Click(object sender, EventArgs e)
        {
            short retVal, i, ch;
            short[] RConfigs;
            float[] fData;
            short CHCount = 8;
            TextBox[] txtAIs = new TextBox[16] { txtAI0, txtAI1, txtAI2, txtAI3, txtAI4, txtAI5, txtAI6, txtAI7, txtAI8, txtAI9, txtAI10, txtAI11, txtAI12, txtAI13, txtAI14, txtAI15 };
            ComboBox[] cboType = new ComboBox[16] {cboType0,cboType1,cboType2,cboType3,cboType4,cboType5,cboType6,cboType7,cboType8,cboType9,cboType10,cboType11,cboType12,cboType13,cboType14,cboType15};
            RConfigs = new short[16];
            fData = new float[16];

            if (bitMode == 16) CHCount = 1;
            else if (jumper == 0)
            {
                CHCount = 8;
            }
            else
            {
                CHCount = 16;
            }

            for (i = 0; i < CHCount; i++)
            {
                if (cboType[i].SelectedIndex == 7)
                {
                    RConfigs[i] = 26;
                }
                else
                {
                    RConfigs[i] = (short)(cboType[i].SelectedIndex + 7);
                }

            }

            retVal = pac8172WNet.pac8172W.ReadAI_All(slotIndex, port, group, bitMode, jumper, RConfigs, fData);
            // The boxes are updated only for a result above zero. A result of zero or less leaves
            // every box unchanged, unlike the other handlers, which accept zero.
            if (retVal > 0)
            {
                for (ch = 0; ch < CHCount; ch++)
                {
                    txtAIs[ch].Text = fData[ch].ToString();
                }
            }
        }




    }
}

namespace pac_i8172AI
{
    partial class Form1
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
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
            this.cboModule = new System.Windows.Forms.ComboBox();
            this.label47 = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // cboPort
            // 
            this.cboPort.Items.Add("Port 0");
            this.cboPort.Items.Add("Port 1");
            this.cboPort.Location = new System.Drawing.Point(123, 60);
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
            this.label3.Location = new System.Drawing.Point(6, 61);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(52, 21);
            this.label3.Text = "Port";
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(6, 7);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(80, 20);
            this.label1.Text = "Slot Index";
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
            this.label5.Location = new System.Drawing.Point(12, 118);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(46, 23);
            this.label5.Text = "CH:0";
            // 
            // label6
            // 
            this.label6.Location = new System.Drawing.Point(12, 270);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(46, 23);
            this.label6.Text = "CH:6";
            // 
            // label7
            // 
            this.label7.Location = new System.Drawing.Point(12, 243);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(46, 23);
            this.label7.Text = "CH:5";
            // 
            // label8
            // 
            this.label8.Location = new System.Drawing.Point(12, 218);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(46, 23);
            this.label8.Text = "CH:4";
            // 
            // label9
            // 
            this.label9.Location = new System.Drawing.Point(12, 193);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(46, 23);
            this.label9.Text = "CH:3";
            // 
            // label10
            // 
            this.label10.Location = new System.Drawing.Point(12, 168);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(46, 23);
            this.label10.Text = "CH:2";
            // 
            // label11
            // 
            this.label11.Location = new System.Drawing.Point(12, 143);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(46, 23);
            this.label11.Text = "CH:1";
            // 
            // label12
            // 
            this.label12.Location = new System.Drawing.Point(12, 293);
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
            this.cboType0.Location = new System.Drawing.Point(52, 118);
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
            this.cboType1.Location = new System.Drawing.Point(52, 143);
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
            this.cboType2.Location = new System.Drawing.Point(52, 168);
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
            this.cboType3.Location = new System.Drawing.Point(52, 193);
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
            this.cboType4.Location = new System.Drawing.Point(52, 217);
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
            this.cboType5.Location = new System.Drawing.Point(52, 242);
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
            this.cboType6.Location = new System.Drawing.Point(52, 267);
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
            this.cboType7.Location = new System.Drawing.Point(52, 292);
            this.cboType7.Name = "cboType7";
            this.cboType7.Size = new System.Drawing.Size(98, 23);
            this.cboType7.TabIndex = 195;
            // 
            // txtAI0
            // 
            this.txtAI0.Location = new System.Drawing.Point(156, 118);
            this.txtAI0.Name = "txtAI0";
            this.txtAI0.Size = new System.Drawing.Size(88, 23);
            this.txtAI0.TabIndex = 220;
            // 
            // txtAI1
            // 
            this.txtAI1.Location = new System.Drawing.Point(156, 143);
            this.txtAI1.Name = "txtAI1";
            this.txtAI1.Size = new System.Drawing.Size(88, 23);
            this.txtAI1.TabIndex = 221;
            // 
            // txtAI2
            // 
            this.txtAI2.Location = new System.Drawing.Point(156, 168);
            this.txtAI2.Name = "txtAI2";
            this.txtAI2.Size = new System.Drawing.Size(88, 23);
            this.txtAI2.TabIndex = 222;
            // 
            // txtAI3
            // 
            this.txtAI3.Location = new System.Drawing.Point(156, 193);
            this.txtAI3.Name = "txtAI3";
            this.txtAI3.Size = new System.Drawing.Size(88, 23);
            this.txtAI3.TabIndex = 223;
            // 
            // txtAI4
            // 
            this.txtAI4.Location = new System.Drawing.Point(156, 218);
            this.txtAI4.Name = "txtAI4";
            this.txtAI4.Size = new System.Drawing.Size(88, 23);
            this.txtAI4.TabIndex = 224;
            // 
            // txtAI5
            // 
            this.txtAI5.Location = new System.Drawing.Point(156, 243);
            this.txtAI5.Name = "txtAI5";
            this.txtAI5.Size = new System.Drawing.Size(88, 23);
            this.txtAI5.TabIndex = 225;
            // 
            // txtAI6
            // 
            this.txtAI6.Location = new System.Drawing.Point(156, 268);
            this.txtAI6.Name = "txtAI6";
            this.txtAI6.Size = new System.Drawing.Size(88, 23);
            this.txtAI6.TabIndex = 226;
            // 
            // txtAI7
            // 
            this.txtAI7.Location = new System.Drawing.Point(156, 293);
            this.txtAI7.Name = "txtAI7";
            this.txtAI7.Size = new System.Drawing.Size(88, 23);
            this.txtAI7.TabIndex = 227;
            // 
            // txtAI15
            // 
            this.txtAI15.Location = new System.Drawing.Point(405, 293);
            this.txtAI15.Name = "txtAI15";
            this.txtAI15.Size = new System.Drawing.Size(88, 23);
            this.txtAI15.TabIndex = 251;
            // 
            // txtAI14
            // 
            this.txtAI14.Location = new System.Drawing.Point(405, 268);
            this.txtAI14.Name = "txtAI14";
            this.txtAI14.Size = new System.Drawing.Size(88, 23);
            this.txtAI14.TabIndex = 250;
            // 
            // txtAI13
            // 
            this.txtAI13.Location = new System.Drawing.Point(405, 243);
            this.txtAI13.Name = "txtAI13";
            this.txtAI13.Size = new System.Drawing.Size(88, 23);
            this.txtAI13.TabIndex = 249;
            // 
            // txtAI12
            // 
            this.txtAI12.Location = new System.Drawing.Point(405, 218);
            this.txtAI12.Name = "txtAI12";
            this.txtAI12.Size = new System.Drawing.Size(88, 23);
            this.txtAI12.TabIndex = 248;
            // 
            // txtAI11
            // 
            this.txtAI11.Location = new System.Drawing.Point(405, 193);
            this.txtAI11.Name = "txtAI11";
            this.txtAI11.Size = new System.Drawing.Size(88, 23);
            this.txtAI11.TabIndex = 247;
            // 
            // txtAI10
            // 
            this.txtAI10.Location = new System.Drawing.Point(405, 168);
            this.txtAI10.Name = "txtAI10";
            this.txtAI10.Size = new System.Drawing.Size(88, 23);
            this.txtAI10.TabIndex = 246;
            // 
            // txtAI9
            // 
            this.txtAI9.Location = new System.Drawing.Point(405, 143);
            this.txtAI9.Name = "txtAI9";
            this.txtAI9.Size = new System.Drawing.Size(88, 23);
            this.txtAI9.TabIndex = 245;
            // 
            // txtAI8
            // 
            this.txtAI8.Location = new System.Drawing.Point(405, 118);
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
            this.cboType15.Location = new System.Drawing.Point(301, 292);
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
            this.cboType14.Location = new System.Drawing.Point(301, 267);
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
            this.cboType13.Location = new System.Drawing.Point(301, 242);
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
            this.cboType12.Location = new System.Drawing.Point(301, 217);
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
            this.cboType11.Location = new System.Drawing.Point(301, 193);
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
            this.cboType10.Location = new System.Drawing.Point(301, 168);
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
            this.cboType9.Location = new System.Drawing.Point(301, 143);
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
            this.cboType8.Location = new System.Drawing.Point(301, 118);
            this.cboType8.Name = "cboType8";
            this.cboType8.Size = new System.Drawing.Size(98, 23);
            this.cboType8.TabIndex = 236;
            // 
            // label13
            // 
            this.label13.Location = new System.Drawing.Point(256, 293);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(46, 23);
            this.label13.Text = "CH:15";
            // 
            // label14
            // 
            this.label14.Location = new System.Drawing.Point(256, 143);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(46, 23);
            this.label14.Text = "CH:9";
            // 
            // label15
            // 
            this.label15.Location = new System.Drawing.Point(256, 168);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(46, 23);
            this.label15.Text = "CH:10";
            // 
            // label16
            // 
            this.label16.Location = new System.Drawing.Point(256, 193);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(46, 23);
            this.label16.Text = "CH:11";
            // 
            // label17
            // 
            this.label17.Location = new System.Drawing.Point(256, 218);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(46, 23);
            this.label17.Text = "CH:12";
            // 
            // label18
            // 
            this.label18.Location = new System.Drawing.Point(256, 243);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(46, 23);
            this.label18.Text = "CH:13";
            // 
            // label19
            // 
            this.label19.Location = new System.Drawing.Point(256, 270);
            this.label19.Name = "label19";
            this.label19.Size = new System.Drawing.Size(46, 23);
            this.label19.Text = "CH:14";
            // 
            // label20
            // 
            this.label20.Location = new System.Drawing.Point(256, 118);
            this.label20.Name = "label20";
            this.label20.Size = new System.Drawing.Size(46, 23);
            this.label20.Text = "CH:8";
            // 
            // btnAIHex
            // 
            this.btnAIHex.Location = new System.Drawing.Point(13, 324);
            this.btnAIHex.Name = "btnAIHex";
            this.btnAIHex.Size = new System.Drawing.Size(91, 29);
            this.btnAIHex.TabIndex = 260;
            this.btnAIHex.Text = "Read AI Hex";
            this.btnAIHex.Click += new System.EventHandler(this.btnAIHex_Click);
            // 
            // btnAICh
            // 
            this.btnAICh.Location = new System.Drawing.Point(127, 324);
            this.btnAICh.Name = "btnAICh";
            this.btnAICh.Size = new System.Drawing.Size(105, 29);
            this.btnAICh.TabIndex = 261;
            this.btnAICh.Text = "Read AI by Ch";
            this.btnAICh.Click += new System.EventHandler(this.btnAICh_Click);
            // 
            // btnAIAll
            // 
            this.btnAIAll.Location = new System.Drawing.Point(258, 324);
            this.btnAIAll.Name = "btnAIAll";
            this.btnAIAll.Size = new System.Drawing.Size(91, 29);
            this.btnAIAll.TabIndex = 262;
            this.btnAIAll.Text = "Read AI All";
            this.btnAIAll.Click += new System.EventHandler(this.btnAIAll_Click);
            // 
            // btnExit
            // 
            this.btnExit.Location = new System.Drawing.Point(366, 324);
            this.btnExit.Name = "btnExit";
            this.btnExit.Size = new System.Drawing.Size(91, 29);
            this.btnExit.TabIndex = 263;
            this.btnExit.Text = "Exit";
            this.btnExit.Click += new System.EventHandler(this.btnExit_Click);
            // 
            // label21
            // 
            this.label21.Location = new System.Drawing.Point(12, 93);
            this.label21.Name = "label21";
            this.label21.Size = new System.Drawing.Size(85, 17);
            this.label21.Text = "Group Status";
            // 
            // lbGroupStatus
            // 
            this.lbGroupStatus.Location = new System.Drawing.Point(117, 93);
            this.lbGroupStatus.Name = "lbGroupStatus";
            this.lbGroupStatus.Size = new System.Drawing.Size(91, 14);
            this.lbGroupStatus.Text = "Offline";
            // 
            // cboModule
            // 
            this.cboModule.Items.Add("I-9172");
            this.cboModule.Items.Add("I-8172W");
            this.cboModule.Items.Add("I-8174W");
            this.cboModule.Location = new System.Drawing.Point(123, 32);
            this.cboModule.Name = "cboModule";
            this.cboModule.Size = new System.Drawing.Size(94, 23);
            this.cboModule.TabIndex = 386;
            this.cboModule.SelectedIndexChanged += new System.EventHandler(this.cboModule_SelectedIndexChanged);
            // 
            // label47
            // 
            this.label47.Location = new System.Drawing.Point(6, 33);
            this.label47.Name = "label47";
            this.label47.Size = new System.Drawing.Size(98, 22);
            this.label47.Text = "Select Module";
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.AutoScroll = true;
            this.ClientSize = new System.Drawing.Size(501, 368);
            this.Controls.Add(this.cboModule);
            this.Controls.Add(this.label47);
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

        #endregion

        private System.Windows.Forms.ComboBox cboPort;
        private System.Windows.Forms.ComboBox cboSlot;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.ComboBox cboGroup;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.ComboBox cboJumper;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.ComboBox cboBit;
        private System.Windows.Forms.Label label69;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.ComboBox cboType0;
        private System.Windows.Forms.ComboBox cboType1;
        private System.Windows.Forms.ComboBox cboType2;
        private System.Windows.Forms.ComboBox cboType3;
        private System.Windows.Forms.ComboBox cboType4;
        private System.Windows.Forms.ComboBox cboType5;
        private System.Windows.Forms.ComboBox cboType6;
        private System.Windows.Forms.ComboBox cboType7;
        private System.Windows.Forms.TextBox txtAI0;
        private System.Windows.Forms.TextBox txtAI1;
        private System.Windows.Forms.TextBox txtAI2;
        private System.Windows.Forms.TextBox txtAI3;
        private System.Windows.Forms.TextBox txtAI4;
        private System.Windows.Forms.TextBox txtAI5;
        private System.Windows.Forms.TextBox txtAI6;
        private System.Windows.Forms.TextBox txtAI7;
        private System.Windows.Forms.TextBox txtAI15;
        private System.Windows.Forms.TextBox txtAI14;
        private System.Windows.Forms.TextBox txtAI13;
        private System.Windows.Forms.TextBox txtAI12;
        private System.Windows.Forms.TextBox txtAI11;
        private System.Windows.Forms.TextBox txtAI10;
        private System.Windows.Forms.TextBox txtAI9;
        private System.Windows.Forms.TextBox txtAI8;
        private System.Windows.Forms.ComboBox cboType15;
        private System.Windows.Forms.ComboBox cboType14;
        private System.Windows.Forms.ComboBox cboType13;
        private System.Windows.Forms.ComboBox cboType12;
        private System.Windows.Forms.ComboBox cboType11;
        private System.Windows.Forms.ComboBox cboType10;
        private System.Windows.Forms.ComboBox cboType9;
        private System.Windows.Forms.ComboBox cboType8;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.Label label19;
        private System.Windows.Forms.Label label20;
        private System.Windows.Forms.Button btnAIHex;
        private System.Windows.Forms.Button btnAICh;
        private System.Windows.Forms.Button btnAIAll;
        private System.Windows.Forms.Button btnExit;
        private System.Windows.Forms.Label label21;
        private System.Windows.Forms.Label lbGroupStatus;
        private System.Windows.Forms.ComboBox cboModule;
        private System.Windows.Forms.Label label47;
    }
}

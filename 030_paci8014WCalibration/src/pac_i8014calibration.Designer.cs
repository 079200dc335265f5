namespace pac_i8014W_Calibration
{
    partial class pac_i8014calibration
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.label5 = new System.Windows.Forms.Label();
            this.label6 = new System.Windows.Forms.Label();
            this.lbdefaultOffset = new System.Windows.Forms.Label();
            this.lbdefaultGain = new System.Windows.Forms.Label();
            this.label23 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.lbOffset = new System.Windows.Forms.Label();
            this.lbGain = new System.Windows.Forms.Label();
            this.label8 = new System.Windows.Forms.Label();
            this.cboType0 = new System.Windows.Forms.ComboBox();
            this.Information = new System.Windows.Forms.TabControl();
            this.tabPage1 = new System.Windows.Forms.TabPage();
            this.lbJumper = new System.Windows.Forms.Label();
            this.label21 = new System.Windows.Forms.Label();
            this.lbFirm2 = new System.Windows.Forms.Label();
            this.label22 = new System.Windows.Forms.Label();
            this.lbFirm1 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.lbVer = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.tabPage2 = new System.Windows.Forms.TabPage();
            this.textBox1 = new System.Windows.Forms.TextBox();
            this.label15 = new System.Windows.Forms.Label();
            this.label14 = new System.Windows.Forms.Label();
            this.label13 = new System.Windows.Forms.Label();
            this.label12 = new System.Windows.Forms.Label();
            this.tbFloatAI1 = new System.Windows.Forms.TextBox();
            this.tbhexAI1 = new System.Windows.Forms.TextBox();
            this.txtVoltage1 = new System.Windows.Forms.TextBox();
            this.label7 = new System.Windows.Forms.Label();
            this.btnCal1 = new System.Windows.Forms.Button();
            this.tabPage3 = new System.Windows.Forms.TabPage();
            this.textBox3 = new System.Windows.Forms.TextBox();
            this.textBox2 = new System.Windows.Forms.TextBox();
            this.label18 = new System.Windows.Forms.Label();
            this.label19 = new System.Windows.Forms.Label();
            this.label17 = new System.Windows.Forms.Label();
            this.label16 = new System.Windows.Forms.Label();
            this.tbFloatAI2 = new System.Windows.Forms.TextBox();
            this.tbhexAI2 = new System.Windows.Forms.TextBox();
            this.txtVoltage2 = new System.Windows.Forms.TextBox();
            this.label9 = new System.Windows.Forms.Label();
            this.btnCal2 = new System.Windows.Forms.Button();
            this.tabPage4 = new System.Windows.Forms.TabPage();
            this.label24 = new System.Windows.Forms.Label();
            this.label20 = new System.Windows.Forms.Label();
            this.label11 = new System.Windows.Forms.Label();
            this.btnSaveCali = new System.Windows.Forms.Button();
            this.btnRecover = new System.Windows.Forms.Button();
            this.label10 = new System.Windows.Forms.Label();
            this.lbNewOffset = new System.Windows.Forms.TextBox();
            this.lbNewGain = new System.Windows.Forms.TextBox();
            this.cboSlot = new System.Windows.Forms.ComboBox();
            this.label1 = new System.Windows.Forms.Label();
            this.textBox4 = new System.Windows.Forms.TextBox();
            this.Information.SuspendLayout();
            this.tabPage1.SuspendLayout();
            this.tabPage2.SuspendLayout();
            this.tabPage3.SuspendLayout();
            this.tabPage4.SuspendLayout();
            this.SuspendLayout();
            // 
            // label5
            // 
            this.label5.Location = new System.Drawing.Point(271, 62);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(123, 18);
            this.label5.Text = "default Offset Value";
            // 
            // label6
            // 
            this.label6.Location = new System.Drawing.Point(40, 61);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(126, 18);
            this.label6.Text = "default Gain Value";
            // 
            // lbdefaultOffset
            // 
            this.lbdefaultOffset.BackColor = System.Drawing.Color.LightGray;
            this.lbdefaultOffset.Location = new System.Drawing.Point(415, 62);
            this.lbdefaultOffset.Name = "lbdefaultOffset";
            this.lbdefaultOffset.Size = new System.Drawing.Size(73, 17);
            this.lbdefaultOffset.Text = "0";
            // 
            // lbdefaultGain
            // 
            this.lbdefaultGain.BackColor = System.Drawing.Color.LightGray;
            this.lbdefaultGain.Location = new System.Drawing.Point(180, 62);
            this.lbdefaultGain.Name = "lbdefaultGain";
            this.lbdefaultGain.Size = new System.Drawing.Size(73, 17);
            this.lbdefaultGain.Text = "0";
            // 
            // label23
            // 
            this.label23.Location = new System.Drawing.Point(271, 42);
            this.label23.Name = "label23";
            this.label23.Size = new System.Drawing.Size(116, 18);
            this.label23.Text = "using Offset Value";
            // 
            // label3
            // 
            this.label3.Location = new System.Drawing.Point(40, 41);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(111, 18);
            this.label3.Text = "using Gain Value";
            // 
            // lbOffset
            // 
            this.lbOffset.BackColor = System.Drawing.Color.LightGray;
            this.lbOffset.Location = new System.Drawing.Point(415, 41);
            this.lbOffset.Name = "lbOffset";
            this.lbOffset.Size = new System.Drawing.Size(73, 17);
            this.lbOffset.Text = "0";
            // 
            // lbGain
            // 
            this.lbGain.BackColor = System.Drawing.Color.LightGray;
            this.lbGain.Location = new System.Drawing.Point(180, 42);
            this.lbGain.Name = "lbGain";
            this.lbGain.Size = new System.Drawing.Size(73, 17);
            this.lbGain.Text = "0";
            // 
            // label8
            // 
            this.label8.Location = new System.Drawing.Point(265, 11);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(122, 20);
            this.label8.Text = "Select Input Range";
            // 
            // cboType0
            // 
            this.cboType0.Items.Add("+/- 10.0 V");
            this.cboType0.Items.Add("+/-  5.0 V");
            this.cboType0.Items.Add("+/-  2.5 V");
            this.cboType0.Items.Add("+/-  1.25 V");
            this.cboType0.Items.Add("+/- 20.0 mA");
            this.cboType0.Location = new System.Drawing.Point(393, 11);
            this.cboType0.Name = "cboType0";
            this.cboType0.Size = new System.Drawing.Size(98, 23);
            this.cboType0.TabIndex = 443;
            this.cboType0.SelectedIndexChanged += new System.EventHandler(this.cboType0_SelectedIndexChanged);
            // 
            // Information
            // 
            this.Information.Controls.Add(this.tabPage1);
            this.Information.Controls.Add(this.tabPage2);
            this.Information.Controls.Add(this.tabPage3);
            this.Information.Controls.Add(this.tabPage4);
            this.Information.Location = new System.Drawing.Point(19, 83);
            this.Information.Name = "Information";
            this.Information.SelectedIndex = 0;
            this.Information.Size = new System.Drawing.Size(823, 222);
            this.Information.TabIndex = 442;
            // 
            // tabPage1
            // 
            this.tabPage1.Controls.Add(this.lbJumper);
            this.tabPage1.Controls.Add(this.label21);
            this.tabPage1.Controls.Add(this.lbFirm2);
            this.tabPage1.Controls.Add(this.label22);
            this.tabPage1.Controls.Add(this.lbFirm1);
            this.tabPage1.Controls.Add(this.label4);
            this.tabPage1.Controls.Add(this.lbVer);
            this.tabPage1.Controls.Add(this.label2);
            this.tabPage1.Location = new System.Drawing.Point(4, 25);
            this.tabPage1.Name = "tabPage1";
            this.tabPage1.Size = new System.Drawing.Size(603, 193);
            this.tabPage1.Text = "Information";
            // 
            // lbJumper
            // 
            this.lbJumper.BackColor = System.Drawing.Color.LightGray;
            this.lbJumper.Location = new System.Drawing.Point(184, 96);
            this.lbJumper.Name = "lbJumper";
            this.lbJumper.Size = new System.Drawing.Size(113, 18);
            // 
            // label21
            // 
            this.label21.Location = new System.Drawing.Point(16, 96);
            this.label21.Name = "label21";
            this.label21.Size = new System.Drawing.Size(162, 20);
            this.label21.Text = "Single-Ended/ Differential";
            // 
            // lbFirm2
            // 
            this.lbFirm2.BackColor = System.Drawing.Color.LightGray;
            this.lbFirm2.Location = new System.Drawing.Point(183, 36);
            this.lbFirm2.Name = "lbFirm2";
            this.lbFirm2.Size = new System.Drawing.Size(28, 18);
            // 
            // label22
            // 
            this.label22.Location = new System.Drawing.Point(16, 33);
            this.label22.Name = "label22";
            this.label22.Size = new System.Drawing.Size(131, 20);
            this.label22.Text = "Firmware 2 Version";
            // 
            // lbFirm1
            // 
            this.lbFirm1.BackColor = System.Drawing.Color.LightGray;
            this.lbFirm1.Location = new System.Drawing.Point(183, 14);
            this.lbFirm1.Name = "lbFirm1";
            this.lbFirm1.Size = new System.Drawing.Size(28, 18);
            // 
            // label4
            // 
            this.label4.Location = new System.Drawing.Point(16, 12);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(131, 20);
            this.label4.Text = "Firmware 1 Version";
            // 
            // lbVer
            // 
            this.lbVer.BackColor = System.Drawing.Color.LightGray;
            this.lbVer.Location = new System.Drawing.Point(183, 64);
            this.lbVer.Name = "lbVer";
            this.lbVer.Size = new System.Drawing.Size(54, 18);
            // 
            // label2
            // 
            this.label2.Location = new System.Drawing.Point(16, 65);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(96, 20);
            this.label2.Text = "Library Version";
            // 
            // tabPage2
            // 
            this.tabPage2.Controls.Add(this.textBox1);
            this.tabPage2.Controls.Add(this.label15);
            this.tabPage2.Controls.Add(this.label14);
            this.tabPage2.Controls.Add(this.label13);
            this.tabPage2.Controls.Add(this.label12);
            this.tabPage2.Controls.Add(this.tbFloatAI1);
            this.tabPage2.Controls.Add(this.tbhexAI1);
            this.tabPage2.Controls.Add(this.txtVoltage1);
            this.tabPage2.Controls.Add(this.label7);
            this.tabPage2.Controls.Add(this.btnCal1);
            this.tabPage2.Location = new System.Drawing.Point(4, 25);
            this.tabPage2.Name = "tabPage2";
            this.tabPage2.Size = new System.Drawing.Size(815, 193);
            this.tabPage2.Text = "Step 1: Set Point 1";
            // 
            // textBox1
            // 
            this.textBox1.BackColor = System.Drawing.Color.LightGray;
            this.textBox1.Location = new System.Drawing.Point(500, 115);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new System.Drawing.Size(159, 23);
            this.textBox1.TabIndex = 443;
            // 
            // label15
            // 
            this.label15.Location = new System.Drawing.Point(35, 156);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(141, 20);
            this.label15.Text = "Readback Float value ";
            // 
            // label14
            // 
            this.label14.Location = new System.Drawing.Point(35, 118);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(127, 20);
            this.label14.Text = "Readback Hex value ";
            // 
            // label13
            // 
            this.label13.Location = new System.Drawing.Point(337, 47);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(134, 20);
            this.label13.Text = "(Unit : Voltage)";
            // 
            // label12
            // 
            this.label12.Location = new System.Drawing.Point(22, 12);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(394, 17);
            this.label12.Text = "Step 1: Send first stable Voltage to Channel 0 for Calibration ";
            // 
            // tbFloatAI1
            // 
            this.tbFloatAI1.BackColor = System.Drawing.Color.LightGray;
            this.tbFloatAI1.Location = new System.Drawing.Point(182, 156);
            this.tbFloatAI1.Name = "tbFloatAI1";
            this.tbFloatAI1.Size = new System.Drawing.Size(77, 23);
            this.tbFloatAI1.TabIndex = 441;
            // 
            // tbhexAI1
            // 
            this.tbhexAI1.BackColor = System.Drawing.Color.LightGray;
            this.tbhexAI1.Location = new System.Drawing.Point(182, 118);
            this.tbhexAI1.Name = "tbhexAI1";
            this.tbhexAI1.Size = new System.Drawing.Size(77, 23);
            this.tbhexAI1.TabIndex = 440;
            // 
            // txtVoltage1
            // 
            this.txtVoltage1.Location = new System.Drawing.Point(232, 47);
            this.txtVoltage1.Name = "txtVoltage1";
            this.txtVoltage1.Size = new System.Drawing.Size(90, 23);
            this.txtVoltage1.TabIndex = 439;
            this.txtVoltage1.Text = "9.0";
            // 
            // label7
            // 
            this.label7.Location = new System.Drawing.Point(35, 47);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(206, 20);
            this.label7.Text = "Input first Voltage value(float)";
            // 
            // btnCal1
            // 
            this.btnCal1.Location = new System.Drawing.Point(35, 80);
            this.btnCal1.Name = "btnCal1";
            this.btnCal1.Size = new System.Drawing.Size(160, 24);
            this.btnCal1.TabIndex = 438;
            this.btnCal1.Text = "Set as Calibration Point 1";
            this.btnCal1.Click += new System.EventHandler(this.btnCal1_Click_1);
            // 
            // tabPage3
            // 
            this.tabPage3.Controls.Add(this.textBox4);
            this.tabPage3.Controls.Add(this.textBox3);
            this.tabPage3.Controls.Add(this.textBox2);
            this.tabPage3.Controls.Add(this.label18);
            this.tabPage3.Controls.Add(this.label19);
            this.tabPage3.Controls.Add(this.label17);
            this.tabPage3.Controls.Add(this.label16);
            this.tabPage3.Controls.Add(this.tbFloatAI2);
            this.tabPage3.Controls.Add(this.tbhexAI2);
            this.tabPage3.Controls.Add(this.txtVoltage2);
            this.tabPage3.Controls.Add(this.label9);
            this.tabPage3.Controls.Add(this.btnCal2);
            this.tabPage3.Location = new System.Drawing.Point(4, 25);
            this.tabPage3.Name = "tabPage3";
            this.tabPage3.Size = new System.Drawing.Size(815, 193);
            this.tabPage3.Text = "step 2: Set Point 2";
            // 
            // textBox3
            // 
            this.textBox3.BackColor = System.Drawing.Color.LightGray;
            this.textBox3.Location = new System.Drawing.Point(492, 8);
            this.textBox3.Name = "textBox3";
            this.textBox3.Size = new System.Drawing.Size(267, 23);
            this.textBox3.TabIndex = 453;
            // 
            // textBox2
            // 
            this.textBox2.BackColor = System.Drawing.Color.LightGray;
            this.textBox2.Location = new System.Drawing.Point(492, 44);
            this.textBox2.Name = "textBox2";
            this.textBox2.Size = new System.Drawing.Size(235, 23);
            this.textBox2.TabIndex = 447;
            // 
            // label18
            // 
            this.label18.Location = new System.Drawing.Point(35, 156);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(141, 26);
            this.label18.Text = "Readback Float value ";
            // 
            // label19
            // 
            this.label19.Location = new System.Drawing.Point(35, 118);
            this.label19.Name = "label19";
            this.label19.Size = new System.Drawing.Size(145, 23);
            this.label19.Text = "Readback Hex value ";
            // 
            // label17
            // 
            this.label17.Location = new System.Drawing.Point(337, 47);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(134, 20);
            this.label17.Text = "(Unit : Voltage)";
            // 
            // label16
            // 
            this.label16.Location = new System.Drawing.Point(22, 12);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(394, 19);
            this.label16.Text = "Step 2: Send second stable Voltage to Channel 0 for Calibration ";
            // 
            // tbFloatAI2
            // 
            this.tbFloatAI2.BackColor = System.Drawing.Color.LightGray;
            this.tbFloatAI2.Location = new System.Drawing.Point(182, 156);
            this.tbFloatAI2.Name = "tbFloatAI2";
            this.tbFloatAI2.Size = new System.Drawing.Size(77, 23);
            this.tbFloatAI2.TabIndex = 445;
            // 
            // tbhexAI2
            // 
            this.tbhexAI2.BackColor = System.Drawing.Color.LightGray;
            this.tbhexAI2.Location = new System.Drawing.Point(182, 118);
            this.tbhexAI2.Name = "tbhexAI2";
            this.tbhexAI2.Size = new System.Drawing.Size(77, 23);
            this.tbhexAI2.TabIndex = 444;
            // 
            // txtVoltage2
            // 
            this.txtVoltage2.Location = new System.Drawing.Point(232, 47);
            this.txtVoltage2.Name = "txtVoltage2";
            this.txtVoltage2.Size = new System.Drawing.Size(90, 23);
            this.txtVoltage2.TabIndex = 443;
            this.txtVoltage2.Text = "-9.0";
            // 
            // label9
            // 
            this.label9.Location = new System.Drawing.Point(35, 47);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(216, 26);
            this.label9.Text = "Input second Voltage value(float)";
            // 
            // btnCal2
            // 
            this.btnCal2.Location = new System.Drawing.Point(35, 80);
            this.btnCal2.Name = "btnCal2";
            this.btnCal2.Size = new System.Drawing.Size(160, 24);
            this.btnCal2.TabIndex = 442;
            this.btnCal2.Text = "Set as Calibration Point 2";
            this.btnCal2.Click += new System.EventHandler(this.btnCal2_Click_1);
            // 
            // tabPage4
            // 
            this.tabPage4.Controls.Add(this.label24);
            this.tabPage4.Controls.Add(this.label20);
            this.tabPage4.Controls.Add(this.label11);
            this.tabPage4.Controls.Add(this.btnSaveCali);
            this.tabPage4.Controls.Add(this.btnRecover);
            this.tabPage4.Controls.Add(this.label10);
            this.tabPage4.Controls.Add(this.lbNewOffset);
            this.tabPage4.Controls.Add(this.lbNewGain);
            this.tabPage4.Location = new System.Drawing.Point(4, 25);
            this.tabPage4.Name = "tabPage4";
            this.tabPage4.Size = new System.Drawing.Size(815, 193);
            this.tabPage4.Text = "step 3: apply settings";
            // 
            // label24
            // 
            this.label24.Location = new System.Drawing.Point(60, 99);
            this.label24.Name = "label24";
            this.label24.Size = new System.Drawing.Size(41, 20);
            this.label24.Text = "Offset";
            // 
            // label20
            // 
            this.label20.Location = new System.Drawing.Point(22, 12);
            this.label20.Name = "label20";
            this.label20.Size = new System.Drawing.Size(468, 15);
            this.label20.Text = "Step 3: Save new calibration settings or recover default settings for module";
            // 
            // label11
            // 
            this.label11.Location = new System.Drawing.Point(60, 66);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(41, 20);
            this.label11.Text = "Gain";
            // 
            // btnSaveCali
            // 
            this.btnSaveCali.Location = new System.Drawing.Point(31, 128);
            this.btnSaveCali.Name = "btnSaveCali";
            this.btnSaveCali.Size = new System.Drawing.Size(183, 24);
            this.btnSaveCali.TabIndex = 448;
            this.btnSaveCali.Text = "Save new Calibration settings";
            this.btnSaveCali.Click += new System.EventHandler(this.btnSaveCali_Click);
            // 
            // btnRecover
            // 
            this.btnRecover.Location = new System.Drawing.Point(248, 128);
            this.btnRecover.Name = "btnRecover";
            this.btnRecover.Size = new System.Drawing.Size(221, 24);
            this.btnRecover.TabIndex = 447;
            this.btnRecover.Text = "Recover default calibration setting";
            this.btnRecover.Click += new System.EventHandler(this.btnRecover_Click_1);
            // 
            // label10
            // 
            this.label10.Location = new System.Drawing.Point(8, 36);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(176, 20);
            this.label10.Text = "New Calibration parameter:";
            // 
            // lbNewOffset
            // 
            this.lbNewOffset.BackColor = System.Drawing.Color.LightGray;
            this.lbNewOffset.Location = new System.Drawing.Point(124, 99);
            this.lbNewOffset.Name = "lbNewOffset";
            this.lbNewOffset.Size = new System.Drawing.Size(90, 23);
            this.lbNewOffset.TabIndex = 446;
            // 
            // lbNewGain
            // 
            this.lbNewGain.BackColor = System.Drawing.Color.LightGray;
            this.lbNewGain.Location = new System.Drawing.Point(124, 66);
            this.lbNewGain.Name = "lbNewGain";
            this.lbNewGain.Size = new System.Drawing.Size(90, 23);
            this.lbNewGain.TabIndex = 445;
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
            this.cboSlot.Location = new System.Drawing.Point(174, 11);
            this.cboSlot.Name = "cboSlot";
            this.cboSlot.Size = new System.Drawing.Size(79, 23);
            this.cboSlot.TabIndex = 441;
            this.cboSlot.SelectedIndexChanged += new System.EventHandler(this.cboSlot_SelectedIndexChanged);
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(12, 11);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(167, 20);
            this.label1.Text = "Select I-8014W slot Index";
            // 
            // textBox4
            // 
            this.textBox4.BackColor = System.Drawing.Color.LightGray;
            this.textBox4.Location = new System.Drawing.Point(492, 81);
            this.textBox4.Multiline = true;
            this.textBox4.Name = "textBox4";
            this.textBox4.Size = new System.Drawing.Size(293, 98);
            this.textBox4.TabIndex = 459;
            // 
            // pac_i8014calibration
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.AutoScroll = true;
            this.ClientSize = new System.Drawing.Size(859, 325);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.lbdefaultOffset);
            this.Controls.Add(this.lbdefaultGain);
            this.Controls.Add(this.label23);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.lbOffset);
            this.Controls.Add(this.lbGain);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.cboType0);
            this.Controls.Add(this.Information);
            this.Controls.Add(this.cboSlot);
            this.Controls.Add(this.label1);
            this.MaximizeBox = false;
            this.Name = "pac_i8014calibration";
            this.Text = "8014 Calibration Demo V1.0.0.2";
            this.Information.ResumeLayout(false);
            this.tabPage1.ResumeLayout(false);
            this.tabPage2.ResumeLayout(false);
            this.tabPage3.ResumeLayout(false);
            this.tabPage4.ResumeLayout(false);
            this.ResumeLayout(false);
        }

        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Label lbdefaultOffset;
        private System.Windows.Forms.Label lbdefaultGain;
        private System.Windows.Forms.Label label23;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label lbOffset;
        private System.Windows.Forms.Label lbGain;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.ComboBox cboType0;
        private System.Windows.Forms.TabControl Information;
        private System.Windows.Forms.TabPage tabPage1;
        private System.Windows.Forms.Label lbJumper;
        private System.Windows.Forms.Label label21;
        private System.Windows.Forms.Label lbFirm2;
        private System.Windows.Forms.Label label22;
        private System.Windows.Forms.Label lbFirm1;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label lbVer;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TabPage tabPage2;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.TextBox tbFloatAI1;
        private System.Windows.Forms.TextBox tbhexAI1;
        private System.Windows.Forms.TextBox txtVoltage1;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Button btnCal1;
        private System.Windows.Forms.TabPage tabPage3;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.Label label19;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.TextBox tbFloatAI2;
        private System.Windows.Forms.TextBox tbhexAI2;
        private System.Windows.Forms.TextBox txtVoltage2;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Button btnCal2;
        private System.Windows.Forms.TabPage tabPage4;
        private System.Windows.Forms.Label label24;
        private System.Windows.Forms.Label label20;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Button btnSaveCali;
        private System.Windows.Forms.Button btnRecover;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.TextBox lbNewOffset;
        private System.Windows.Forms.TextBox lbNewGain;
        private System.Windows.Forms.ComboBox cboSlot;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox textBox1;
        private System.Windows.Forms.TextBox textBox2;
        private System.Windows.Forms.TextBox textBox3;
        private System.Windows.Forms.TextBox textBox4;
    }
}

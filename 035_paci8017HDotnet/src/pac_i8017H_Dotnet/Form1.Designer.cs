namespace pac_i8017H_Dotnet {
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;
    
    
    public partial class Form1 : System.Windows.Forms.Form {
        
        private System.ComponentModel.IContainer components;
        
        private System.Windows.Forms.Label label1;
        
        private System.Windows.Forms.Label label3;
        
        private System.Windows.Forms.Label label5;
        
        private System.Windows.Forms.Label label10;
        
        private System.Windows.Forms.TextBox txtAI00;
        
        private System.Windows.Forms.TextBox txtAI01;
        
        private System.Windows.Forms.Label label11;
        
        private System.Windows.Forms.TextBox txtAI02;
        
        private System.Windows.Forms.Label label12;
        
        private System.Windows.Forms.TextBox txtAI03;
        
        private System.Windows.Forms.Label label13;
        
        private System.Windows.Forms.TextBox txtAI04;
        
        private System.Windows.Forms.Label label14;
        
        private System.Windows.Forms.TextBox txtAI05;
        
        private System.Windows.Forms.Label label15;
        
        private System.Windows.Forms.TextBox txtAI06;
        
        private System.Windows.Forms.Label label16;
        
        private System.Windows.Forms.TextBox txtAI07;
        
        private System.Windows.Forms.Label label17;
        
        private System.Windows.Forms.TextBox txtAI08;
        
        private System.Windows.Forms.Label label18;
        
        private System.Windows.Forms.TextBox txtAI09;
        
        private System.Windows.Forms.Label label19;
        
        private System.Windows.Forms.TextBox txtAI10;
        
        private System.Windows.Forms.Label label20;
        
        private System.Windows.Forms.TextBox txtAI11;
        
        private System.Windows.Forms.Label label21;
        
        private System.Windows.Forms.TextBox txtAI12;
        
        private System.Windows.Forms.Label label22;
        
        private System.Windows.Forms.TextBox txtAI13;
        
        private System.Windows.Forms.Label label23;
        
        private System.Windows.Forms.TextBox txtAI14;
        
        private System.Windows.Forms.Label label24;
        
        private System.Windows.Forms.TextBox txtAI15;
        
        private System.Windows.Forms.Label label25;
        
        private System.Windows.Forms.Button btnAI;
        
        private System.Windows.Forms.Button btnExit;
        
        private System.Windows.Forms.ComboBox cboSlotIndex;
        
        private System.Windows.Forms.ComboBox cboRange;
        
        private System.Windows.Forms.TextBox txtJumper;
        
        private System.Windows.Forms.Timer timer1;
        
        private System.Windows.Forms.Panel panel1;
        
        private System.Windows.Forms.RadioButton frdo;
        
        private System.Windows.Forms.RadioButton irdo;
        
        private System.Windows.Forms.Label label4;
        
        private System.Windows.Forms.TextBox txtLibVer;
        
        private System.Windows.Forms.TextBox txtLibDate;
        
        private System.Windows.Forms.Label label6;
        
        private System.Windows.Forms.TextBox txtFirmware;
        
        private System.Windows.Forms.Label label2;
        
        protected override void Dispose(bool disposing) {
            if (disposing && components != null) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        
        private void InitializeComponent() {
            this.label1 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.label10 = new System.Windows.Forms.Label();
            this.txtAI00 = new System.Windows.Forms.TextBox();
            this.txtAI01 = new System.Windows.Forms.TextBox();
            this.label11 = new System.Windows.Forms.Label();
            this.txtAI02 = new System.Windows.Forms.TextBox();
            this.label12 = new System.Windows.Forms.Label();
            this.txtAI03 = new System.Windows.Forms.TextBox();
            this.label13 = new System.Windows.Forms.Label();
            this.txtAI04 = new System.Windows.Forms.TextBox();
            this.label14 = new System.Windows.Forms.Label();
            this.txtAI05 = new System.Windows.Forms.TextBox();
            this.label15 = new System.Windows.Forms.Label();
            this.txtAI06 = new System.Windows.Forms.TextBox();
            this.label16 = new System.Windows.Forms.Label();
            this.txtAI07 = new System.Windows.Forms.TextBox();
            this.label17 = new System.Windows.Forms.Label();
            this.txtAI08 = new System.Windows.Forms.TextBox();
            this.label18 = new System.Windows.Forms.Label();
            this.txtAI09 = new System.Windows.Forms.TextBox();
            this.label19 = new System.Windows.Forms.Label();
            this.txtAI10 = new System.Windows.Forms.TextBox();
            this.label20 = new System.Windows.Forms.Label();
            this.txtAI11 = new System.Windows.Forms.TextBox();
            this.label21 = new System.Windows.Forms.Label();
            this.txtAI12 = new System.Windows.Forms.TextBox();
            this.label22 = new System.Windows.Forms.Label();
            this.txtAI13 = new System.Windows.Forms.TextBox();
            this.label23 = new System.Windows.Forms.Label();
            this.txtAI14 = new System.Windows.Forms.TextBox();
            this.label24 = new System.Windows.Forms.Label();
            this.txtAI15 = new System.Windows.Forms.TextBox();
            this.label25 = new System.Windows.Forms.Label();
            this.btnAI = new System.Windows.Forms.Button();
            this.btnExit = new System.Windows.Forms.Button();
            this.cboSlotIndex = new System.Windows.Forms.ComboBox();
            this.cboRange = new System.Windows.Forms.ComboBox();
            this.txtJumper = new System.Windows.Forms.TextBox();
            this.timer1 = new System.Windows.Forms.Timer();
            this.panel1 = new System.Windows.Forms.Panel();
            this.irdo = new System.Windows.Forms.RadioButton();
            this.frdo = new System.Windows.Forms.RadioButton();
            this.label4 = new System.Windows.Forms.Label();
            this.txtLibVer = new System.Windows.Forms.TextBox();
            this.txtLibDate = new System.Windows.Forms.TextBox();
            this.label6 = new System.Windows.Forms.Label();
            this.txtFirmware = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.panel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(19, 28);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(171, 28);
            this.label1.Text = "Select 8017HW slot Index";
            // 
            // label3
            // 
            this.label3.Location = new System.Drawing.Point(19, 56);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(171, 28);
            this.label3.Text = "Select 8017HW input range";
            // 
            // label5
            // 
            this.label5.Location = new System.Drawing.Point(19, 172);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(216, 28);
            this.label5.Text = "Single Ended/Differential Jumper";
            // 
            // label10
            // 
            this.label10.Location = new System.Drawing.Point(19, 216);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(42, 28);
            this.label10.Text = "CH:00";
            // 
            // txtAI00
            // 
            this.txtAI00.Location = new System.Drawing.Point(85, 216);
            this.txtAI00.Name = "txtAI00";
            this.txtAI00.Size = new System.Drawing.Size(213, 23);
            this.txtAI00.TabIndex = 19;
            // 
            // txtAI01
            // 
            this.txtAI01.Location = new System.Drawing.Point(85, 245);
            this.txtAI01.Name = "txtAI01";
            this.txtAI01.Size = new System.Drawing.Size(213, 23);
            this.txtAI01.TabIndex = 21;
            // 
            // label11
            // 
            this.label11.Location = new System.Drawing.Point(19, 245);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(42, 28);
            this.label11.Text = "CH:01";
            // 
            // txtAI02
            // 
            this.txtAI02.Location = new System.Drawing.Point(85, 274);
            this.txtAI02.Name = "txtAI02";
            this.txtAI02.Size = new System.Drawing.Size(213, 23);
            this.txtAI02.TabIndex = 24;
            // 
            // label12
            // 
            this.label12.Location = new System.Drawing.Point(19, 274);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(42, 28);
            this.label12.Text = "CH:02";
            // 
            // txtAI03
            // 
            this.txtAI03.Location = new System.Drawing.Point(85, 303);
            this.txtAI03.Name = "txtAI03";
            this.txtAI03.Size = new System.Drawing.Size(213, 23);
            this.txtAI03.TabIndex = 27;
            // 
            // label13
            // 
            this.label13.Location = new System.Drawing.Point(19, 303);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(42, 28);
            this.label13.Text = "CH:03";
            // 
            // txtAI04
            // 
            this.txtAI04.Location = new System.Drawing.Point(85, 332);
            this.txtAI04.Name = "txtAI04";
            this.txtAI04.Size = new System.Drawing.Size(213, 23);
            this.txtAI04.TabIndex = 30;
            // 
            // label14
            // 
            this.label14.Location = new System.Drawing.Point(19, 332);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(42, 28);
            this.label14.Text = "CH:04";
            // 
            // txtAI05
            // 
            this.txtAI05.Location = new System.Drawing.Point(85, 361);
            this.txtAI05.Name = "txtAI05";
            this.txtAI05.Size = new System.Drawing.Size(213, 23);
            this.txtAI05.TabIndex = 33;
            // 
            // label15
            // 
            this.label15.Location = new System.Drawing.Point(19, 361);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(42, 28);
            this.label15.Text = "CH:05";
            // 
            // txtAI06
            // 
            this.txtAI06.Location = new System.Drawing.Point(85, 390);
            this.txtAI06.Name = "txtAI06";
            this.txtAI06.Size = new System.Drawing.Size(213, 23);
            this.txtAI06.TabIndex = 36;
            // 
            // label16
            // 
            this.label16.Location = new System.Drawing.Point(19, 390);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(42, 28);
            this.label16.Text = "CH:06";
            // 
            // txtAI07
            // 
            this.txtAI07.Location = new System.Drawing.Point(85, 419);
            this.txtAI07.Name = "txtAI07";
            this.txtAI07.Size = new System.Drawing.Size(213, 23);
            this.txtAI07.TabIndex = 39;
            // 
            // label17
            // 
            this.label17.Location = new System.Drawing.Point(19, 419);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(42, 28);
            this.label17.Text = "CH:07";
            // 
            // txtAI08
            // 
            this.txtAI08.Location = new System.Drawing.Point(382, 221);
            this.txtAI08.Name = "txtAI08";
            this.txtAI08.Size = new System.Drawing.Size(220, 23);
            this.txtAI08.TabIndex = 42;
            // 
            // label18
            // 
            this.label18.Location = new System.Drawing.Point(316, 221);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(42, 28);
            this.label18.Text = "CH:08";
            // 
            // txtAI09
            // 
            this.txtAI09.Location = new System.Drawing.Point(382, 250);
            this.txtAI09.Name = "txtAI09";
            this.txtAI09.Size = new System.Drawing.Size(220, 23);
            this.txtAI09.TabIndex = 45;
            // 
            // label19
            // 
            this.label19.Location = new System.Drawing.Point(316, 250);
            this.label19.Name = "label19";
            this.label19.Size = new System.Drawing.Size(42, 28);
            this.label19.Text = "CH:09";
            // 
            // txtAI10
            // 
            this.txtAI10.Location = new System.Drawing.Point(382, 279);
            this.txtAI10.Name = "txtAI10";
            this.txtAI10.Size = new System.Drawing.Size(220, 23);
            this.txtAI10.TabIndex = 48;
            // 
            // label20
            // 
            this.label20.Location = new System.Drawing.Point(316, 279);
            this.label20.Name = "label20";
            this.label20.Size = new System.Drawing.Size(42, 28);
            this.label20.Text = "CH:10";
            // 
            // txtAI11
            // 
            this.txtAI11.Location = new System.Drawing.Point(382, 308);
            this.txtAI11.Name = "txtAI11";
            this.txtAI11.Size = new System.Drawing.Size(220, 23);
            this.txtAI11.TabIndex = 51;
            // 
            // label21
            // 
            this.label21.Location = new System.Drawing.Point(316, 308);
            this.label21.Name = "label21";
            this.label21.Size = new System.Drawing.Size(42, 28);
            this.label21.Text = "CH:11";
            // 
            // txtAI12
            // 
            this.txtAI12.Location = new System.Drawing.Point(382, 337);
            this.txtAI12.Name = "txtAI12";
            this.txtAI12.Size = new System.Drawing.Size(220, 23);
            this.txtAI12.TabIndex = 54;
            // 
            // label22
            // 
            this.label22.Location = new System.Drawing.Point(316, 337);
            this.label22.Name = "label22";
            this.label22.Size = new System.Drawing.Size(42, 28);
            this.label22.Text = "CH:12";
            // 
            // txtAI13
            // 
            this.txtAI13.Location = new System.Drawing.Point(382, 366);
            this.txtAI13.Name = "txtAI13";
            this.txtAI13.Size = new System.Drawing.Size(220, 23);
            this.txtAI13.TabIndex = 57;
            // 
            // label23
            // 
            this.label23.Location = new System.Drawing.Point(316, 366);
            this.label23.Name = "label23";
            this.label23.Size = new System.Drawing.Size(42, 28);
            this.label23.Text = "CH:13";
            // 
            // txtAI14
            // 
            this.txtAI14.Location = new System.Drawing.Point(382, 395);
            this.txtAI14.Name = "txtAI14";
            this.txtAI14.Size = new System.Drawing.Size(220, 23);
            this.txtAI14.TabIndex = 60;
            // 
            // label24
            // 
            this.label24.Location = new System.Drawing.Point(316, 395);
            this.label24.Name = "label24";
            this.label24.Size = new System.Drawing.Size(42, 28);
            this.label24.Text = "CH:14";
            // 
            // txtAI15
            // 
            this.txtAI15.Location = new System.Drawing.Point(382, 424);
            this.txtAI15.Name = "txtAI15";
            this.txtAI15.Size = new System.Drawing.Size(220, 23);
            this.txtAI15.TabIndex = 63;
            // 
            // label25
            // 
            this.label25.Location = new System.Drawing.Point(316, 423);
            this.label25.Name = "label25";
            this.label25.Size = new System.Drawing.Size(42, 28);
            this.label25.Text = "CH:15";
            // 
            // btnAI
            // 
            this.btnAI.Location = new System.Drawing.Point(19, 87);
            this.btnAI.Name = "btnAI";
            this.btnAI.Size = new System.Drawing.Size(445, 34);
            this.btnAI.TabIndex = 65;
            this.btnAI.Text = "Read AI";
            this.btnAI.Click += new System.EventHandler(this.btnAI_Click);
            // 
            // btnExit
            // 
            this.btnExit.Location = new System.Drawing.Point(608, 421);
            this.btnExit.Name = "btnExit";
            this.btnExit.Size = new System.Drawing.Size(109, 26);
            this.btnExit.TabIndex = 66;
            this.btnExit.Text = "Exit";
            this.btnExit.Click += new System.EventHandler(this.btnExit_Click);
            // 
            // cboSlotIndex
            // 
            this.cboSlotIndex.Location = new System.Drawing.Point(185, 27);
            this.cboSlotIndex.Name = "cboSlotIndex";
            this.cboSlotIndex.Size = new System.Drawing.Size(279, 23);
            this.cboSlotIndex.TabIndex = 67;
            // 
            // cboRange
            // 
            this.cboRange.Location = new System.Drawing.Point(185, 56);
            this.cboRange.Name = "cboRange";
            this.cboRange.Size = new System.Drawing.Size(279, 23);
            this.cboRange.TabIndex = 68;
            // 
            // txtJumper
            // 
            this.txtJumper.Location = new System.Drawing.Point(258, 172);
            this.txtJumper.Name = "txtJumper";
            this.txtJumper.ReadOnly = true;
            this.txtJumper.Size = new System.Drawing.Size(167, 23);
            this.txtJumper.TabIndex = 69;
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.irdo);
            this.panel1.Controls.Add(this.frdo);
            this.panel1.Location = new System.Drawing.Point(500, 87);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(171, 34);
            // 
            // irdo
            // 
            this.irdo.Location = new System.Drawing.Point(83, 9);
            this.irdo.Name = "irdo";
            this.irdo.Size = new System.Drawing.Size(75, 14);
            this.irdo.TabIndex = 1;
            this.irdo.TabStop = false;
            this.irdo.Text = " hex";
            // 
            // frdo
            // 
            this.frdo.Checked = true;
            this.frdo.Location = new System.Drawing.Point(13, 9);
            this.frdo.Name = "frdo";
            this.frdo.Size = new System.Drawing.Size(75, 14);
            this.frdo.TabIndex = 0;
            this.frdo.Text = " float";
            // 
            // label4
            // 
            this.label4.Location = new System.Drawing.Point(19, 134);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(100, 24);
            this.label4.Text = "Library Version";
            // 
            // txtLibVer
            // 
            this.txtLibVer.Location = new System.Drawing.Point(125, 135);
            this.txtLibVer.Name = "txtLibVer";
            this.txtLibVer.ReadOnly = true;
            this.txtLibVer.Size = new System.Drawing.Size(90, 23);
            this.txtLibVer.TabIndex = 90;
            // 
            // txtLibDate
            // 
            this.txtLibDate.Location = new System.Drawing.Point(350, 136);
            this.txtLibDate.Name = "txtLibDate";
            this.txtLibDate.ReadOnly = true;
            this.txtLibDate.Size = new System.Drawing.Size(90, 23);
            this.txtLibDate.TabIndex = 92;
            // 
            // label6
            // 
            this.label6.Location = new System.Drawing.Point(258, 135);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(100, 24);
            this.label6.Text = "Library Date";
            // 
            // txtFirmware
            // 
            this.txtFirmware.Location = new System.Drawing.Point(606, 135);
            this.txtFirmware.Name = "txtFirmware";
            this.txtFirmware.ReadOnly = true;
            this.txtFirmware.Size = new System.Drawing.Size(90, 23);
            this.txtFirmware.TabIndex = 95;
            // 
            // label2
            // 
            this.label2.Location = new System.Drawing.Point(485, 136);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(117, 24);
            this.label2.Text = "Firmware Version";
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.AutoScroll = true;
            this.ClientSize = new System.Drawing.Size(742, 466);
            this.Controls.Add(this.txtFirmware);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.txtLibDate);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.txtLibVer);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.txtJumper);
            this.Controls.Add(this.cboRange);
            this.Controls.Add(this.cboSlotIndex);
            this.Controls.Add(this.btnExit);
            this.Controls.Add(this.btnAI);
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
            this.Controls.Add(this.label5);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label1);
            this.Name = "Form1";
            this.Text = "i-8017HW Demo for DotNet Version";
            this.Load += new System.EventHandler(this.Form1_Load);
            this.panel1.ResumeLayout(false);
            this.ResumeLayout(false);
        }
    }
}

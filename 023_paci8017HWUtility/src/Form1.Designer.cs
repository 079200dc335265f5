using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Text;
using System.IO;
using pac8017HWNet;
using System.Reflection;
using System.Runtime.InteropServices;

namespace pac_i8017HW_Utility
{
    public class Form1 : Form
    {
        [DllImport("coredll.dll")]
        private static extern UInt32 GetTickCount();
        [DllImport("coredll.dll")]
        private static extern UInt32 GetModuleFileName(IntPtr hModule, StringBuilder lpFileName, int nSize);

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
            this.tabControl1 = new System.Windows.Forms.TabControl();
            this.tabPage1 = new System.Windows.Forms.TabPage();
            this.label16 = new System.Windows.Forms.Label();
            this.label15 = new System.Windows.Forms.Label();
            this.label14 = new System.Windows.Forms.Label();
            this.label10 = new System.Windows.Forms.Label();
            this.label13 = new System.Windows.Forms.Label();
            this.label12 = new System.Windows.Forms.Label();
            this.label11 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.btnSaveInfo = new System.Windows.Forms.Button();
            this.btnRefresh = new System.Windows.Forms.Button();
            this.label26 = new System.Windows.Forms.Label();
            this.lbOffset4 = new System.Windows.Forms.Label();
            this.lbGain4 = new System.Windows.Forms.Label();
            this.lbOffset3 = new System.Windows.Forms.Label();
            this.lbGain3 = new System.Windows.Forms.Label();
            this.lbOffset2 = new System.Windows.Forms.Label();
            this.lbGain2 = new System.Windows.Forms.Label();
            this.lbOffset1 = new System.Windows.Forms.Label();
            this.lbGain1 = new System.Windows.Forms.Label();
            this.label9 = new System.Windows.Forms.Label();
            this.label8 = new System.Windows.Forms.Label();
            this.label7 = new System.Windows.Forms.Label();
            this.label6 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.label23 = new System.Windows.Forms.Label();
            this.lbOffset0 = new System.Windows.Forms.Label();
            this.lbGain0 = new System.Windows.Forms.Label();
            this.lbJumper = new System.Windows.Forms.Label();
            this.label21 = new System.Windows.Forms.Label();
            this.lbFirm1 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.lbVer = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.tabPage2 = new System.Windows.Forms.TabPage();
            this.label19 = new System.Windows.Forms.Label();
            this.txtDelta15 = new System.Windows.Forms.TextBox();
            this.txtDelta14 = new System.Windows.Forms.TextBox();
            this.txtDelta13 = new System.Windows.Forms.TextBox();
            this.txtDelta12 = new System.Windows.Forms.TextBox();
            this.txtDelta11 = new System.Windows.Forms.TextBox();
            this.txtDelta10 = new System.Windows.Forms.TextBox();
            this.txtDelta9 = new System.Windows.Forms.TextBox();
            this.txtDelta8 = new System.Windows.Forms.TextBox();
            this.label18 = new System.Windows.Forms.Label();
            this.txtDelta7 = new System.Windows.Forms.TextBox();
            this.txtDelta6 = new System.Windows.Forms.TextBox();
            this.txtDelta5 = new System.Windows.Forms.TextBox();
            this.txtDelta4 = new System.Windows.Forms.TextBox();
            this.txtDelta3 = new System.Windows.Forms.TextBox();
            this.txtDelta2 = new System.Windows.Forms.TextBox();
            this.txtDelta1 = new System.Windows.Forms.TextBox();
            this.txtDelta0 = new System.Windows.Forms.TextBox();
            this.label17 = new System.Windows.Forms.Label();
            this.cboFormat = new System.Windows.Forms.ComboBox();
            this.btnSaveAI = new System.Windows.Forms.Button();
            this.txtTime = new System.Windows.Forms.TextBox();
            this.label53 = new System.Windows.Forms.Label();
            this.label50 = new System.Windows.Forms.Label();
            this.label51 = new System.Windows.Forms.Label();
            this.label52 = new System.Windows.Forms.Label();
            this.label49 = new System.Windows.Forms.Label();
            this.label48 = new System.Windows.Forms.Label();
            this.label47 = new System.Windows.Forms.Label();
            this.btnStart = new System.Windows.Forms.Button();
            this.txtMax15 = new System.Windows.Forms.TextBox();
            this.txtMax14 = new System.Windows.Forms.TextBox();
            this.txtMax13 = new System.Windows.Forms.TextBox();
            this.txtMax12 = new System.Windows.Forms.TextBox();
            this.txtMax11 = new System.Windows.Forms.TextBox();
            this.txtMax10 = new System.Windows.Forms.TextBox();
            this.txtMax9 = new System.Windows.Forms.TextBox();
            this.txtMax8 = new System.Windows.Forms.TextBox();
            this.txtMin15 = new System.Windows.Forms.TextBox();
            this.txtMin14 = new System.Windows.Forms.TextBox();
            this.txtMin13 = new System.Windows.Forms.TextBox();
            this.txtMin12 = new System.Windows.Forms.TextBox();
            this.txtMin11 = new System.Windows.Forms.TextBox();
            this.txtMin10 = new System.Windows.Forms.TextBox();
            this.txtMin9 = new System.Windows.Forms.TextBox();
            this.txtMin8 = new System.Windows.Forms.TextBox();
            this.txtMax7 = new System.Windows.Forms.TextBox();
            this.txtMax6 = new System.Windows.Forms.TextBox();
            this.txtMax5 = new System.Windows.Forms.TextBox();
            this.txtMax4 = new System.Windows.Forms.TextBox();
            this.txtMax3 = new System.Windows.Forms.TextBox();
            this.txtMax2 = new System.Windows.Forms.TextBox();
            this.txtMax1 = new System.Windows.Forms.TextBox();
            this.txtMax0 = new System.Windows.Forms.TextBox();
            this.txtMin7 = new System.Windows.Forms.TextBox();
            this.txtMin6 = new System.Windows.Forms.TextBox();
            this.txtMin5 = new System.Windows.Forms.TextBox();
            this.txtMin4 = new System.Windows.Forms.TextBox();
            this.txtMin3 = new System.Windows.Forms.TextBox();
            this.txtMin2 = new System.Windows.Forms.TextBox();
            this.txtMin1 = new System.Windows.Forms.TextBox();
            this.txtMin0 = new System.Windows.Forms.TextBox();
            this.txtAI15 = new System.Windows.Forms.TextBox();
            this.txtAI14 = new System.Windows.Forms.TextBox();
            this.txtAI13 = new System.Windows.Forms.TextBox();
            this.txtAI12 = new System.Windows.Forms.TextBox();
            this.txtAI11 = new System.Windows.Forms.TextBox();
            this.txtAI10 = new System.Windows.Forms.TextBox();
            this.txtAI9 = new System.Windows.Forms.TextBox();
            this.txtAI8 = new System.Windows.Forms.TextBox();
            this.label31 = new System.Windows.Forms.Label();
            this.label32 = new System.Windows.Forms.Label();
            this.label33 = new System.Windows.Forms.Label();
            this.label34 = new System.Windows.Forms.Label();
            this.label35 = new System.Windows.Forms.Label();
            this.label36 = new System.Windows.Forms.Label();
            this.label37 = new System.Windows.Forms.Label();
            this.label38 = new System.Windows.Forms.Label();
            this.txtAI7 = new System.Windows.Forms.TextBox();
            this.txtAI6 = new System.Windows.Forms.TextBox();
            this.txtAI5 = new System.Windows.Forms.TextBox();
            this.txtAI4 = new System.Windows.Forms.TextBox();
            this.txtAI3 = new System.Windows.Forms.TextBox();
            this.txtAI2 = new System.Windows.Forms.TextBox();
            this.txtAI1 = new System.Windows.Forms.TextBox();
            this.txtAI0 = new System.Windows.Forms.TextBox();
            this.label39 = new System.Windows.Forms.Label();
            this.label40 = new System.Windows.Forms.Label();
            this.label41 = new System.Windows.Forms.Label();
            this.label42 = new System.Windows.Forms.Label();
            this.label43 = new System.Windows.Forms.Label();
            this.label44 = new System.Windows.Forms.Label();
            this.label45 = new System.Windows.Forms.Label();
            this.label46 = new System.Windows.Forms.Label();
            this.txtCnt = new System.Windows.Forms.TextBox();
            this.label30 = new System.Windows.Forms.Label();
            this.label29 = new System.Windows.Forms.Label();
            this.cboType0 = new System.Windows.Forms.ComboBox();
            this.label1 = new System.Windows.Forms.Label();
            this.cboSlot = new System.Windows.Forms.ComboBox();
            this.tabControl1.SuspendLayout();
            this.tabPage1.SuspendLayout();
            this.tabPage2.SuspendLayout();
            this.SuspendLayout();
            // 
            // tabControl1
            // 
            this.tabControl1.Controls.Add(this.tabPage1);
            this.tabControl1.Controls.Add(this.tabPage2);
            this.tabControl1.Location = new System.Drawing.Point(3, 32);
            this.tabControl1.Name = "tabControl1";
            this.tabControl1.SelectedIndex = 0;
            this.tabControl1.Size = new System.Drawing.Size(582, 311);
            this.tabControl1.TabIndex = 1;
            // 
            // tabPage1
            // 
            this.tabPage1.Controls.Add(this.label16);
            this.tabPage1.Controls.Add(this.label15);
            this.tabPage1.Controls.Add(this.label14);
            this.tabPage1.Controls.Add(this.label10);
            this.tabPage1.Controls.Add(this.label13);
            this.tabPage1.Controls.Add(this.label12);
            this.tabPage1.Controls.Add(this.label11);
            this.tabPage1.Controls.Add(this.label3);
            this.tabPage1.Controls.Add(this.btnSaveInfo);
            this.tabPage1.Controls.Add(this.btnRefresh);
            this.tabPage1.Controls.Add(this.label26);
            this.tabPage1.Controls.Add(this.lbOffset4);
            this.tabPage1.Controls.Add(this.lbGain4);
            this.tabPage1.Controls.Add(this.lbOffset3);
            this.tabPage1.Controls.Add(this.lbGain3);
            this.tabPage1.Controls.Add(this.lbOffset2);
            this.tabPage1.Controls.Add(this.lbGain2);
            this.tabPage1.Controls.Add(this.lbOffset1);
            this.tabPage1.Controls.Add(this.lbGain1);
            this.tabPage1.Controls.Add(this.label9);
            this.tabPage1.Controls.Add(this.label8);
            this.tabPage1.Controls.Add(this.label7);
            this.tabPage1.Controls.Add(this.label6);
            this.tabPage1.Controls.Add(this.label5);
            this.tabPage1.Controls.Add(this.label23);
            this.tabPage1.Controls.Add(this.lbOffset0);
            this.tabPage1.Controls.Add(this.lbGain0);
            this.tabPage1.Controls.Add(this.lbJumper);
            this.tabPage1.Controls.Add(this.label21);
            this.tabPage1.Controls.Add(this.lbFirm1);
            this.tabPage1.Controls.Add(this.label4);
            this.tabPage1.Controls.Add(this.lbVer);
            this.tabPage1.Controls.Add(this.label2);
            this.tabPage1.Location = new System.Drawing.Point(4, 25);
            this.tabPage1.Name = "tabPage1";
            this.tabPage1.Size = new System.Drawing.Size(574, 282);
            this.tabPage1.Text = "Basic Information";
            // 
            // label16
            // 
            this.label16.Location = new System.Drawing.Point(201, 167);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(42, 18);
            this.label16.Text = "Offset";
            // 
            // label15
            // 
            this.label15.Location = new System.Drawing.Point(201, 148);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(42, 18);
            this.label15.Text = "Offset";
            // 
            // label14
            // 
            this.label14.Location = new System.Drawing.Point(201, 126);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(42, 18);
            this.label14.Text = "Offset";
            // 
            // label10
            // 
            this.label10.Location = new System.Drawing.Point(201, 108);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(42, 18);
            this.label10.Text = "Offset";
            // 
            // label13
            // 
            this.label13.Location = new System.Drawing.Point(83, 87);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(33, 18);
            this.label13.Text = "Gain";
            // 
            // label12
            // 
            this.label12.Location = new System.Drawing.Point(83, 108);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(33, 18);
            this.label12.Text = "Gain";
            // 
            // label11
            // 
            this.label11.Location = new System.Drawing.Point(83, 128);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(33, 18);
            this.label11.Text = "Gain";
            // 
            // label3
            // 
            this.label3.Location = new System.Drawing.Point(83, 148);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(33, 18);
            this.label3.Text = "Gain";
            // 
            // btnSaveInfo
            // 
            this.btnSaveInfo.Location = new System.Drawing.Point(188, 33);
            this.btnSaveInfo.Name = "btnSaveInfo";
            this.btnSaveInfo.Size = new System.Drawing.Size(99, 24);
            this.btnSaveInfo.TabIndex = 346;
            this.btnSaveInfo.Text = "Save";
            this.btnSaveInfo.Click += new System.EventHandler(this.btnSaveInfo_Click);
            // 
            // btnRefresh
            // 
            this.btnRefresh.Location = new System.Drawing.Point(188, 3);
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.Size = new System.Drawing.Size(99, 24);
            this.btnRefresh.TabIndex = 345;
            this.btnRefresh.Text = "Refresh";
            this.btnRefresh.Click += new System.EventHandler(this.btnRefresh_Click);
            // 
            // label26
            // 
            this.label26.Location = new System.Drawing.Point(83, 169);
            this.label26.Name = "label26";
            this.label26.Size = new System.Drawing.Size(33, 18);
            this.label26.Text = "Gain";
            // 
            // lbOffset4
            // 
            this.lbOffset4.BackColor = System.Drawing.Color.White;
            this.lbOffset4.Location = new System.Drawing.Point(249, 167);
            this.lbOffset4.Name = "lbOffset4";
            this.lbOffset4.Size = new System.Drawing.Size(55, 17);
            this.lbOffset4.Text = "0";
            // 
            // lbGain4
            // 
            this.lbGain4.BackColor = System.Drawing.Color.White;
            this.lbGain4.Location = new System.Drawing.Point(122, 168);
            this.lbGain4.Name = "lbGain4";
            this.lbGain4.Size = new System.Drawing.Size(73, 17);
            this.lbGain4.Text = "0";
            // 
            // lbOffset3
            // 
            this.lbOffset3.BackColor = System.Drawing.Color.White;
            this.lbOffset3.Location = new System.Drawing.Point(249, 147);
            this.lbOffset3.Name = "lbOffset3";
            this.lbOffset3.Size = new System.Drawing.Size(55, 17);
            this.lbOffset3.Text = "0";
            // 
            // lbGain3
            // 
            this.lbGain3.BackColor = System.Drawing.Color.White;
            this.lbGain3.Location = new System.Drawing.Point(122, 148);
            this.lbGain3.Name = "lbGain3";
            this.lbGain3.Size = new System.Drawing.Size(73, 17);
            this.lbGain3.Text = "0";
            // 
            // lbOffset2
            // 
            this.lbOffset2.BackColor = System.Drawing.Color.White;
            this.lbOffset2.Location = new System.Drawing.Point(249, 127);
            this.lbOffset2.Name = "lbOffset2";
            this.lbOffset2.Size = new System.Drawing.Size(55, 17);
            this.lbOffset2.Text = "0";
            // 
            // lbGain2
            // 
            this.lbGain2.BackColor = System.Drawing.Color.White;
            this.lbGain2.Location = new System.Drawing.Point(122, 128);
            this.lbGain2.Name = "lbGain2";
            this.lbGain2.Size = new System.Drawing.Size(73, 17);
            this.lbGain2.Text = "0";
            // 
            // lbOffset1
            // 
            this.lbOffset1.BackColor = System.Drawing.Color.White;
            this.lbOffset1.Location = new System.Drawing.Point(249, 107);
            this.lbOffset1.Name = "lbOffset1";
            this.lbOffset1.Size = new System.Drawing.Size(55, 17);
            this.lbOffset1.Text = "0";
            // 
            // lbGain1
            // 
            this.lbGain1.BackColor = System.Drawing.Color.White;
            this.lbGain1.Location = new System.Drawing.Point(122, 108);
            this.lbGain1.Name = "lbGain1";
            this.lbGain1.Size = new System.Drawing.Size(73, 17);
            this.lbGain1.Text = "0";
            // 
            // label9
            // 
            this.label9.Location = new System.Drawing.Point(18, 168);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(70, 20);
            this.label9.Text = "+/- 20mA ";
            // 
            // label8
            // 
            this.label8.Location = new System.Drawing.Point(18, 148);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(70, 20);
            this.label8.Text = "+/- 1.25V ";
            // 
            // label7
            // 
            this.label7.Location = new System.Drawing.Point(18, 128);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(59, 20);
            this.label7.Text = "+/- 2.5V ";
            // 
            // label6
            // 
            this.label6.Location = new System.Drawing.Point(18, 108);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(59, 20);
            this.label6.Text = "+/- 5V ";
            // 
            // label5
            // 
            this.label5.Location = new System.Drawing.Point(18, 85);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(59, 20);
            this.label5.Text = "+/- 10V ";
            // 
            // label23
            // 
            this.label23.Location = new System.Drawing.Point(201, 88);
            this.label23.Name = "label23";
            this.label23.Size = new System.Drawing.Size(42, 18);
            this.label23.Text = "Offset";
            // 
            // lbOffset0
            // 
            this.lbOffset0.BackColor = System.Drawing.Color.White;
            this.lbOffset0.Location = new System.Drawing.Point(249, 87);
            this.lbOffset0.Name = "lbOffset0";
            this.lbOffset0.Size = new System.Drawing.Size(55, 17);
            this.lbOffset0.Text = "0";
            // 
            // lbGain0
            // 
            this.lbGain0.BackColor = System.Drawing.Color.White;
            this.lbGain0.Location = new System.Drawing.Point(122, 88);
            this.lbGain0.Name = "lbGain0";
            this.lbGain0.Size = new System.Drawing.Size(73, 17);
            this.lbGain0.Text = "0";
            // 
            // lbJumper
            // 
            this.lbJumper.BackColor = System.Drawing.Color.White;
            this.lbJumper.Location = new System.Drawing.Point(173, 63);
            this.lbJumper.Name = "lbJumper";
            this.lbJumper.Size = new System.Drawing.Size(130, 18);
            // 
            // label21
            // 
            this.label21.Location = new System.Drawing.Point(11, 63);
            this.label21.Name = "label21";
            this.label21.Size = new System.Drawing.Size(162, 20);
            this.label21.Text = "Single-Ended/ Differential";
            // 
            // lbFirm1
            // 
            this.lbFirm1.BackColor = System.Drawing.Color.White;
            this.lbFirm1.Location = new System.Drawing.Point(93, 23);
            this.lbFirm1.Name = "lbFirm1";
            this.lbFirm1.Size = new System.Drawing.Size(51, 18);
            // 
            // label4
            // 
            this.label4.Location = new System.Drawing.Point(11, 23);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(76, 20);
            this.label4.Text = "Firmware";
            // 
            // lbVer
            // 
            this.lbVer.BackColor = System.Drawing.Color.White;
            this.lbVer.Location = new System.Drawing.Point(105, 3);
            this.lbVer.Name = "lbVer";
            this.lbVer.Size = new System.Drawing.Size(77, 18);
            // 
            // label2
            // 
            this.label2.Location = new System.Drawing.Point(11, 3);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(96, 20);
            this.label2.Text = "Library Version";
            // 
            // tabPage2
            // 
            this.tabPage2.Controls.Add(this.label19);
            this.tabPage2.Controls.Add(this.txtDelta15);
            this.tabPage2.Controls.Add(this.txtDelta14);
            this.tabPage2.Controls.Add(this.txtDelta13);
            this.tabPage2.Controls.Add(this.txtDelta12);
            this.tabPage2.Controls.Add(this.txtDelta11);
            this.tabPage2.Controls.Add(this.txtDelta10);
            this.tabPage2.Controls.Add(this.txtDelta9);
            this.tabPage2.Controls.Add(this.txtDelta8);
            this.tabPage2.Controls.Add(this.label18);
            this.tabPage2.Controls.Add(this.txtDelta7);
            this.tabPage2.Controls.Add(this.txtDelta6);
            this.tabPage2.Controls.Add(this.txtDelta5);
            this.tabPage2.Controls.Add(this.txtDelta4);
            this.tabPage2.Controls.Add(this.txtDelta3);
            this.tabPage2.Controls.Add(this.txtDelta2);
            this.tabPage2.Controls.Add(this.txtDelta1);
            this.tabPage2.Controls.Add(this.txtDelta0);
            this.tabPage2.Controls.Add(this.label17);
            this.tabPage2.Controls.Add(this.cboFormat);
            this.tabPage2.Controls.Add(this.btnSaveAI);
            this.tabPage2.Controls.Add(this.txtTime);
            this.tabPage2.Controls.Add(this.label53);
            this.tabPage2.Controls.Add(this.label50);
            this.tabPage2.Controls.Add(this.label51);
            this.tabPage2.Controls.Add(this.label52);
            this.tabPage2.Controls.Add(this.label49);
            this.tabPage2.Controls.Add(this.label48);
            this.tabPage2.Controls.Add(this.label47);
            this.tabPage2.Controls.Add(this.btnStart);
            this.tabPage2.Controls.Add(this.txtMax15);
            this.tabPage2.Controls.Add(this.txtMax14);
            this.tabPage2.Controls.Add(this.txtMax13);
            this.tabPage2.Controls.Add(this.txtMax12);
            this.tabPage2.Controls.Add(this.txtMax11);
            this.tabPage2.Controls.Add(this.txtMax10);
            this.tabPage2.Controls.Add(this.txtMax9);
            this.tabPage2.Controls.Add(this.txtMax8);
            this.tabPage2.Controls.Add(this.txtMin15);
            this.tabPage2.Controls.Add(this.txtMin14);
            this.tabPage2.Controls.Add(this.txtMin13);
            this.tabPage2.Controls.Add(this.txtMin12);
            this.tabPage2.Controls.Add(this.txtMin11);
            this.tabPage2.Controls.Add(this.txtMin10);
            this.tabPage2.Controls.Add(this.txtMin9);
            this.tabPage2.Controls.Add(this.txtMin8);
            this.tabPage2.Controls.Add(this.txtMax7);
            this.tabPage2.Controls.Add(this.txtMax6);
            this.tabPage2.Controls.Add(this.txtMax5);
            this.tabPage2.Controls.Add(this.txtMax4);
            this.tabPage2.Controls.Add(this.txtMax3);
            this.tabPage2.Controls.Add(this.txtMax2);
            this.tabPage2.Controls.Add(this.txtMax1);
            this.tabPage2.Controls.Add(this.txtMax0);
            this.tabPage2.Controls.Add(this.txtMin7);
            this.tabPage2.Controls.Add(this.txtMin6);
            this.tabPage2.Controls.Add(this.txtMin5);
            this.tabPage2.Controls.Add(this.txtMin4);
            this.tabPage2.Controls.Add(this.txtMin3);
            this.tabPage2.Controls.Add(this.txtMin2);
            this.tabPage2.Controls.Add(this.txtMin1);
            this.tabPage2.Controls.Add(this.txtMin0);
            this.tabPage2.Controls.Add(this.txtAI15);
            this.tabPage2.Controls.Add(this.txtAI14);
            this.tabPage2.Controls.Add(this.txtAI13);
            this.tabPage2.Controls.Add(this.txtAI12);
            this.tabPage2.Controls.Add(this.txtAI11);
            this.tabPage2.Controls.Add(this.txtAI10);
            this.tabPage2.Controls.Add(this.txtAI9);
            this.tabPage2.Controls.Add(this.txtAI8);
            this.tabPage2.Controls.Add(this.label31);
            this.tabPage2.Controls.Add(this.label32);
            this.tabPage2.Controls.Add(this.label33);
            this.tabPage2.Controls.Add(this.label34);
            this.tabPage2.Controls.Add(this.label35);
            this.tabPage2.Controls.Add(this.label36);
            this.tabPage2.Controls.Add(this.label37);
            this.tabPage2.Controls.Add(this.label38);
            this.tabPage2.Controls.Add(this.txtAI7);
            this.tabPage2.Controls.Add(this.txtAI6);
            this.tabPage2.Controls.Add(this.txtAI5);
            this.tabPage2.Controls.Add(this.txtAI4);
            this.tabPage2.Controls.Add(this.txtAI3);
            this.tabPage2.Controls.Add(this.txtAI2);
            this.tabPage2.Controls.Add(this.txtAI1);
            this.tabPage2.Controls.Add(this.txtAI0);
            this.tabPage2.Controls.Add(this.label39);
            this.tabPage2.Controls.Add(this.label40);
            this.tabPage2.Controls.Add(this.label41);
            this.tabPage2.Controls.Add(this.label42);
            this.tabPage2.Controls.Add(this.label43);
            this.tabPage2.Controls.Add(this.label44);
            this.tabPage2.Controls.Add(this.label45);
            this.tabPage2.Controls.Add(this.label46);
            this.tabPage2.Controls.Add(this.txtCnt);
            this.tabPage2.Controls.Add(this.label30);
            this.tabPage2.Controls.Add(this.label29);
            this.tabPage2.Controls.Add(this.cboType0);
            this.tabPage2.Location = new System.Drawing.Point(4, 25);
            this.tabPage2.Name = "tabPage2";
            this.tabPage2.Size = new System.Drawing.Size(574, 282);
            this.tabPage2.Text = "AI Test";
            // 
            // label19
            // 
            this.label19.Location = new System.Drawing.Point(517, 31);
            this.label19.Name = "label19";
            this.label19.Size = new System.Drawing.Size(41, 19);
            this.label19.Text = "Delta";
            // 
            // txtDelta15
            // 
            this.txtDelta15.Location = new System.Drawing.Point(508, 227);
            this.txtDelta15.Name = "txtDelta15";
            this.txtDelta15.Size = new System.Drawing.Size(60, 23);
            this.txtDelta15.TabIndex = 464;
            // 
            // txtDelta14
            // 
            this.txtDelta14.Location = new System.Drawing.Point(508, 202);
            this.txtDelta14.Name = "txtDelta14";
            this.txtDelta14.Size = new System.Drawing.Size(60, 23);
            this.txtDelta14.TabIndex = 463;
            // 
            // txtDelta13
            // 
            this.txtDelta13.Location = new System.Drawing.Point(508, 177);
            this.txtDelta13.Name = "txtDelta13";
            this.txtDelta13.Size = new System.Drawing.Size(60, 23);
            this.txtDelta13.TabIndex = 462;
            // 
            // txtDelta12
            // 
            this.txtDelta12.Location = new System.Drawing.Point(508, 152);
            this.txtDelta12.Name = "txtDelta12";
            this.txtDelta12.Size = new System.Drawing.Size(60, 23);
            this.txtDelta12.TabIndex = 461;
            // 
            // txtDelta11
            // 
            this.txtDelta11.Location = new System.Drawing.Point(508, 127);
            this.txtDelta11.Name = "txtDelta11";
            this.txtDelta11.Size = new System.Drawing.Size(60, 23);
            this.txtDelta11.TabIndex = 460;
            // 
            // txtDelta10
            // 
            this.txtDelta10.Location = new System.Drawing.Point(508, 102);
            this.txtDelta10.Name = "txtDelta10";
            this.txtDelta10.Size = new System.Drawing.Size(60, 23);
            this.txtDelta10.TabIndex = 459;
            // 
            // txtDelta9
            // 
            this.txtDelta9.Location = new System.Drawing.Point(508, 77);
            this.txtDelta9.Name = "txtDelta9";
            this.txtDelta9.Size = new System.Drawing.Size(60, 23);
            this.txtDelta9.TabIndex = 458;
            // 
            // txtDelta8
            // 
            this.txtDelta8.Location = new System.Drawing.Point(508, 52);
            this.txtDelta8.Name = "txtDelta8";
            this.txtDelta8.Size = new System.Drawing.Size(60, 23);
            this.txtDelta8.TabIndex = 457;
            // 
            // label18
            // 
            this.label18.Location = new System.Drawing.Point(223, 31);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(41, 19);
            this.label18.Text = "Delta";
            // 
            // txtDelta7
            // 
            this.txtDelta7.Location = new System.Drawing.Point(214, 227);
            this.txtDelta7.Name = "txtDelta7";
            this.txtDelta7.Size = new System.Drawing.Size(60, 23);
            this.txtDelta7.TabIndex = 454;
            // 
            // txtDelta6
            // 
            this.txtDelta6.Location = new System.Drawing.Point(214, 202);
            this.txtDelta6.Name = "txtDelta6";
            this.txtDelta6.Size = new System.Drawing.Size(60, 23);
            this.txtDelta6.TabIndex = 453;
            // 
            // txtDelta5
            // 
            this.txtDelta5.Location = new System.Drawing.Point(214, 177);
            this.txtDelta5.Name = "txtDelta5";
            this.txtDelta5.Size = new System.Drawing.Size(60, 23);
            this.txtDelta5.TabIndex = 452;
            // 
            // txtDelta4
            // 
            this.txtDelta4.Location = new System.Drawing.Point(214, 152);
            this.txtDelta4.Name = "txtDelta4";
            this.txtDelta4.Size = new System.Drawing.Size(60, 23);
            this.txtDelta4.TabIndex = 451;
            // 
            // txtDelta3
            // 
            this.txtDelta3.Location = new System.Drawing.Point(214, 127);
            this.txtDelta3.Name = "txtDelta3";
            this.txtDelta3.Size = new System.Drawing.Size(60, 23);
            this.txtDelta3.TabIndex = 450;
            // 
            // txtDelta2
            // 
            this.txtDelta2.Location = new System.Drawing.Point(214, 102);
            this.txtDelta2.Name = "txtDelta2";
            this.txtDelta2.Size = new System.Drawing.Size(60, 23);
            this.txtDelta2.TabIndex = 449;
            // 
            // txtDelta1
            // 
            this.txtDelta1.Location = new System.Drawing.Point(214, 77);
            this.txtDelta1.Name = "txtDelta1";
            this.txtDelta1.Size = new System.Drawing.Size(60, 23);
            this.txtDelta1.TabIndex = 448;
            // 
            // txtDelta0
            // 
            this.txtDelta0.Location = new System.Drawing.Point(214, 52);
            this.txtDelta0.Name = "txtDelta0";
            this.txtDelta0.Size = new System.Drawing.Size(60, 23);
            this.txtDelta0.TabIndex = 447;
            // 
            // label17
            // 
            this.label17.Location = new System.Drawing.Point(292, 7);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(52, 19);
            this.label17.Text = "Format";
            // 
            // cboFormat
            // 
            this.cboFormat.Items.Add("Hex");
            this.cboFormat.Items.Add("Float");
            this.cboFormat.Location = new System.Drawing.Point(350, 3);
            this.cboFormat.Name = "cboFormat";
            this.cboFormat.Size = new System.Drawing.Size(88, 23);
            this.cboFormat.TabIndex = 420;
            // 
            // btnSaveAI
            // 
            this.btnSaveAI.Location = new System.Drawing.Point(350, 252);
            this.btnSaveAI.Name = "btnSaveAI";
            this.btnSaveAI.Size = new System.Drawing.Size(102, 26);
            this.btnSaveAI.TabIndex = 418;
            this.btnSaveAI.Text = "Save";
            this.btnSaveAI.Click += new System.EventHandler(this.btnSaveAI_Click);
            // 
            // txtTime
            // 
            this.txtTime.Location = new System.Drawing.Point(246, 253);
            this.txtTime.Name = "txtTime";
            this.txtTime.Size = new System.Drawing.Size(98, 23);
            this.txtTime.TabIndex = 416;
            // 
            // label53
            // 
            this.label53.Location = new System.Drawing.Point(168, 255);
            this.label53.Name = "label53";
            this.label53.Size = new System.Drawing.Size(72, 21);
            this.label53.Text = "Time Ticks";
            // 
            // label50
            // 
            this.label50.Location = new System.Drawing.Point(441, 33);
            this.label50.Name = "label50";
            this.label50.Size = new System.Drawing.Size(66, 19);
            this.label50.Text = "Max Data";
            // 
            // label51
            // 
            this.label51.Location = new System.Drawing.Point(376, 32);
            this.label51.Name = "label51";
            this.label51.Size = new System.Drawing.Size(66, 19);
            this.label51.Text = "Min Data";
            // 
            // label52
            // 
            this.label52.Location = new System.Drawing.Point(310, 32);
            this.label52.Name = "label52";
            this.label52.Size = new System.Drawing.Size(66, 19);
            this.label52.Text = "First Data";
            // 
            // label49
            // 
            this.label49.Location = new System.Drawing.Point(153, 31);
            this.label49.Name = "label49";
            this.label49.Size = new System.Drawing.Size(64, 19);
            this.label49.Text = "Max Data";
            // 
            // label48
            // 
            this.label48.Location = new System.Drawing.Point(92, 31);
            this.label48.Name = "label48";
            this.label48.Size = new System.Drawing.Size(64, 19);
            this.label48.Text = "Min Data";
            // 
            // label47
            // 
            this.label47.Location = new System.Drawing.Point(31, 31);
            this.label47.Name = "label47";
            this.label47.Size = new System.Drawing.Size(64, 19);
            this.label47.Text = "First Data";
            // 
            // btnStart
            // 
            this.btnStart.Location = new System.Drawing.Point(10, 253);
            this.btnStart.Name = "btnStart";
            this.btnStart.Size = new System.Drawing.Size(94, 26);
            this.btnStart.TabIndex = 402;
            this.btnStart.Text = "Start";
            this.btnStart.Click += new System.EventHandler(this.btnStart_Click);
            // 
            // txtMax15
            // 
            this.txtMax15.Location = new System.Drawing.Point(443, 227);
            this.txtMax15.Name = "txtMax15";
            this.txtMax15.Size = new System.Drawing.Size(64, 23);
            this.txtMax15.TabIndex = 401;
            // 
            // txtMax14
            // 
            this.txtMax14.Location = new System.Drawing.Point(443, 202);
            this.txtMax14.Name = "txtMax14";
            this.txtMax14.Size = new System.Drawing.Size(64, 23);
            this.txtMax14.TabIndex = 400;
            // 
            // txtMax13
            // 
            this.txtMax13.Location = new System.Drawing.Point(443, 177);
            this.txtMax13.Name = "txtMax13";
            this.txtMax13.Size = new System.Drawing.Size(64, 23);
            this.txtMax13.TabIndex = 399;
            // 
            // txtMax12
            // 
            this.txtMax12.Location = new System.Drawing.Point(443, 152);
            this.txtMax12.Name = "txtMax12";
            this.txtMax12.Size = new System.Drawing.Size(64, 23);
            this.txtMax12.TabIndex = 398;
            // 
            // txtMax11
            // 
            this.txtMax11.Location = new System.Drawing.Point(443, 127);
            this.txtMax11.Name = "txtMax11";
            this.txtMax11.Size = new System.Drawing.Size(64, 23);
            this.txtMax11.TabIndex = 397;
            // 
            // txtMax10
            // 
            this.txtMax10.Location = new System.Drawing.Point(443, 102);
            this.txtMax10.Name = "txtMax10";
            this.txtMax10.Size = new System.Drawing.Size(64, 23);
            this.txtMax10.TabIndex = 396;
            // 
            // txtMax9
            // 
            this.txtMax9.Location = new System.Drawing.Point(443, 77);
            this.txtMax9.Name = "txtMax9";
            this.txtMax9.Size = new System.Drawing.Size(64, 23);
            this.txtMax9.TabIndex = 395;
            // 
            // txtMax8
            // 
            this.txtMax8.Location = new System.Drawing.Point(443, 52);
            this.txtMax8.Name = "txtMax8";
            this.txtMax8.Size = new System.Drawing.Size(64, 23);
            this.txtMax8.TabIndex = 394;
            // 
            // txtMin15
            // 
            this.txtMin15.Location = new System.Drawing.Point(378, 227);
            this.txtMin15.Name = "txtMin15";
            this.txtMin15.Size = new System.Drawing.Size(64, 23);
            this.txtMin15.TabIndex = 393;
            // 
            // txtMin14
            // 
            this.txtMin14.Location = new System.Drawing.Point(378, 202);
            this.txtMin14.Name = "txtMin14";
            this.txtMin14.Size = new System.Drawing.Size(64, 23);
            this.txtMin14.TabIndex = 392;
            // 
            // txtMin13
            // 
            this.txtMin13.Location = new System.Drawing.Point(378, 177);
            this.txtMin13.Name = "txtMin13";
            this.txtMin13.Size = new System.Drawing.Size(64, 23);
            this.txtMin13.TabIndex = 391;
            // 
            // txtMin12
            // 
            this.txtMin12.Location = new System.Drawing.Point(378, 152);
            this.txtMin12.Name = "txtMin12";
            this.txtMin12.Size = new System.Drawing.Size(64, 23);
            this.txtMin12.TabIndex = 390;
            // 
            // txtMin11
            // 
            this.txtMin11.Location = new System.Drawing.Point(378, 127);
            this.txtMin11.Name = "txtMin11";
            this.txtMin11.Size = new System.Drawing.Size(64, 23);
            this.txtMin11.TabIndex = 389;
            // 
            // txtMin10
            // 
            this.txtMin10.Location = new System.Drawing.Point(378, 102);
            this.txtMin10.Name = "txtMin10";
            this.txtMin10.Size = new System.Drawing.Size(64, 23);
            this.txtMin10.TabIndex = 388;
            // 
            // txtMin9
            // 
            this.txtMin9.Location = new System.Drawing.Point(378, 77);
            this.txtMin9.Name = "txtMin9";
            this.txtMin9.Size = new System.Drawing.Size(64, 23);
            this.txtMin9.TabIndex = 387;
            // 
            // txtMin8
            // 
            this.txtMin8.Location = new System.Drawing.Point(378, 52);
            this.txtMin8.Name = "txtMin8";
            this.txtMin8.Size = new System.Drawing.Size(64, 23);
            this.txtMin8.TabIndex = 386;
            // 
            // txtMax7
            // 
            this.txtMax7.Location = new System.Drawing.Point(153, 227);
            this.txtMax7.Name = "txtMax7";
            this.txtMax7.Size = new System.Drawing.Size(60, 23);
            this.txtMax7.TabIndex = 385;
            // 
            // txtMax6
            // 
            this.txtMax6.Location = new System.Drawing.Point(153, 202);
            this.txtMax6.Name = "txtMax6";
            this.txtMax6.Size = new System.Drawing.Size(60, 23);
            this.txtMax6.TabIndex = 384;
            // 
            // txtMax5
            // 
            this.txtMax5.Location = new System.Drawing.Point(153, 177);
            this.txtMax5.Name = "txtMax5";
            this.txtMax5.Size = new System.Drawing.Size(60, 23);
            this.txtMax5.TabIndex = 383;
            // 
            // txtMax4
            // 
            this.txtMax4.Location = new System.Drawing.Point(153, 152);
            this.txtMax4.Name = "txtMax4";
            this.txtMax4.Size = new System.Drawing.Size(60, 23);
            this.txtMax4.TabIndex = 382;
            // 
            // txtMax3
            // 
            this.txtMax3.Location = new System.Drawing.Point(153, 127);
            this.txtMax3.Name = "txtMax3";
            this.txtMax3.Size = new System.Drawing.Size(60, 23);
            this.txtMax3.TabIndex = 381;
            // 
            // txtMax2
            // 
            this.txtMax2.Location = new System.Drawing.Point(153, 102);
            this.txtMax2.Name = "txtMax2";
            this.txtMax2.Size = new System.Drawing.Size(60, 23);
            this.txtMax2.TabIndex = 380;
            // 
            // txtMax1
            // 
            this.txtMax1.Location = new System.Drawing.Point(153, 77);
            this.txtMax1.Name = "txtMax1";
            this.txtMax1.Size = new System.Drawing.Size(60, 23);
            this.txtMax1.TabIndex = 379;
            // 
            // txtMax0
            // 
            this.txtMax0.Location = new System.Drawing.Point(153, 52);
            this.txtMax0.Name = "txtMax0";
            this.txtMax0.Size = new System.Drawing.Size(60, 23);
            this.txtMax0.TabIndex = 378;
            // 
            // txtMin7
            // 
            this.txtMin7.Location = new System.Drawing.Point(92, 227);
            this.txtMin7.Name = "txtMin7";
            this.txtMin7.Size = new System.Drawing.Size(60, 23);
            this.txtMin7.TabIndex = 377;
            // 
            // txtMin6
            // 
            this.txtMin6.Location = new System.Drawing.Point(92, 202);
            this.txtMin6.Name = "txtMin6";
            this.txtMin6.Size = new System.Drawing.Size(60, 23);
            this.txtMin6.TabIndex = 376;
            // 
            // txtMin5
            // 
            this.txtMin5.Location = new System.Drawing.Point(92, 177);
            this.txtMin5.Name = "txtMin5";
            this.txtMin5.Size = new System.Drawing.Size(60, 23);
            this.txtMin5.TabIndex = 375;
            // 
            // txtMin4
            // 
            this.txtMin4.Location = new System.Drawing.Point(92, 152);
            this.txtMin4.Name = "txtMin4";
            this.txtMin4.Size = new System.Drawing.Size(60, 23);
            this.txtMin4.TabIndex = 374;
            // 
            // txtMin3
            // 
            this.txtMin3.Location = new System.Drawing.Point(92, 127);
            this.txtMin3.Name = "txtMin3";
            this.txtMin3.Size = new System.Drawing.Size(60, 23);
            this.txtMin3.TabIndex = 373;
            // 
            // txtMin2
            // 
            this.txtMin2.Location = new System.Drawing.Point(92, 102);
            this.txtMin2.Name = "txtMin2";
            this.txtMin2.Size = new System.Drawing.Size(60, 23);
            this.txtMin2.TabIndex = 372;
            // 
            // txtMin1
            // 
            this.txtMin1.Location = new System.Drawing.Point(92, 77);
            this.txtMin1.Name = "txtMin1";
            this.txtMin1.Size = new System.Drawing.Size(60, 23);
            this.txtMin1.TabIndex = 371;
            // 
            // txtMin0
            // 
            this.txtMin0.Location = new System.Drawing.Point(92, 52);
            this.txtMin0.Name = "txtMin0";
            this.txtMin0.Size = new System.Drawing.Size(60, 23);
            this.txtMin0.TabIndex = 370;
            // 
            // txtAI15
            // 
            this.txtAI15.Location = new System.Drawing.Point(313, 227);
            this.txtAI15.Name = "txtAI15";
            this.txtAI15.Size = new System.Drawing.Size(64, 23);
            this.txtAI15.TabIndex = 353;
            // 
            // txtAI14
            // 
            this.txtAI14.Location = new System.Drawing.Point(313, 202);
            this.txtAI14.Name = "txtAI14";
            this.txtAI14.Size = new System.Drawing.Size(64, 23);
            this.txtAI14.TabIndex = 352;
            // 
            // txtAI13
            // 
            this.txtAI13.Location = new System.Drawing.Point(313, 177);
            this.txtAI13.Name = "txtAI13";
            this.txtAI13.Size = new System.Drawing.Size(64, 23);
            this.txtAI13.TabIndex = 351;
            // 
            // txtAI12
            // 
            this.txtAI12.Location = new System.Drawing.Point(313, 152);
            this.txtAI12.Name = "txtAI12";
            this.txtAI12.Size = new System.Drawing.Size(64, 23);
            this.txtAI12.TabIndex = 350;
            // 
            // txtAI11
            // 
            this.txtAI11.Location = new System.Drawing.Point(313, 127);
            this.txtAI11.Name = "txtAI11";
            this.txtAI11.Size = new System.Drawing.Size(64, 23);
            this.txtAI11.TabIndex = 349;
            // 
            // txtAI10
            // 
            this.txtAI10.Location = new System.Drawing.Point(313, 102);
            this.txtAI10.Name = "txtAI10";
            this.txtAI10.Size = new System.Drawing.Size(64, 23);
            this.txtAI10.TabIndex = 348;
            // 
            // txtAI9
            // 
            this.txtAI9.Location = new System.Drawing.Point(313, 77);
            this.txtAI9.Name = "txtAI9";
            this.txtAI9.Size = new System.Drawing.Size(64, 23);
            this.txtAI9.TabIndex = 347;
            // 
            // txtAI8
            // 
            this.txtAI8.Location = new System.Drawing.Point(313, 52);
            this.txtAI8.Name = "txtAI8";
            this.txtAI8.Size = new System.Drawing.Size(64, 23);
            this.txtAI8.TabIndex = 346;
            // 
            // label31
            // 
            this.label31.Location = new System.Drawing.Point(282, 227);
            this.label31.Name = "label31";
            this.label31.Size = new System.Drawing.Size(28, 23);
            this.label31.Text = "C15";
            // 
            // label32
            // 
            this.label32.Location = new System.Drawing.Point(282, 77);
            this.label32.Name = "label32";
            this.label32.Size = new System.Drawing.Size(28, 23);
            this.label32.Text = "C9";
            // 
            // label33
            // 
            this.label33.Location = new System.Drawing.Point(282, 102);
            this.label33.Name = "label33";
            this.label33.Size = new System.Drawing.Size(28, 23);
            this.label33.Text = "C10";
            // 
            // label34
            // 
            this.label34.Location = new System.Drawing.Point(282, 127);
            this.label34.Name = "label34";
            this.label34.Size = new System.Drawing.Size(28, 23);
            this.label34.Text = "C11";
            // 
            // label35
            // 
            this.label35.Location = new System.Drawing.Point(282, 152);
            this.label35.Name = "label35";
            this.label35.Size = new System.Drawing.Size(28, 23);
            this.label35.Text = "C12";
            // 
            // label36
            // 
            this.label36.Location = new System.Drawing.Point(282, 177);
            this.label36.Name = "label36";
            this.label36.Size = new System.Drawing.Size(28, 23);
            this.label36.Text = "C13";
            // 
            // label37
            // 
            this.label37.Location = new System.Drawing.Point(282, 204);
            this.label37.Name = "label37";
            this.label37.Size = new System.Drawing.Size(28, 23);
            this.label37.Text = "C14";
            // 
            // label38
            // 
            this.label38.Location = new System.Drawing.Point(282, 52);
            this.label38.Name = "label38";
            this.label38.Size = new System.Drawing.Size(28, 23);
            this.label38.Text = "C8";
            // 
            // txtAI7
            // 
            this.txtAI7.Location = new System.Drawing.Point(31, 227);
            this.txtAI7.Name = "txtAI7";
            this.txtAI7.Size = new System.Drawing.Size(60, 23);
            this.txtAI7.TabIndex = 345;
            // 
            // txtAI6
            // 
            this.txtAI6.Location = new System.Drawing.Point(31, 202);
            this.txtAI6.Name = "txtAI6";
            this.txtAI6.Size = new System.Drawing.Size(60, 23);
            this.txtAI6.TabIndex = 344;
            // 
            // txtAI5
            // 
            this.txtAI5.Location = new System.Drawing.Point(31, 177);
            this.txtAI5.Name = "txtAI5";
            this.txtAI5.Size = new System.Drawing.Size(60, 23);
            this.txtAI5.TabIndex = 343;
            // 
            // txtAI4
            // 
            this.txtAI4.Location = new System.Drawing.Point(31, 152);
            this.txtAI4.Name = "txtAI4";
            this.txtAI4.Size = new System.Drawing.Size(60, 23);
            this.txtAI4.TabIndex = 342;
            // 
            // txtAI3
            // 
            this.txtAI3.Location = new System.Drawing.Point(31, 127);
            this.txtAI3.Name = "txtAI3";
            this.txtAI3.Size = new System.Drawing.Size(60, 23);
            this.txtAI3.TabIndex = 341;
            // 
            // txtAI2
            // 
            this.txtAI2.Location = new System.Drawing.Point(31, 102);
            this.txtAI2.Name = "txtAI2";
            this.txtAI2.Size = new System.Drawing.Size(60, 23);
            this.txtAI2.TabIndex = 340;
            // 
            // txtAI1
            // 
            this.txtAI1.Location = new System.Drawing.Point(31, 77);
            this.txtAI1.Name = "txtAI1";
            this.txtAI1.Size = new System.Drawing.Size(60, 23);
            this.txtAI1.TabIndex = 339;
            // 
            // txtAI0
            // 
            this.txtAI0.Location = new System.Drawing.Point(31, 52);
            this.txtAI0.Name = "txtAI0";
            this.txtAI0.Size = new System.Drawing.Size(60, 23);
            this.txtAI0.TabIndex = 338;
            // 
            // label39
            // 
            this.label39.Location = new System.Drawing.Point(10, 228);
            this.label39.Name = "label39";
            this.label39.Size = new System.Drawing.Size(22, 23);
            this.label39.Text = "C7";
            // 
            // label40
            // 
            this.label40.Location = new System.Drawing.Point(10, 78);
            this.label40.Name = "label40";
            this.label40.Size = new System.Drawing.Size(22, 23);
            this.label40.Text = "C1";
            // 
            // label41
            // 
            this.label41.Location = new System.Drawing.Point(10, 103);
            this.label41.Name = "label41";
            this.label41.Size = new System.Drawing.Size(22, 23);
            this.label41.Text = "C2";
            // 
            // label42
            // 
            this.label42.Location = new System.Drawing.Point(10, 128);
            this.label42.Name = "label42";
            this.label42.Size = new System.Drawing.Size(22, 23);
            this.label42.Text = "C3";
            // 
            // label43
            // 
            this.label43.Location = new System.Drawing.Point(10, 153);
            this.label43.Name = "label43";
            this.label43.Size = new System.Drawing.Size(22, 23);
            this.label43.Text = "C4";
            // 
            // label44
            // 
            this.label44.Location = new System.Drawing.Point(10, 178);
            this.label44.Name = "label44";
            this.label44.Size = new System.Drawing.Size(22, 23);
            this.label44.Text = "C5";
            // 
            // label45
            // 
            this.label45.Location = new System.Drawing.Point(10, 205);
            this.label45.Name = "label45";
            this.label45.Size = new System.Drawing.Size(22, 23);
            this.label45.Text = "C6";
            // 
            // label46
            // 
            this.label46.Location = new System.Drawing.Point(10, 53);
            this.label46.Name = "label46";
            this.label46.Size = new System.Drawing.Size(21, 23);
            this.label46.Text = "C0";
            // 
            // txtCnt
            // 
            this.txtCnt.Location = new System.Drawing.Point(192, 3);
            this.txtCnt.Name = "txtCnt";
            this.txtCnt.Size = new System.Drawing.Size(98, 23);
            this.txtCnt.TabIndex = 309;
            this.txtCnt.Text = "1000";
            // 
            // label30
            // 
            this.label30.Location = new System.Drawing.Point(135, 5);
            this.label30.Name = "label30";
            this.label30.Size = new System.Drawing.Size(51, 21);
            this.label30.Text = "Count";
            // 
            // label29
            // 
            this.label29.Location = new System.Drawing.Point(0, 7);
            this.label29.Name = "label29";
            this.label29.Size = new System.Drawing.Size(32, 19);
            this.label29.Text = "Gain";
            // 
            // cboType0
            // 
            this.cboType0.Items.Add("+/- 10.0 V");
            this.cboType0.Items.Add("+/-  5.0 V");
            this.cboType0.Items.Add("+/-  2.5 V");
            this.cboType0.Items.Add("+/-  1.25 V");
            this.cboType0.Items.Add("+/- 20.0 mA");
            this.cboType0.Location = new System.Drawing.Point(31, 3);
            this.cboType0.Name = "cboType0";
            this.cboType0.Size = new System.Drawing.Size(98, 23);
            this.cboType0.TabIndex = 306;
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(7, 8);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(137, 18);
            this.label1.Text = "I-8017HW Slot Index";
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
            this.cboSlot.Location = new System.Drawing.Point(177, 3);
            this.cboSlot.Name = "cboSlot";
            this.cboSlot.Size = new System.Drawing.Size(94, 23);
            this.cboSlot.TabIndex = 306;
            this.cboSlot.SelectedIndexChanged += new System.EventHandler(this.cboSlot_SelectedIndexChanged);
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.AutoScroll = true;
            this.ClientSize = new System.Drawing.Size(638, 353);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.cboSlot);
            this.Controls.Add(this.tabControl1);
            this.Name = "Form1";
            this.Text = "Form1";
            this.Load += new System.EventHandler(this.Form1_Load);
            this.tabControl1.ResumeLayout(false);
            this.tabPage1.ResumeLayout(false);
            this.tabPage2.ResumeLayout(false);
            this.ResumeLayout(false);

        }
        #endregion

        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.TabControl tabControl1;
        private System.Windows.Forms.TabPage tabPage1;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Button btnSaveInfo;
        private System.Windows.Forms.Button btnRefresh;
        private System.Windows.Forms.Label label26;
        private System.Windows.Forms.Label lbOffset4;
        private System.Windows.Forms.Label lbGain4;
        private System.Windows.Forms.Label lbOffset3;
        private System.Windows.Forms.Label lbGain3;
        private System.Windows.Forms.Label lbOffset2;
        private System.Windows.Forms.Label lbGain2;
        private System.Windows.Forms.Label lbOffset1;
        private System.Windows.Forms.Label lbGain1;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label23;
        private System.Windows.Forms.Label lbOffset0;
        private System.Windows.Forms.Label lbGain0;
        private System.Windows.Forms.Label lbJumper;
        private System.Windows.Forms.Label label21;
        private System.Windows.Forms.Label lbFirm1;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label lbVer;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TabPage tabPage2;
        private System.Windows.Forms.Label label19;
        private System.Windows.Forms.TextBox txtDelta15;
        private System.Windows.Forms.TextBox txtDelta14;
        private System.Windows.Forms.TextBox txtDelta13;
        private System.Windows.Forms.TextBox txtDelta12;
        private System.Windows.Forms.TextBox txtDelta11;
        private System.Windows.Forms.TextBox txtDelta10;
        private System.Windows.Forms.TextBox txtDelta9;
        private System.Windows.Forms.TextBox txtDelta8;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.TextBox txtDelta7;
        private System.Windows.Forms.TextBox txtDelta6;
        private System.Windows.Forms.TextBox txtDelta5;
        private System.Windows.Forms.TextBox txtDelta4;
        private System.Windows.Forms.TextBox txtDelta3;
        private System.Windows.Forms.TextBox txtDelta2;
        private System.Windows.Forms.TextBox txtDelta1;
        private System.Windows.Forms.TextBox txtDelta0;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.ComboBox cboFormat;
        private System.Windows.Forms.Button btnSaveAI;
        private System.Windows.Forms.TextBox txtTime;
        private System.Windows.Forms.Label label53;
        private System.Windows.Forms.Label label50;
        private System.Windows.Forms.Label label51;
        private System.Windows.Forms.Label label52;
        private System.Windows.Forms.Label label49;
        private System.Windows.Forms.Label label48;
        private System.Windows.Forms.Label label47;
        private System.Windows.Forms.Button btnStart;
        private System.Windows.Forms.TextBox txtMax15;
        private System.Windows.Forms.TextBox txtMax14;
        private System.Windows.Forms.TextBox txtMax13;
        private System.Windows.Forms.TextBox txtMax12;
        private System.Windows.Forms.TextBox txtMax11;
        private System.Windows.Forms.TextBox txtMax10;
        private System.Windows.Forms.TextBox txtMax9;
        private System.Windows.Forms.TextBox txtMax8;
        private System.Windows.Forms.TextBox txtMin15;
        private System.Windows.Forms.TextBox txtMin14;
        private System.Windows.Forms.TextBox txtMin13;
        private System.Windows.Forms.TextBox txtMin12;
        private System.Windows.Forms.TextBox txtMin11;
        private System.Windows.Forms.TextBox txtMin10;
        private System.Windows.Forms.TextBox txtMin9;
        private System.Windows.Forms.TextBox txtMin8;
        private System.Windows.Forms.TextBox txtMax7;
        private System.Windows.Forms.TextBox txtMax6;
        private System.Windows.Forms.TextBox txtMax5;
        private System.Windows.Forms.TextBox txtMax4;
        private System.Windows.Forms.TextBox txtMax3;
        private System.Windows.Forms.TextBox txtMax2;
        private System.Windows.Forms.TextBox txtMax1;
        private System.Windows.Forms.TextBox txtMax0;
        private System.Windows.Forms.TextBox txtMin7;
        private System.Windows.Forms.TextBox txtMin6;
        private System.Windows.Forms.TextBox txtMin5;
        private System.Windows.Forms.TextBox txtMin4;
        private System.Windows.Forms.TextBox txtMin3;
        private System.Windows.Forms.TextBox txtMin2;
        private System.Windows.Forms.TextBox txtMin1;
        private System.Windows.Forms.TextBox txtMin0;
        private System.Windows.Forms.TextBox txtAI15;
        private System.Windows.Forms.TextBox txtAI14;
        private System.Windows.Forms.TextBox txtAI13;
        private System.Windows.Forms.TextBox txtAI12;
        private System.Windows.Forms.TextBox txtAI11;
        private System.Windows.Forms.TextBox txtAI10;
        private System.Windows.Forms.TextBox txtAI9;
        private System.Windows.Forms.TextBox txtAI8;
        private System.Windows.Forms.Label label31;
        private System.Windows.Forms.Label label32;
        private System.Windows.Forms.Label label33;
        private System.Windows.Forms.Label label34;
        private System.Windows.Forms.Label label35;
        private System.Windows.Forms.Label label36;
        private System.Windows.Forms.Label label37;
        private System.Windows.Forms.Label label38;
        private System.Windows.Forms.TextBox txtAI7;
        private System.Windows.Forms.TextBox txtAI6;
        private System.Windows.Forms.TextBox txtAI5;
        private System.Windows.Forms.TextBox txtAI4;
        private System.Windows.Forms.TextBox txtAI3;
        private System.Windows.Forms.TextBox txtAI2;
        private System.Windows.Forms.TextBox txtAI1;
        private System.Windows.Forms.TextBox txtAI0;
        private System.Windows.Forms.Label label39;
        private System.Windows.Forms.Label label40;
        private System.Windows.Forms.Label label41;
        private System.Windows.Forms.Label label42;
        private System.Windows.Forms.Label label43;
        private System.Windows.Forms.Label label44;
        private System.Windows.Forms.Label label45;
        private System.Windows.Forms.Label label46;
        private System.Windows.Forms.TextBox txtCnt;
        private System.Windows.Forms.Label label30;
        private System.Windows.Forms.Label label29;
        private System.Windows.Forms.ComboBox cboType0;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.ComboBox cboSlot;

        public static string GetAppPath()
        {
            string dppath = System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase;
            return (Path.GetDirectoryName(new Uri(dppath).LocalPath));
        }
        static short slotIndex = 0;
        static short jumper = 0;
        static short maxCh = 8;
        short[] chArr = new short[16];
        short[] gainArr = new short[16];
        string[] SingleEndedStr = new string[2];
        UInt32 cnt = 1000;
        UInt32 T1, T2;
        Int16[] hArr;
        float[] fArr;
        int fmt;

        public Form1()
        {
            InitializeComponent();
            SingleEndedStr[0] = "Differential";
            SingleEndedStr[1] = "Single Ended";
        }

        private void Form1_Load(object sender, EventArgs e)
        {

        }

        private void cboSlot_SelectedIndexChanged(object sender, EventArgs e)
        {
            int rc = -1;
            Int16 firmware = 0;
            Int16 libVersion;
            UInt16 gain = 0;
            Int16 offset = 0;
            rc = pac8017HW.Init(cboSlot.SelectedIndex);
            if (rc == 0)
            {
                slotIndex = (Int16)cboSlot.SelectedIndex;
                libVersion = pac8017HW.LibVersion();
                lbVer.Text = libVersion.ToString("X");
                gain = 0;
                offset = 0;
                pac8017HW.FirmwareVersion(slotIndex, ref firmware);
                lbFirm1.Text = firmware.ToString();
                gain = 0;
                offset = 0;
                pac8017HW.SingleEndJumper(slotIndex, ref jumper);
                lbJumper.Text = SingleEndedStr[jumper];
                if (jumper == 0)
                {
                    maxCh = 8;
                }
                else 
                {
                    maxCh = 16;
                }
                gain = 0;
                offset = 0;
                pac8017HW.GainOffset_Info(slotIndex, 0, ref gain, ref offset);
                lbGain0.Text = gain.ToString();
                lbOffset0.Text = offset.ToString();
                gain = 0;
                offset = 0;
                pac8017HW.GainOffset_Info(slotIndex, 1, ref gain, ref offset);
                lbGain1.Text = gain.ToString();
                lbOffset1.Text = offset.ToString();
                gain = 0;
                offset = 0;
                pac8017HW.GainOffset_Info(slotIndex, 2, ref gain, ref offset);
                lbGain2.Text = gain.ToString();
                lbOffset2.Text = offset.ToString();
                gain = 0;
                offset = 0;
                pac8017HW.GainOffset_Info(slotIndex, 3, ref gain, ref offset);
                lbGain3.Text = gain.ToString();
                lbOffset3.Text = offset.ToString();
                gain = 0;
                offset = 0;
                pac8017HW.GainOffset_Info(slotIndex, 4, ref gain, ref offset);
                lbGain4.Text = gain.ToString();
                lbOffset4.Text = offset.ToString();
            }//if open ok
            else 
            {
              System.Windows.Forms.MessageBox.Show("I-801HW is not at slot "+cboSlot.SelectedIndex.ToString());
            }
        }

        private void btnSaveInfo_Click(object sender, EventArgs e)
        {
            string filePath = GetAppPath() + "\\Slot" + slotIndex.ToString() + "_8017HW_Info.txt";
            string writeText = string.Empty;
            StreamWriter sw = new StreamWriter(filePath, false, Encoding.Default);
            sw.WriteLine("Library Version ={0}", lbVer.Text);
            sw.WriteLine("Firmware Version ={0}", lbFirm1.Text);
            sw.WriteLine("Single-Ended//Differential Jumper ={0}", lbJumper.Text);
            sw.WriteLine("+//-10V Gain={0}, Offset={1}", lbGain0.Text, lbOffset0.Text);
            sw.WriteLine("+//-5V Gain={0}, Offset={1}", lbGain1.Text, lbOffset1.Text);
            sw.WriteLine("+//-2.5V Gain={0}, Offset={1}", lbGain2.Text, lbOffset2.Text);
            sw.WriteLine("+//-1.25V Gain={0}, Offset={1}", lbGain3.Text, lbOffset3.Text);
            sw.WriteLine("+//-20mA Gain={0}, Offset={1}", lbGain4.Text, lbOffset4.Text);
            sw.Flush();
            sw.Close();

        }

        private void btnRefresh_Click(object sender, EventArgs e)
        {
            Int16 firmware = 0;
            Int16 libVersion;
            Int16 i;
            Label[] lbgain = new Label[5] { lbGain0, lbGain1,lbGain2,lbGain3,lbGain4 };
            Label[] lboffset = new Label[5] { lbOffset0,lbOffset1,lbOffset2,lbOffset3,lbOffset4};
            UInt16 gain = 0;
            Int16 offset = 0;
            if (pac8017HW.Init(cboSlot.SelectedIndex) != 0)
            {
              System.Windows.Forms.MessageBox.Show("I-801HW is not at slot "+cboSlot.SelectedIndex.ToString());
              return;
            }
            slotIndex = (Int16)cboSlot.SelectedIndex;
            libVersion = pac8017HW.LibVersion();
            lbVer.Text = libVersion.ToString("X");
            gain = 0;
            offset = 0;
            pac8017HW.FirmwareVersion(slotIndex, ref firmware);
            lbFirm1.Text = firmware.ToString();
            gain = 0;
            offset = 0;
            pac8017HW.SingleEndJumper(slotIndex, ref jumper);
            lbJumper.Text = SingleEndedStr[jumper];
            maxCh = (short)(jumper == 0 ? 8 : 16);
            for (i = 0; i < 5; i++)
            {
            gain = 0;
            offset = 0;
            pac8017HW.GainOffset_Info(slotIndex, i, ref gain, ref offset);
            lbgain[i].Text = gain.ToString();
            lboffset[i].Text = offset.ToString();
            }
 
        }

        private void btnSaveAI_Click(object sender, EventArgs e)
        {
            UInt32 i;
            TextBox[] txtAIArr = new TextBox[16] {txtAI0,txtAI1,txtAI2,txtAI3,txtAI4,txtAI5,txtAI6,txtAI7,
            txtAI8,txtAI9,txtAI10,txtAI11,txtAI12,txtAI13,txtAI14,txtAI15};
            TextBox[] txtMaxArr = new TextBox[16] {txtMax0,txtMax1,txtMax2,txtMax3,txtMax4,txtMax5,txtMax6,txtMax7,
            txtMax8,txtMax9,txtMax10,txtMax11,txtMax12,txtMax13,txtMax14,txtMax15};
            TextBox[] txtMinArr = new TextBox[16] {txtMin0,txtMin1,txtMin2,txtMin3,txtMin4,txtMin5,txtMin6,txtMin7,
            txtMin8,txtMin9,txtMin10,txtMin11,txtMin12,txtMin13,txtMin14,txtMin15};
            TextBox[] txtDeltaArr = new TextBox[16] {txtDelta0, txtDelta1, txtDelta2, txtDelta3, txtDelta4, txtDelta5, txtDelta6, txtDelta7,
            txtDelta8, txtDelta9, txtDelta10, txtDelta11, txtDelta12, txtDelta13, txtDelta14, txtDelta15};

            if (hArr == null && fArr == null)
            {
                System.Windows.Forms.MessageBox.Show("No AI data: press Start first");
                return;
            }
            string filePath = GetAppPath() + "\\SampleData.csv";
            string writeText = string.Empty;
            string nowTimeString = string.Format("{0:00}_{1:00}_{2:00}_{3:00}_{4:00}",
                    DateTime.Now.Month,
                    DateTime.Now.Day,
                    DateTime.Now.Hour,
                    DateTime.Now.Minute,
                    DateTime.Now.Second);
            if (fmt == 0)
            {
                filePath = GetAppPath() + "\\SampleData_Hex_" + nowTimeString + ".csv";
            }
            else
            {
                filePath = GetAppPath() + "\\SampleData_Float_" + nowTimeString + ".csv";
            }
            StreamWriter sw = new StreamWriter(filePath, false, Encoding.Default);
            sw.WriteLine("Data," + cnt.ToString() + ",Time," + txtTime.Text + "ms");
            sw.WriteLine("CH,Data0,Max,Min,Delta");
            for (Int16 j =0; j<maxCh; j++)
             {
                if (fmt == 0)
                {
                 sw.WriteLine("{0},{1},{2},{3},{4}",
                              j,
                              txtAIArr[j].Text,
                              txtMaxArr[j].Text,
                              txtMinArr[j].Text,
                              txtDeltaArr[j].Text);
                }
               else 
                {
                 sw.WriteLine("{0},{1},{2},{3},{4}",
                              j,
                              txtAIArr[j].Text,
                              txtMaxArr[j].Text,
                              txtMinArr[j].Text,
                              txtDeltaArr[j].Text);
                }
             } 
            UInt32 Loop = (UInt32)(cnt / maxCh);
            cnt = (UInt32)(Loop * maxCh);
            if (jumper == 0)
            {
                sw.WriteLine("AI List,CH:0,CH:1,CH:2,CH:3,CH:4,CH:5,CH:6,CH:7");
                for (i = 0; i < cnt; i += (UInt32)maxCh)
                {
                    if (fmt == 0)
                    {
                        sw.WriteLine("{0},{1:X4},{2:X4},{3:X4},{4:X4},{5:X4},{6:X4},{7:X4},{8:X4}",
                                     i, hArr[i], hArr[i + 1], hArr[i + 2], hArr[i + 3],
                                     hArr[i + 4], hArr[i + 5], hArr[i + 6], hArr[i + 7]);
                    }
                    else
                    {
                        sw.WriteLine("{0},{1:00.0000},{2:00.0000},{3:00.0000},{4:00.0000},{5:00.0000},{6:00.0000},{7:00.0000},{8:00.0000}",
                  i, fArr[i], fArr[i + 1], fArr[i + 2], fArr[i + 3],
                  fArr[i + 4], fArr[i + 5], fArr[i + 6], fArr[i + 7]);
                    }
                }

            }
            else
            {
                sw.WriteLine("AI List,CH:0,CH:1,CH:2,CH:3,CH:4,CH:5,CH:6,CH:7,CH:8,CH:9,CH:10,CH:11,CH:12,CH:13,CH:14,CH:15");
                for (i = 0; i < cnt; i += (UInt32)maxCh)
                {
                    if (fmt == 0)
                    {
                    sw.WriteLine("{0},{1:X4},{2:X4},{3:X4},{4:X4},{5:X4},{6:X4},{7:X4},{8:X4},{9:X4},{10:X4},{11:X4},{12:X4},{13:X4},{14:X4},{15:X4},{16:X4}",
                    i, hArr[i], hArr[i + 1], hArr[i + 2], hArr[i + 3],
                    hArr[i + 4], hArr[i + 5], hArr[i + 6], hArr[i + 7],
                    hArr[i + 8], hArr[i + 9],hArr[i + 10], hArr[i + 11],
                    hArr[i + 12], hArr[i + 13], hArr[i + 14], hArr[i + 15]);
                    }
                    else
                    {
                        sw.WriteLine("{0},{1:00.0000},{2:00.0000},{3:00.0000},{4:00.0000},{5:00.0000},{6:00.0000},{7:00.0000},{8:00.0000},{9:00.0000},{10:00.0000},{11:00.0000},{12:00.0000},{13:00.0000},{14:00.0000},{15:00.0000},{16:00.0000}",
                        i, fArr[i], fArr[i + 1], fArr[i + 2], fArr[i + 3],
                        fArr[i + 4], fArr[i + 5], fArr[i + 6], fArr[i + 7],
                        fArr[i + 8], fArr[i + 9], fArr[i + 10], fArr[i + 11],
                        fArr[i + 12], fArr[i + 13], fArr[i + 14], fArr[i + 15]);
                    }
                }
            }


            sw.Flush();
            sw.Close();
        }

        private void btnStart_Click(object sender, EventArgs e)
        {
            TextBox[] txtAIArr = new TextBox[16] {txtAI0,txtAI1,txtAI2,txtAI3,txtAI4,txtAI5,txtAI6,txtAI7,
            txtAI8,txtAI9,txtAI10,txtAI11,txtAI12,txtAI13,txtAI14,txtAI15};
            TextBox[] txtMaxArr = new TextBox[16] {txtMax0,txtMax1,txtMax2,txtMax3,txtMax4,txtMax5,txtMax6,txtMax7,
            txtMax8,txtMax9,txtMax10,txtMax11,txtMax12,txtMax13,txtMax14,txtMax15};
            TextBox[] txtMinArr = new TextBox[16] {txtMin0,txtMin1,txtMin2,txtMin3,txtMin4,txtMin5,txtMin6,txtMin7,
            txtMin8,txtMin9,txtMin10,txtMin11,txtMin12,txtMin13,txtMin14,txtMin15};
            TextBox[] txtDeltaArr = new TextBox[16] {txtDelta0, txtDelta1, txtDelta2, txtDelta3, txtDelta4, txtDelta5, txtDelta6, txtDelta7,
            txtDelta8, txtDelta9, txtDelta10, txtDelta11, txtDelta12, txtDelta13, txtDelta14, txtDelta15};
            Int32 j;
            float floatData = (float)0.0;
            Int16 hexData = 0;



            Int16 gain;
            UInt32 count;
            if (!UInt32.TryParse(txtCnt.Text, out count) || count < maxCh || cboFormat.SelectedIndex < 0 || cboType0.SelectedIndex < 0)
            {
                System.Windows.Forms.MessageBox.Show("Choose the range and the format, and a count of at least " + maxCh.ToString());
                return;
            }
            txtTime.Text = "0";
            cnt = count;
            fmt = cboFormat.SelectedIndex;
            gain = (Int16)cboType0.SelectedIndex;
            if (fmt == 0)
            {
                hArr = new Int16[cnt];
                T1 = Form1.GetTickCount();
                for (j = 0; j < cnt; j++)
                {
                    pac8017HW.ReadAIHex(slotIndex, j % maxCh, gain, ref hexData);
                    hArr[j] = hexData;
                }
                T2 = Form1.GetTickCount() - T1;
            }
            else
            {

                fArr = new float[cnt];
                T1 = Form1.GetTickCount();

                for (j = 0; j < cnt; j++)
                {
                    pac8017HW.ReadAI(slotIndex, j % maxCh, gain, ref floatData);
                    fArr[j] = floatData;

                }
                T2 = Form1.GetTickCount() - T1;

            }
           
            

           
            Int16[] max0Arr = new Int16[maxCh];
            Int16[] min0Arr = new Int16[maxCh];
            float[] maxArr = new float[maxCh];
            float[] minArr = new float[maxCh];
            for (j = 0; j < cnt; j++)
            {
                if (fmt == 0)
                {
                    if (j < maxCh)
                    {
                        max0Arr[j % maxCh] = hArr[j];
                        min0Arr[j % maxCh] = hArr[j];

                    }
                     else
                     {
                         if (hArr[j] > max0Arr[j % maxCh])
                         {
                             max0Arr[j % maxCh] = hArr[j];
                         }
                         if (hArr[j] < min0Arr[j % maxCh])
                         {
                             min0Arr[j % maxCh] = hArr[j];
                         }

                     }
                }
               else 
     
                {
                 if (j < maxCh)
                    {
                        maxArr[j % maxCh] = fArr[j];
                        minArr[j % maxCh] = fArr[j];

                    }
                     else
                     {
                         if (fArr[j] > maxArr[j % maxCh])
                         {
                             maxArr[j % maxCh] = fArr[j];
                         }
                         if (fArr[j] < minArr[j % maxCh])
                         {
                             minArr[j % maxCh] = fArr[j];
                         }

                     }
                }

            }//for j

            for (short i = 0; i < maxCh; i++)
            {
                if (fmt == 0)
                {
                    txtAIArr[i].Text = hArr[i].ToString("X");
                    txtMaxArr[i].Text = max0Arr[i].ToString("X");
                    txtMinArr[i].Text = min0Arr[i].ToString("X");
                    txtDeltaArr[i].Text = (System.Convert.ToInt16(txtMaxArr[i].Text, 16)
                        - System.Convert.ToInt16(txtMinArr[i].Text, 16)).ToString();
                }
                else
                {
                    txtAIArr[i].Text = fArr[i].ToString("00.0000");
                    txtMaxArr[i].Text = maxArr[i].ToString("00.0000");
                    txtMinArr[i].Text = minArr[i].ToString("00.0000");
                    txtDeltaArr[i].Text = (System.Convert.ToSingle(txtMaxArr[i].Text) - System.Convert.ToSingle(txtMinArr[i].Text)).ToString("00.0000");
                }
            }
            txtTime.Text = T2.ToString();






        }
    }
}

/*
 * Lets the user pick a slot, port and group, then writes one analog output channel at a time
 * through pac8172W. The selection handlers copy combo indexes into static fields. The slot is
 * stored only after Init accepts it. Each Write AO button reads its own channel's type and value
 * and passes them, with those fields, to WriteAOFloat. Choosing a module rebuilds the port list,
 * which resets the port to 0.
 */
#region Using directives

using System;
using System.Collections.Generic;
using System.Windows.Forms;

#endregion


namespace pac_i8172AO
{
	public class Form1 : System.Windows.Forms.Form
	{
		private System.Windows.Forms.Button btnExit;
		private System.Windows.Forms.Label label69;
		private System.Windows.Forms.ComboBox cboGroup;
		private System.Windows.Forms.ComboBox cboPort;
		private System.Windows.Forms.ComboBox cboSlot;
		private System.Windows.Forms.Label label3;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.TextBox txtAO3;
		private System.Windows.Forms.TextBox txtAO2;
		private System.Windows.Forms.TextBox txtAO1;
		private System.Windows.Forms.TextBox txtAO0;
		private System.Windows.Forms.ComboBox cboType3;
		private System.Windows.Forms.ComboBox cboType2;
		private System.Windows.Forms.ComboBox cboType1;
		private System.Windows.Forms.ComboBox cboType0;
		private System.Windows.Forms.Label label11;
		private System.Windows.Forms.Label label10;
		private System.Windows.Forms.Label label9;
		private System.Windows.Forms.Label label5;
		private System.Windows.Forms.Button btnAO0;
		private System.Windows.Forms.Button btnAO1;
		private System.Windows.Forms.Button btnAO2;
		private System.Windows.Forms.Button btnAO3;
		private System.Windows.Forms.ComboBox cboModule;
		private System.Windows.Forms.Label label2;

		private System.ComponentModel.IContainer components = null;
			
		/// <summary>
		/// Static selection state read by Write_AO. slotIndex keeps its old value when Init rejects
		/// a slot, and stays 0 until a slot is accepted.
		/// </summary>
		static int slotIndex = 0;
		static int port=0;
		static int group = 0;
		/// <summary>
		/// Passed unchanged to every WriteAOFloat call; no control changes it.
		/// </summary>
		static short bitMode = 12;
                      

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }


        /// <summary>
        /// Creates the controls and wires their events; all four type combos list the same six
        /// entries in the same order, and each value box starts at "5".
        /// </summary>
        private void InitializeComponent()
        {
            this.btnExit = new System.Windows.Forms.Button();
            this.label69 = new System.Windows.Forms.Label();
            this.cboGroup = new System.Windows.Forms.ComboBox();
            this.cboPort = new System.Windows.Forms.ComboBox();
            this.cboSlot = new System.Windows.Forms.ComboBox();
            this.label3 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.txtAO3 = new System.Windows.Forms.TextBox();
            this.txtAO2 = new System.Windows.Forms.TextBox();
            this.txtAO1 = new System.Windows.Forms.TextBox();
            this.txtAO0 = new System.Windows.Forms.TextBox();
            this.cboType3 = new System.Windows.Forms.ComboBox();
            this.cboType2 = new System.Windows.Forms.ComboBox();
            this.cboType1 = new System.Windows.Forms.ComboBox();
            this.cboType0 = new System.Windows.Forms.ComboBox();
            this.label11 = new System.Windows.Forms.Label();
            this.label10 = new System.Windows.Forms.Label();
            this.label9 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.btnAO0 = new System.Windows.Forms.Button();
            this.btnAO1 = new System.Windows.Forms.Button();
            this.btnAO2 = new System.Windows.Forms.Button();
            this.btnAO3 = new System.Windows.Forms.Button();
            this.cboModule = new System.Windows.Forms.ComboBox();
            this.label2 = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // btnExit
            // 
            this.btnExit.Location = new System.Drawing.Point(262, 13);
            this.btnExit.Name = "btnExit";
            this.btnExit.Size = new System.Drawing.Size(91, 81);
            this.btnExit.TabIndex = 270;
            this.btnExit.Text = "Exit";
            this.btnExit.Click += new System.EventHandler(this.btnExit_Click);
            // 
            // label69
            // 
            this.label69.Location = new System.Drawing.Point(3, 100);
            this.label69.Name = "label69";
            this.label69.Size = new System.Drawing.Size(123, 24);
            this.label69.Text = "FR-2024 AO Group";
            // 
            // cboGroup
            // 
            this.cboGroup.Items.AddRange(new object[] {
                "Group 0",
                "Group 1",
                "Group 2",
                "Group 3",
                "Group 4",
                "Group 5",
                "Group 6",
                "Group 7"});
            this.cboGroup.Location = new System.Drawing.Point(128, 100);
            this.cboGroup.Name = "cboGroup";
            this.cboGroup.Size = new System.Drawing.Size(98, 23);
            this.cboGroup.TabIndex = 269;
            this.cboGroup.SelectedIndexChanged += new System.EventHandler(this.cboGroup_SelectedIndexChanged);
            // 
            // cboPort
            // 
            this.cboPort.Items.AddRange(new object[] {
                "Port 0",
                "Port 1"});
            this.cboPort.Location = new System.Drawing.Point(128, 69);
            this.cboPort.Name = "cboPort";
            this.cboPort.Size = new System.Drawing.Size(94, 23);
            this.cboPort.TabIndex = 268;
            this.cboPort.SelectedIndexChanged += new System.EventHandler(this.cboPort_SelectedIndexChanged);
            // 
            // cboSlot
            // 
            this.cboSlot.Items.AddRange(new object[] {
                "Slot 0",
                "Slot 1",
                "Slot 2",
                "Slot 3",
                "Slot 4",
                "Slot 5",
                "Slot 6",
                "Slot 7"});
            this.cboSlot.Location = new System.Drawing.Point(128, 11);
            this.cboSlot.Name = "cboSlot";
            this.cboSlot.Size = new System.Drawing.Size(94, 23);
            this.cboSlot.TabIndex = 267;
            this.cboSlot.SelectedIndexChanged += new System.EventHandler(this.cboSlot_SelectedIndexChanged);
            // 
            // label3
            // 
            this.label3.Location = new System.Drawing.Point(11, 70);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(58, 22);
            this.label3.Text = "Port";
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(11, 13);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(72, 21);
            this.label1.Text = "Slot Index";
            // 
            // txtAO3
            // 
            this.txtAO3.Location = new System.Drawing.Point(150, 229);
            this.txtAO3.Name = "txtAO3";
            this.txtAO3.Size = new System.Drawing.Size(88, 23);
            this.txtAO3.TabIndex = 285;
            this.txtAO3.Text = "5";
            // 
            // txtAO2
            // 
            this.txtAO2.Location = new System.Drawing.Point(150, 200);
            this.txtAO2.Name = "txtAO2";
            this.txtAO2.Size = new System.Drawing.Size(88, 23);
            this.txtAO2.TabIndex = 284;
            this.txtAO2.Text = "5";
            // 
            // txtAO1
            // 
            this.txtAO1.Location = new System.Drawing.Point(150, 171);
            this.txtAO1.Name = "txtAO1";
            this.txtAO1.Size = new System.Drawing.Size(88, 23);
            this.txtAO1.TabIndex = 283;
            this.txtAO1.Text = "5";
            // 
            // txtAO0
            // 
            this.txtAO0.Location = new System.Drawing.Point(150, 142);
            this.txtAO0.Name = "txtAO0";
            this.txtAO0.Size = new System.Drawing.Size(88, 23);
            this.txtAO0.TabIndex = 282;
            this.txtAO0.Text = "5";
            // 
            // cboType3
            // 
            this.cboType3.Items.AddRange(new object[] {
                "[0x30] 0 ~ 20mA\t",
                "[0x31] 4 ~ 20mA\t",
                "[0x32] 0V ~ +10V\t",
                "[0x33] -10V ~ +10V\t",
                "[0x34] 0V ~ +5V\t",
                "[0x35] -5V ~ +5V\t"});
            this.cboType3.Location = new System.Drawing.Point(46, 229);
            this.cboType3.Name = "cboType3";
            this.cboType3.Size = new System.Drawing.Size(98, 23);
            this.cboType3.TabIndex = 281;
            // 
            // cboType2
            // 
            this.cboType2.Items.AddRange(new object[] {
                "[0x30] 0 ~ 20mA\t",
                "[0x31] 4 ~ 20mA\t",
                "[0x32] 0V ~ +10V\t",
                "[0x33] -10V ~ +10V\t",
                "[0x34] 0V ~ +5V\t",
                "[0x35] -5V ~ +5V\t"});
            this.cboType2.Location = new System.Drawing.Point(46, 200);
            this.cboType2.Name = "cboType2";
            this.cboType2.Size = new System.Drawing.Size(98, 23);
            this.cboType2.TabIndex = 280;
            // 
            // cboType1
            // 
            this.cboType1.Items.AddRange(new object[] {
                "[0x30] 0 ~ 20mA\t",
                "[0x31] 4 ~ 20mA\t",
                "[0x32] 0V ~ +10V\t",
                "[0x33] -10V ~ +10V\t",
                "[0x34] 0V ~ +5V\t",
                "[0x35] -5V ~ +5V\t"});
            this.cboType1.Location = new System.Drawing.Point(46, 171);
            this.cboType1.Name = "cboType1";
            this.cboType1.Size = new System.Drawing.Size(98, 23);
            this.cboType1.TabIndex = 279;
            // 
            // cboType0
            // 
            this.cboType0.Items.AddRange(new object[] {
                "[0x30] 0 ~ 20mA\t",
                "[0x31] 4 ~ 20mA\t",
                "[0x32] 0V ~ +10V\t",
                "[0x33] -10V ~ +10V\t",
                "[0x34] 0V ~ +5V\t",
                "[0x35] -5V ~ +5V\t"});
            this.cboType0.Location = new System.Drawing.Point(46, 142);
            this.cboType0.Name = "cboType0";
            this.cboType0.Size = new System.Drawing.Size(98, 23);
            this.cboType0.TabIndex = 278;
            // 
            // label11
            // 
            this.label11.Location = new System.Drawing.Point(6, 171);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(46, 23);
            this.label11.Text = "CH:1";
            // 
            // label10
            // 
            this.label10.Location = new System.Drawing.Point(6, 200);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(46, 23);
            this.label10.Text = "CH:2";
            // 
            // label9
            // 
            this.label9.Location = new System.Drawing.Point(6, 229);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(46, 23);
            this.label9.Text = "CH:3";
            // 
            // label5
            // 
            this.label5.Location = new System.Drawing.Point(6, 142);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(46, 23);
            this.label5.Text = "CH:0";
            // 
            // btnAO0
            // 
            this.btnAO0.Location = new System.Drawing.Point(262, 145);
            this.btnAO0.Name = "btnAO0";
            this.btnAO0.Size = new System.Drawing.Size(105, 19);
            this.btnAO0.TabIndex = 290;
            this.btnAO0.Tag = "0";
            this.btnAO0.Text = "Write AO";
            this.btnAO0.Click += new System.EventHandler(this.Write_AO);
            // 
            // btnAO1
            // 
            this.btnAO1.Location = new System.Drawing.Point(262, 175);
            this.btnAO1.Name = "btnAO1";
            this.btnAO1.Size = new System.Drawing.Size(105, 19);
            this.btnAO1.TabIndex = 291;
            this.btnAO1.Tag = "1";
            this.btnAO1.Text = "Write AO";
            this.btnAO1.Click += new System.EventHandler(this.Write_AO);
            // 
            // btnAO2
            // 
            this.btnAO2.Location = new System.Drawing.Point(262, 204);
            this.btnAO2.Name = "btnAO2";
            this.btnAO2.Size = new System.Drawing.Size(105, 19);
            this.btnAO2.TabIndex = 292;
            this.btnAO2.Tag = "2";
            this.btnAO2.Text = "Write AO";
            this.btnAO2.Click += new System.EventHandler(this.Write_AO);
            // 
            // btnAO3
            // 
            this.btnAO3.Location = new System.Drawing.Point(262, 233);
            this.btnAO3.Name = "btnAO3";
            this.btnAO3.Size = new System.Drawing.Size(105, 19);
            this.btnAO3.TabIndex = 293;
            this.btnAO3.Tag = "3";
            this.btnAO3.Text = "Write AO";
            this.btnAO3.Click += new System.EventHandler(this.Write_AO);
            // 
            // cboModule
            // 
            this.cboModule.Items.AddRange(new object[] {
                "I-9172",
                "I-8172W",
                "I-8174W"});
            this.cboModule.Location = new System.Drawing.Point(128, 40);
            this.cboModule.Name = "cboModule";
            this.cboModule.Size = new System.Drawing.Size(94, 23);
            this.cboModule.TabIndex = 302;
            this.cboModule.SelectedIndexChanged += new System.EventHandler(this.cboModule_SelectedIndexChanged);
            // 
            // label2
            // 
            this.label2.Location = new System.Drawing.Point(11, 41);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(98, 22);
            this.label2.Text = "Select Module";
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.AutoScroll = true;
            this.ClientSize = new System.Drawing.Size(388, 284);
            this.Controls.Add(this.cboModule);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.btnAO3);
            this.Controls.Add(this.btnAO2);
            this.Controls.Add(this.btnAO1);
            this.Controls.Add(this.btnAO0);
            this.Controls.Add(this.txtAO3);
            this.Controls.Add(this.txtAO2);
            this.Controls.Add(this.txtAO1);
            this.Controls.Add(this.txtAO0);
            this.Controls.Add(this.cboType3);
            this.Controls.Add(this.cboType2);
            this.Controls.Add(this.cboType1);
            this.Controls.Add(this.cboType0);
            this.Controls.Add(this.label11);
            this.Controls.Add(this.label10);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.btnExit);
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
        /// One click handler serves all four Write AO buttons; each button's Tag, "0" to "3", picks
        /// the matching type combo and value box.
        /// </summary>
        private void Write_AO(System.Object sender, System.EventArgs e)
        {
            TextBox[] txtAO = new TextBox[4];
            ComboBox[] cboType = new ComboBox[4];
            short ch;
            short type;
            float ao;
            txtAO[0] = txtAO0;
            txtAO[1] = txtAO1;
            txtAO[2] = txtAO2;
            txtAO[3] = txtAO3;
            cboType[0] = cboType0;
            cboType[1] = cboType1;
            cboType[2] = cboType2;
            cboType[3] = cboType3;
            ch = short.Parse(((Button)sender).Tag.ToString());
            // Type codes start at 48 (0x30) to match the item prefixes: index 3 gives 51, shown as
            // "[0x33] -10V ~ +10V".
            type =(short)(cboType[ch].SelectedIndex + 48);
            // The text is read in the current culture; empty or non-numeric text is reported, and
            // nothing is written in that case.
            if (!Single.TryParse(txtAO[ch].Text, out ao))
            {
                MessageBox.Show("CH:" + ch.ToString() + " output value is not a number");
                return;
            }
            // Uses the slot, port and group last stored by the selection handlers.
            pac8172WNet.pac8172W.WriteAOFloat(slotIndex, port, group, bitMode, ch, type, ao, 0);
        }


        /// <summary>
        /// Setting the port and group indexes fires their handlers, storing 0 in both fields; no
        /// slot or module is chosen, so Init is not called until the user picks a slot.
        /// </summary>
        private void Form1_Load(System.Object sender, System.EventArgs e)
        {
            int i;
            ComboBox[] cboType = new ComboBox[4];
            cboType[0] = cboType0;
            cboType[1] = cboType1;
            cboType[2] = cboType2;
            cboType[3] = cboType3;
            cboPort.SelectedIndex = 0;
            cboGroup.SelectedIndex = 0;
            for (i = 0; i < 4; i++)
            {
                cboType[i].SelectedIndex = 3; // ±10V
            }
        }


        /// <summary>
        /// Only an Init result of 0 stores the slot; any other result leaves slotIndex as it was
        /// and shows a message.
        /// </summary>
        private void cboSlot_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            int ret = -1;
            ret = pac8172WNet.pac8172W.Init(cboSlot.SelectedIndex);
            if (ret == 0)
            {
                slotIndex = cboSlot.SelectedIndex;
            }
            else
            {
                MessageBox.Show("I-9172/I-8172W/I-8174W is not at slot " + cboSlot.SelectedIndex.ToString());
            }
        }


        /// <summary>
        /// Stores the index only; no hardware call happens until a Write AO click.
        /// </summary>
        private void cboPort_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            port = cboPort.SelectedIndex;
        }


        private void cboGroup_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            group = cboGroup.SelectedIndex;
        }


        private void btnExit_Click(System.Object sender, System.EventArgs e)
        {
            Application.Exit();
        }


        private void cboModule_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
           // Clearing the items drops the port selection, so port 0 is chosen again below. I-8174W
           // (index 2) lists four ports, and the other modules list two.
           cboPort.Items.Clear();
           int i;
           if(cboModule.SelectedIndex == 2)
           {
               for(i = 0; i < 4; i++)
               {
                   cboPort.Items.Add("Port " + i.ToString());
               }
           }
            else
           {
               for (i = 0; i < 2; i++)
               {
                   cboPort.Items.Add("Port " + i.ToString());
               }
           }
           // Fires cboPort_SelectedIndexChanged, so the port field also becomes 0.
           cboPort.SelectedIndex = 0;
        }
  

        /// <summary>
        /// Defaults are applied later, when Form1_Load runs.
        /// </summary>
        public Form1()
        {
            InitializeComponent();
        }

 
     
    }
}

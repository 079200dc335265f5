namespace _9028_Testing
{
    partial class Form1
    {
        /// <summary>
        /// 設計工具所需的變數。
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// 清除任何使用中的資源。
        /// </summary>
        /// <param name="disposing">如果應該处置受控資源則為 true，否則為 false。</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form 設計工具產生的程式碼

        /// <summary>
        /// 此為設計工具支援所需的方法 - 請勿使用程式碼編輯器
        /// 修改這個方法的內容。
        /// </summary>
        private void InitializeComponent()
        {
            this.btnDA7 = new System.Windows.Forms.Button();
            this.btnDA6 = new System.Windows.Forms.Button();
            this.btnDA5 = new System.Windows.Forms.Button();
            this.btnDA4 = new System.Windows.Forms.Button();
            this.btnDA3 = new System.Windows.Forms.Button();
            this.btnDA2 = new System.Windows.Forms.Button();
            this.btnDA1 = new System.Windows.Forms.Button();
            this.btnDA0 = new System.Windows.Forms.Button();
            this.lbReadBack7 = new System.Windows.Forms.Label();
            this.txtDA7 = new System.Windows.Forms.TextBox();
            this.label19 = new System.Windows.Forms.Label();
            this.lbReadBack6 = new System.Windows.Forms.Label();
            this.txtDA6 = new System.Windows.Forms.TextBox();
            this.label17 = new System.Windows.Forms.Label();
            this.lbReadBack5 = new System.Windows.Forms.Label();
            this.txtDA5 = new System.Windows.Forms.TextBox();
            this.label15 = new System.Windows.Forms.Label();
            this.lbReadBack4 = new System.Windows.Forms.Label();
            this.txtDA4 = new System.Windows.Forms.TextBox();
            this.label13 = new System.Windows.Forms.Label();
            this.lbReadBack3 = new System.Windows.Forms.Label();
            this.txtDA3 = new System.Windows.Forms.TextBox();
            this.label11 = new System.Windows.Forms.Label();
            this.lbReadBack2 = new System.Windows.Forms.Label();
            this.txtDA2 = new System.Windows.Forms.TextBox();
            this.label9 = new System.Windows.Forms.Label();
            this.lbReadBack1 = new System.Windows.Forms.Label();
            this.txtDA1 = new System.Windows.Forms.TextBox();
            this.label7 = new System.Windows.Forms.Label();
            this.lbReadItem = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.lbReadBack0 = new System.Windows.Forms.Label();
            this.cboDAGain0 = new System.Windows.Forms.ComboBox();
            this.txtDA0 = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.btnStart = new System.Windows.Forms.Button();
            this.btnStop = new System.Windows.Forms.Button();
            this.label8 = new System.Windows.Forms.Label();
            this.cboSlot = new System.Windows.Forms.ComboBox();
            this.timer1 = new System.Windows.Forms.Timer();
            this.label2 = new System.Windows.Forms.Label();
            this.cboID = new System.Windows.Forms.ComboBox();
            this.SuspendLayout();
            // 
            // btnDA7
            // 
            this.btnDA7.Location = new System.Drawing.Point(175, 272);
            this.btnDA7.Name = "btnDA7";
            this.btnDA7.Size = new System.Drawing.Size(78, 21);
            this.btnDA7.TabIndex = 369;
            this.btnDA7.Tag = "7";
            this.btnDA7.Text = "Write AO";
            this.btnDA7.Click += new System.EventHandler(this.Write_AO);
            // 
            // btnDA6
            // 
            this.btnDA6.Location = new System.Drawing.Point(175, 244);
            this.btnDA6.Name = "btnDA6";
            this.btnDA6.Size = new System.Drawing.Size(78, 21);
            this.btnDA6.TabIndex = 368;
            this.btnDA6.Tag = "6";
            this.btnDA6.Text = "Write AO";
            this.btnDA6.Click += new System.EventHandler(this.Write_AO);
            // 
            // btnDA5
            // 
            this.btnDA5.Location = new System.Drawing.Point(175, 215);
            this.btnDA5.Name = "btnDA5";
            this.btnDA5.Size = new System.Drawing.Size(78, 21);
            this.btnDA5.TabIndex = 367;
            this.btnDA5.Tag = "5";
            this.btnDA5.Text = "Write AO";
            this.btnDA5.Click += new System.EventHandler(this.Write_AO);
            // 
            // btnDA4
            // 
            this.btnDA4.Location = new System.Drawing.Point(175, 188);
            this.btnDA4.Name = "btnDA4";
            this.btnDA4.Size = new System.Drawing.Size(78, 21);
            this.btnDA4.TabIndex = 366;
            this.btnDA4.Tag = "4";
            this.btnDA4.Text = "Write AO";
            this.btnDA4.Click += new System.EventHandler(this.Write_AO);
            // 
            // btnDA3
            // 
            this.btnDA3.Location = new System.Drawing.Point(175, 159);
            this.btnDA3.Name = "btnDA3";
            this.btnDA3.Size = new System.Drawing.Size(78, 21);
            this.btnDA3.TabIndex = 365;
            this.btnDA3.Tag = "3";
            this.btnDA3.Text = "Write AO";
            this.btnDA3.Click += new System.EventHandler(this.Write_AO);
            // 
            // btnDA2
            // 
            this.btnDA2.Location = new System.Drawing.Point(175, 131);
            this.btnDA2.Name = "btnDA2";
            this.btnDA2.Size = new System.Drawing.Size(78, 21);
            this.btnDA2.TabIndex = 364;
            this.btnDA2.Tag = "2";
            this.btnDA2.Text = "Write AO";
            this.btnDA2.Click += new System.EventHandler(this.Write_AO);
            // 
            // btnDA1
            // 
            this.btnDA1.Location = new System.Drawing.Point(175, 103);
            this.btnDA1.Name = "btnDA1";
            this.btnDA1.Size = new System.Drawing.Size(78, 21);
            this.btnDA1.TabIndex = 363;
            this.btnDA1.Tag = "1";
            this.btnDA1.Text = "Write AO";
            this.btnDA1.Click += new System.EventHandler(this.Write_AO);
            // 
            // btnDA0
            // 
            this.btnDA0.Location = new System.Drawing.Point(175, 73);
            this.btnDA0.Name = "btnDA0";
            this.btnDA0.Size = new System.Drawing.Size(78, 21);
            this.btnDA0.TabIndex = 362;
            this.btnDA0.Tag = "0";
            this.btnDA0.Text = "Write AO";
            this.btnDA0.Click += new System.EventHandler(this.Write_AO);
            // 
            // lbReadBack7
            // 
            this.lbReadBack7.BackColor = System.Drawing.Color.Yellow;
            this.lbReadBack7.Location = new System.Drawing.Point(259, 274);
            this.lbReadBack7.Name = "lbReadBack7";
            this.lbReadBack7.Size = new System.Drawing.Size(88, 21);
            this.lbReadBack7.Text = "0";
            // 
            // txtDA7
            // 
            this.txtDA7.Location = new System.Drawing.Point(74, 272);
            this.txtDA7.Name = "txtDA7";
            this.txtDA7.Size = new System.Drawing.Size(88, 23);
            this.txtDA7.TabIndex = 360;
            this.txtDA7.Tag = "7";
            this.txtDA7.Text = "5";
            // 
            // label19
            // 
            this.label19.Location = new System.Drawing.Point(14, 274);
            this.label19.Name = "label19";
            this.label19.Size = new System.Drawing.Size(40, 19);
            this.label19.Text = "CH7";
            // 
            // lbReadBack6
            // 
            this.lbReadBack6.BackColor = System.Drawing.Color.Yellow;
            this.lbReadBack6.Location = new System.Drawing.Point(259, 246);
            this.lbReadBack6.Name = "lbReadBack6";
            this.lbReadBack6.Size = new System.Drawing.Size(88, 21);
            this.lbReadBack6.Text = "0";
            // 
            // txtDA6
            // 
            this.txtDA6.Location = new System.Drawing.Point(74, 244);
            this.txtDA6.Name = "txtDA6";
            this.txtDA6.Size = new System.Drawing.Size(88, 23);
            this.txtDA6.TabIndex = 358;
            this.txtDA6.Tag = "6";
            this.txtDA6.Text = "5";
            // 
            // label17
            // 
            this.label17.Location = new System.Drawing.Point(14, 246);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(40, 19);
            this.label17.Text = "CH6";
            // 
            // lbReadBack5
            // 
            this.lbReadBack5.BackColor = System.Drawing.Color.Yellow;
            this.lbReadBack5.Location = new System.Drawing.Point(259, 217);
            this.lbReadBack5.Name = "lbReadBack5";
            this.lbReadBack5.Size = new System.Drawing.Size(88, 21);
            this.lbReadBack5.Text = "0";
            // 
            // txtDA5
            // 
            this.txtDA5.Location = new System.Drawing.Point(74, 215);
            this.txtDA5.Name = "txtDA5";
            this.txtDA5.Size = new System.Drawing.Size(88, 23);
            this.txtDA5.TabIndex = 356;
            this.txtDA5.Tag = "5";
            this.txtDA5.Text = "5";
            // 
            // label15
            // 
            this.label15.Location = new System.Drawing.Point(14, 217);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(40, 19);
            this.label15.Text = "CH5";
            // 
            // lbReadBack4
            // 
            this.lbReadBack4.BackColor = System.Drawing.Color.Yellow;
            this.lbReadBack4.Location = new System.Drawing.Point(259, 188);
            this.lbReadBack4.Name = "lbReadBack4";
            this.lbReadBack4.Size = new System.Drawing.Size(88, 21);
            this.lbReadBack4.Text = "0";
            // 
            // txtDA4
            // 
            this.txtDA4.Location = new System.Drawing.Point(74, 186);
            this.txtDA4.Name = "txtDA4";
            this.txtDA4.Size = new System.Drawing.Size(88, 23);
            this.txtDA4.TabIndex = 354;
            this.txtDA4.Tag = "4";
            this.txtDA4.Text = "5";
            // 
            // label13
            // 
            this.label13.Location = new System.Drawing.Point(14, 188);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(40, 19);
            this.label13.Text = "CH4";
            // 
            // lbReadBack3
            // 
            this.lbReadBack3.BackColor = System.Drawing.Color.Yellow;
            this.lbReadBack3.Location = new System.Drawing.Point(259, 159);
            this.lbReadBack3.Name = "lbReadBack3";
            this.lbReadBack3.Size = new System.Drawing.Size(88, 21);
            this.lbReadBack3.Text = "0";
            // 
            // txtDA3
            // 
            this.txtDA3.Location = new System.Drawing.Point(74, 157);
            this.txtDA3.Name = "txtDA3";
            this.txtDA3.Size = new System.Drawing.Size(88, 23);
            this.txtDA3.TabIndex = 352;
            this.txtDA3.Tag = "3";
            this.txtDA3.Text = "5";
            // 
            // label11
            // 
            this.label11.Location = new System.Drawing.Point(14, 159);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(40, 19);
            this.label11.Text = "CH3";
            // 
            // lbReadBack2
            // 
            this.lbReadBack2.BackColor = System.Drawing.Color.Yellow;
            this.lbReadBack2.Location = new System.Drawing.Point(259, 131);
            this.lbReadBack2.Name = "lbReadBack2";
            this.lbReadBack2.Size = new System.Drawing.Size(88, 21);
            this.lbReadBack2.Text = "0";
            // 
            // txtDA2
            // 
            this.txtDA2.Location = new System.Drawing.Point(74, 129);
            this.txtDA2.Name = "txtDA2";
            this.txtDA2.Size = new System.Drawing.Size(88, 23);
            this.txtDA2.TabIndex = 350;
            this.txtDA2.Tag = "2";
            this.txtDA2.Text = "5";
            // 
            // label9
            // 
            this.label9.Location = new System.Drawing.Point(14, 131);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(40, 19);
            this.label9.Text = "CH2";
            // 
            // lbReadBack1
            // 
            this.lbReadBack1.BackColor = System.Drawing.Color.Yellow;
            this.lbReadBack1.Location = new System.Drawing.Point(259, 103);
            this.lbReadBack1.Name = "lbReadBack1";
            this.lbReadBack1.Size = new System.Drawing.Size(88, 21);
            this.lbReadBack1.Text = "0";
            // 
            // txtDA1
            // 
            this.txtDA1.Location = new System.Drawing.Point(74, 101);
            this.txtDA1.Name = "txtDA1";
            this.txtDA1.Size = new System.Drawing.Size(88, 23);
            this.txtDA1.TabIndex = 348;
            this.txtDA1.Tag = "1";
            this.txtDA1.Text = "5";
            // 
            // label7
            // 
            this.label7.Location = new System.Drawing.Point(14, 103);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(40, 19);
            this.label7.Text = "CH1";
            // 
            // lbReadItem
            // 
            this.lbReadItem.Location = new System.Drawing.Point(259, 50);
            this.lbReadItem.Name = "lbReadItem";
            this.lbReadItem.Size = new System.Drawing.Size(88, 19);
            this.lbReadItem.Text = "Read Back";
            // 
            // label4
            // 
            this.label4.Location = new System.Drawing.Point(74, 49);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(88, 19);
            this.label4.Text = "Output Value ";
            // 
            // label3
            // 
            this.label3.Location = new System.Drawing.Point(344, 16);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(40, 19);
            this.label3.Text = "Gain";
            // 
            // lbReadBack0
            // 
            this.lbReadBack0.BackColor = System.Drawing.Color.Yellow;
            this.lbReadBack0.Location = new System.Drawing.Point(259, 73);
            this.lbReadBack0.Name = "lbReadBack0";
            this.lbReadBack0.Size = new System.Drawing.Size(88, 21);
            this.lbReadBack0.Text = "0";
            // 
            // cboDAGain0
            // 
            this.cboDAGain0.Items.Add("[0] 0~ 5 V \t\t\t\t\t\t\t\t\t");
            this.cboDAGain0.Items.Add("[1] 0~ 10V\t\t\t\t\t\t\t\t\t\t");
            this.cboDAGain0.Items.Add("[2]+/- 5V\t\t\t\t\t\t\t\t\t\t");
            this.cboDAGain0.Items.Add("[3]+/-10V\t\t\t\t\t\t\t\t\t");
            this.cboDAGain0.Items.Add("[4]4 ~ 20mA\t\t\t\t  ");
            this.cboDAGain0.Items.Add("[5]0 ~ 20mA");
            this.cboDAGain0.Location = new System.Drawing.Point(390, 12);
            this.cboDAGain0.Name = "cboDAGain0";
            this.cboDAGain0.Size = new System.Drawing.Size(113, 23);
            this.cboDAGain0.TabIndex = 347;
            this.cboDAGain0.Tag = "0";
            this.cboDAGain0.SelectedIndexChanged += new System.EventHandler(this.cboDAGain0_SelectedIndexChanged);
            // 
            // txtDA0
            // 
            this.txtDA0.Location = new System.Drawing.Point(74, 71);
            this.txtDA0.Name = "txtDA0";
            this.txtDA0.Size = new System.Drawing.Size(88, 23);
            this.txtDA0.TabIndex = 346;
            this.txtDA0.Tag = "0";
            this.txtDA0.Text = "5";
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(14, 73);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(40, 19);
            this.label1.Text = "CH0";
            // 
            // btnStart
            // 
            this.btnStart.Enabled = false;
            this.btnStart.Location = new System.Drawing.Point(372, 242);
            this.btnStart.Name = "btnStart";
            this.btnStart.Size = new System.Drawing.Size(84, 23);
            this.btnStart.TabIndex = 389;
            this.btnStart.Text = "Start";
            this.btnStart.Click += new System.EventHandler(this.btnStart_Click);
            // 
            // btnStop
            // 
            this.btnStop.Location = new System.Drawing.Point(372, 272);
            this.btnStop.Name = "btnStop";
            this.btnStop.Size = new System.Drawing.Size(84, 23);
            this.btnStop.TabIndex = 390;
            this.btnStop.Text = "Stop";
            this.btnStop.Click += new System.EventHandler(this.btnStop_Click);
            // 
            // label8
            // 
            this.label8.Location = new System.Drawing.Point(145, 16);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(72, 19);
            this.label8.Text = "Select Slot";
            // 
            // cboSlot
            // 
            this.cboSlot.Items.Add("0");
            this.cboSlot.Items.Add("1");
            this.cboSlot.Items.Add("2");
            this.cboSlot.Items.Add("3");
            this.cboSlot.Items.Add("4");
            this.cboSlot.Items.Add("5");
            this.cboSlot.Items.Add("6");
            this.cboSlot.Items.Add("7");
            this.cboSlot.Location = new System.Drawing.Point(224, 14);
            this.cboSlot.Name = "cboSlot";
            this.cboSlot.Size = new System.Drawing.Size(110, 23);
            this.cboSlot.TabIndex = 392;
            this.cboSlot.SelectedIndexChanged += new System.EventHandler(this.cboSlot_SelectedIndexChanged);
            // 
            // timer1
            // 
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // label2
            // 
            this.label2.Location = new System.Drawing.Point(7, 14);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(25, 19);
            this.label2.Text = "ID";
            // 
            // cboID
            // 
            this.cboID.Items.Add("28U");
            this.cboID.Items.Add("24U");
            this.cboID.Location = new System.Drawing.Point(38, 10);
            this.cboID.Name = "cboID";
            this.cboID.Size = new System.Drawing.Size(83, 23);
            this.cboID.TabIndex = 395;
            this.cboID.SelectedIndexChanged += new System.EventHandler(this.cboID_SelectedIndexChanged);
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.AutoScroll = true;
            this.ClientSize = new System.Drawing.Size(515, 455);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.cboID);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.cboSlot);
            this.Controls.Add(this.btnStop);
            this.Controls.Add(this.btnStart);
            this.Controls.Add(this.btnDA7);
            this.Controls.Add(this.btnDA6);
            this.Controls.Add(this.btnDA5);
            this.Controls.Add(this.btnDA4);
            this.Controls.Add(this.btnDA3);
            this.Controls.Add(this.btnDA2);
            this.Controls.Add(this.btnDA1);
            this.Controls.Add(this.btnDA0);
            this.Controls.Add(this.lbReadBack7);
            this.Controls.Add(this.txtDA7);
            this.Controls.Add(this.label19);
            this.Controls.Add(this.lbReadBack6);
            this.Controls.Add(this.txtDA6);
            this.Controls.Add(this.label17);
            this.Controls.Add(this.lbReadBack5);
            this.Controls.Add(this.txtDA5);
            this.Controls.Add(this.label15);
            this.Controls.Add(this.lbReadBack4);
            this.Controls.Add(this.txtDA4);
            this.Controls.Add(this.label13);
            this.Controls.Add(this.lbReadBack3);
            this.Controls.Add(this.txtDA3);
            this.Controls.Add(this.label11);
            this.Controls.Add(this.lbReadBack2);
            this.Controls.Add(this.txtDA2);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.lbReadBack1);
            this.Controls.Add(this.txtDA1);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.lbReadItem);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.lbReadBack0);
            this.Controls.Add(this.cboDAGain0);
            this.Controls.Add(this.txtDA0);
            this.Controls.Add(this.label1);
            this.Name = "Form1";
            this.Text = "Form1";
            this.Load += new System.EventHandler(this.Form1_Load);
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Button btnDA7;
        private System.Windows.Forms.Button btnDA6;
        private System.Windows.Forms.Button btnDA5;
        private System.Windows.Forms.Button btnDA4;
        private System.Windows.Forms.Button btnDA3;
        private System.Windows.Forms.Button btnDA2;
        private System.Windows.Forms.Button btnDA1;
        private System.Windows.Forms.Button btnDA0;
        private System.Windows.Forms.Label lbReadBack7;
        private System.Windows.Forms.TextBox txtDA7;
        private System.Windows.Forms.Label label19;
        private System.Windows.Forms.Label lbReadBack6;
        private System.Windows.Forms.TextBox txtDA6;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.Label lbReadBack5;
        private System.Windows.Forms.TextBox txtDA5;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.Label lbReadBack4;
        private System.Windows.Forms.TextBox txtDA4;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.Label lbReadBack3;
        private System.Windows.Forms.TextBox txtDA3;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Label lbReadBack2;
        private System.Windows.Forms.TextBox txtDA2;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label lbReadBack1;
        private System.Windows.Forms.TextBox txtDA1;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Label lbReadItem;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label lbReadBack0;
        private System.Windows.Forms.ComboBox cboDAGain0;
        private System.Windows.Forms.TextBox txtDA0;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Button btnStart;
        private System.Windows.Forms.Button btnStop;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.ComboBox cboSlot;
        private System.Windows.Forms.Timer timer1;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.ComboBox cboID;
    }
}

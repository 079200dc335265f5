namespace ReadTimeTest
{
    partial class Form1
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.ComboBox cboSlot;
        private System.Windows.Forms.Button btntimeSetEvent;
        private System.Windows.Forms.Button btntimeKillEvent;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox txtPriority;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.TextBox txtInterval;
        private System.Windows.Forms.Button butclr;
        private System.Windows.Forms.ListBox listBox1;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox txtloop;
        private System.Windows.Forms.Button butsave;
        private System.Windows.Forms.ProgressBar pBar;
        private System.Windows.Forms.SaveFileDialog saveFileDialog1;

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
            this.label1 = new System.Windows.Forms.Label();
            this.cboSlot = new System.Windows.Forms.ComboBox();
            this.btntimeSetEvent = new System.Windows.Forms.Button();
            this.btntimeKillEvent = new System.Windows.Forms.Button();
            this.label4 = new System.Windows.Forms.Label();
            this.txtPriority = new System.Windows.Forms.TextBox();
            this.label5 = new System.Windows.Forms.Label();
            this.txtInterval = new System.Windows.Forms.TextBox();
            this.butclr = new System.Windows.Forms.Button();
            this.listBox1 = new System.Windows.Forms.ListBox();
            this.label2 = new System.Windows.Forms.Label();
            this.txtloop = new System.Windows.Forms.TextBox();
            this.butsave = new System.Windows.Forms.Button();
            this.pBar = new System.Windows.Forms.ProgressBar();
            this.saveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(13, 9);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(43, 20);
            this.label1.Text = "Slot";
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
            this.cboSlot.Location = new System.Drawing.Point(51, 9);
            this.cboSlot.Name = "cboSlot";
            this.cboSlot.Size = new System.Drawing.Size(73, 23);
            this.cboSlot.TabIndex = 5;
            this.cboSlot.SelectedIndexChanged += new System.EventHandler(this.cboSlot_SelectedIndexChanged);
            // 
            // btntimeSetEvent
            // 
            this.btntimeSetEvent.Location = new System.Drawing.Point(13, 82);
            this.btntimeSetEvent.Name = "btntimeSetEvent";
            this.btntimeSetEvent.Size = new System.Drawing.Size(145, 33);
            this.btntimeSetEvent.TabIndex = 21;
            this.btntimeSetEvent.Text = "Start";
            this.btntimeSetEvent.Click += new System.EventHandler(this.btntimeSetEvent_Click);
            // 
            // btntimeKillEvent
            // 
            this.btntimeKillEvent.Location = new System.Drawing.Point(176, 82);
            this.btntimeKillEvent.Name = "btntimeKillEvent";
            this.btntimeKillEvent.Size = new System.Drawing.Size(145, 33);
            this.btntimeKillEvent.TabIndex = 22;
            this.btntimeKillEvent.Text = "Stop";
            this.btntimeKillEvent.Click += new System.EventHandler(this.btntimeKillEvent_Click);
            // 
            // label4
            // 
            this.label4.Location = new System.Drawing.Point(189, 50);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(52, 20);
            this.label4.Text = "Priority";
            // 
            // txtPriority
            // 
            this.txtPriority.Location = new System.Drawing.Point(248, 50);
            this.txtPriority.Name = "txtPriority";
            this.txtPriority.Size = new System.Drawing.Size(39, 23);
            this.txtPriority.TabIndex = 28;
            this.txtPriority.Text = "100";
            // 
            // label5
            // 
            this.label5.Location = new System.Drawing.Point(13, 50);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(99, 20);
            this.label5.Text = "Interval (ms)";
            // 
            // txtInterval
            // 
            this.txtInterval.Location = new System.Drawing.Point(118, 50);
            this.txtInterval.Name = "txtInterval";
            this.txtInterval.Size = new System.Drawing.Size(65, 23);
            this.txtInterval.TabIndex = 35;
            this.txtInterval.Text = "5";
            // 
            // butclr
            // 
            this.butclr.Location = new System.Drawing.Point(13, 431);
            this.butclr.Name = "butclr";
            this.butclr.Size = new System.Drawing.Size(67, 51);
            this.butclr.TabIndex = 60;
            this.butclr.Text = "Clear";
            this.butclr.Click += new System.EventHandler(this.butclr_Click);
            // 
            // listBox1
            // 
            this.listBox1.Location = new System.Drawing.Point(13, 151);
            this.listBox1.Name = "listBox1";
            this.listBox1.Size = new System.Drawing.Size(396, 274);
            this.listBox1.TabIndex = 68;
            // 
            // label2
            // 
            this.label2.Location = new System.Drawing.Point(308, 50);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(36, 23);
            this.label2.Text = "loop";
            // 
            // txtloop
            // 
            this.txtloop.Location = new System.Drawing.Point(373, 50);
            this.txtloop.Name = "txtloop";
            this.txtloop.Size = new System.Drawing.Size(70, 23);
            this.txtloop.TabIndex = 73;
            this.txtloop.Text = "50";
            // 
            // butsave
            // 
            this.butsave.Location = new System.Drawing.Point(118, 429);
            this.butsave.Name = "butsave";
            this.butsave.Size = new System.Drawing.Size(65, 53);
            this.butsave.TabIndex = 74;
            this.butsave.Text = "Save";
            this.butsave.Click += new System.EventHandler(this.butsave_Click);
            // 
            // pBar
            // 
            this.pBar.Location = new System.Drawing.Point(0, 488);
            this.pBar.Name = "pBar";
            this.pBar.Size = new System.Drawing.Size(476, 14);
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.AutoScroll = true;
            this.ClientSize = new System.Drawing.Size(476, 502);
            this.Controls.Add(this.pBar);
            this.Controls.Add(this.butsave);
            this.Controls.Add(this.txtloop);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.listBox1);
            this.Controls.Add(this.butclr);
            this.Controls.Add(this.txtInterval);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.txtPriority);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.btntimeKillEvent);
            this.Controls.Add(this.btntimeSetEvent);
            this.Controls.Add(this.cboSlot);
            this.Controls.Add(this.label1);
            this.Name = "Form1";
            this.Text = "ReadTime Test";
            this.ResumeLayout(false);
        }
    }
}

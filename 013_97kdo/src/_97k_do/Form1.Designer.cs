namespace _97k_do
{
    partial class Form1
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.ComboBox cmbSlot;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox txtDOChannel;
        private System.Windows.Forms.Panel panel2;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox txtDOValue;
        private System.Windows.Forms.Button btnWrite;
        private System.Windows.Forms.Button btnClear;
        private System.Windows.Forms.Panel panel3;
        private System.Windows.Forms.TextBox txtReadValue;
        private System.Windows.Forms.Button btnRead;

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
            this.panel1 = new System.Windows.Forms.Panel();
            this.label1 = new System.Windows.Forms.Label();
            this.cmbSlot = new System.Windows.Forms.ComboBox();
            this.label2 = new System.Windows.Forms.Label();
            this.txtDOChannel = new System.Windows.Forms.TextBox();
            this.panel2 = new System.Windows.Forms.Panel();
            this.label3 = new System.Windows.Forms.Label();
            this.txtDOValue = new System.Windows.Forms.TextBox();
            this.btnWrite = new System.Windows.Forms.Button();
            this.btnClear = new System.Windows.Forms.Button();
            this.panel3 = new System.Windows.Forms.Panel();
            this.txtReadValue = new System.Windows.Forms.TextBox();
            this.btnRead = new System.Windows.Forms.Button();
            this.panel1.SuspendLayout();
            this.panel2.SuspendLayout();
            this.panel3.SuspendLayout();
            this.SuspendLayout();
            // 
            // panel1
            // 
            this.panel1.BackColor = System.Drawing.Color.FromArgb(255, 128, 128);
            this.panel1.Controls.Add(this.txtDOChannel);
            this.panel1.Controls.Add(this.label2);
            this.panel1.Controls.Add(this.cmbSlot);
            this.panel1.Controls.Add(this.label1);
            this.panel1.Location = new System.Drawing.Point(14, 18);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(346, 100);
            // 
            // label1
            // 
            this.label1.Font = new System.Drawing.Font("Tahoma", 16F, System.Drawing.FontStyle.Regular);
            this.label1.Location = new System.Drawing.Point(23, 21);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(60, 30);
            this.label1.Text = "slot";
            // 
            // cmbSlot
            // 
            this.cmbSlot.Font = new System.Drawing.Font("Tahoma", 16F, System.Drawing.FontStyle.Regular);
            this.cmbSlot.Items.Add("0");
            this.cmbSlot.Items.Add("1");
            this.cmbSlot.Items.Add("2");
            this.cmbSlot.Items.Add("3");
            this.cmbSlot.Items.Add("4");
            this.cmbSlot.Items.Add("5");
            this.cmbSlot.Items.Add("6");
            this.cmbSlot.Items.Add("7");
            this.cmbSlot.Location = new System.Drawing.Point(193, 19);
            this.cmbSlot.Name = "cmbSlot";
            this.cmbSlot.Size = new System.Drawing.Size(117, 32);
            this.cmbSlot.TabIndex = 1;
            // 
            // label2
            // 
            this.label2.Font = new System.Drawing.Font("Tahoma", 16F, System.Drawing.FontStyle.Regular);
            this.label2.Location = new System.Drawing.Point(23, 60);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(170, 30);
            this.label2.Text = "DO Total Channel";
            // 
            // txtDOChannel
            // 
            this.txtDOChannel.Font = new System.Drawing.Font("Tahoma", 16F, System.Drawing.FontStyle.Regular);
            this.txtDOChannel.Location = new System.Drawing.Point(193, 58);
            this.txtDOChannel.Name = "txtDOChannel";
            this.txtDOChannel.Size = new System.Drawing.Size(117, 32);
            this.txtDOChannel.TabIndex = 2;
            this.txtDOChannel.Text = "8";
            // 
            // panel2
            // 
            this.panel2.BackColor = System.Drawing.Color.FromArgb(255, 255, 128);
            this.panel2.Controls.Add(this.btnClear);
            this.panel2.Controls.Add(this.btnWrite);
            this.panel2.Controls.Add(this.txtDOValue);
            this.panel2.Controls.Add(this.label3);
            this.panel2.Location = new System.Drawing.Point(14, 130);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(346, 111);
            // 
            // label3
            // 
            this.label3.Font = new System.Drawing.Font("Tahoma", 16F, System.Drawing.FontStyle.Regular);
            this.label3.Location = new System.Drawing.Point(21, 14);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(161, 30);
            this.label3.Text = "DO Value(HEX)";
            // 
            // txtDOValue
            // 
            this.txtDOValue.Font = new System.Drawing.Font("Tahoma", 16F, System.Drawing.FontStyle.Regular);
            this.txtDOValue.Location = new System.Drawing.Point(192, 12);
            this.txtDOValue.Name = "txtDOValue";
            this.txtDOValue.Size = new System.Drawing.Size(117, 32);
            this.txtDOValue.TabIndex = 3;
            // 
            // btnWrite
            // 
            this.btnWrite.Font = new System.Drawing.Font("Tahoma", 14F, System.Drawing.FontStyle.Regular);
            this.btnWrite.Location = new System.Drawing.Point(21, 57);
            this.btnWrite.Name = "btnWrite";
            this.btnWrite.Size = new System.Drawing.Size(120, 39);
            this.btnWrite.TabIndex = 4;
            this.btnWrite.Text = "Write DO";
            this.btnWrite.Click += new System.EventHandler(this.btnWrite_Click);
            // 
            // btnClear
            // 
            this.btnClear.Font = new System.Drawing.Font("Tahoma", 14F, System.Drawing.FontStyle.Regular);
            this.btnClear.Location = new System.Drawing.Point(189, 57);
            this.btnClear.Name = "btnClear";
            this.btnClear.Size = new System.Drawing.Size(120, 39);
            this.btnClear.TabIndex = 5;
            this.btnClear.Text = "Clear DO";
            this.btnClear.Click += new System.EventHandler(this.btnClear_Click);
            // 
            // panel3
            // 
            this.panel3.BackColor = System.Drawing.Color.FromArgb(128, 255, 128);
            this.panel3.Controls.Add(this.btnRead);
            this.panel3.Controls.Add(this.txtReadValue);
            this.panel3.Location = new System.Drawing.Point(14, 253);
            this.panel3.Name = "panel3";
            this.panel3.Size = new System.Drawing.Size(346, 70);
            // 
            // txtReadValue
            // 
            this.txtReadValue.Font = new System.Drawing.Font("Tahoma", 16F, System.Drawing.FontStyle.Regular);
            this.txtReadValue.Location = new System.Drawing.Point(23, 18);
            this.txtReadValue.Name = "txtReadValue";
            this.txtReadValue.Size = new System.Drawing.Size(117, 32);
            this.txtReadValue.TabIndex = 7;
            // 
            // btnRead
            // 
            this.btnRead.Font = new System.Drawing.Font("Tahoma", 14F, System.Drawing.FontStyle.Regular);
            this.btnRead.Location = new System.Drawing.Point(160, 15);
            this.btnRead.Name = "btnRead";
            this.btnRead.Size = new System.Drawing.Size(150, 39);
            this.btnRead.TabIndex = 6;
            this.btnRead.Text = "Read DO(HEX)";
            this.btnRead.Click += new System.EventHandler(this.btnRead_Click);
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.AutoScroll = true;
            this.ClientSize = new System.Drawing.Size(374, 340);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.panel2);
            this.Controls.Add(this.panel3);
            this.Name = "Form1";
            this.Text = "97k_do";
            this.panel1.ResumeLayout(false);
            this.panel2.ResumeLayout(false);
            this.panel3.ResumeLayout(false);
            this.ResumeLayout(false);
        }
    }
}

namespace _97k_pwm
{
    partial class Form1
    {
        private System.Windows.Forms.CheckBox PWMStart;

        private void InitializeComponent()
        {
            this.PWMStart = new System.Windows.Forms.CheckBox();
            this.SuspendLayout();
            // 
            // PWMStart
            // 
            this.PWMStart.Location = new System.Drawing.Point(72, 110);
            this.PWMStart.Name = "PWMStart";
            this.PWMStart.Size = new System.Drawing.Size(100, 20);
            this.PWMStart.TabIndex = 0;
            this.PWMStart.Text = "PWM Start";
            this.PWMStart.CheckedChanged += new System.EventHandler(this.PWMStart_CheckedChanged);
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.ClientSize = new System.Drawing.Size(240, 240);
            this.Controls.Add(this.PWMStart);
            this.Name = "Form1";
            this.Text = "Form1";
            this.ResumeLayout(false);
        }
    }
}

namespace pac_i8024W_Dotnet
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
			this.label1 = new System.Windows.Forms.Label();
			this.label3 = new System.Windows.Forms.Label();
			this.label10 = new System.Windows.Forms.Label();
			this.txtAO = new System.Windows.Forms.TextBox();
			this.btnAO = new System.Windows.Forms.Button();
			this.btnExit = new System.Windows.Forms.Button();
			this.cboSlotIndex = new System.Windows.Forms.ComboBox();
			this.cboRange = new System.Windows.Forms.ComboBox();
			this.timer1 = new System.Windows.Forms.Timer();
			this.label4 = new System.Windows.Forms.Label();
			this.txtLibVer = new System.Windows.Forms.TextBox();
			this.txtLibDate = new System.Windows.Forms.TextBox();
			this.label6 = new System.Windows.Forms.Label();
			this.lbID = new System.Windows.Forms.Label();
			this.cboChIndex = new System.Windows.Forms.ComboBox();
			this.label5 = new System.Windows.Forms.Label();
			this.sBar = new System.Windows.Forms.StatusBar();
			this.SuspendLayout();
			// 
			// label1
			// 
			this.label1.Location = new System.Drawing.Point(18, 72);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(171, 28);
			this.label1.Text = "Select 8024HW slot Index";
			// 
			// label3
			// 
			this.label3.Location = new System.Drawing.Point(18, 112);
			this.label3.Name = "label3";
			this.label3.Size = new System.Drawing.Size(171, 28);
			this.label3.Text = "Select 8024W output type";
			// 
			// label10
			// 
			this.label10.Location = new System.Drawing.Point(18, 194);
			this.label10.Name = "label10";
			this.label10.Size = new System.Drawing.Size(100, 17);
			this.label10.Text = "Output Value";
			// 
			// txtAO
			// 
			this.txtAO.Location = new System.Drawing.Point(107, 194);
			this.txtAO.Name = "txtAO";
			this.txtAO.Size = new System.Drawing.Size(259, 23);
			this.txtAO.TabIndex = 19;
			// 
			// btnAO
			// 
			this.btnAO.Location = new System.Drawing.Point(105, 229);
			this.btnAO.Name = "btnAO";
			this.btnAO.Size = new System.Drawing.Size(125, 29);
			this.btnAO.TabIndex = 65;
			this.btnAO.Text = "AO Output";
			this.btnAO.Click += new System.EventHandler(this.btnAO_Click);
			// 
			// btnExit
			// 
			this.btnExit.Location = new System.Drawing.Point(257, 229);
			this.btnExit.Name = "btnExit";
			this.btnExit.Size = new System.Drawing.Size(109, 29);
			this.btnExit.TabIndex = 66;
			this.btnExit.Text = "Exit";
			this.btnExit.Click += new System.EventHandler(this.btnExit_Click);
			// 
			// cboSlotIndex
			// 
			this.cboSlotIndex.Location = new System.Drawing.Point(209, 72);
			this.cboSlotIndex.Name = "cboSlotIndex";
			this.cboSlotIndex.Size = new System.Drawing.Size(173, 23);
			this.cboSlotIndex.TabIndex = 67;
			this.cboSlotIndex.SelectedIndexChanged += new System.EventHandler(this.cboSlotIndex_SelectedIndexChanged);
			// 
			// cboRange
			// 
			this.cboRange.Location = new System.Drawing.Point(209, 112);
			this.cboRange.Name = "cboRange";
			this.cboRange.Size = new System.Drawing.Size(325, 23);
			this.cboRange.TabIndex = 68;
			// 
			// label4
			// 
			this.label4.Location = new System.Drawing.Point(19, 33);
			this.label4.Name = "label4";
			this.label4.Size = new System.Drawing.Size(100, 24);
			this.label4.Text = "Library Version";
			// 
			// txtLibVer
			// 
			this.txtLibVer.Location = new System.Drawing.Point(138, 34);
			this.txtLibVer.Name = "txtLibVer";
			this.txtLibVer.ReadOnly = true;
			this.txtLibVer.Size = new System.Drawing.Size(129, 23);
			this.txtLibVer.TabIndex = 90;
			// 
			// txtLibDate
			// 
			this.txtLibDate.Location = new System.Drawing.Point(374, 35);
			this.txtLibDate.Name = "txtLibDate";
			this.txtLibDate.ReadOnly = true;
			this.txtLibDate.Size = new System.Drawing.Size(129, 23);
			this.txtLibDate.TabIndex = 92;
			// 
			// label6
			// 
			this.label6.Location = new System.Drawing.Point(292, 35);
			this.label6.Name = "label6";
			this.label6.Size = new System.Drawing.Size(100, 24);
			this.label6.Text = "Library Date";
			// 
			// lbID
			// 
			this.lbID.BackColor = System.Drawing.SystemColors.ControlLightLight;
			this.lbID.Location = new System.Drawing.Point(388, 72);
			this.lbID.Name = "lbID";
			this.lbID.Size = new System.Drawing.Size(146, 24);
			// 
			// cboChIndex
			// 
			this.cboChIndex.Location = new System.Drawing.Point(209, 151);
			this.cboChIndex.Name = "cboChIndex";
			this.cboChIndex.Size = new System.Drawing.Size(325, 23);
			this.cboChIndex.TabIndex = 122;
			// 
			// label5
			// 
			this.label5.Location = new System.Drawing.Point(18, 151);
			this.label5.Name = "label5";
			this.label5.Size = new System.Drawing.Size(185, 28);
			this.label5.Text = "Select 8024W output channel";
			// 
			// sBar
			// 
			this.sBar.Location = new System.Drawing.Point(0, 295);
			this.sBar.Name = "sBar";
			this.sBar.Size = new System.Drawing.Size(546, 24);
			// 
			// Form1
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
			this.AutoScroll = true;
			this.ClientSize = new System.Drawing.Size(546, 319);
			this.Controls.Add(this.sBar);
			this.Controls.Add(this.cboChIndex);
			this.Controls.Add(this.label5);
			this.Controls.Add(this.lbID);
			this.Controls.Add(this.txtLibDate);
			this.Controls.Add(this.label6);
			this.Controls.Add(this.txtLibVer);
			this.Controls.Add(this.label4);
			this.Controls.Add(this.cboRange);
			this.Controls.Add(this.cboSlotIndex);
			this.Controls.Add(this.btnExit);
			this.Controls.Add(this.btnAO);
			this.Controls.Add(this.txtAO);
			this.Controls.Add(this.label10);
			this.Controls.Add(this.label3);
			this.Controls.Add(this.label1);
			this.Name = "Form1";
			this.Text = "i-8024W Demo for DotNet Version";
			this.Load += new System.EventHandler(this.Form1_Load);
			this.ResumeLayout(false);
		}



        #endregion

        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label3;
        
        
        private System.Windows.Forms.Label label10;
        
        private System.Windows.Forms.TextBox txtAO;
        private System.Windows.Forms.Button btnAO;
        private System.Windows.Forms.Button btnExit;
        private System.Windows.Forms.ComboBox cboSlotIndex;
        private System.Windows.Forms.ComboBox cboRange;
        
        private System.Windows.Forms.Timer timer1;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox txtLibVer;
        private System.Windows.Forms.TextBox txtLibDate;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Label lbID;
        private System.Windows.Forms.ComboBox cboChIndex;
        private System.Windows.Forms.Label label5;
    private System.Windows.Forms.StatusBar sBar;
    }
}

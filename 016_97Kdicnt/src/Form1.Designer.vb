<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Clean up any resources being used.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	''' <summary>
	''' Required designer variable.
	''' </summary>
	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.cmbSlot = New System.Windows.Forms.ComboBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.label11 = New System.Windows.Forms.Label()
		Me.txtDICNTChannel = New System.Windows.Forms.TextBox()
		Me.Panel2 = New System.Windows.Forms.Panel()
		Me.txtChannel = New System.Windows.Forms.TextBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Button4 = New System.Windows.Forms.Button()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Panel3 = New System.Windows.Forms.Panel()
		Me.button3 = New System.Windows.Forms.Button()
		Me.textBox1 = New System.Windows.Forms.TextBox()
		Me.button2 = New System.Windows.Forms.Button()
		Me.label10 = New System.Windows.Forms.Label()
		Me.textBox2 = New System.Windows.Forms.TextBox()
		Me.Panel1.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.Panel3.SuspendLayout()
		Me.SuspendLayout()
		' 
		' Panel1
		' 
		Me.Panel1.BackColor = System.Drawing.Color.FromArgb((CInt((CByte(255)))), (CInt((CByte(128)))), (CInt((CByte(128)))))
		Me.Panel1.Controls.Add(Me.cmbSlot)
		Me.Panel1.Controls.Add(Me.Label3)
		Me.Panel1.Controls.Add(Me.Label2)
		Me.Panel1.Controls.Add(Me.Label1)
		Me.Panel1.Location = New System.Drawing.Point(16, 16)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(303, 90)
		' 
		' cmbSlot
		' 
		Me.cmbSlot.Font = New System.Drawing.Font("Tahoma", 16.0F, System.Drawing.FontStyle.Regular)
		Me.cmbSlot.Items.Add("0")
		Me.cmbSlot.Items.Add("1")
		Me.cmbSlot.Items.Add("2")
		Me.cmbSlot.Items.Add("3")
		Me.cmbSlot.Items.Add("4")
		Me.cmbSlot.Items.Add("5")
		Me.cmbSlot.Items.Add("6")
		Me.cmbSlot.Items.Add("7")
		Me.cmbSlot.Location = New System.Drawing.Point(116, 40)
		Me.cmbSlot.Name = "cmbSlot"
		Me.cmbSlot.Size = New System.Drawing.Size(119, 32)
		Me.cmbSlot.TabIndex = 3
		' 
		' Label3
		' 
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 14.0F, System.Drawing.FontStyle.Regular)
		Me.Label3.Location = New System.Drawing.Point(59, 43)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(41, 34)
		Me.Label3.Text = "slot"
		' 
		' Label2
		' 
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0F, System.Drawing.FontStyle.Regular)
		Me.Label2.Location = New System.Drawing.Point(93, 11)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(132, 20)
		Me.Label2.Text = "select insert slot"
		' 
		' Label1
		' 
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 16.0F, System.Drawing.FontStyle.Regular)
		Me.Label1.Location = New System.Drawing.Point(18, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(82, 30)
		Me.Label1.Text = "Step 1:"
		' 
		' Label8
		' 
		Me.Label8.Font = New System.Drawing.Font("Tahoma", 12.0F, System.Drawing.FontStyle.Regular)
		Me.Label8.Location = New System.Drawing.Point(93, 21)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(194, 30)
		Me.Label8.Text = "click button to read data"
		' 
		' label11
		' 
		Me.label11.Font = New System.Drawing.Font("Tahoma", 14.0F, System.Drawing.FontStyle.Regular)
		Me.label11.Location = New System.Drawing.Point(11, 92)
		Me.label11.Name = "label11"
		Me.label11.Size = New System.Drawing.Size(225, 20)
		Me.label11.Text = "Current Counter Channel"
		' 
		' txtDICNTChannel
		' 
		Me.txtDICNTChannel.Font = New System.Drawing.Font("Tahoma", 16.0F, System.Drawing.FontStyle.Regular)
		Me.txtDICNTChannel.Location = New System.Drawing.Point(242, 86)
		Me.txtDICNTChannel.Name = "txtDICNTChannel"
		Me.txtDICNTChannel.Size = New System.Drawing.Size(52, 32)
		Me.txtDICNTChannel.TabIndex = 9
		Me.txtDICNTChannel.Text = "1"
		' 
		' Panel2
		' 
		Me.Panel2.BackColor = System.Drawing.Color.FromArgb((CInt((CByte(255)))), (CInt((CByte(255)))), (CInt((CByte(128)))))
		Me.Panel2.Controls.Add(Me.txtDICNTChannel)
		Me.Panel2.Controls.Add(Me.label11)
		Me.Panel2.Controls.Add(Me.txtChannel)
		Me.Panel2.Controls.Add(Me.Label6)
		Me.Panel2.Controls.Add(Me.Label5)
		Me.Panel2.Controls.Add(Me.Label4)
		Me.Panel2.Location = New System.Drawing.Point(15, 112)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(303, 129)
		' 
		' txtChannel
		' 
		Me.txtChannel.Font = New System.Drawing.Font("Tahoma", 16.0F, System.Drawing.FontStyle.Regular)
		Me.txtChannel.Location = New System.Drawing.Point(242, 48)
		Me.txtChannel.Name = "txtChannel"
		Me.txtChannel.Size = New System.Drawing.Size(52, 32)
		Me.txtChannel.TabIndex = 4
		Me.txtChannel.Text = "16"
		' 
		' Label6
		' 
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 14.0F, System.Drawing.FontStyle.Regular)
		Me.Label6.Location = New System.Drawing.Point(11, 54)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(129, 20)
		Me.Label6.Text = "Total Channel"
		' 
		' Label5
		' 
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 12.0F, System.Drawing.FontStyle.Regular)
		Me.Label5.Location = New System.Drawing.Point(93, 21)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(194, 20)
		Me.Label5.Text = "input your output channel"
		' 
		' Label4
		' 
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 16.0F, System.Drawing.FontStyle.Regular)
		Me.Label4.Location = New System.Drawing.Point(18, 16)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(82, 30)
		Me.Label4.Text = "Step 2:"
		' 
		' Button4
		' 
		Me.Button4.Font = New System.Drawing.Font("Tahoma", 16.0F, System.Drawing.FontStyle.Regular)
		Me.Button4.ForeColor = System.Drawing.Color.Blue
		Me.Button4.Location = New System.Drawing.Point(13, 166)
		Me.Button4.Name = "Button4"
		Me.Button4.Size = New System.Drawing.Size(280, 32)
		Me.Button4.TabIndex = 20
		Me.Button4.Text = "Read DI Counter_MF" & vbCr & vbLf & ""
		' 
		' Label7
		' 
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 16.0F, System.Drawing.FontStyle.Regular)
		Me.Label7.Location = New System.Drawing.Point(18, 17)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(82, 30)
		Me.Label7.Text = "Step 3:"
		' 
		' Panel3
		' 
		Me.Panel3.BackColor = System.Drawing.Color.FromArgb((CInt((CByte(128)))), (CInt((CByte(255)))), (CInt((CByte(128)))))
		Me.Panel3.Controls.Add(Me.Button4)
		Me.Panel3.Controls.Add(Me.button3)
		Me.Panel3.Controls.Add(Me.textBox1)
		Me.Panel3.Controls.Add(Me.button2)
		Me.Panel3.Controls.Add(Me.label10)
		Me.Panel3.Controls.Add(Me.Label8)
		Me.Panel3.Controls.Add(Me.Label7)
		Me.Panel3.Location = New System.Drawing.Point(15, 247)
		Me.Panel3.Name = "Panel3"
		Me.Panel3.Size = New System.Drawing.Size(303, 218)
		' 
		' button3
		' 
		Me.button3.Font = New System.Drawing.Font("Tahoma", 16.0F, System.Drawing.FontStyle.Regular)
		Me.button3.Location = New System.Drawing.Point(13, 115)
		Me.button3.Name = "button3"
		Me.button3.Size = New System.Drawing.Size(101, 32)
		Me.button3.TabIndex = 21
		Me.button3.Text = "Clear "
		' 
		' textBox1
		' 
		Me.textBox1.Font = New System.Drawing.Font("Tahoma", 16.0F, System.Drawing.FontStyle.Regular)
		Me.textBox1.Location = New System.Drawing.Point(167, 65)
		Me.textBox1.Name = "textBox1"
		Me.textBox1.Size = New System.Drawing.Size(126, 32)
		Me.textBox1.TabIndex = 19
		Me.textBox1.Text = "0"
		' 
		' button2
		' 
		Me.button2.Font = New System.Drawing.Font("Tahoma", 16.0F, System.Drawing.FontStyle.Regular)
		Me.button2.Location = New System.Drawing.Point(120, 115)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(173, 32)
		Me.button2.TabIndex = 20
		Me.button2.Text = "Read DI Counter"
		' 
		' label10
		' 
		Me.label10.Font = New System.Drawing.Font("Tahoma", 14.0F, System.Drawing.FontStyle.Regular)
		Me.label10.Location = New System.Drawing.Point(11, 65)
		Me.label10.Name = "label10"
		Me.label10.Size = New System.Drawing.Size(160, 32)
		Me.label10.Text = "DI Counter Value"
		' 
		' textBox2
		' 
		Me.textBox2.Location = New System.Drawing.Point(324, 16)
		Me.textBox2.Multiline = True
		Me.textBox2.Name = "textBox2"
		Me.textBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.textBox2.Size = New System.Drawing.Size(303, 449)
		Me.textBox2.TabIndex = 11
		Me.textBox2.Text = resources.GetString("textBox2.Text")
		' 
		' Form1
		' 
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0F, 96.0F)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoScroll = True
		Me.ClientSize = New System.Drawing.Size(643, 480)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.Panel2)
		Me.Controls.Add(Me.Panel3)
		Me.Controls.Add(Me.textBox2)
		Me.Name = "Form1"
		Me.Text = "97K_di_cnt"
		Me.Panel1.ResumeLayout(False)
		Me.Panel2.ResumeLayout(False)
		Me.Panel3.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents cmbSlot As System.Windows.Forms.ComboBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Private WithEvents label11 As System.Windows.Forms.Label
	Private WithEvents txtDICNTChannel As System.Windows.Forms.TextBox
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents txtChannel As System.Windows.Forms.TextBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Private WithEvents Button4 As System.Windows.Forms.Button
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Panel3 As System.Windows.Forms.Panel
	Private WithEvents button3 As System.Windows.Forms.Button
	Private WithEvents textBox1 As System.Windows.Forms.TextBox
	Private WithEvents button2 As System.Windows.Forms.Button
	Private WithEvents label10 As System.Windows.Forms.Label
	Private WithEvents textBox2 As System.Windows.Forms.TextBox
End Class

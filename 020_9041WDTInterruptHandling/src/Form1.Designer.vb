<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.label11 = New System.Windows.Forms.Label
        Me.textBox_The_SafeValue = New System.Windows.Forms.TextBox
        Me.label_WDT_State = New System.Windows.Forms.Label
        Me.label10 = New System.Windows.Forms.Label
        Me.button_Disable_WDT = New System.Windows.Forms.Button
        Me.textBox_ReadSafeValue = New System.Windows.Forms.TextBox
        Me.button_ReadSafeValue = New System.Windows.Forms.Button
        Me.label5 = New System.Windows.Forms.Label
        Me.btnReadDo = New System.Windows.Forms.Button
        Me.txtbReadDo = New System.Windows.Forms.TextBox
        Me.label4 = New System.Windows.Forms.Label
        Me.btnWriteDO = New System.Windows.Forms.Button
        Me.panel4 = New System.Windows.Forms.Panel
        Me.label9 = New System.Windows.Forms.Label
        Me.btnClearDO = New System.Windows.Forms.Button
        Me.txtbDOValue = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.label3 = New System.Windows.Forms.Label
        Me.txtbDOChannels = New System.Windows.Forms.TextBox
        Me.label2 = New System.Windows.Forms.Label
        Me.cmbDOSlot = New System.Windows.Forms.ComboBox
        Me.label1 = New System.Windows.Forms.Label
        Me.butSetSafeValue = New System.Windows.Forms.Button
        Me.txtbWTDTimeout = New System.Windows.Forms.TextBox
        Me.labWTDTimeout = New System.Windows.Forms.Label
        Me.butStopRefresh = New System.Windows.Forms.Button
        Me.panel1 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.timer1 = New System.Windows.Forms.Timer
        Me.Timer2 = New System.Windows.Forms.Timer
        Me.panel4.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'label11
        '
        Me.label11.Location = New System.Drawing.Point(18, 70)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(102, 18)
        Me.label11.Text = "The SafeValue :"
        '
        'textBox_The_SafeValue
        '
        Me.textBox_The_SafeValue.Location = New System.Drawing.Point(126, 65)
        Me.textBox_The_SafeValue.Name = "textBox_The_SafeValue"
        Me.textBox_The_SafeValue.Size = New System.Drawing.Size(87, 23)
        Me.textBox_The_SafeValue.TabIndex = 53
        Me.textBox_The_SafeValue.Text = "0"
        '
        'label_WDT_State
        '
        Me.label_WDT_State.Location = New System.Drawing.Point(140, 18)
        Me.label_WDT_State.Name = "label_WDT_State"
        Me.label_WDT_State.Size = New System.Drawing.Size(57, 18)
        Me.label_WDT_State.Text = "Disable"
        '
        'label10
        '
        Me.label10.Location = New System.Drawing.Point(18, 18)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(110, 18)
        Me.label10.Text = "Now WDT State :"
        '
        'button_Disable_WDT
        '
        Me.button_Disable_WDT.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.button_Disable_WDT.Location = New System.Drawing.Point(321, 39)
        Me.button_Disable_WDT.Name = "button_Disable_WDT"
        Me.button_Disable_WDT.Size = New System.Drawing.Size(73, 21)
        Me.button_Disable_WDT.TabIndex = 47
        Me.button_Disable_WDT.Text = "Disable WDT"
        '
        'textBox_ReadSafeValue
        '
        Me.textBox_ReadSafeValue.Location = New System.Drawing.Point(321, 13)
        Me.textBox_ReadSafeValue.Name = "textBox_ReadSafeValue"
        Me.textBox_ReadSafeValue.ReadOnly = True
        Me.textBox_ReadSafeValue.Size = New System.Drawing.Size(73, 23)
        Me.textBox_ReadSafeValue.TabIndex = 42
        '
        'button_ReadSafeValue
        '
        Me.button_ReadSafeValue.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.button_ReadSafeValue.Location = New System.Drawing.Point(219, 15)
        Me.button_ReadSafeValue.Name = "button_ReadSafeValue"
        Me.button_ReadSafeValue.Size = New System.Drawing.Size(97, 21)
        Me.button_ReadSafeValue.TabIndex = 41
        Me.button_ReadSafeValue.Text = "Read Safe Value : "
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(188, 44)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(30, 18)
        Me.label5.Text = "(s)"
        '
        'btnReadDo
        '
        Me.btnReadDo.Location = New System.Drawing.Point(219, 100)
        Me.btnReadDo.Name = "btnReadDo"
        Me.btnReadDo.Size = New System.Drawing.Size(73, 21)
        Me.btnReadDo.TabIndex = 31
        Me.btnReadDo.Text = "Read DO"
        '
        'txtbReadDo
        '
        Me.txtbReadDo.Location = New System.Drawing.Point(120, 100)
        Me.txtbReadDo.Name = "txtbReadDo"
        Me.txtbReadDo.ReadOnly = True
        Me.txtbReadDo.Size = New System.Drawing.Size(93, 23)
        Me.txtbReadDo.TabIndex = 42
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(0, -3)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(160, 18)
        Me.label4.Text = "※ Safe Value and WDT :"
        '
        'btnWriteDO
        '
        Me.btnWriteDO.Location = New System.Drawing.Point(219, 63)
        Me.btnWriteDO.Name = "btnWriteDO"
        Me.btnWriteDO.Size = New System.Drawing.Size(73, 21)
        Me.btnWriteDO.TabIndex = 29
        Me.btnWriteDO.Text = "Write DO"
        '
        'panel4
        '
        Me.panel4.BackColor = System.Drawing.Color.DarkKhaki
        Me.panel4.Controls.Add(Me.label9)
        Me.panel4.Controls.Add(Me.txtbReadDo)
        Me.panel4.Controls.Add(Me.btnReadDo)
        Me.panel4.Controls.Add(Me.btnClearDO)
        Me.panel4.Controls.Add(Me.btnWriteDO)
        Me.panel4.Controls.Add(Me.txtbDOValue)
        Me.panel4.Controls.Add(Me.Label6)
        Me.panel4.Controls.Add(Me.label3)
        Me.panel4.Controls.Add(Me.txtbDOChannels)
        Me.panel4.Controls.Add(Me.label2)
        Me.panel4.Controls.Add(Me.cmbDOSlot)
        Me.panel4.Controls.Add(Me.label1)
        Me.panel4.Location = New System.Drawing.Point(4, 10)
        Me.panel4.Name = "panel4"
        Me.panel4.Size = New System.Drawing.Size(406, 130)
        '
        'label9
        '
        Me.label9.Location = New System.Drawing.Point(0, -3)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(160, 18)
        Me.label9.Text = "※ Do Control : "
        '
        'btnClearDO
        '
        Me.btnClearDO.Location = New System.Drawing.Point(321, 100)
        Me.btnClearDO.Name = "btnClearDO"
        Me.btnClearDO.Size = New System.Drawing.Size(73, 21)
        Me.btnClearDO.TabIndex = 30
        Me.btnClearDO.Text = "Clear DO"
        '
        'txtbDOValue
        '
        Me.txtbDOValue.Location = New System.Drawing.Point(120, 61)
        Me.txtbDOValue.Name = "txtbDOValue"
        Me.txtbDOValue.Size = New System.Drawing.Size(93, 23)
        Me.txtbDOValue.TabIndex = 28
        Me.txtbDOValue.Text = "ffffffff"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(18, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 21)
        Me.Label6.Text = "Read DO"
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(18, 61)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(96, 21)
        Me.label3.Text = "DO Value(Hex)"
        '
        'txtbDOChannels
        '
        Me.txtbDOChannels.Location = New System.Drawing.Point(321, 20)
        Me.txtbDOChannels.Name = "txtbDOChannels"
        Me.txtbDOChannels.Size = New System.Drawing.Size(73, 23)
        Me.txtbDOChannels.TabIndex = 27
        Me.txtbDOChannels.Text = "32"
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(219, 22)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(96, 21)
        Me.label2.Text = "Total Channels"
        '
        'cmbDOSlot
        '
        Me.cmbDOSlot.Items.Add("0")
        Me.cmbDOSlot.Items.Add("1")
        Me.cmbDOSlot.Items.Add("2")
        Me.cmbDOSlot.Items.Add("3")
        Me.cmbDOSlot.Items.Add("4")
        Me.cmbDOSlot.Items.Add("5")
        Me.cmbDOSlot.Items.Add("6")
        Me.cmbDOSlot.Items.Add("7")
        Me.cmbDOSlot.Location = New System.Drawing.Point(118, 22)
        Me.cmbDOSlot.Name = "cmbDOSlot"
        Me.cmbDOSlot.Size = New System.Drawing.Size(95, 23)
        Me.cmbDOSlot.TabIndex = 26
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(18, 24)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(81, 21)
        Me.label1.Text = "DO Slot"
        '
        'butSetSafeValue
        '
        Me.butSetSafeValue.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butSetSafeValue.Location = New System.Drawing.Point(18, 94)
        Me.butSetSafeValue.Name = "butSetSafeValue"
        Me.butSetSafeValue.Size = New System.Drawing.Size(195, 21)
        Me.butSetSafeValue.TabIndex = 32
        Me.butSetSafeValue.Text = "Set SafeValue and Enable WDT"
        '
        'txtbWTDTimeout
        '
        Me.txtbWTDTimeout.Location = New System.Drawing.Point(126, 39)
        Me.txtbWTDTimeout.Name = "txtbWTDTimeout"
        Me.txtbWTDTimeout.Size = New System.Drawing.Size(54, 23)
        Me.txtbWTDTimeout.TabIndex = 39
        Me.txtbWTDTimeout.Text = "3"
        '
        'labWTDTimeout
        '
        Me.labWTDTimeout.Location = New System.Drawing.Point(18, 41)
        Me.labWTDTimeout.Name = "labWTDTimeout"
        Me.labWTDTimeout.Size = New System.Drawing.Size(95, 21)
        Me.labWTDTimeout.Text = "WTDTimeout"
        '
        'butStopRefresh
        '
        Me.butStopRefresh.Enabled = False
        Me.butStopRefresh.Location = New System.Drawing.Point(219, 39)
        Me.butStopRefresh.Name = "butStopRefresh"
        Me.butStopRefresh.Size = New System.Drawing.Size(97, 21)
        Me.butStopRefresh.TabIndex = 33
        Me.butStopRefresh.Text = "Stop Refresh"
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.panel1.Controls.Add(Me.Label7)
        Me.panel1.Controls.Add(Me.label11)
        Me.panel1.Controls.Add(Me.textBox_The_SafeValue)
        Me.panel1.Controls.Add(Me.label_WDT_State)
        Me.panel1.Controls.Add(Me.label10)
        Me.panel1.Controls.Add(Me.button_Disable_WDT)
        Me.panel1.Controls.Add(Me.textBox_ReadSafeValue)
        Me.panel1.Controls.Add(Me.button_ReadSafeValue)
        Me.panel1.Controls.Add(Me.label5)
        Me.panel1.Controls.Add(Me.label4)
        Me.panel1.Controls.Add(Me.txtbWTDTimeout)
        Me.panel1.Controls.Add(Me.labWTDTimeout)
        Me.panel1.Controls.Add(Me.butStopRefresh)
        Me.panel1.Controls.Add(Me.butSetSafeValue)
        Me.panel1.Location = New System.Drawing.Point(4, 144)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(406, 121)
        Me.panel1.Tag = ""
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(220, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(174, 50)
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(413, 272)
        Me.Controls.Add(Me.panel4)
        Me.Controls.Add(Me.panel1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.panel4.ResumeLayout(False)
        Me.panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents label11 As System.Windows.Forms.Label
    Private WithEvents textBox_The_SafeValue As System.Windows.Forms.TextBox
    Private WithEvents label_WDT_State As System.Windows.Forms.Label
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents button_Disable_WDT As System.Windows.Forms.Button
    Private WithEvents textBox_ReadSafeValue As System.Windows.Forms.TextBox
    Private WithEvents button_ReadSafeValue As System.Windows.Forms.Button
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents btnReadDo As System.Windows.Forms.Button
    Private WithEvents txtbReadDo As System.Windows.Forms.TextBox
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents btnWriteDO As System.Windows.Forms.Button
    Private WithEvents panel4 As System.Windows.Forms.Panel
    Private WithEvents label9 As System.Windows.Forms.Label
    Private WithEvents txtbDOValue As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents txtbDOChannels As System.Windows.Forms.TextBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents cmbDOSlot As System.Windows.Forms.ComboBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents btnClearDO As System.Windows.Forms.Button
    Private WithEvents butSetSafeValue As System.Windows.Forms.Button
    Private WithEvents txtbWTDTimeout As System.Windows.Forms.TextBox
    Private WithEvents labWTDTimeout As System.Windows.Forms.Label
    Private WithEvents butStopRefresh As System.Windows.Forms.Button
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

End Class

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
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnGetWDT = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer
        Me.btnCfgWDT = New System.Windows.Forms.Button
        Me.btnRestWDT = New System.Windows.Forms.Button
        Me.labWTDTimeout = New System.Windows.Forms.Label
        Me.txtbWTDTimeout = New System.Windows.Forms.TextBox
        Me.btnRefreshWDT = New System.Windows.Forms.Button
        Me.cmbDOSlot = New System.Windows.Forms.ComboBox
        Me.label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(74, 205)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(126, 23)
        Me.TextBox1.TabIndex = 119
        Me.TextBox1.Text = "TextBox1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(99, 179)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.Text = "WDT Status"
        '
        'btnGetWDT
        '
        Me.btnGetWDT.Location = New System.Drawing.Point(139, 88)
        Me.btnGetWDT.Name = "btnGetWDT"
        Me.btnGetWDT.Size = New System.Drawing.Size(118, 37)
        Me.btnGetWDT.TabIndex = 118
        Me.btnGetWDT.Text = "Get WDT Config"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'btnCfgWDT
        '
        Me.btnCfgWDT.Location = New System.Drawing.Point(11, 88)
        Me.btnCfgWDT.Name = "btnCfgWDT"
        Me.btnCfgWDT.Size = New System.Drawing.Size(118, 37)
        Me.btnCfgWDT.TabIndex = 117
        Me.btnCfgWDT.Text = "Config WDT"
        '
        'btnRestWDT
        '
        Me.btnRestWDT.Location = New System.Drawing.Point(11, 133)
        Me.btnRestWDT.Name = "btnRestWDT"
        Me.btnRestWDT.Size = New System.Drawing.Size(118, 37)
        Me.btnRestWDT.TabIndex = 116
        Me.btnRestWDT.Text = "Reset WDT"
        '
        'labWTDTimeout
        '
        Me.labWTDTimeout.Location = New System.Drawing.Point(11, 48)
        Me.labWTDTimeout.Name = "labWTDTimeout"
        Me.labWTDTimeout.Size = New System.Drawing.Size(125, 25)
        Me.labWTDTimeout.Text = "WTDTimeout (0.1s)"
        '
        'txtbWTDTimeout
        '
        Me.txtbWTDTimeout.Location = New System.Drawing.Point(144, 48)
        Me.txtbWTDTimeout.Name = "txtbWTDTimeout"
        Me.txtbWTDTimeout.Size = New System.Drawing.Size(113, 23)
        Me.txtbWTDTimeout.TabIndex = 115
        Me.txtbWTDTimeout.Text = "50"
        '
        'btnRefreshWDT
        '
        Me.btnRefreshWDT.Location = New System.Drawing.Point(139, 133)
        Me.btnRefreshWDT.Name = "btnRefreshWDT"
        Me.btnRefreshWDT.Size = New System.Drawing.Size(118, 37)
        Me.btnRefreshWDT.TabIndex = 114
        Me.btnRefreshWDT.Text = "Refresh WTD"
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
        Me.cmbDOSlot.Location = New System.Drawing.Point(143, 12)
        Me.cmbDOSlot.Name = "cmbDOSlot"
        Me.cmbDOSlot.Size = New System.Drawing.Size(113, 23)
        Me.cmbDOSlot.TabIndex = 113
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(11, 11)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(81, 25)
        Me.label1.Text = "Slot"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(269, 239)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnGetWDT)
        Me.Controls.Add(Me.btnCfgWDT)
        Me.Controls.Add(Me.btnRestWDT)
        Me.Controls.Add(Me.labWTDTimeout)
        Me.Controls.Add(Me.txtbWTDTimeout)
        Me.Controls.Add(Me.btnRefreshWDT)
        Me.Controls.Add(Me.cmbDOSlot)
        Me.Controls.Add(Me.label1)
        Me.Name = "Form1"
        Me.Text = "97k_wdt_status"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents btnGetWDT As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Private WithEvents btnCfgWDT As System.Windows.Forms.Button
    Private WithEvents btnRestWDT As System.Windows.Forms.Button
    Private WithEvents labWTDTimeout As System.Windows.Forms.Label
    Private WithEvents txtbWTDTimeout As System.Windows.Forms.TextBox
    Private WithEvents btnRefreshWDT As System.Windows.Forms.Button
    Private WithEvents cmbDOSlot As System.Windows.Forms.ComboBox
    Private WithEvents label1 As System.Windows.Forms.Label

End Class

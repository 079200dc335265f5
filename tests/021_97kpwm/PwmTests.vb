Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports PACNET
Imports Xunit

''' <summary>
''' Tests of the PWM screen. h drives and checks the module directly, and slot 7 is the slot the
''' form writes to when no other slot is chosen.
''' </summary>
Public Class PwmTests
    Implements IDisposable

    Private ReadOnly form As _97k_pwm.Form1
    Private ReadOnly h As IntPtr = UART.Open("")

    Public Sub New()
        Environment.SetEnvironmentVariable("PAC_STATE", Path.GetTempFileName())
        Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "5")
        ' The start bits are Shared by every Form1: each test starts, as the program does, with none.
        Array.Clear(CType(GetType(_97k_pwm.Form1).GetField("pwmStartBit", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Byte()), 0, 8)
        form = Open(New _97k_pwm.Form1())
        ' Mono under Xvfb, with no window manager, never activates a window: the test does, as the user's focus would.
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {EventArgs.Empty})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Ctl(ByVal name As String) As Control
        Return Find(Of Control)(form, name)
    End Function

    Private Function Press(ByVal button As String) As String
        Return Click(Find(Of Button)(form, button))
    End Function

    ' Clicks a channel's Enable box as a user does (under Mono, setting Checked raises no CheckStateChanged).
    Private Sub Toggle(ByVal ch As Integer)
        ' ch picks the box named ckEnPWM0 to ckEnPWM7. OnClick is protected, so it is called by
        ' reflection.
        GetType(CheckBox).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of CheckBox)(form, "ckEnPWM" & ch), {EventArgs.Empty})
    End Sub

    ' Continuous channels on the module, started by the given mask.
    Private Sub Run(ByVal slot As Integer, ByVal mask As Short)
        ' Every channel is set to 1000 Hz and mode 1, so the mask alone decides which channels
        ' run.
        For ch As Short = 0 To 7
            PWM.SetPWMFrequency(h, slot, ch, 1000)
            PWM.SetPWMMode(h, slot, ch, 1)
        Next
        ' Bit n of the mask starts channel n, so 0xA starts channels 1 and 3.
        PWM.SetPWMStart(h, slot, mask)
    End Sub

    ' The channels whose PWM runs on the slot, one bit each.
    Private Function Running(ByVal slot As Integer) As Integer
        Dim started(7) As Byte, di(7) As Byte
        PWM.GetPWMDIOStatus(h, slot, started, di)
        Dim mask As Integer = 0
        For ch As Integer = 0 To 7
            ' Each channel's started byte is shifted to its own bit, so channels 0 and 2 started
            ' give 0x5.
            mask = mask Or started(ch) << ch
        Next
        Return mask
    End Function

    <Fact>
    Public Sub SlotChoiceSendsToThatSlot()
        Find(Of ComboBox)(form, "cboSlot").SelectedIndex = 3
        ' Channel 2 is set on slot 3 only, so slot 7 keeps frequency 0.
        Press("btnPWM2")
        Dim freq As UInteger
        PWM.GetPWMFrequency(h, 3, 2, freq)
        Assert.Equal(1000UI, freq)
        PWM.GetPWMFrequency(h, 7, 2, freq)
        Assert.Equal(0UI, freq)
    End Sub

    <Fact>
    Public Sub SetWritesTheChannelAndReadsItBack()
        Ctl("txtHz1").Text = "2500"
        Ctl("txtDuty1").Text = "7.5"
        Ctl("txtCnt1").Text = "42"
        Find(Of ComboBox)(form, "cboMode1").SelectedIndex = 1
        ' Set writes the frequency, duty, pulse count and mode index, then reads them back into
        ' the boxes.
        Assert.Equal("", Press("btnPWM1"))
        Dim freq As UInteger, duty As Single, count As Integer, mode As Integer
        PWM.GetPWMFrequency(h, 7, 1, freq)
        PWM.GetPWMDuty(h, 7, 1, duty)
        PWM.GetPWMPulseCount(h, 7, 1, count)
        PWM.GetPWMMode(h, 7, 1, mode)
        Assert.Equal({2500UI, 7.5F, 42, 1}, New Object() {freq, duty, count, mode})
        ' The duty read back is shown as 07.5, not as it was typed.
        Assert.Equal({"2500", "07.5", "42"}, {Ctl("txtHz1").Text, Ctl("txtDuty1").Text, Ctl("txtCnt1").Text})
    End Sub

    <Fact>
    Public Sub EnableCheckBoxesStartAndStopTheirChannels()
        ' All channels are configured but none is started, so only the toggles start them.
        ' Toggling 0 and 2 gives 0x5, and toggling 0 again leaves 0x4.
        Run(7, 0)
        Toggle(0)
        Toggle(2)
        Assert.Equal(&H5, Running(7))
        Toggle(0)
        Assert.Equal(&H4, Running(7))
    End Sub

    <Fact>
    Public Sub ReadShowsPwmAndDIAndSetsTheBoxesWithoutWritingThem()
        Run(7, &HA)
        ' Channel 1 runs at duty 100, and after Read its DI shows ON while channel 3's DI shows
        ' OFF.
        PWM.SetPWMDuty(h, 7, 1, 100)
        Press("btnRead")
        Assert.Equal({"OFF", "ON", "OFF", "ON"}, {Ctl("pwm0").Text, Ctl("pwm1").Text, Ctl("pwm2").Text, Ctl("pwm3").Text})
        Assert.Equal({"ON", "OFF"}, {Ctl("lbDI1").Text, Ctl("lbDI3").Text})
        ' Read ticks the boxes of the running channels, and Running still returning 0xA shows that
        ' it started or stopped nothing.
        Assert.True(Find(Of CheckBox)(form, "ckEnPWM3").Checked)
        Assert.False(Find(Of CheckBox)(form, "ckEnPWM0").Checked)
        Assert.Equal(&HA, Running(7))
    End Sub

    <Fact>
    Public Sub ABoxChangedAfterReadKeepsTheChannelsReadAsRunning()
        Run(7, &H1)
        Press("btnRead")
        ' Channel 0, seen running by Read, stays started when channel 1 is toggled on, which gives
        ' 0x3.
        Toggle(1)
        Assert.Equal(&H3, Running(7))
    End Sub

    <Fact>
    Public Sub SaveKeepsTheConfigurationOrShowsTheErrCode()
        Assert.Equal("", Press("btnSavePWM"))
        ' Saving works on the default slot but fails with the error on the empty slot 5.
        Find(Of ComboBox)(form, "cboSlot").SelectedIndex = 5
        Assert.Equal("ModuleNotFound" & vbLf & "Error Code: 0x10002", Press("btnSavePWM"))
    End Sub

    <Fact>
    Public Sub EmptySlotShowsTheErrCodeOnceForASet()
        Find(Of ComboBox)(form, "cboSlot").SelectedIndex = 5
        ' Set makes several writes, yet only one error message appears.
        Assert.Equal("ModuleNotFound" & vbLf & "Error Code: 0x10002", Press("btnPWM0"))
    End Sub

    <Fact>
    Public Sub FrequencyThatIsNotANumberIsReportedBeforeAnyWrite()
        Ctl("txtHz0").Text = "abc"
        Assert.Equal("Input string was not in a correct format.", Press("btnPWM0"))
        Dim count As Integer
        ' The parse fails before any write, so channel 0's pulse count stays 0.
        PWM.GetPWMPulseCount(h, 7, 0, count)
        Assert.Equal(0, count)
    End Sub
End Class

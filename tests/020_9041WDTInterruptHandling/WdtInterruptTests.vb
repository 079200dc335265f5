Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports PACNET
Imports Xunit

''' <summary>
''' Tests of the WDT interrupt screen on slot 2, watching the form's refresh and timeout reports
''' through its labels.
''' </summary>
Public Class WdtInterruptTests
    Implements IDisposable

    Private ReadOnly form As _9041_WDTInterruptHandling.Form1
    ''' <summary>
    ''' Handle used to set up and check slot 2 directly, without going through the form.
    ''' </summary>
    Private ReadOnly h As IntPtr = UART.Open("")

    Public Sub New()
        Environment.SetEnvironmentVariable("PAC_STATE", Path.GetTempFileName())
        ' Setting the variable to Nothing removes it, so no slot is reported empty in these tests.
        Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", Nothing)
        form = Open(New _9041_WDTInterruptHandling.Form1())
        Find(Of ComboBox)(form, "cmbDOSlot").SelectedIndex = 2
    End Sub

    ' The designer's timers are in no container: disposing the form leaves them ticking.
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each name As String In {"timer1", "Timer2"}
            ' Each timer is reached by name as a non-public instance property of the form and is
            ' stopped before the form is disposed.
            CType(form.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form, Nothing), Timer).Stop()
        Next
        form.Dispose()
    End Sub

    Private Function Ctl(ByVal name As String) As Control
        Return Find(Of Control)(form, name)
    End Function

    Private Function Press(ByVal button As String) As String
        Return Click(Find(Of Button)(form, button))
    End Function

    Private Function DO2() As UInteger
        Dim value As UInteger
        ' Reads all 32 channels of slot 2.
        PAC_IO.ReadDO(h, 2, 32, value)
        Return value
    End Function

    ''' <summary>
    ''' Types the safe value and the timeout, then clicks Set Safe Value, which must show no
    ''' message.
    ''' </summary>
    Private Sub EnableWdt(ByVal safeValue As String, ByVal timeout As String)
        Ctl("textBox_The_SafeValue").Text = safeValue
        Ctl("txtbWTDTimeout").Text = timeout
        Assert.Equal("", Press("butSetSafeValue"))
    End Sub

    ' Stop Refresh, then waits for the form to tell of the WDT interrupt.
    Private Function StopRefreshUntilTimeout() As Boolean
        Press("butStopRefresh")
        ' 3 s gives a 1 s timeout room to expire and for the form's label to update.
        Return Until(Function() Ctl("Label7").Text = "WDT timeout!!", 3000)
    End Function

    <Fact>
    Public Sub WriteDOWritesTheHexValueForTheChannels()
        ' Only 8 channels are written, so 0x1A5 becomes 0xA5.
        Ctl("txtbDOValue").Text = "1a5"
        Ctl("txtbDOChannels").Text = "8"
        Press("btnWriteDO")
        Assert.Equal(&HA5UI, DO2())
    End Sub

    <Fact>
    Public Sub ClearDOWritesZero()
        PAC_IO.WriteDO(h, 2, 32, &HFFUI)
        Press("btnClearDO")
        Assert.Equal(0UI, DO2())
    End Sub

    <Fact>
    Public Sub ReadDOShowsTheModulesDOInHex()
        PAC_IO.WriteDO(h, 2, 32, &H3CUI)
        Press("btnReadDo")
        Assert.Equal("3c", Ctl("txtbReadDo").Text)
    End Sub

    <Fact>
    Public Sub SetSafeValueEnablesTheWdtAndRefreshKeepsItAlive()
        Ctl("txtbDOChannels").Text = "4"
        EnableWdt("f3", "1")
        ' Written for 32 channels, read back for the 4 of the Total Channels box.
        Assert.Equal("3", Ctl("textBox_ReadSafeValue").Text)
        Assert.Equal("Enable", Ctl("label_WDT_State").Text)
        ' Within 1 s the form must report a refresh.
        Assert.True(Until(Function() Ctl("Label7").Text = "Refresh!!", 1000))
        ' Pumping for 1.5 s, past the 1 s timeout, lets the form keep refreshing. The library must
        ' then report output source 2, as it does when the timeout is retyped below.
        Pump(1500)
        Assert.Equal(2S, PAC_IO.GetModuleLastOutputSource(h, 2))
    End Sub

    <Fact>
    Public Sub ReadSafeValueShowsTheModulesSafeValue()
        PAC_IO.WriteModuleSafeValueDO(h, 2, 32, &HC0FFEEUI)
        Press("button_ReadSafeValue")
        ' The 32-bit safe value comes back as lowercase hex with no prefix.
        Assert.Equal("c0ffee", Ctl("textBox_ReadSafeValue").Text)
    End Sub

    <Fact>
    Public Sub StopRefreshLetsTheWdtExpireToTheSafeValue()
        ' DO starts at 0xFF, so the 5 read after the expiry can only come from the safe value.
        PAC_IO.WriteDO(h, 2, 32, &HFFUI)
        EnableWdt("5", "1")
        Assert.True(StopRefreshUntilTimeout())
        Press("btnReadDo")
        Assert.Equal("5", Ctl("txtbReadDo").Text)
    End Sub

    <Fact>
    Public Sub EnablingAgainAfterAnExpiryArmsTheInterruptAgain()
        EnableWdt("1", "1")
        Assert.True(StopRefreshUntilTimeout())
        ' A second enable after an expiry must lead to a second timeout, which leaves DO at the
        ' second safe value, 2.
        EnableWdt("2", "1")
        Assert.True(StopRefreshUntilTimeout())
        Assert.Equal(2UI, DO2())
    End Sub

    <Fact>
    Public Sub RefreshGoesOnWhileTheTimeoutIsRetyped()
        EnableWdt("0", "1")
        ' Clearing the timeout box while the watchdog is enabled must not stop refresh, so no
        ' timeout is seen within 3 s.
        Ctl("txtbWTDTimeout").Text = ""
        Assert.False(Until(Function() Ctl("Label7").Text = "WDT timeout!!", 3000))
        Assert.Equal(2S, PAC_IO.GetModuleLastOutputSource(h, 2))
    End Sub

    <Fact>
    Public Sub DisableWdtStopsRefreshAndTheWdtNeverExpires()
        PAC_IO.WriteDO(h, 2, 32, &HFFUI)
        EnableWdt("0", "1")
        Press("button_Disable_WDT")
        Assert.Equal("Disable", Ctl("label_WDT_State").Text)
        Assert.False(Ctl("butStopRefresh").Enabled)
        ' No label text appears for 1.5 s. The source stays 0, and DO keeps 0xFF rather than the
        ' safe value 0.
        Assert.False(Until(Function() Ctl("Label7").Text <> "", 1500))
        Assert.Equal(0S, PAC_IO.GetModuleLastOutputSource(h, 2))
        Assert.Equal(&HFFUI, DO2())
    End Sub

    <Fact>
    Public Sub InputThatIsNotANumberIsReportedAndTheWdtIsNotEnabled()
        Find(Of ComboBox)(form, "cmbDOSlot").SelectedIndex = -1
        ' With no slot chosen, converting the empty slot text to Integer fails.
        Assert.Equal("Conversion from string """" to type 'Integer' is not valid.", Press("btnWriteDO"))
        Find(Of ComboBox)(form, "cmbDOSlot").SelectedIndex = 2
        Ctl("txtbWTDTimeout").Text = "abc"
        Assert.Equal("Input string was not in a correct format.", Press("butSetSafeValue"))
        ' The failed timeout parse leaves the output source at 0, the same as after Disable.
        Assert.Equal(0S, PAC_IO.GetModuleLastOutputSource(h, 2))
    End Sub
End Class

Imports System.IO
Imports System.Windows.Forms
Imports PACNET
Imports Xunit

''' <summary>
''' Tests of the watchdog status screen. Each test opens its own form through FormDriver on a
''' controller state of its own, with slot 5 reported empty, and disposes the form afterwards.
''' </summary>
Public Class WdtStatusTests
    Implements IDisposable

    Private ReadOnly form As _97k_wdt_status.Form1

    Public Sub New()
        ' A new temporary file for each test keeps a watchdog enabled by one test from being seen
        ' by the next.
        Environment.SetEnvironmentVariable("PAC_STATE", Path.GetTempFileName())
        Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "5")
        form = Open(New _97k_wdt_status.Form1())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Box(ByVal name As String) As TextBox
        Return Find(Of TextBox)(form, name)
    End Function

    Private Function Button(ByVal name As String) As Button
        Return Find(Of Button)(form, name)
    End Function

    <Fact>
    Public Sub ConfigWdtEnablesItAndGetShowsItsTimeout()
        Box("txtbWTDTimeout").Text = "7"
        Assert.Equal("", Click(Button("btnCfgWDT")))
        ' The status text may change only after the click's message loop has run, so the test
        ' polls it for up to 2 s.
        Assert.True(Until(Function() Box("TextBox1").Text = "Enable", 2000))
        ' The box is emptied first, so the 7 seen afterwards can only have been written by Get.
        Box("txtbWTDTimeout").Text = ""
        Click(Button("btnGetWDT"))
        Assert.Equal("7", Box("txtbWTDTimeout").Text)
    End Sub

    <Fact>
    Public Sub StatusTurnsToTimeOutWithoutRefreshAndResetClearsIt()
        Box("txtbWTDTimeout").Text = "1"
        Click(Button("btnCfgWDT"))
        Assert.True(Until(Function() Box("TextBox1").Text = "Enable", 2000))
        ' With a 1 s timeout and no refresh, the status must leave Enable and show the timeout
        ' within 4 s.
        Assert.True(Until(Function() Box("TextBox1").Text = "CMD Time Out", 4000))
        Click(Button("btnRestWDT"))
        Assert.True(Until(Function() Box("TextBox1").Text = "Enable", 2000))
    End Sub

    <Fact>
    Public Sub RefreshKeepsTheWdtAlive()
        Box("txtbWTDTimeout").Text = "1"
        Click(Button("btnCfgWDT"))
        ' Six refreshes about 400 ms apart each land inside the 1 s timeout. Together they span
        ' about 2.4 s, more than twice the timeout, and the status must stay Enable throughout.
        For i As Integer = 1 To 6
            Pump(400)
            Click(Button("btnRefreshWDT"))
            Assert.Equal("Enable", Box("TextBox1").Text)
        Next
    End Sub

    <Fact>
    Public Sub EmptySlotShowsTheErrCode()
        ' Index 5 picks the slot that PAC_EMPTY_SLOTS leaves empty, so configuring fails with the
        ' library's error name and code.
        Find(Of ComboBox)(form, "cmbDOSlot").SelectedIndex = 5
        Assert.Equal("ModuleNotFound" & vbLf & "Error Code: 0x10002", Click(Button("btnCfgWDT")))
    End Sub

    <Fact>
    Public Sub TimeoutThatIsNotANumberIsReportedAndNothingIsConfigured()
        Box("txtbWTDTimeout").Text = "abc"
        Assert.Equal("Input string was not in a correct format.", Click(Button("btnCfgWDT")))
        Dim enable As Short, timeout As Integer, overwrite As Integer
        ' Slot 1 is the slot the other tests configure without choosing one. Its enable still
        ' reads 0, which shows that the failed parse came before any write.
        PAC_IO.GetModuleWDTConfig(UART.Open(""), 1, enable, timeout, overwrite)
        Assert.Equal(0S, enable)
    End Sub
End Class

Imports PACNET
Imports Xunit

''' <summary>
''' Tests of the DIO latch screen on slot 4. DI reads back DO, so both sides latch the same edges.
''' </summary>
Public Class DioLatchTests
    Inherits ScreenTest(Of _97k_dio_latch.Form1)

    Public Sub New()
        MyBase.New(4)
    End Sub

    ''' <summary>
    ''' Types each value in turn and writes it, expecting no message.
    ''' </summary>
    Private Sub Write(ByVal ParamArray values() As String)
        For Each value As String In values
            Box("txtDOWriteValue").Text = value
            Assert.Equal("", Click(Button("btnWriteDo")))
        Next
    End Sub

    ' DI, DO, then the DI and DO high latches, then the DI and DO low latches.
    Private Function Shown() As String
        Return String.Join(" ", New String() {Box("txtDIValue").Text, Box("txtDOValue").Text,
            Box("txtDIHighValue").Text, Box("txtDOHighValue").Text, Box("txtDILowValue").Text, Box("txtDOLowValu").Text})
    End Function

    <Fact>
    Public Sub WriteDoTakesHexWithItsPrefix()
        ' The 0x prefix is accepted, so 0x1A writes 26.
        Write("0x1A")
        Assert.Equal(&H1AUI, ReadDO())
    End Sub

    <Fact>
    Public Sub ReadShowsTheDioAndTheEdgesLatchedOnBothSides()
        ' From 0, F raises bits 0 to 3, giving high latch F. Then 5 drops bits 1 and 3, giving low
        ' latch A, and both DI and DO read 5.
        Write("F", "5")
        Assert.Equal("", Click(Button("btnReadDIOValue")))
        Assert.Equal("5 5 F F A A", Shown())
    End Sub

    <Fact>
    Public Sub EachSideKeepsItsOwnTotalChannels()
        ' FF followed by 0 latches eight bits in both directions. 2 DI channels keep 3, and 4 DO
        ' channels keep F.
        Write("FF", "0")
        Box("txtDIChannel").Text = "2"
        Box("txtDOChannel").Text = "4"
        Click(Button("btnReadDIOValue"))
        Assert.Equal("0 0 3 F 3 F", Shown())
    End Sub

    <Fact>
    Public Sub ClearEmptiesBothSidesLatches()
        Write("F", "5")
        Click(Button("btnClear"))
        Click(Button("btnReadDIOValue"))
        Assert.Equal("5 5 0 0 0 0", Shown())
        ' From 5 (0101) to 6 (0110) bit 1 rises and bit 0 falls, so both high latches read 2 and
        ' both low latches read 1.
        Write("6")
        Click(Button("btnReadDIOValue"))
        Assert.Equal("6 6 2 2 1 1", Shown())
    End Sub

    <Fact>
    Public Sub ClearingTheDiLatchLeavesTheDoLatch()
        Write("3", "1")
        ' After 3 and then 1, clearing only the DI latch through the library zeroes the DI
        ' latches. The DO latches keep high 3 and low 2.
        PAC_IO.ClearDILatch(UART.Open(""), 4)
        Click(Button("btnReadDIOValue"))
        Assert.Equal("1 1 0 3 0 2", Shown())
    End Sub

    <Fact>
    Public Sub EmptySlotShowsTheErrCodeForEachCall()
        ChooseSlot(5)
        ' Read makes three failing calls, and each call adds its own message.
        Assert.Equal(ModuleNotFound & vbLf & ModuleNotFound & vbLf & ModuleNotFound, Click(Button("btnReadDIOValue")))
        Assert.Equal(ModuleNotFound, Click(Button("btnClear")))
        Box("txtDOWriteValue").Text = "1"
        Assert.Equal(ModuleNotFound, Click(Button("btnWriteDo")))
    End Sub

    <Fact>
    Public Sub InputThatIsNotANumberIsReportedAndNothingIsWritten()
        Box("txtDOWriteValue").Text = "G1"
        Assert.Equal("Could not find any recognizable digits.", Click(Button("btnWriteDo")))
        Assert.Equal(0UI, ReadDO())
        ChooseSlot(-1)
        Assert.Equal("Conversion from string """" to type 'Integer' is not valid.", Click(Button("btnReadDIOValue")))
    End Sub
End Class

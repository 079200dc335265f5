Imports Xunit

''' <summary>
''' Tests of the DIO screen on slot 3, whose DI reads back what is written to DO.
''' </summary>
Public Class DioTests
    Inherits ScreenTest(Of _9k_dio.Form1)

    Public Sub New()
        MyBase.New(3)
    End Sub

    <Fact>
    Public Sub WriteDoSetsOnlyTheDoTotalChannels()
        ' 0x1F0 is cut to 0xF0, because bits beyond the screen's default DO total channels are not
        ' written.
        Box("txtDOValue").Text = "1F0"
        Assert.Equal("", Click(Button("btnWrite")))
        Assert.Equal(&HF0UI, ReadDO())
    End Sub

    <Fact>
    Public Sub ClearSetsTheOutputsToZero()
        WriteDO(&HFF)
        Click(Button("btnClear"))
        Assert.Equal(0UI, ReadDO())
    End Sub

    <Fact>
    Public Sub ReadDiShowsTheInputsWithinTheDiTotalChannels()
        WriteDO(&HB6)
        ' 4 DI channels keep the low four bits of 0xB6, so 6 is shown.
        Box("txtDIChannel").Text = "4"
        Assert.Equal("", Click(Button("btnRead")))
        Assert.Equal("6", Box("txtDIValue").Text)
    End Sub

    <Fact>
    Public Sub EmptySlotShowsTheErrCodeAndLeavesTheValue()
        ChooseSlot(5)
        Box("txtDOValue").Text = "1"
        Box("txtDIValue").Text = "9"
        Assert.Equal(ModuleNotFound, Click(Button("btnWrite")))
        Assert.Equal(ModuleNotFound, Click(Button("btnRead")))
        ' A failed read leaves the DI box as it was, here 9.
        Assert.Equal("9", Box("txtDIValue").Text)
    End Sub

    <Fact>
    Public Sub ValueThatIsNotHexIsReportedAndNothingIsWritten()
        Box("txtDOValue").Text = "G1"
        Assert.Equal("Could not find any recognizable digits.", Click(Button("btnWrite")))
        Assert.Equal(0UI, ReadDO())
    End Sub

    <Fact>
    Public Sub NoSlotChosenIsReportedByEachButton()
        ChooseSlot(-1)
        ' All three buttons report the same conversion error for the empty slot text.
        For Each name As String In {"btnWrite", "btnClear", "btnRead"}
            Assert.Equal("Conversion from string """" to type 'Integer' is not valid.", Click(Button(name)))
        Next
    End Sub
End Class

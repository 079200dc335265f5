Imports Xunit

''' <summary>
''' Tests of the DIO screen on slot 1, where what is written to DO is read back on DI.
''' </summary>
Public Class DioTests
    Inherits ScreenTest(Of _97k_dio.Form1)

    Public Sub New()
        MyBase.New(1)
    End Sub

    <Fact>
    Public Sub OpensWithItsHowToText()
        Assert.StartsWith("How to use this screen", Box("textBox2").Text)
    End Sub

    <Fact>
    Public Sub WriteDoSetsTheOutputsFromHex()
        Box("txtDOValue").Text = "A5"
        Assert.Equal("", Click(Button("btnWrite")))
        ' The box holds hex without a prefix, so A5 is written as 0xA5.
        Assert.Equal(&HA5UI, ReadDO())
    End Sub

    <Fact>
    Public Sub ClearDoSetsTheOutputsToZero()
        Box("txtDOValue").Text = "FF"
        Click(Button("btnWrite"))
        Click(Button("btnClear"))
        Assert.Equal(0UI, ReadDO())
    End Sub

    <Fact>
    Public Sub ReadDioShowsTheInputsWiredToTheOutputsWithinTheDiChannels()
        Box("txtDOValue").Text = "3C"
        Click(Button("btnWrite"))
        Assert.Equal("", Click(Button("btnRead")))
        Assert.Equal("3C", Box("txtDIValue").Text)
        ' With 4 DI channels only the low four bits of 0x3C are kept: 0x3C And 0xF = 0xC, shown as
        ' C.
        Box("txtDIChannel").Text = "4"
        Click(Button("btnRead"))
        Assert.Equal("C", Box("txtDIValue").Text)
    End Sub

    <Fact>
    Public Sub ReadDioMfShowsTheSameInputs()
        Box("txtDOValue").Text = "81"
        Click(Button("btnWrite"))
        ' Button1 is the MF read, and it fills the same DI box.
        Assert.Equal("", Click(Button("Button1")))
        Assert.Equal("81", Box("txtDIValue").Text)
    End Sub

    <Fact>
    Public Sub EmptySlotShowsTheErrCodeAndReadShowsZero()
        ChooseSlot(5)
        Box("txtDOValue").Text = "1"
        Box("txtDIValue").Text = "77"
        Assert.Equal(ModuleNotFound, Click(Button("btnWrite")))
        Assert.Equal(ModuleNotFound, Click(Button("btnRead")))
        ' A failed read overwrites the box with 0, replacing the 77 typed before.
        Assert.Equal("0", Box("txtDIValue").Text)
    End Sub

    <Fact>
    Public Sub InputThatIsNotANumberIsReportedAndNothingIsWritten()
        Box("txtDOValue").Text = "G1"
        ' G is not a hex digit, so the parse fails before any write.
        Assert.Equal("Could not find any recognizable digits.", Click(Button("btnWrite")))
        Box("txtDOValue").Text = "1"
        Box("txtDOChannel").Text = ""
        ' An empty channel box fails the Integer conversion, so DO still reads 0 after both
        ' attempts.
        Assert.Equal("Conversion from string """" to type 'Integer' is not valid.", Click(Button("btnWrite")))
        Assert.Equal(0UI, ReadDO())
    End Sub
End Class

Imports Xunit

''' <summary>
''' Tests of the DI latch screen on slot 2. Shown joins the hex texts of the DI, high latch and low
''' latch boxes.
''' </summary>
Public Class DiLatchTests
    Inherits ScreenTest(Of _97k_di_latch.Form1)

    Public Sub New()
        MyBase.New(2)
    End Sub

    Private Function Shown() As String
        Return Box("txtDIValue").Text & " " & Box("txtHighValue").Text & " " & Box("txtLowValue").Text
    End Function

    <Fact>
    Public Sub ReadShowsTheInputsAndTheEdgesLatchedSinceTheLastClear()
        WriteDO(&H5, &H1, &H3)
        Assert.Equal("", Click(Button("btnRead")))
        ' Inputs 0 to 2 went high at some time, input 2 went low again.
        Assert.Equal("3 7 4", Shown())
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheLatchesButNotTheInputs()
        WriteDO(&HF0, &H30)
        Click(Button("btnRead"))
        Click(Button("btnClear"))
        Assert.Equal("0 0 0", Shown())
        Click(Button("btnRead"))
        Assert.Equal("30 0 0", Shown())
        ' From 0x30 to 0x21 bit 0 rises and bit 4 falls, so the high latch reads 1 and the low
        ' latch reads 10.
        WriteDO(&H21)
        Click(Button("btnRead"))
        Assert.Equal("21 1 10", Shown())
    End Sub

    <Fact>
    Public Sub LatchesKeepOnlyTheTotalChannels()
        ' 0x1FF followed by 0 latches nine bits in both directions. 4 total channels keep only F
        ' of each latch, and DI reads 0.
        WriteDO(&H1FF, 0)
        Box("txtChannel").Text = "4"
        Click(Button("btnRead"))
        Assert.Equal("0 F F", Shown())
    End Sub

    <Fact>
    Public Sub EmptySlotShowsTheErrCodeForEachOfTheThreeReads()
        ChooseSlot(5)
        ' Read makes three failing calls, one for each box, and each call adds its own message.
        Assert.Equal(ModuleNotFound & vbLf & ModuleNotFound & vbLf & ModuleNotFound, Click(Button("btnRead")))
        Assert.Equal(ModuleNotFound, Click(Button("btnClear")))
    End Sub

    <Fact>
    Public Sub NoSlotChosenIsReported()
        ' With no slot chosen the slot text is empty, so each button fails converting it to
        ' Integer.
        ChooseSlot(-1)
        Assert.Equal("Conversion from string """" to type 'Integer' is not valid.", Click(Button("btnRead")))
        Assert.Equal("Conversion from string """" to type 'Integer' is not valid.", Click(Button("btnClear")))
    End Sub
End Class

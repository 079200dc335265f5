Imports Xunit

''' <summary>
''' Tests of the DI counter screen on slot 6. Count sets the channel, clicks a button expecting no
''' message, and returns the count box.
''' </summary>
Public Class DiCounterTests
    Inherits ScreenTest(Of _97K_di_cnt.Form1)

    Public Sub New()
        MyBase.New(6)
    End Sub

    Private Function Count(ByVal channel As String, ByVal button As String) As String
        Box("txtDICNTChannel").Text = channel
        Assert.Equal("", Click(Me.Button(button)))
        Return Box("textBox1").Text
    End Function

    <Fact>
    Public Sub OpensWithItsHowToText()
        Assert.StartsWith("How to use this screen", Box("textBox2").Text)
    End Sub

    <Fact>
    Public Sub ReadCountsTheRisingEdgesOfTheChosenChannel()
        ' Channel 1 rises three times; channel 0 rises once and then only stays high or falls.
        WriteDO(&H2, &H1, &H3, &H3, &H0, &H2)
        Assert.Equal("3", Count("1", "button2"))
        Assert.Equal("1", Count("0", "button2"))
        ' Channel 2 is never set high, so its count is 0.
        Assert.Equal("0", Count("2", "button2"))
    End Sub

    <Fact>
    Public Sub ReadMfCountsTheSame()
        ' The writes 0x1, 0x0, 0x1 raise channel 0 twice.
        WriteDO(&H1, &H0, &H1)
        Assert.Equal("2", Count("0", "Button4"))
    End Sub

    <Fact>
    Public Sub ClearZeroesOnlyTheChosenChannelAndCountingGoesOn()
        ' The writes 0x3, 0x0, 0x3 raise channels 0 and 1 twice each. Clearing channel 0 leaves
        ' channel 1 at 2, and a later rise from 0 to 1 counts 1 again.
        WriteDO(&H3, &H0, &H3)
        Assert.Equal("0", Count("0", "button3"))
        Assert.Equal("0", Count("0", "button2"))
        Assert.Equal("2", Count("1", "button2"))
        WriteDO(&H0, &H1)
        Assert.Equal("1", Count("0", "button2"))
    End Sub

    <Fact>
    Public Sub EmptySlotShowsTheErrCodeAndLeavesTheCount()
        WriteDO(&H1)
        Count("0", "button2")
        ChooseSlot(5)
        Assert.Equal(ModuleNotFound, Click(Button("button2")))
        Assert.Equal(ModuleNotFound, Click(Button("Button4")))
        Assert.Equal(ModuleNotFound, Click(Button("button3")))
        ' The count box keeps the 1 that was read before the slot was emptied.
        Assert.Equal("1", Box("textBox1").Text)
    End Sub
End Class

// How the form reads the FIFO and scales the samples: tested here once, for all four versions.
using Xunit;

public class ScanRuleTests : MagicScanForm
{
    [Fact]
    public void EachSampleTakesTheChannelAndRangeOfItsScanEntryAndTheCountStopsAtTheTarget()
    {
        Configure("100000", "7", 2, 1, 0, 2, 1, 0);
        Assert.Equal(new[] { "CH[2]= 3.250", "CH[0]= 1.500", "CH[1]= -2.000", "CH[2]= 3.250", "CH[0]= 1.500",
                             "CH[1]= -2.000", "CH[2]= 3.250" }, Scan(7));
        Assert.Equal("7", Get<System.Windows.Forms.TextBox>("txtDataCnt").Text);
    }

    [Fact]
    public void TheCountIsGatheredOverManyReadsAsTheFifoFills()
    {
        Configure("2000", "200", 0, 0);
        Assert.All(Scan(200), line => Assert.Equal("CH[0]= 1.500", line));
    }

    // 002, 009 and 026 keep the samples in 8192 places (007 makes its buffer as large as the count).
    [Fact]
    public void SettingRefusesACountAboveTheBuffer()
    {
        Configure("2000", "8192", 0, 0);
        Get<System.Windows.Forms.TextBox>("txtTargetCnt").Text = "8193";
        Assert.Equal("Please enter a number for the sample rate and a target count of 1 to 8192", FormDriver.Click(Get<System.Windows.Forms.Button>("btnSet")));
        Assert.Equal("Please Configure the Magic Scan Parameters first", ClickOnScanTab("btnStart"));
    }
}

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
}

// 007 reads the FIFO in block mode on the UI thread: a read that ends short says so.
using System.Linq;
using System.Windows.Forms;
using Xunit;

public class BlockModeTests : MagicScanForm
{
    [Fact]
    public void AnExternalTriggerThatNeverComesEndsTheReadWithTheLatchedMessage()
    {
        Get<ComboBox>("cboTrigSrc").SelectedIndex = 2;
        Get<ComboBox>("cboTrigState").SelectedIndex = 1;
        Configure("2000", "10", 0, 0);
        Assert.Equal("Please try to use lower sample rate and try again", ClickOnScanTab("btnStart"));
        Assert.Contains("Wait for external trigger signal source to Low .....", Get<ListBox>("lstMsg").Items.Cast<object>().Select(o => o.ToString()));
        Assert.Equal("0", Get<TextBox>("txtDataCnt").Text);
    }
}

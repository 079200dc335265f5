using System;
using System.Diagnostics;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using Xunit;
using static FormDriver;

// 028's Form1; the 019 tests run them on 029's Form1, which has the same names.
public partial class AITests : IDisposable
{
    readonly pac_i8172AI.Form1 form;
    /// <summary>
    /// The three read buttons, each checked alike for channel count and range.
    /// </summary>
    static readonly string[] reads = { "btnAIHex", "btnAICh", "btnAIAll" };

    public AITests()
    {
        Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "6");
        Environment.SetEnvironmentVariable("PAC_AI", "1.5,-2.5");
        form = Open(new pac_i8172AI.Form1());
        // Slot index 0 is slot 0, which ReadAIHexOnAnEmptySlot empties to make the current slot go
        // offline.
        Combo("cboSlot").SelectedIndex = 0;
    }

    public void Dispose()
    {
        form.Dispose();
    }

    ComboBox Combo(string name) { return Find<ComboBox>(form, name); }

    TextBox Box(int ch) { return Find<TextBox>(form, "txtAI" + ch); }

    // Empties the 16 boxes, clicks the read button and gives back what the boxes show.
    string[] Read(string button)
    {
        for (int ch = 0; ch < 16; ch++) Box(ch).Text = "";
        Click(Find<Button>(form, button));
        return Enumerable.Range(0, 16).Select(ch => Box(ch).Text).ToArray();
    }

    // The channels whose box a read fills.
    int[] Filled(string button)
    {
        string[] shown = Read(button);
        return Enumerable.Range(0, 16).Where(ch => shown[ch] != "").ToArray();
    }

    static void Volts(double expected, string shown)
    {
        // Both values are rounded to two decimals because the form shows values passed through a
        // 12-bit code: 1.5 V on +/-10 V is round(0.15*2047)=307, which reads back as 307*10/2047 ≈
        // 1.49975.
        Assert.Equal(expected, double.Parse(shown), 2);
    }

    [Fact]
    public void ReadAIHexShowsOnlineAndTheDifferentialChannels()
    {
        string[] shown = Read("btnAIHex");
        Assert.Equal("Online", Find<Label>(form, "lbGroupStatus").Text);
        Volts(1.5, shown[0]);
        Volts(-2.5, shown[1]);
        // With the first jumper item only the 8 differential channels are filled, so box 8 stays
        // empty.
        Assert.Equal("0", shown[7]);
        Assert.Equal("", shown[8]);
    }

    [Fact]
    public void ReadAIPerChannelOnTheChosenPortAndGroup()
    {
        Combo("cboPort").SelectedIndex = 1;
        Combo("cboGroup").SelectedIndex = 7;
        Volts(-2.5, Read("btnAICh")[1]);
    }

    [Fact]
    public void ReadAIAllShowsEachChannelInItsRange()
    {
        Combo("cboType1").SelectedIndex = 2;
        Environment.SetEnvironmentVariable("PAC_AI", "1.5,-7");
        string[] shown = Read("btnAIAll");
        Volts(1.5, shown[0]);
        // Type item 2 is +/-5 V, so -7 is held at -5, giving code -2047, which reads back as
        // exactly -5.
        Assert.Equal("-5", shown[1]);
    }

    [Fact]
    public void EmptySlotShowsTheMessageAndReadsStayOnTheLastSlot()
    {
        Combo("cboSlot").SelectedIndex = 2;
        // Cleared here so that only the messages from choosing slot 6 are checked.
        Messages.Clear();
        Combo("cboSlot").SelectedIndex = 6;
        Pump(100);
        Assert.Equal("I-8172W is not at slot 6", string.Join("\n", Messages));
        Volts(1.5, Read("btnAICh")[0]);
    }

    [Fact]
    public void ReadAIHexOnAnEmptySlotShowsOfflineAndReturns()
    {
        Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "0");
        // The module answers again after 5 s, so a read that waits for it fails here, not hangs.
        using (new System.Threading.Timer(delegate { Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "6"); }, null, 5000, Timeout.Infinite))
        {
            Stopwatch watch = Stopwatch.StartNew();
            string[] shown = Read("btnAIHex");
            // Three seconds is under the five at which the module comes back, so a read that
            // waited for it cannot pass.
            Assert.InRange(watch.ElapsedMilliseconds, 0, 3000);
            Assert.Equal("Offline", Find<Label>(form, "lbGroupStatus").Text);
            Assert.All(shown, text => Assert.Equal("", text));
        }
    }

    [Fact]
    public void JumperAndBitChoicesSetHowManyChannelsEachReadFills()
    {
        Combo("cboJumper").SelectedIndex = 1;
        foreach (string button in reads) Assert.Equal(Enumerable.Range(0, 16), Filled(button));
        Combo("cboBit").SelectedIndex = 1;
        foreach (string button in reads) Assert.Equal(new[] { 0 }, Filled(button));
    }

    [Fact]
    public void EachTypeItemReadsInItsOwnRange()
    {
        Environment.SetEnvironmentVariable("PAC_AI", "99,99,99,99,99,99,99,99");
        for (int ch = 0; ch < 8; ch++) Combo("cboType" + ch).SelectedIndex = ch;
        foreach (string button in reads)
            Assert.Equal("20 10 5 1 500 150 20 20", string.Join(" ", Read(button).Take(8)));
    }

    [Fact]
    public void ExitClosesTheForm()
    {
        Click(Find<Button>(form, "btnExit"));
        Assert.False(form.Visible);
    }
}

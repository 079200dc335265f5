// The jobs of the MagicScan form, run against each of its four versions (002, 007, 009, 026).
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using pac_i8014W_MagicScan;
using Xunit;
using static FormDriver;

// Opens the form on a simulated controller: slot 5 empty, slot 2 single-ended, inputs 0 to 2.
public abstract class MagicScanForm : IDisposable
{
    /// <summary>
    /// The form under test; xUnit builds a new instance of the test class for each test, so every
    /// test opens its own form and Dispose closes it.
    /// </summary>
    protected readonly Form1 form;

    /// <summary>
    /// The environment is set before Form1 is constructed so that the values are already in place
    /// for anything the form does while it is being built.
    /// </summary>
    protected MagicScanForm()
    {
        Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "5");
        Environment.SetEnvironmentVariable("PAC_SINGLE_ENDED", "2");
        // The three values come back as channels 0, 1 and 2: a scan entry on channel 2 lists
        // CH[2]= 3.250 and one on channel 1 lists CH[1]= -2.000.
        Environment.SetEnvironmentVariable("PAC_AI", "1.5,-2,3.25");
        form = Open(new Form1());
        // Xvfb has no window manager to activate the window as a user's click would (007 reads
        // the slot choice only once the form is active): raise its Activated event instead.
        typeof(Form).GetMethod("OnActivated", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(form, new object[] { EventArgs.Empty });
    }

    public void Dispose()
    {
        form.Dispose();
    }

    /// <summary>
    /// Looks a control up by name on this form, typed as T.
    /// </summary>
    protected T Get<T>(string name) where T : Control
    {
        return Find<T>(form, name);
    }

    // Fills the scan list with (channel, range index) pairs, then clicks Setting.
    protected void Configure(string rate, string count, params int[] chRange)
    {
        // The channel-count box starts at one, so its index is the pair count minus one: the pairs
        // 2,1,0,3 make two entries and select index 1.
        Get<ComboBox>("cboChCnt").SelectedIndex = chRange.Length / 2 - 1;
        for (int i = 0; i < chRange.Length / 2; i++)
        {
            // Even positions hold the channel and odd positions hold the range index of entry i.
            Get<ComboBox>("cboChArr" + i).SelectedIndex = chRange[2 * i];
            Get<ComboBox>("cboType" + i).SelectedIndex = chRange[2 * i + 1];
        }
        Get<TextBox>("txtSampleRate").Text = rate;
        Get<TextBox>("txtTargetCnt").Text = count;
        // Click returns the text of any message box the click raised. An empty string means
        // Setting accepted the configuration, and any refusal fails the test here.
        Assert.Equal("", Click(Get<Button>("btnSet")));
    }

    // Clicks a button of the "Start Magic Scan" tab, as a user would, after opening that tab.
    protected string ClickOnScanTab(string button)
    {
        // Index 1 is the Start Magic Scan tab.
        Get<TabControl>("tb14w").SelectedIndex = 1;
        return Click(Get<Button>(button));
    }

    // Clicks Start and waits for the data list to hold count lines; gives them back as "CH[c]= v"
    // with v rounded to 3 decimals.
    protected string[] Scan(int count)
    {
        ListBox data = Get<ListBox>("lstData");
        ClickOnScanTab("btnStart");
        // Waits up to 5000 ms for exactly count lines. If Until reports false, the test fails
        // instead of reading a partial list.
        Assert.True(Until(() => data.Items.Count == count, 5000));
        return data.Items.Cast<object>().Select(item =>
        {
            // Keeps the channel number and the last token of each line, then prints the value with
            // three decimals, so -2 and -2.000 compare as equal.
            Match m = Regex.Match(item.ToString(), @"CH\[(\d+)\]= (\S+)$");
            return string.Format("CH[{0}]= {1:0.000}", m.Groups[1].Value, float.Parse(m.Groups[2].Value));
        }).ToArray();
    }

}

public class MagicScanTests : MagicScanForm
{
    [Fact]
    public void SlotChoiceShowsTheJumperOrThatNoModuleIsThere()
    {
        ComboBox slot = Get<ComboBox>("cboSlot");
        slot.SelectedIndex = 2;
        Assert.Equal("Single Ended", Get<Label>("lbJumper").Text);
        slot.SelectedIndex = 1;
        Assert.Equal("Differential", Get<Label>("lbJumper").Text);
        // Cleared so that only the message raised by choosing slot 5 is compared.
        Messages.Clear();
        slot.SelectedIndex = 5;
        // Gives the form 100 ms of message handling, so that a box raised after the selection
        // change is recorded.
        Pump(100);
        Assert.Equal("I-8014W is not at slot 5", string.Join("\n", Messages));
    }

    [Fact]
    public void SettingListsTheConfigurationWithTheRealRate()
    {
        // Two entries, channel 2 at range 1 and channel 0 at range 3, for 10 samples at 3000 Hz.
        Configure("3000", "10", 2, 1, 0, 3);
        string[] lines = Get<ListBox>("lstMsg").Items.Cast<object>().Select(o => o.ToString()).ToArray();
        Assert.Contains("CH[1]= 0 Gain[1]= 3 ( +/-1.25V )", lines);
        Assert.Contains("Scan channel count = 2, Total sample count =10", lines);
        // The rate line must be the last one listed, and it reports the rate actually set next to
        // the one asked for.
        Assert.Equal("Set Sample Rate = 3000  Real Sample Rate = 2999.625", lines.Last());
    }

    [Fact]
    public void StartBeforeSettingAsksForTheConfiguration()
    {
        Assert.Equal("Please Configure the Magic Scan Parameters first", ClickOnScanTab("btnStart"));
    }

    [Fact]
    public void StartListsTheCalibratedValuesOfEachScanEntry()
    {
        // The entries are channel 2 then channel 1, so the four samples alternate 2, 1, 2, 1.
        Configure("2000", "4", 2, 1, 1, 0);
        Assert.Equal(new[] { "CH[2]= 3.250", "CH[1]= -2.000", "CH[2]= 3.250", "CH[1]= -2.000" }, Scan(4));
        Assert.Equal("4", Get<TextBox>("txtDataCnt").Text);
        // The tick count must be a whole number from 1 to 1000.
        Assert.InRange(uint.Parse(Get<TextBox>("txtTicks").Text), 1u, 1000u);
    }

    [Fact]
    public void SettingRefusesACountThatIsNoNumberOrBelowOneAndStartThenAsksForTheConfiguration()
    {
        foreach (string count in new[] { "ten", "-1" })
        {
            // A valid configuration comes first, so each round shows that a refused count also
            // drops the configuration already accepted.
            Configure("2000", "4", 0, 0);
            Get<TextBox>("txtTargetCnt").Text = count;
            Assert.StartsWith("Please enter a number for the sample rate and a target count of 1 to ", Click(Get<Button>("btnSet")));
            Assert.Equal("Please Configure the Magic Scan Parameters first", ClickOnScanTab("btnStart"));
            // Returns to the first tab for the next round's Configure.
            Get<TabControl>("tb14w").SelectedIndex = 0;
        }
    }

    // Starts a scan of 20 samples at 20 Hz and waits until it has gathered half of them.
    TextBox StartASlowScanAndWaitForHalf()
    {
        // 20 samples at 20 Hz take about a second, which leaves time to act while the scan runs.
        Configure("20", "20", 0, 0);
        TextBox count = Get<TextBox>("txtDataCnt");
        ClickOnScanTab("btnStart");
        // The empty check comes before int.Parse, which would throw on the box's empty text.
        Assert.True(Until(() => count.Text != "" && int.Parse(count.Text) >= 10, 3000));
        return count;
    }

    [Fact]
    public void StartWhileAScanRunsLeavesThatScanToFinish()
    {
        TextBox count = StartASlowScanAndWaitForHalf();
        ClickOnScanTab("btnStart");
        // The second Start has not reset the count.
        Assert.InRange(int.Parse(count.Text), 10, 20);
        // The first scan still reaches its 20 lines.
        Assert.True(Until(() => Get<ListBox>("lstData").Items.Count == 20, 3000));
    }

    [Fact]
    public void SettingWhileAScanRunsLeavesThatScanToFinish()
    {
        StartASlowScanAndWaitForHalf();
        Get<TabControl>("tb14w").SelectedIndex = 0;
        // A new target of 5 is set while the scan runs, yet that scan still delivers all 20 lines.
        Get<TextBox>("txtTargetCnt").Text = "5";
        Click(Get<Button>("btnSet"));
        Assert.True(Until(() => Get<ListBox>("lstData").Items.Count == 20, 3000));
    }

    [Fact]
    public void AScanThatTimesOutShowsWhatItGatheredInPlaceOfTheLastOne()
    {
        Configure("2000", "4", 0, 0);
        // A full first scan leaves four lines in the list.
        Scan(4);
        Get<TabControl>("tb14w").SelectedIndex = 0;
        // Trigger source 2 waits for a trigger that never comes here, so this scan ends on
        // time-out.
        Get<ComboBox>("cboTrigSrc").SelectedIndex = 2;
        Configure("2000", "4", 0, 0);
        ClickOnScanTab("btnStart");
        // The four earlier lines are replaced by what the timed-out scan gathered, which is
        // nothing.
        Assert.True(Until(() => Get<ListBox>("lstData").Items.Count == 0, 3000));
        Assert.Equal("0", Get<TextBox>("txtDataCnt").Text);
    }

    [Fact]
    public void SaveWritesOneRowPerPassOverTheScanList()
    {
        // Two entries and five samples make passes of 2, 2 and 1 samples. The rows therefore start
        // at samples 0, 2 and 4, and the last row holds one value after its index.
        Configure("2000", "5", 0, 0, 1, 0);
        Scan(5);
        // GetAppPath is private, so it is called by reflection. Backslashes become slashes so that
        // the path works on this file system.
        string folder = ((string)typeof(Form1).GetMethod("GetAppPath", BindingFlags.NonPublic | BindingFlags.Instance)
            .Invoke(form, null)).Replace('\\', '/');
        // One second of slack covers file timestamps that are coarser than DateTime.Now. Single
        // then demands exactly one file written since that moment.
        DateTime before = DateTime.Now.AddSeconds(-1);
        // Stop is the button that writes the CSV file.
        ClickOnScanTab("btnStop");
        string file = Directory.GetFiles(folder, "SampleData*.csv").Single(f => File.GetLastWriteTime(f) >= before);
        string[] rows = File.ReadAllLines(file);
        // The file is deleted before the asserts, so a failing assert leaves no file behind.
        File.Delete(file);
        Assert.Matches(@"SampleData\d\d_\d\d_\d\d_\d\d_\d\d\.csv$", file);
        Assert.Equal(new[] { "0", "2", "4" }, rows.Select(r => r.Split(',')[0]));
        Assert.Equal(new[] { 3, 3, 2 }, rows.Select(r => r.Split(',').Length));
        // Row 1, column 2 is channel 1's sample from the second pass: -2, compared to two
        // decimals.
        Assert.Equal(-2f, float.Parse(rows[1].Split(',')[2]), 2);
    }

    [Fact]
    public void ExitClosesTheForm()
    {
        ClickOnScanTab("btnExit");
        // Exit leaves the form hidden.
        Assert.False(form.Visible);
    }
}

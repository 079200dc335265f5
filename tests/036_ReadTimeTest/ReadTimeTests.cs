using System;
using System.Diagnostics;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

public class ReadTimeTests : IDisposable
{
    readonly ReadTimeTest.Form1 form;
    readonly string state = Path.GetTempFileName();

    public ReadTimeTests()
    {
        Environment.SetEnvironmentVariable("PAC_STATE", state);
        Environment.SetEnvironmentVariable("PAC_AI", "1.25,-2.5,0,7.5");
        Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "4");
        form = FormDriver.Open(new ReadTimeTest.Form1());
    }

    public void Dispose()
    {
        form.Dispose();
        File.Delete(state);
    }

    T Get<T>(string name) where T : Control { return FormDriver.Find<T>(form, name); }

    ListBox List { get { return Get<ListBox>("listBox1"); } }

    string Click(string button) { return FormDriver.Click(Get<Button>(button)); }

    void Prepare(int count, int interval)
    {
        Get<ComboBox>("cboSlot").SelectedIndex = 2;
        Get<TextBox>("txtloop").Text = count.ToString();
        Get<TextBox>("txtInterval").Text = interval.ToString();
    }

    // Runs the action from a timer tick within the run, which the Start click holds until it ends.
    void During(int after, Action action)
    {
        Timer timer = new Timer { Interval = after };
        timer.Tick += delegate { timer.Stop(); action(); };
        timer.Start();
    }

    [Fact]
    public void StartSetsTheRegistryThenReadsTheFourChannelsAtEachTick()
    {
        Prepare(20, 5);
        Get<TextBox>("txtPriority").Text = "120";
        int progress = 0;
        During(50, () => progress = Get<ProgressBar>("pBar").Value);
        Stopwatch watch = Stopwatch.StartNew();
        Get<Button>("btntimeSetEvent").PerformClick();
        Assert.InRange(watch.ElapsedMilliseconds, 100, 2000);
        Assert.InRange(progress, 1, 19);
        Assert.Equal(20, Get<ProgressBar>("pBar").Maximum);
        Assert.Equal(20, List.Items.Count);
        Assert.Equal("[0],1.25,-2.5,0,7.5", List.Items[0]);
        Assert.Equal("[19],1.25,-2.5,0,7.5", List.Items[19]);
        Assert.Contains(@"regvalue:HKEY_LOCAL_MACHINE\SYSTEM\MMTIMER\PRIORITY256=120", File.ReadAllLines(state));
    }

    [Fact]
    public void StopEndsARun()
    {
        Prepare(1000, 5);
        During(100, () => Click("btntimeKillEvent"));
        Click("btntimeSetEvent");
        int ticks = form.loop;
        FormDriver.Pump(50);
        Assert.Equal(ticks, form.loop);
        Assert.InRange(List.Items.Count, 1, 999);
    }

    [Fact]
    public void StartDuringARunIsIgnored()
    {
        Prepare(50, 5);
        During(50, () => Click("btntimeSetEvent"));
        Click("btntimeSetEvent");
        int ticks = form.loop;
        FormDriver.Pump(50);
        Assert.Equal(ticks, form.loop);
        Assert.Equal(50, List.Items.Count);
    }

    [Fact]
    public void ALoopCountBeyondTheBufferDoesNotStart()
    {
        Prepare(2001, 2);
        Assert.Equal("Loop should be 2000 or less", Click("btntimeSetEvent"));
        Assert.Equal(0, List.Items.Count);
    }

    [Fact]
    public void ClearEmptiesTheListAndSaveWritesItAsCsv()
    {
        Prepare(3, 2);
        Click("btntimeSetEvent");
        string name = Path.Combine(Path.GetTempPath(), "readtime" + Guid.NewGuid().ToString("N"));
        SaveFileDialog dialog = (SaveFileDialog)typeof(ReadTimeTest.Form1).GetField("saveFileDialog1", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
        During(300, () =>
        {
            ((ComboBox)typeof(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(dialog)).Text = name;
            ((Button)typeof(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(dialog)).PerformClick();
        });
        Assert.Equal("Save file compalte", Click("butsave"));
        Assert.Equal(new[] { "[0],1.25,-2.5,0,7.5", "[1],1.25,-2.5,0,7.5", "[2],1.25,-2.5,0,7.5" }, File.ReadAllLines(name + ".CSV"));
        File.Delete(name + ".CSV");
        Click("butclr");
        Assert.Equal(0, List.Items.Count);
    }

    [Fact]
    public void AnEmptySlotCannotInitAndNoSlotOrAShortIntervalDoesNotStart()
    {
        Assert.Equal("Module not selec", Click("btntimeSetEvent"));
        FormDriver.Messages.Clear();
        Get<ComboBox>("cboSlot").SelectedIndex = 4;
        FormDriver.Pump(100);
        Assert.Equal("Can not init I-8017W at slot 4", string.Join("\n", FormDriver.Messages.ToArray()));
        Prepare(5, 1);
        Assert.Equal("Interval should more then 2ms", Click("btntimeSetEvent"));
        Assert.Equal(0, List.Items.Count);
    }
}

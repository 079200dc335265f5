using System;
using System.Collections.Generic;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

public class MonitorTests : IDisposable
{
    readonly pac_i9017_15.Form1 form;

    public MonitorTests()
    {
        Environment.SetEnvironmentVariable("PAC_AI", "1.25,-2.5,0.3125");
        Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "6");
        form = FormDriver.Open(new pac_i9017_15.Form1());
        // The window manager's activation, which Xvfb has none to give.
        typeof(Form).GetMethod("OnActivated", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(form, new object[] { EventArgs.Empty });
    }

    public void Dispose() { form.Dispose(); }

    T Get<T>(string name) where T : Control { return FormDriver.Find<T>(form, name); }

    string Text(string name) { return Get<TextBox>(name).Text; }

    // The monitor loops inside the handler that starts it, so each step runs from a timer of its
    // own, armed before the step runs, within that loop; after the last the form is closed, which
    // ends the loop.
    void Run(params Action[] steps)
    {
        Arm(new Queue<Action>(steps));
        Assert.True(FormDriver.Until(() => form.IsDisposed, 10000));
    }

    void Arm(Queue<Action> steps)
    {
        Timer timer = new Timer { Interval = 200 };
        timer.Tick += delegate
        {
            timer.Stop();
            if (steps.Count == 0) { form.Close(); return; }
            Action step = steps.Dequeue();
            Arm(steps);
            step();
        };
        timer.Start();
    }

    [Fact]
    public void SlotChoiceStartsTheMonitorThatFollowsRangeAndFormat()
    {
        string lib = null, ai0 = null, ai1 = null, range = null, hex = null, max = null;
        Run(
            () => Get<ComboBox>("cboSlotIndex").SelectedIndex = 2,
            () => { lib = Text("txtLibVer") + " " + Text("txtFirmware") + " " + Get<ComboBox>("cboInputType").Text; ai0 = Text("txtAI00"); ai1 = Text("txtAI01"); },
            () => Get<ComboBox>("cboRange").SelectedIndex = 3,
            () => range = Text("txtAI00") + " " + Text("txtAI01"),
            () => Get<RadioButton>("irdo").Checked = true,
            () => { hex = Text("txtAI00") + " " + Text("txtAI02"); max = Text("txtMax00") + " " + Text("txtMin00"); });
        Assert.Equal("100 258 DIfferential", lib);
        Assert.Equal("1.2500", ai0);
        Assert.Equal("-2.5000", ai1);
        Assert.Equal("1.2500 -1.2500", range);
        Assert.Equal("7FFF 2000", hex);
        Assert.Equal("7FFF 7FFF", max);
    }

    [Fact]
    public void HexMaxAndMinStartFromTheReadings()
    {
        string hex = null;
        Run(
            () => Get<ComboBox>("cboSlotIndex").SelectedIndex = 0,
            () => Get<ComboBox>("cboRange").SelectedIndex = 0,
            () => Get<RadioButton>("irdo").Checked = true,
            () => hex = Text("txtMax00") + " " + Text("txtMin00") + " " + Text("txtMax01") + " " + Text("txtMin01"));
        Assert.Equal("1000 1000 E000 E000", hex);
    }

    [Fact]
    public void RangeChosenBeforeTheSlotLeavesTheWindowAnswering()
    {
        string ai0 = null;
        // Were the monitor to hold the UI thread without pumping, this ends its loop after 5 s.
        using (new System.Threading.Timer(delegate { typeof(pac_i9017_15.Form1).GetField("runFlag", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(form, false); }, null, 5000, -1))
            Run(
                () => Get<ComboBox>("cboRange").SelectedIndex = 1,
                () => Get<ComboBox>("cboSlotIndex").SelectedIndex = 0,
                () => ai0 = Text("txtAI00"));
        Assert.Equal("1.2500", ai0);
    }

    [Fact]
    public void MaxAndMinKeepTheExtremesUntilTheInputTypeRestartsTheMonitor()
    {
        string kept = null, restarted = null;
        Run(
            () => Get<ComboBox>("cboSlotIndex").SelectedIndex = 0,
            () => Environment.SetEnvironmentVariable("PAC_AI", "-2.5"),
            () => kept = Text("txtAI00") + " " + Text("txtMax00") + " " + Text("txtMin00"),
            () => Get<ComboBox>("cboInputType").SelectedIndex = 1,
            () => restarted = Text("txtMax00") + " " + Text("txtMin00"));
        Assert.Equal("-2.5000 1.2500 -2.5000", kept);
        Assert.Equal("-2.5000 -2.5000", restarted);
    }

    [Fact]
    public void EmptySlotShowsInitsCode()
    {
        Get<ComboBox>("cboSlotIndex").SelectedIndex = 6;
        FormDriver.Pump(100);
        Assert.Equal("ret = -1", string.Join("\n", FormDriver.Messages.ToArray()));
        Assert.Equal("", Text("txtLibVer"));
    }
}

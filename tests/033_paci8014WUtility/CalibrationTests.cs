// The 8014W utility (033's start with 030's calibration screen) on a simulated controller.
using System;
using System.IO;
using System.Windows.Forms;
using pac_i8014W_Calibration;
using Xunit;
using static FormDriver;

public class CalibrationTests : IDisposable
{
    readonly pac_i8014calibration form;
    // The field's analog inputs, changed as the user applies each voltage.
    readonly string inputs = Path.GetTempFileName();

    public CalibrationTests()
    {
        Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "5");
        Environment.SetEnvironmentVariable("PAC_AI_FILE", inputs);
        Environment.SetEnvironmentVariable("PAC_SINGLE_ENDED", "2");
        form = Open(new pac_i8014calibration());
    }

    public void Dispose()
    {
        form.Dispose();
        File.Delete(inputs);
    }

    string Text(string name)
    {
        return Find<Control>(form, name).Text;
    }

    // Picks a slot and a range, as the Information tab does.
    void Choose(int slot, int range)
    {
        Find<ComboBox>(form, "cboSlot").SelectedIndex = slot;
        Find<ComboBox>(form, "cboType0").SelectedIndex = range;
    }

    // Clicks a button of a tab after opening that tab.
    string ClickOn(int tab, string button)
    {
        Find<TabControl>(form, "Information").SelectedIndex = tab;
        return Click(Find<Button>(form, button));
    }

    // Sets the two calibration points with the volts typed and those the input gets (PAC_AI_FILE).
    void SetPoints(string typed1, string input1, string typed2, string input2)
    {
        Find<TextBox>(form, "txtVoltage1").Text = typed1;
        File.WriteAllText(inputs, input1);
        ClickOn(1, "btnCal1");
        Find<TextBox>(form, "txtVoltage2").Text = typed2;
        File.WriteAllText(inputs, input2);
        ClickOn(2, "btnCal2");
    }

    [Fact]
    public void SlotChoiceShowsTheVersionsAndJumperOrThatNoModuleIsThere()
    {
        Choose(2, 0);
        Assert.Equal(new[] { "100", "1", "2", "Single Ended" }, new[] { Text("lbVer"), Text("lbFirm1"), Text("lbFirm2"), Text("lbJumper") });
        Messages.Clear();
        Find<ComboBox>(form, "cboSlot").SelectedIndex = 5;
        Pump(200);
        Assert.Equal("I-8017HW init fail or not at slot 5 ,ret code = -1\nI-8014W is not at slot 5", string.Join("\n", Messages));
    }

    [Fact]
    public void RangeChoiceShowsTheGainAndOffsetInUseAndTheDefaults()
    {
        Choose(1, 1);
        Assert.Equal(new[] { "32920", "9", "32920", "9" },
            new[] { Text("lbGain"), Text("lbOffset"), Text("lbdefaultGain"), Text("lbdefaultOffset") });
    }

    [Fact]
    public void TwoPointsGiveTheNewGainAndOffset()
    {
        Choose(3, 0);
        SetPoints("9.0", "9.05", "-9.0", "-8.95");
        Assert.Equal(9.05f, float.Parse(Text("tbFloatAI1")), 3);
        Assert.Equal(new[] { "33029", "-178" }, new[] { Text("lbNewGain"), Text("lbNewOffset") });
    }

    [Fact]
    public void SaveReadsTheNewSettingsBackAndRecoverTheDefaults()
    {
        Choose(4, 0);
        SetPoints("9.0", "9.05", "-9.0", "-8.95");
        ClickOn(3, "btnSaveCali");
        Assert.Equal(new[] { Text("lbNewGain"), Text("lbNewOffset") }, new[] { Text("lbGain"), Text("lbOffset") });
        File.WriteAllText(inputs, "9.05");
        ClickOn(1, "btnCal1");
        Assert.Equal(9f, float.Parse(Text("tbFloatAI1")), 3);
        ClickOn(3, "btnRecover");
        Assert.Equal(new[] { "33030", "-14" }, new[] { Text("lbGain"), Text("lbOffset") });
    }

    [Fact]
    public void TheMilliampRangeScalesItsPointsToTwentyMilliamps()
    {
        Choose(3, 4);
        SetPoints("18.0", "18.1", "-18.0", "-17.9");
        Assert.Equal(new[] { "32980", "-152" }, new[] { Text("lbNewGain"), Text("lbNewOffset") });
    }

    [Fact]
    public void AVoltageThatIsNotANumberIsReportedAndNothingIsRead()
    {
        Choose(1, 0);
        Find<TextBox>(form, "txtVoltage1").Text = "nine";
        Assert.Equal("The first voltage is not a number: nine", ClickOn(1, "btnCal1"));
        Find<TextBox>(form, "txtVoltage2").Text = "";
        Assert.Equal("The second voltage is not a number: ", ClickOn(2, "btnCal2"));
        Assert.Equal(new[] { "", "" }, new[] { Text("tbFloatAI1"), Text("tbFloatAI2") });
    }
}

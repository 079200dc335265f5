/*
 * Drives the I-8017HW utility form with eight analog inputs preset, slot 3 empty and no slot
 * single-ended, and reads its labels and boxes by name. Start selects slot 0 and the second tab,
 * sets channel type 0, the display format and the sample count, then clicks Start and requires
 * that no message box appears. Files written by the form land in the test assembly's folder.
 * Dispose removes every S*_* file there, which covers both the info text and the sample CSV files.
 */
using System;
using System.IO;
using System.Windows.Forms;
using Xunit;

public class UtilityTests : IDisposable
{
    readonly pac_i8017HW_Utility.Form1 form;
    readonly string folder = Path.GetDirectoryName(typeof(pac_i8017HW_Utility.Form1).Assembly.Location);

    public UtilityTests()
    {
        // Channels 0 to 7 read 1.25, -2.5, 0, 0, 0, 0, 0 and 7.5. In hex format, 1.25 shows as
        // 1000 (4096) and 7.5 as 6000 (24576), both 3276.8 per volt, while -2.5 gives -8192,
        // written E000 in 16 bits.
        Environment.SetEnvironmentVariable("PAC_AI", "1.25,-2.5,0,0,0,0,0,7.5");
        // No slot is single-ended, so slot 2 shows Differential until RefreshReadsTheModuleAgain
        // changes this.
        Environment.SetEnvironmentVariable("PAC_SINGLE_ENDED", "");
        Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "3");
        form = FormDriver.Open(new pac_i8017HW_Utility.Form1());
    }

    public void Dispose()
    {
        form.Dispose();
        foreach (string file in Directory.GetFiles(folder, "S*_*")) File.Delete(file);
    }

    T Get<T>(string name) where T : Control { return FormDriver.Find<T>(form, name); }

    /// <summary>
    /// Joins the texts of the named controls with single spaces.
    /// </summary>
    string Texts(params string[] names) { return string.Join(" ", Array.ConvertAll(names, n => Get<Control>(n).Text)); }

    void Start(int count, int format)
    {
        Get<ComboBox>("cboSlot").SelectedIndex = 0;
        Get<TabControl>("tabControl1").SelectedIndex = 1;
        Get<ComboBox>("cboType0").SelectedIndex = 0;
        Get<ComboBox>("cboFormat").SelectedIndex = format;
        Get<TextBox>("txtCnt").Text = count.ToString();
        Assert.Equal("", FormDriver.Click(Get<Button>("btnStart")));
    }

    [Fact]
    public void SlotChoiceShowsVersionFirmwareJumperAndTheFiveGainsAndOffsets()
    {
        Get<ComboBox>("cboSlot").SelectedIndex = 2;
        Assert.Equal("100 258 Differential", Texts("lbVer", "lbFirm1", "lbJumper"));
        // The first and fifth ranges both show gain 32768 with offset 0.
        Assert.Equal("32768 0 32768 0", Texts("lbGain0", "lbOffset0", "lbGain4", "lbOffset4"));
    }

    [Fact]
    public void EmptySlotShowsTheMessage()
    {
        Get<ComboBox>("cboSlot").SelectedIndex = 3;
        FormDriver.Pump(100);
        Assert.Equal("I-801HW is not at slot 3", string.Join("\n", FormDriver.Messages.ToArray()));
    }

    [Fact]
    public void RefreshReadsTheModuleAgain()
    {
        Get<ComboBox>("cboSlot").SelectedIndex = 2;
        // Changed after the slot is chosen, so only a fresh read of the module can show it.
        Environment.SetEnvironmentVariable("PAC_SINGLE_ENDED", "2");
        FormDriver.Click(Get<Button>("btnRefresh"));
        Assert.Equal("Single Ended", Texts("lbJumper"));
    }

    [Fact]
    public void RefreshOfASlotWithoutModuleShowsTheMessage()
    {
        Get<ComboBox>("cboSlot").SelectedIndex = 3;
        Assert.Equal("I-801HW is not at slot 3", FormDriver.Click(Get<Button>("btnRefresh")));
        // A failed refresh leaves the firmware label empty.
        Assert.Equal("", Texts("lbFirm1"));
    }

    [Fact]
    public void SaveInfoWritesTheTextFileBesideTheProgram()
    {
        Get<ComboBox>("cboSlot").SelectedIndex = 1;
        Assert.Equal("", FormDriver.Click(Get<Button>("btnSaveInfo")));
        string[] lines = File.ReadAllLines(Path.Combine(folder, "Slot1_8017HW_Info.txt"));
        Assert.Equal("Library Version =100", lines[0]);
        Assert.Equal("Single-Ended//Differential Jumper =Differential", lines[2]);
        Assert.Equal("+//-20mA Gain=32768, Offset=0", lines[7]);
    }

    [Fact]
    public void StartReadsTheCountInHexOrFloatPerChannel()
    {
        Start(80, 0);
        // With constant input, Max and Min equal the value and Delta is 0. The box for channel 8
        // stays empty.
        Assert.Equal("1000 1000 1000 0 E000 6000", Texts("txtAI0", "txtMax0", "txtMin0", "txtDelta0", "txtAI1", "txtAI7"));
        Assert.Equal("", Texts("txtAI8"));
        Start(16, 1);
        // Float format pads to two integer digits and four decimals.
        Assert.Equal("01.2500 01.2500 01.2500 00.0000 -02.5000", Texts("txtAI0", "txtMax0", "txtMin0", "txtDelta0", "txtAI1"));
        Assert.Matches(@"^\d+$", Texts("txtTime"));
    }

    [Fact]
    public void SaveAIWritesTheSamplesAsCsv()
    {
        Start(16, 0);
        Assert.Equal("", FormDriver.Click(Get<Button>("btnSaveAI")));
        // Dispose cleaned the folder after earlier tests, so the only CSV file there is this
        // test's.
        string[] lines = File.ReadAllLines(Directory.GetFiles(folder, "SampleData_Hex_*.csv")[0]);
        Assert.Equal("Data,16,Time," + Texts("txtTime") + "ms", lines[0]);
        Assert.Equal("1,E000,E000,E000,0", lines[3]);
        // After the AI List header, each row gives one hex value per channel, 0 to 7.
        Assert.Equal("AI List,CH:0,CH:1,CH:2,CH:3,CH:4,CH:5,CH:6,CH:7", lines[10]);
        Assert.Equal("8,1000,E000,0000,0000,0000,0000,0000,6000", lines[12]);
        Assert.Equal(13, lines.Length);
    }

    [Fact]
    public void SaveAIBeforeStartSaysSoAndWritesNothing()
    {
        Get<TabControl>("tabControl1").SelectedIndex = 1;
        Assert.Equal("No AI data: press Start first", FormDriver.Click(Get<Button>("btnSaveAI")));
        // No Start has run, so no sample file exists.
        Assert.Empty(Directory.GetFiles(folder, "SampleData_*.csv"));
    }
}

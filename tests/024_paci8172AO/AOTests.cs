/*
 * Drives the 8172 AO form with slot 5 empty and Console.Error redirected into output, where each
 * analog output written arrives as a line. Write clears that capture, sets the channel's type and
 * text, clicks its button and returns the trimmed capture. The result therefore holds only what
 * that click wrote. The constructor selects slot 0 first.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Xunit;
using static FormDriver;

public class AOTests : IDisposable
{
    readonly pac_i8172AO.Form1 form;
    readonly StringWriter output = new StringWriter();

    public AOTests()
    {
        Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "5");
        Console.SetError(output);
        form = Open(new pac_i8172AO.Form1());
        Combo("cboSlot").SelectedIndex = 0;
    }

    public void Dispose()
    {
        form.Dispose();
    }

    ComboBox Combo(string name) { return Find<ComboBox>(form, name); }

    string Write(int ch, int type, string value)
    {
        output.GetStringBuilder().Clear();
        Combo("cboType" + ch).SelectedIndex = type;
        Find<TextBox>(form, "txtAO" + ch).Text = value;
        Click(Find<Button>(form, "btnAO" + ch));
        // Empty when the click wrote nothing.
        return output.ToString().Trim();
    }

    [Fact]
    public void ModuleChoiceListsItsPorts()
    {
        Combo("cboModule").SelectedIndex = 2;
        Assert.Equal(new object[] { "Port 0", "Port 1", "Port 2", "Port 3" }, Combo("cboPort").Items.Cast<object>());
        Combo("cboModule").SelectedIndex = 0;
        Assert.Equal(2, Combo("cboPort").Items.Count);
    }

    [Fact]
    public void WriteAOGoesToTheChosenSlotPortGroupAndChannel()
    {
        Combo("cboSlot").SelectedIndex = 3;
        Combo("cboPort").SelectedIndex = 1;
        Combo("cboGroup").SelectedIndex = 2;
        // Port 1, group 2 and channel 2 all appear in the written line, and type 4 writes 3.5 as
        // volts.
        Assert.Equal("AO slot 3 channel port 1 group 2 ch 2: 3.5 V", Write(2, 4, "3.5"));
    }

    [Fact]
    public void EmptySlotShowsTheMessageAndWritesStayOnTheLastSlot()
    {
        // Slot 4 is chosen before the empty slot 5, so the last write shows where writes go after
        // the refusal.
        Combo("cboSlot").SelectedIndex = 4;
        Messages.Clear();
        Combo("cboSlot").SelectedIndex = 5;
        Pump(100);
        Assert.Equal("I-9172/I-8172W/I-8174W is not at slot 5", string.Join("\n", Messages));
        Assert.StartsWith("AO slot 4 ", Write(0, 3, "1"));
    }

    [Fact]
    public void EachTypeItemWritesItsOwnRange()
    {
        // -99 lies below every range, so each type writes its own low end.
        string[] lows = { "0 mA", "4 mA", "0 V", "-10 V", "0 V", "-5 V" };
        for (int type = 0; type < 6; type++)
            Assert.EndsWith(": " + lows[type], Write(1, type, "-99"));
    }

    [Fact]
    public void TextThatIsNoNumberIsReportedAndNotWritten()
    {
        foreach (string text in new[] { "", "five" })
        {
            // Neither empty text nor a word writes anything.
            Assert.Equal("", Write(2, 3, text));
            Assert.Equal("CH:2 output value is not a number", string.Join("\n", Messages));
        }
    }

    [Fact]
    public void ExitClosesTheForm()
    {
        Click(Find<Button>(form, "btnExit"));
        Assert.False(form.Visible);
    }
}

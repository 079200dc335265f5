/*
 * Checks the DO form on slot 2 against the outputs read and written directly through PAC_IO, with
 * slot 5 empty and PAC_STATE pointed at a new temporary file for each test. DO2 reads slot 2 as 32
 * channels through UART.Open(""), and the tests use the same path to preset outputs before the
 * form reads them.
 */
using System;
using System.IO;
using System.Windows.Forms;
using PACNET;
using Xunit;
using static FormDriver;

public class DoTests : IDisposable
{
    readonly _97k_do.Form1 form;

    public DoTests()
    {
        Environment.SetEnvironmentVariable("PAC_STATE", Path.GetTempFileName());
        Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "5");
        form = Open(new _97k_do.Form1());
        Find<ComboBox>(form, "cmbSlot").SelectedIndex = 2;
    }

    public void Dispose() { form.Dispose(); }

    TextBox Box(string name) { return Find<TextBox>(form, name); }

    Button Button(string name) { return Find<Button>(form, name); }

    static uint DO2()
    {
        uint value = 0;
        PAC_IO.ReadDO(UART.Open(""), 2, 32, ref value);
        return value;
    }

    [Fact]
    public void WriteDoSetsTheOutputsWithinTheTotalChannels()
    {
        // 0x3A5 reads back as 0xA5: only the low eight bits are set.
        Box("txtDOValue").Text = "3A5";
        Assert.Equal("", Click(Button("btnWrite")));
        Assert.Equal(0xA5u, DO2());
    }

    [Fact]
    public void ClearDoSetsTheOutputsToZero()
    {
        Box("txtDOValue").Text = "FF";
        Click(Button("btnWrite"));
        Assert.Equal("", Click(Button("btnClear")));
        Assert.Equal(0u, DO2());
    }

    [Fact]
    public void ReadDoShowsTheOutputsInHex()
    {
        // The value is preset outside the form, so btnRead must fetch it from the module.
        PAC_IO.WriteDO(UART.Open(""), 2, 32, 0x1C);
        Assert.Equal("", Click(Button("btnRead")));
        // Shown in upper-case hex without leading zeros.
        Assert.Equal("1C", Box("txtReadValue").Text);
    }

    [Fact]
    public void EmptySlotShowsTheErrCode()
    {
        Find<ComboBox>(form, "cmbSlot").SelectedIndex = 5;
        Box("txtDOValue").Text = "1";
        // All three buttons report the same name and error code, and the failed read leaves the
        // read box empty.
        string message = "ModuleNotFound\nError Code: 0x10002";
        Assert.Equal(message, Click(Button("btnWrite")));
        Assert.Equal(message, Click(Button("btnClear")));
        Assert.Equal(message, Click(Button("btnRead")));
        Assert.Equal("", Box("txtReadValue").Text);
    }
}

/*
 * Plays the PWM module itself. A listener on loopback port 1025 accepts the form's connection and
 * receives each I2C write as a text line, which Read collects in order and joins with "|".
 * OpenWithModule must start the listener before creating the form, because the form connects while
 * it is being constructed and shows an error when nothing answers. Dispose unticks PWMStart before
 * disposing the form, then closes the connection and stops the listener.
 */
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using System.Windows.Forms;
using Xunit;
using static FormDriver;

public class PwmTests : IDisposable
{
    // The test's own module on the port that the form connects to; each I2C write arrives as a line.
    readonly TcpListener module = new TcpListener(IPAddress.Loopback, 1025);
    TcpClient connection;
    StreamReader writes;
    _97k_pwm.Form1 form;

    void OpenWithModule()
    {
        // ReuseAddress lets the next test bind port 1025 again right after this one stops its
        // listener.
        module.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, true);
        module.Start();
        form = Open(new _97k_pwm.Form1());
        // Blocks until the form has connected.
        connection = module.AcceptTcpClient();
        // A missing line ends Read with an IOException after 2 seconds instead of hanging the
        // test.
        connection.GetStream().ReadTimeout = 2000;
        writes = new StreamReader(connection.GetStream());
    }

    string Read(int count)
    {
        string[] lines = new string[count];
        for (int i = 0; i < count; i++) lines[i] = writes.ReadLine();
        return string.Join("|", lines);
    }

    public void Dispose()
    {
        if (form != null) { Find<CheckBox>(form, "PWMStart").Checked = false; form.Dispose(); }
        if (connection != null) connection.Close();
        module.Stop();
    }

    [Fact]
    public void StartSetsUpBothSlavesWithOutputsOff()
    {
        OpenWithModule();
        // Four writes go to each slave address, BA first and then BE.
        Assert.Equal("W BA 00|W BA 01|W BA F0|W BA 00|W BE 00|W BE 01|W BE F0|W BE 00", Read(8));
    }

    [Fact]
    public void WithoutAModuleTheFormShowsTheErrorAndStillOpens()
    {
        Open(new Form()).Dispose(); // arms the driver's message box closer before the constructor's box
        Messages.Clear();
        // No listener is running, so the constructor finds no module and raises its box before the
        // form is shown.
        form = new _97k_pwm.Form1();
        Assert.Equal("Error: Check IP Address or network configuration\nand restart program", string.Join("\n", Messages));
        Open(form);
        Assert.True(form.Visible);
    }

    [Fact]
    public void PwmStartRampsTheDutyOnBothSlavesEachIntervalUntilUnticked()
    {
        OpenWithModule();
        // The eight start-up writes are read away first.
        Read(8);
        CheckBox start = Find<CheckBox>(form, "PWMStart");
        int titleThread = 0;
        // Records which thread changes the title, so the check below can confirm the ramp updates
        // it on the UI thread.
        form.TextChanged += delegate { titleThread = Thread.CurrentThread.ManagedThreadId; };
        start.Checked = true;
        Assert.True(Until(() => form.Text == "2002", 2000));
        start.Checked = false;
        Assert.Equal(Thread.CurrentThread.ManagedThreadId, titleThread);
        // The 12-bit duty goes high byte first: 2000 (0x7D0) as 7D 00, then 2002 as 7D 20.
        string outputs = "W BA F0|W BA 01|W BE F0|W BE 04";
        Assert.Equal("B BA 46 7D 00|B BE 46 7D 00|" + outputs + "|B BA 46 7D 20|B BE 46 7D 20|" + outputs, Read(12));
        // After unticking, 700 ms pass with no title change and no further write.
        Pump(700);
        Assert.Equal("2002", form.Text);
        Assert.False(connection.GetStream().DataAvailable);
    }
}

/*
 * Drives the analog output test form through its controls and checks the lines its writes print
 * against OutputLines.Take, which each test expects to hold only the lines since its last call.
 * The form's private timer1 is read by reflection, so tests can fire its Tick at once rather than
 * wait for it, and Dispose stops it.
 */
using System;
using System.Diagnostics;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;
using static FormDriver;

namespace Tests
{
    public class AoSweepTests : IDisposable
    {
        readonly OutputLines outputs = new OutputLines();
        readonly _9028_Testing.Form1 form;
        readonly Timer timer1;

        public AoSweepTests()
        {
            // Set before the form opens so that slot 5 reads as empty, which
            // StartIsEnabledOnlyWhereInitSucceeds relies on.
            Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "5");
            form = Open(new _9028_Testing.Form1());
            timer1 = (Timer)typeof(_9028_Testing.Form1).GetField("timer1", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
        }

        public void Dispose()
        {
            outputs.Dispose();
            // The timer is switched off before the form goes, so a sweep that a test started does
            // not keep ticking.
            timer1.Enabled = false;
            form.Dispose();
        }

        ComboBox Combo(string name) { return Find<ComboBox>(form, name); }

        // Fires the designer-wired Tick through the form's message loop.
        void Tick()
        {
            // OnTick is protected on Timer, hence reflection; BeginInvoke queues it on the form's
            // thread, and Pump lets the loop run it before the outputs are read.
            form.BeginInvoke((MethodInvoker)delegate { timer1.GetType().GetMethod("OnTick", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(timer1, new object[] { EventArgs.Empty }); });
            Pump(20);
        }

        static string[] Sweep(int slot, int channels, string value)
        {
            // Sweep(1, 2, "0 V") gives "AO slot 1 channel 0: 0 V" and "AO slot 1 channel 1: 0 V".
            return Enumerable.Range(0, channels).Select(ch => "AO slot " + slot + " channel " + ch + ": " + value).ToArray();
        }

        [Fact]
        public void StartIsEnabledOnlyWhereInitSucceeds()
        {
            Combo("cboSlot").SelectedIndex = 1;
            Assert.True(Find<Button>(form, "btnStart").Enabled);
            Combo("cboSlot").SelectedIndex = 5;
            Assert.False(Find<Button>(form, "btnStart").Enabled);
            // Init failed on slot 5, so the write still goes to slot 1, with txtDA0's starting
            // text of 5 in a volt range.
            Click(Find<Button>(form, "btnDA0"));
            Assert.Equal(new[] { "AO slot 1 channel 0: 5 V" }, outputs.Take());
        }

        [Fact]
        public void WriteAoSendsEachChannelsValueInTheChosenRange()
        {
            Combo("cboSlot").SelectedIndex = 2;
            // Range index 5 is in mA and sets the unit for all eight channels.
            Combo("cboDAGain0").SelectedIndex = 5;
            for (int ch = 0; ch < 8; ch++)
            {
                Find<TextBox>(form, "txtDA" + ch).Text = (ch + 1.5).ToString();
                Click(Find<Button>(form, "btnDA" + ch));
                Assert.Equal(new[] { "AO slot 2 channel " + ch + ": " + (ch + 1.5) + " mA" }, outputs.Take());
            }
        }

        [Fact]
        public void WriteAoOfTextThatIsNoNumberIsReportedAndNotWritten()
        {
            Combo("cboSlot").SelectedIndex = 1;
            foreach (string text in new[] { "", "five" })
            {
                Find<TextBox>(form, "txtDA3").Text = text;
                Assert.Equal("Output Value is not a number", Click(Find<Button>(form, "btnDA3")));
                // Both the empty text and a word are refused before any write.
                Assert.Empty(outputs.Take());
            }
        }

        [Fact]
        public void StartSweepsEveryThreeSecondsWrappingInTheRangeAndStopEndsIt()
        {
            Combo("cboSlot").SelectedIndex = 1;
            Stopwatch watch = Stopwatch.StartNew();
            Click(Find<Button>(form, "btnStart"));
            string[] first = null;
            // The first sweep comes from the timer itself, so at least 2900 ms pass before any
            // line appears.
            Assert.True(Until(() => (first = outputs.Take()).Length > 0, 5000));
            Assert.InRange(watch.ElapsedMilliseconds, 2900, 5000);
            Assert.Equal(Sweep(1, 8, "0 V"), first);
            // Each tick adds 1 V to every channel; past 5 V, the top of the starting range, it
            // wraps to 0 V, shown in txtDA7 as 0.000.
            foreach (string volts in new[] { "1", "2", "3", "4", "5", "0" })
            {
                Tick();
                Assert.Equal(Sweep(1, 8, volts + " V"), outputs.Take());
            }
            Assert.Equal("0.000", Find<TextBox>(form, "txtDA7").Text);
            Click(Find<Button>(form, "btnStop"));
            Assert.False(timer1.Enabled);
        }

        [Fact]
        public void IdChoosesTheChannelsSweptAndRangeChoiceRestartsAtItsMinimum()
        {
            Combo("cboSlot").SelectedIndex = 1;
            // ID index 1 sweeps channels 0 to 3 only, so channel 4 keeps its text 5; range index 3
            // starts at its minimum, -10 V.
            Combo("cboID").SelectedIndex = 1;
            Combo("cboDAGain0").SelectedIndex = 3;
            Click(Find<Button>(form, "btnStart"));
            Tick();
            Tick();
            Assert.Equal(Sweep(1, 4, "-10 V").Concat(Sweep(1, 4, "-9 V")), outputs.Take());
            Assert.Equal("5", Find<TextBox>(form, "txtDA4").Text);
            // A new range restarts the sweep at its minimum, 4 mA here.
            Combo("cboDAGain0").SelectedIndex = 4;
            Tick();
            Assert.Equal(Sweep(1, 4, "4 mA"), outputs.Take());
        }
    }
}

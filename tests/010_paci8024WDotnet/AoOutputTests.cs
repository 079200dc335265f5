/*
 * Drives the 8024W form with slot 5 empty and checks what it writes to the modules. The outputs
 * field is created with each test instance, before the form opens, and catches one line for each
 * analog output written. Dispose releases it before disposing the form. Each write test picks slot
 * 3, a range type and a channel, then clicks btnAO. It compares either the caught line or the
 * status bar text.
 */
using System;
using System.Windows.Forms;
using pac8024WNet;
using Xunit;
using static FormDriver;

namespace Tests
{
    public class AoOutputTests : IDisposable
    {
        /// <summary>
        /// Created in a field initializer, so capture starts before the constructor opens the form.
        /// </summary>
        readonly OutputLines outputs = new OutputLines();
        readonly pac_i8024W_Dotnet.Form1 form;

        public AoOutputTests()
        {
            Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "5");
            form = Open(new pac_i8024W_Dotnet.Form1());
        }

        public void Dispose()
        {
            outputs.Dispose();
            form.Dispose();
        }

        ComboBox Combo(string name) { return Find<ComboBox>(form, name); }

        [Fact]
        public void LoadShowsTheLibraryVersionAndDate()
        {
            // The version is shown as four upper-case hex digits of LibVersion.
            Assert.Equal(pac8024W.LibVersion().ToString("X4"), Find<TextBox>(form, "txtLibVer").Text);
            Assert.Equal(pac8024W.LibDate(), Find<TextBox>(form, "txtLibDate").Text);
        }

        [Fact]
        public void SlotChoiceTellsWhetherAModuleAnswers()
        {
            Combo("cboSlotIndex").SelectedIndex = 2;
            Assert.Equal("Find a 8024W at slot 2", Find<Label>(form, "lbID").Text);
            Combo("cboSlotIndex").SelectedIndex = 5;
            Assert.Equal("No 8024W at slot 5", Find<Label>(form, "lbID").Text);
        }

        /// <summary>
        /// Types 0 and 1 take volts and milliamps, while types 2 and 3 take raw codes. For example,
        /// -2.5 V is a quarter of the 10 V span, and 32768 / 4 = 8192, so it becomes code -8192. 20
        /// mA gives the top code 32767, and 16384, half of 32768, shows as 10 mA.
        /// </summary>
        [Theory]
        [InlineData(0, "-2.5", "AO slot 3 channel 1: -2.5 V (code -8192)")]
        [InlineData(1, "20", "AO slot 3 channel 1: 20 mA (code 32767)")]
        [InlineData(2, "-32768", "AO slot 3 channel 1: -10 V (code -32768)")]
        [InlineData(3, "16384", "AO slot 3 channel 1: 10 mA (code 16384)")]
        public void WriteAoSendsTheValueOfEachType(int type, string value, string line)
        {
            Combo("cboSlotIndex").SelectedIndex = 3;
            Combo("cboRange").SelectedIndex = type;
            Combo("cboChIndex").SelectedIndex = 1;
            Find<TextBox>(form, "txtAO").Text = value;
            Click(Find<Button>(form, "btnAO"));
            Assert.Equal(new[] { line }, outputs.Take());
            // An empty status bar means the write raised no error.
            Assert.Equal("", Find<StatusBar>(form, "sBar").Text);
        }

        /// <summary>
        /// Each type refuses values outside its own limits: above 10 V, below 0 mA, a code above
        /// 32767, or a negative code for the current type. The raw-code types also refuse a
        /// fraction.
        /// </summary>
        [Theory]
        [InlineData(0, "10.5", "Output Data out of range")]
        [InlineData(1, "-0.1", "Output Data out of range")]
        [InlineData(2, "32768", "Output Data out of range")]
        [InlineData(3, "-1", "Output Data out of range")]
        [InlineData(1, "ten", "Output Data is not a number")]
        [InlineData(2, "1.5", "Output Data is not a number")]
        public void ValueOutOfItsTypesRangeOrNoNumberOfItsTypeIsReportedAndNotWritten(int type, string value, string status)
        {
            Combo("cboSlotIndex").SelectedIndex = 3;
            Combo("cboRange").SelectedIndex = type;
            Combo("cboChIndex").SelectedIndex = 0;
            Find<TextBox>(form, "txtAO").Text = value;
            Click(Find<Button>(form, "btnAO"));
            Assert.Equal(status, Find<StatusBar>(form, "sBar").Text);
            // Take returns nothing, so the refused value reached no module.
            Assert.Empty(outputs.Take());
        }

        [Fact]
        public void ExitClosesTheForm()
        {
            Click(Find<Button>(form, "btnExit"));
            // Closing is awaited for up to 1000 ms rather than checked at once.
            Assert.True(Until(() => !form.Visible, 1000));
        }
    }
}

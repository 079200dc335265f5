/*
 * Writes each setting of channel 1 on slot 2 through its setter, then reads each one back through
 * its getter and compares all eight values at once. Every call must return 0. GetExSignal alone
 * takes no channel. Mode, edge, steps and enabled are bytes, so 255 is the largest step count that
 * fits.
 */
using System;
using pac_i9093Net;
using Xunit;

namespace Tests
{
    public class SettingsTests
    {
        public SettingsTests()
        {
            Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "");
            Assert.Equal(0, pac9093.Init(2));
        }

        [Fact]
        public void EverySettingReadsBackThroughItsTwin()
        {
            int xor = 0, filter = 0, position = 0, distance = 0;
            byte mode = 0, edge = 0, steps = 0, enabled = 0;
            Assert.Equal(0, pac9093.SetXor(2, 1, 3));
            Assert.Equal(0, pac9093.SetLowPassFilter(2, 1, 4));
            Assert.Equal(0, pac9093.SetExTrigMode(2, 1, 2));
            Assert.Equal(0, pac9093.SetExSignal(2, 1));
            // A negative first trigger position is accepted and read back unchanged.
            Assert.Equal(0, pac9093.SetFirstTrigPosition(2, 1, -700));
            Assert.Equal(0, pac9093.SetTrigDistance(2, 1, 250));
            Assert.Equal(0, pac9093.SetPreTriggerSteps(2, 1, 255));
            Assert.Equal(0, pac9093.ConfigTriggerOut(2, 1, 1));
            Assert.Equal(0, pac9093.ReadXor(2, 1, ref xor));
            Assert.Equal(0, pac9093.GetLowPassFilter(2, 1, ref filter));
            Assert.Equal(0, pac9093.GetExTrigMode(2, 1, ref mode));
            Assert.Equal(0, pac9093.GetExSignal(2, ref edge));
            Assert.Equal(0, pac9093.GetFirstTrigPosition(2, 1, ref position));
            Assert.Equal(0, pac9093.GetTrigDistance(2, 1, ref distance));
            Assert.Equal(0, pac9093.GetPreTriggerSteps(2, 1, ref steps));
            Assert.Equal(0, pac9093.GetTriggerOutConfig(2, 1, ref enabled));
            Assert.Equal(new[] { 3, 4, 2, 1, -700, 250, 255, 1 },
                         new[] { xor, filter, mode, edge, position, distance, steps, enabled });
        }
    }
}

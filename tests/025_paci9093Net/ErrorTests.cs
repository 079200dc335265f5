/*
 * Checks the 9093 library's failure paths with slot 4 empty. Init and FirmwareVersion fail there
 * while slot 3 reports 0x0200, and a failed ReadEncoder sets the caller's value to 0.
 */
using System;
using pac_i9093Net;
using Xunit;

namespace Tests
{
    public class ErrorTests
    {
        public ErrorTests()
        {
            Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "4");
            Environment.SetEnvironmentVariable("PAC_ENCODER", "77");
        }

        [Fact]
        public void EmptySlotFailsInitAndFirmwareVersion()
        {
            Assert.NotEqual(0, pac9093.Init(4));
            Assert.True(pac9093.FirmwareVersion(4) < 0);
            Assert.Equal(0x0200, pac9093.FirmwareVersion(3));
        }

        [Fact]
        public void FailedReadEncoderLeavesZeroInTheCallersValue()
        {
            int value = 99;
            Assert.NotEqual(0, pac9093.ReadEncoder(4, 0, ref value));
            Assert.Equal(0, value);
        }
    }
}

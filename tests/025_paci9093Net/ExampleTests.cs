/*
 * Runs the Example program's entry point in this process with Console.Out redirected, restoring it
 * in finally even if the program throws. It then compares the output line by line; the final empty
 * string is what Split leaves after the last newline.
 */
using System;
using System.IO;
using System.Reflection;
using Xunit;

namespace Tests
{
    public class ExampleTests
    {
        [Fact]
        public void ExampleReadsBackTheSettingsAndTheEncoderBeforeAndAfterItsReset()
        {
            Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "");
            // The encoder reads 1234 from this value before the reset and 0 after it.
            Environment.SetEnvironmentVariable("PAC_ENCODER", "1234,5");
            TextWriter console = Console.Out;
            StringWriter output = new StringWriter();
            Console.SetOut(output);
            try { Assembly.Load("Example").EntryPoint.Invoke(null, null); }
            finally { Console.SetOut(console); }
            Assert.Equal(new[] {
                "Library 0101 of Dec 15 2026 09:30:00, firmware 0200",
                "dotnet 9093",
                "Init: 0",
                "Mode: 1, preset: 500",
                "Read: 0, encoder: 1234",
                "Read: 0, encoder after reset: 0",
                "" }, output.ToString().Split('\n'));
        }
    }
}

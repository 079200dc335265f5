using System;
using pac_i9093Net;

namespace Example
{
    // Initialises the module in slot 0, sets channel 0's mode and preset and reads them back, then
    // reads the encoder, resets it and reads it again.
    class Program
    {
        static void Main()
        {
            int slot = 0, ch = 0, mode = 0, preset = 0, count = 0;
            Console.WriteLine("Library {0:X4} of {1}, firmware {2:X4}", pac9093.LibVersion(), pac9093.LibDate(), pac9093.FirmwareVersion(slot));
            Console.WriteLine("Init: {0}", pac9093.Init(slot));
            pac9093.SetChannelMode(slot, ch, 1);
            pac9093.SetPreset(slot, ch, 500);
            pac9093.ReadChannelMode(slot, ch, ref mode);
            pac9093.GetPreset(slot, ch, ref preset);
            Console.WriteLine("Mode: {0}, preset: {1}", mode, preset);
            Console.WriteLine("Read: {0}, encoder: {1}", pac9093.ReadEncoder(slot, ch, ref count), count);
            pac9093.ResetEncoder(slot, ch);
            Console.WriteLine("Read: {0}, encoder after reset: {1}", pac9093.ReadEncoder(slot, ch, ref count), count);
        }
    }
}

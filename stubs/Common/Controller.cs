// Stand-in for the embedded controller itself: which slots hold a module, what the field gives
// the analog inputs, and the line that each output written to a module prints on standard error.
// Compiled into each managed stand-in; stubs/native/controller.h is its twin for the C ones.
using System;
using System.Globalization;
using System.IO;

internal static class Controller
{
    // Slots 0 to 7 hold a module, except those listed in PAC_EMPTY_SLOTS (comma-separated).
    public static bool HasModule(int slot)
    {
        if (slot < 0 || slot > 7) return false;
        foreach (string s in (Environment.GetEnvironmentVariable("PAC_EMPTY_SLOTS") ?? "").Split(','))
            if (s.Trim() == slot.ToString(CultureInfo.InvariantCulture)) return false;
        return true;
    }

    // Volts at analog input channel ch: the ch-th value in the file that PAC_AI_FILE names, read
    // afresh at each call, else of PAC_AI; 0 where there is none.
    public static double AnalogInput(int ch)
    {
        string file = Environment.GetEnvironmentVariable("PAC_AI_FILE");
        string text = File.Exists(file) ? File.ReadAllText(file) : Environment.GetEnvironmentVariable("PAC_AI");
        string[] volts = (text ?? "").Split(',');
        double v;
        if (ch < 0 || ch >= volts.Length ||
            !double.TryParse(volts[ch].Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, out v)) return 0;
        return v;
    }

    // One line per output that reaches a module.
    public static void Output(string kind, int slot, object channel, object value)
    {
        Console.Error.WriteLine(string.Format(CultureInfo.InvariantCulture, "{0} slot {1} channel {2}: {3}", kind, slot, channel, value));
    }
}

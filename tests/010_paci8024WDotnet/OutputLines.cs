// Test helper (also linked into 001's tests): catches the lines that the stand-ins print on
// standard error, one per output written to a module.
using System;
using System.IO;

public sealed class OutputLines : IDisposable
{
    readonly TextWriter stderr = Console.Error;
    readonly StringWriter lines = new StringWriter();

    public OutputLines() { Console.SetError(lines); }

    // The lines printed since the last call.
    public string[] Take()
    {
        string[] taken = lines.ToString().Split(new[] { '\n' }, StringSplitOptions.RemoveEmptyEntries);
        lines.GetStringBuilder().Clear();
        return taken;
    }

    public void Dispose() { Console.SetError(stderr); }
}

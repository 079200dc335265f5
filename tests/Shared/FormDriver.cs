// Test helper: drives a real form as a user would, on the test's own thread under Xvfb, and
// closes each message box that the form opens, keeping what it said in Messages.
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;

public static class FormDriver
{
    public static readonly List<string> Messages = new List<string>();
    static System.Windows.Forms.Timer closer;

    public static T Open<T>(T form) where T : Form
    {
        if (closer == null)
        {
            closer = new System.Windows.Forms.Timer { Interval = 50 };
            closer.Tick += delegate { CloseMessageBoxes(); };
            closer.Start();
        }
        Messages.Clear();
        form.Show();
        Pump(100);
        return form;
    }

    public static T Find<T>(Form form, string name) where T : Control
    {
        return (T)form.Controls.Find(name, true)[0];
    }

    // Clicks a button and lets the form's message loop run; gives back the message boxes it showed.
    public static string Click(Button button)
    {
        Messages.Clear();
        button.PerformClick();
        Pump(100);
        return string.Join("\n", Messages.ToArray());
    }

    public static void Pump(int milliseconds)
    {
        Stopwatch watch = Stopwatch.StartNew();
        do { Application.DoEvents(); Thread.Sleep(10); } while (watch.ElapsedMilliseconds < milliseconds);
    }

    // Runs the message loop until the condition holds, at most the given time.
    public static bool Until(Func<bool> condition, int milliseconds)
    {
        Stopwatch watch = Stopwatch.StartNew();
        while (!condition())
        {
            if (watch.ElapsedMilliseconds > milliseconds) return false;
            Application.DoEvents();
            Thread.Sleep(10);
        }
        return true;
    }

    static void CloseMessageBoxes()
    {
        List<Form> open = new List<Form>();
        foreach (Form form in Application.OpenForms) open.Add(form);
        foreach (Form form in open)
        {
            if (form.GetType().Name != "MessageBoxForm") continue;
            FieldInfo text = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance);
            Messages.Add((string)text.GetValue(form));
            form.Close();
        }
    }
}

using System;
using System.Windows.Forms;

namespace pac_i9017_15
{
    static class Program
    {
        [MTAThread]
        static void Main()
        {
            Form1 form = new Form1();
            // A close that arrives inside the monitor's DoEvents loop leaves Application.Run
            // waiting under Mono: the process ends once the form has closed.
            form.Closed += delegate { Environment.Exit(0); };
            Application.Run(form);
        }
    }
}

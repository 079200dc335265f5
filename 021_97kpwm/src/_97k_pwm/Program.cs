using System;
using System.Windows.Forms;

namespace _97k_pwm
{
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [MTAThread]
        static void Main()
        {
            // Blocks until the form closes.
            Application.Run(new Form1());
        }
    }
}

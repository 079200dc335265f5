using System;
using System.Windows.Forms;

namespace pac_i8172AI
{    
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [MTAThread]
        static void Main()
        {
            // Blocks until Form1 closes; closing it ends the application.
            Application.Run(new Form1());
            
        }
    }
}

using System;
using System.Windows.Forms;

namespace pac_i8017H_Dotnet
{
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [MTAThread]
        static void Main()
        {
            // The form runs on an MTA thread because Main is marked MTAThread.
            Application.Run(new Form1());
        }
    }
}

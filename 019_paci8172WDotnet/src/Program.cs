/*
 * Starts the Windows Forms application with Form1 as its main window.
 */
using System;
using System.Windows.Forms;
using pac_i8172AI;

namespace pac_i8172W_Dotnet
{
    internal static class Program
    {
        /// <summary>
        /// 应用程序的主入口点。
        /// </summary>
        [MTAThread]
        static void Main()
        {
            // Runs the message loop and returns only after Form1 closes, which ends the program.
            Application.Run(new Form1());
        }
    }
}

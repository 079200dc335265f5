/*
 * Starts the program by showing the aliased calibration form as its main window.
 */
using System;
using System.Windows.Forms;
using Form1 = pac_i8014W_Calibration.pac_i8014calibration;

namespace pac_i8014W_Utility
{
    static class Program
    {
        /// 
        /// 應用程式的主要進入點。
        /// 
        [MTAThread]
        static void Main()
        {
            // Runs the message loop until this form closes, then Main returns.
            Application.Run(new Form1());
        }
    }
}

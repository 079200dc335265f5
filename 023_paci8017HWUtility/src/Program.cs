/*
 * Runs the Windows Forms message loop with Form1 as main window, returning once it closes.
 */
using System;
using System.Windows.Forms;

namespace pac_i8017HW_Utility
{
    static class Program
    {
        [MTAThread]
        static void Main()
        {
            Application.Run(new Form1());
        }
    }
}

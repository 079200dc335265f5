/*
 * Runs Form1 as the application's main window, on a thread marked MTAThread.
 */
using System;
using System.Windows.Forms;

namespace ReadTimeTest
{
    static class Program
    {
        /// <summary>
        /// 應用程式的主要進入點。
        /// </summary>
        [MTAThread]
        static void Main()
        {
            Application.Run(new Form1());
        }
    }
}

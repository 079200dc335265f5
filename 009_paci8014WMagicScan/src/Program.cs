/*
 * Starts the program by showing Form1 and running its message loop.
 */
using System;
using System.Windows.Forms;

namespace pac_i8014W_MagicScan
{
    static class Program
    {
        /// <summary>
        /// アプリケーションのメイン エントリ ポイントです。
        /// </summary>
        [MTAThread]
        static void Main()
        {
            // Blocks until Form1 closes, after which Main returns.
            Application.Run(new Form1());
        }
    }
}

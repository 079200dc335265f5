using System;
using System.Windows.Forms;

namespace _97k_do
{
    internal static class Program
    {
        /// <summary>
        /// Точка входа в приложение.
        /// </summary>
        [MTAThread]
        private static void Main()
        {
            // Blocks until Form1 closes; the application then exits.
            Application.Run(new Form1());
        }
    }
}

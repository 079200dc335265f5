using System;
using System.Windows.Forms;

namespace pac_i9017_15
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

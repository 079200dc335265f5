/*
 * Runs the message loop for Form1 until the application exits.
 */
#region Using directives

using System;
using System.Windows.Forms;

#endregion


namespace pac_i8172AO
{
	static class Program
	{
		[MTAThread()]static void Main()
		{
			Application.Run(new Form1());
		}
	}
}

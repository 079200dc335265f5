// Stand-in for the pad module with the I2C PWM outputs: listens on 127.0.0.1 port 1025, takes
// one program's connection at a time, and prints each I2C write that PACDotNET sends (one line
// of hex bytes each, see stubs/README.md) as one line on standard error.
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;

static class PwmModule
{
    static void Main()
    {
        TcpListener listener = new TcpListener(IPAddress.Loopback, 1025);
        listener.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, true);
        listener.Start();
        while (true)
        {
            using (TcpClient client = listener.AcceptTcpClient())
            using (StreamReader reader = new StreamReader(client.GetStream()))
            {
                try
                {
                    string line;
                    while ((line = reader.ReadLine()) != null)
                    {
                        string[] b = line.Split(' ');
                        if (b[0] == "W")
                            Console.Error.WriteLine("I2C slave 0x{0}: 0x{1}", b[1], b[2]);
                        else if (b[0] == "B")
                            Console.Error.WriteLine("I2C slave 0x{0} address 0x{1}: 0x{2}", b[1], b[2], string.Join(" 0x", b, 3, b.Length - 3));
                    }
                }
                catch (IOException)
                {
                    // The program dropped the connection: wait for the next one.
                }
            }
        }
    }
}

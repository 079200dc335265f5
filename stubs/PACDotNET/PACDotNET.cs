// Stand-in for the vendor's PACDotNET library: DIO opens the TCP connection to a pad module,
// IIC sends I2C writes to the module's bus over that connection. Each write goes as one ASCII
// line of hex bytes (see stubs/README.md): "W slave value" or "B slave address data...".
using System;
using System.IO;
using System.Net.Sockets;
using System.Text;

namespace PACDotNET
{
    public class DIO
    {
        // The module's connection, shared by every DIO and IIC of the program.
        internal static TcpClient connection;

        // Connects to the module; a negative result where no connection can be made.
        public int EthernetConnect(string ip, int port)
        {
            if (connection != null) connection.Close();
            connection = null;
            try
            {
                connection = new TcpClient(ip, port);
                return 0;
            }
            catch (SocketException)
            {
                return -1;
            }
        }
    }

    public class IIC
    {
        // Writes one byte to a slave; a negative result where there is no connection.
        public int Write(byte slave, byte value)
        {
            return Send(string.Format("W {0:X2} {1:X2}", slave, value));
        }

        // Writes count bytes of the buffer to a slave, starting at the register address.
        public int WriteFromBuffer(byte slave, byte address, int count, byte[] buffer)
        {
            StringBuilder line = new StringBuilder(string.Format("B {0:X2} {1:X2}", slave, address));
            for (int i = 0; i < count; i++) line.AppendFormat(" {0:X2}", buffer[i]);
            return Send(line.ToString());
        }

        static int Send(string line)
        {
            TcpClient c = DIO.connection;
            if (c == null) return -1;
            byte[] bytes = Encoding.ASCII.GetBytes(line + "\n");
            try
            {
                lock (c) c.GetStream().Write(bytes, 0, bytes.Length);
                return 0;
            }
            catch (IOException)
            {
                return -1;
            }
            catch (ObjectDisposedException)
            {
                return -1;
            }
        }
    }
}

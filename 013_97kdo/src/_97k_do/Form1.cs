/*
 * Writes, clears and reads the DO word of the module in the chosen slot: each click reads the slot
 * and channel count from the controls, opens the local port with "", makes one PAC_IO call,
 * reports failure through ShowError and closes the port.
 */
using System;
using System.Windows.Forms;
using PACNET;

namespace _97k_do
{
    public partial class Form1 : Form
    {
        public Form1()
        {
            InitializeComponent();
        }

        private void btnWrite_Click(object sender, EventArgs e)
        {
            int slot = Convert.ToInt32(cmbSlot.Text);
            int ch = Convert.ToInt32(txtDOChannel.Text);
            // Parsed as hex, so "1FF" is 511; with 8 channels WriteDO keeps the low 8 bits and
            // writes 0xFF.
            uint value = Convert.ToUInt32(txtDOValue.Text, 16);

            IntPtr handle = UART.Open("");
            if (!PAC_IO.WriteDO(handle, slot, ch, value))
                ShowError();
            UART.Close(handle);
        }

        private void btnClear_Click(object sender, EventArgs e)
        {
            int slot = Convert.ToInt32(cmbSlot.Text);
            int ch = Convert.ToInt32(txtDOChannel.Text);

            IntPtr handle = UART.Open("");
            if (!PAC_IO.WriteDO(handle, slot, ch, 0))
                ShowError();
            UART.Close(handle);
        }

        private void btnRead_Click(object sender, EventArgs e)
        {
            int slot = Convert.ToInt32(cmbSlot.Text);
            int ch = Convert.ToInt32(txtDOChannel.Text);
            uint value = 0;

            IntPtr handle = UART.Open("");
            if (!PAC_IO.ReadDO(handle, slot, ch, ref value))
                ShowError();
            else
                txtReadValue.Text = value.ToString("X");
            UART.Close(handle);
        }

        private void ShowError()
        {
            // Read right after the failed call, before another call can replace it.
            uint err = ErrHandling.GetLastError();
            MessageBox.Show(((ErrCode)err).ToString() + "\n" + "Error Code: 0x" + err.ToString("X"));
        }
    }
}

' Reads or clears a counter on an I/O module through PAC_IO calls from the imported PACNET
' library. Each button handler converts the slot and channel values from the form's controls,
' opens a UART handle, makes one PAC_IO call, and closes the handle. It then shows either the
' count or the library's last error code. Nothing is kept between clicks.
Imports PACNET

Public Class Form1

	Public Shared Sub Main()
		Application.Run(My.Forms.Form1)
	End Sub

	Public Sub New()
		InitializeComponent()
	End Sub

	Private Sub button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button2.Click
		' Implicit conversion from Text throws InvalidCastException on non-numeric input, before
		' any handle is opened.
		Dim slot As Integer = cmbSlot.Text
		Dim nCH As Integer = txtChannel.Text
		Dim nDICNTCH As Integer = txtDICNTChannel.Text
		Dim cnt As UInteger = 0

		Dim handle As IntPtr = UART.Open("")
		Dim bRtn As Boolean = PAC_IO.ReadDICNT(handle, slot, nDICNTCH, nCH, cnt)
		UART.Close(handle)

		If bRtn = False Then
			Dim ecode As UInteger = ErrHandling.GetLastError()
			' The code is shown as its ErrCode name and as hex, so 26 prints "0x1A".
			MessageBox.Show(CType(ecode, ErrCode).ToString() + vbLf + "Error Code: 0x" + ecode.ToString("X"))
		Else
			textBox1.Text = cnt.ToString()
		End If
	End Sub

	Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
		Dim slot As Integer = cmbSlot.Text
		Dim nCH As Integer = txtChannel.Text
		Dim nDICNTCH As Integer = txtDICNTChannel.Text
		Dim cnt As UInteger = 0

		Dim handle As IntPtr = UART.Open("")
		' Same flow as button2_Click. Only the library call differs.
		Dim bRtn As Boolean = PAC_IO.ReadDICNT_MF(handle, slot, nDICNTCH, nCH, cnt)
		UART.Close(handle)

		If bRtn = False Then
			Dim ecode As UInteger = ErrHandling.GetLastError()
			MessageBox.Show(CType(ecode, ErrCode).ToString() + vbLf + "Error Code: 0x" + ecode.ToString("X"))
		Else
			textBox1.Text = cnt.ToString()
		End If
	End Sub

	Private Sub button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button3.Click
		Dim slot As Integer = cmbSlot.Text
		Dim nCH As Integer = txtChannel.Text
		Dim nDICNTCH As Integer = txtDICNTChannel.Text

		Dim handle As IntPtr = UART.Open("")
		Dim bRtn As Boolean = PAC_IO.ClearDICNT(handle, slot, nDICNTCH, nCH)
		UART.Close(handle)

		If bRtn = False Then
			Dim ecode As UInteger = ErrHandling.GetLastError()
			MessageBox.Show(CType(ecode, ErrCode).ToString() + vbLf + "Error Code: 0x" + ecode.ToString("X"))
		Else
			' Shows zero after a successful clear without reading the counter back.
			textBox1.Text = "0"
		End If
	End Sub
End Class

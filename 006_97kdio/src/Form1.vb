' Each button click reads a slot number and channel numbers from the form, opens a UART handle
' with an empty name, makes one PAC_IO digital I/O call, and closes the handle, so no connection
' is kept between clicks. Write sends a hex value typed by the user to the digital output channel,
' and Clear sends 0 to the same slot and channel. The two read buttons call ReadDIO or ReadDIO_MF
' with the DI and DO channels and show the returned DI value in hex. When a call reports failure,
' the library's last error is shown as its ErrCode name followed by the hex code.
Imports PACNET


Public Class Form1

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

    Private Sub btnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrite.Click
        Dim slot As Integer
        Dim ch As Integer
        Dim handle As IntPtr
        Dim status As Boolean
        Dim wdata As UInt32

        ' Text converts implicitly to Integer; empty or non-numeric text is reported before the
        ' port is opened.
        Try
            slot = cmbSlot.Text
            ch = txtDOChannel.Text
            ' Parsed as base 16, so "FF" becomes 255; text above FFFFFFFF raises an overflow that
            ' the Catch reports.
            wdata = Convert.ToUInt32(txtDOValue.Text, 16)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        handle = UART.Open("")
        status = PAC_IO.WriteDO(handle, slot, ch, wdata)
        If status = False Then
            Dim err As UInt32
            err = ErrHandling.GetLastError
            ' If err matches no ErrCode member, ToString gives the number itself, so the message
            ' still carries the code twice.
            MessageBox.Show(CType(err, ErrCode).ToString & vbLf & "Error Code: 0x" & err.ToString("X"))
        End If
        ' Close runs after any error message, so the handle is released whether the write
        ' succeeded or not.
        UART.Close(handle)
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Dim slot As Integer
        Dim ch As Integer
        Dim handle As IntPtr
        Dim status As Boolean

        Try
            slot = cmbSlot.Text
            ch = txtDOChannel.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        handle = UART.Open("")
        ' Same call as Write with a fixed value of 0, aimed at the slot and DO channel currently
        ' entered.
        status = PAC_IO.WriteDO(handle, slot, ch, 0)
        If status = False Then
            Dim err As UInt32
            err = ErrHandling.GetLastError
            MessageBox.Show(CType(err, ErrCode).ToString & vbLf & "Error Code: 0x" & err.ToString("X"))
        End If
        UART.Close(handle)
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        Dim slot As Integer
        Dim ch_di As Integer
        Dim ch_do As Integer
        Dim handle As IntPtr
        Dim status As Boolean
        Dim di_value As UInt32

        Try
            slot = cmbSlot.Text
            ch_di = txtDIChannel.Text
            ch_do = txtDOChannel.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        handle = UART.Open("")
        status = PAC_IO.ReadDIO(handle, slot, ch_di, ch_do, di_value, 0)
        If status = False Then
            Dim err As UInt32
            err = ErrHandling.GetLastError
            MessageBox.Show(CType(err, ErrCode).ToString & vbLf & "Error Code: 0x" & err.ToString("X"))
        End If
        UART.Close(handle)
        ' The DI box is filled regardless of status, after the handle is closed.
        txtDIValue.Text = di_value.ToString("X")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim slot As Integer
        Dim ch_di As Integer
        Dim ch_do As Integer
        Dim handle As IntPtr
        Dim status As Boolean
        Dim di_value As UInt32

        Try
            slot = cmbSlot.Text
            ch_di = txtDIChannel.Text
            ch_do = txtDOChannel.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        handle = UART.Open("")
        ' Same arguments and error handling as the Read button; only the library call differs.
        status = PAC_IO.ReadDIO_MF(handle, slot, ch_di, ch_do, di_value, 0)
        If status = False Then
            Dim err As UInt32
            err = ErrHandling.GetLastError
            MessageBox.Show(CType(err, ErrCode).ToString & vbLf & "Error Code: 0x" & err.ToString("X"))
        End If
        UART.Close(handle)
        txtDIValue.Text = di_value.ToString("X")
    End Sub

End Class

Imports PACNET

Public Class Form1
    ''' <summary>
    ''' These fields keep their values between clicks, and only LowValue is reset before a read.
    ''' </summary>
    Dim DIValue As Integer, HightValue As Integer = 0
    Dim LowValue As Integer = 0

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' The following shows how to read an indivdual Digital Input point on
        ' 97K Series I/O Card.
        'Open returns a handle to the opened connection for a successful
        'call. After the Open function has been called, the
        'returned handle should be passed in functions  via the connection
        'parameter. All subsequent function calls for a particular connection
        'should reference the same connection until the Close
        'function is called.
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim SlotInt As Integer = CInt(cmbSlot.Text)
        ' CInt throws on an empty or non-numeric box. Both conversions run before Open, so bad
        ' input never leaves a connection open.
        Dim ChannelInt As Integer = CInt(txtChannel.Text)
        Dim myConnection As IntPtr = UART.Open("")
        Dim r As Boolean
        Dim ecode As UInt32

        LowValue = 0

        '---------------------------------------------------------------
        '   Read Digital Input
        '---------------------------------------------------------------

        r = PAC_IO.ReadDI(myConnection, SlotInt, ChannelInt, DIValue)
        If r = False Then
            ecode = ErrHandling.GetLastError
            ' ErrCode.ToString gives the member name, or only the number when the code is not a
            ' defined member. The hex follows, so 255 shows as 0xFF.
            MessageBox.Show(CType(ecode, ErrCode).ToString & _
            vbLf & "Error Code: " & "0x" & ecode.ToString("X"))
        End If
        ' The box is filled even after a failed read, and both latch reads still run. Negative
        ' values show in two's complement, so -1 appears as FFFFFFFF.
        txtDIValue.Text = DIValue.ToString("X")

        '---------------------------------------------------------------
        '   Read Digital Input Latch High
        '---------------------------------------------------------------

        r = PAC_IO.ReadDILatch(myConnection, SlotInt, ChannelInt, 1, HightValue)
        If r = False Then
            ecode = ErrHandling.GetLastError
            MessageBox.Show(CType(ecode, ErrCode).ToString & _
            vbLf & "Error Code: " & "0x" & ecode.ToString("X"))
        End If
        txtHighValue.Text = HightValue.ToString("X")

        '---------------------------------------------------------------
        '   Read Digital Input Latch Low
        '---------------------------------------------------------------

        r = PAC_IO.ReadDILatch(myConnection, SlotInt, ChannelInt, 0, LowValue)
        If r = False Then
            ecode = ErrHandling.GetLastError
            MessageBox.Show(CType(ecode, ErrCode).ToString & _
            vbLf & "Error Code: " & "0x" & ecode.ToString("X"))
        End If
        txtLowValue.Text = LowValue.ToString("X")

        ' All three reads share this one handle, which is closed only after the last of them.
        UART.Close(myConnection)
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Clear DI latch on all channels of the Digital Input point
        ' on 97K Series I/O Card.
        'Open returns a handle to the opened connection for a successful
        'call. After the Open function has been called, the
        'returned handle should be passed in functions  via the connection
        'parameter. All subsequent function calls for a particular connection
        'should reference the same connection until the Close
        'function is called.
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim SlotInt As Integer = CInt(cmbSlot.Text)
        ' The clear takes only the slot, so the channel box plays no part here.
        Dim myConnection As IntPtr = UART.Open("")
        Dim r As Boolean
        Dim ecode As UInt32

        '---------------------------------------------------------------
        '   Clear Digital Input Latches
        '---------------------------------------------------------------

        r = PAC_IO.ClearDILatch(myConnection, SlotInt)
        If r = False Then
            ecode = ErrHandling.GetLastError
            MessageBox.Show(CType(ecode, ErrCode).ToString & _
            vbLf & "Error Code: " & "0x" & ecode.ToString("X"))
        End If
        UART.Close(myConnection)

        ' These are set to 0 whether or not the clear succeeded, since nothing is read back from
        ' the card.
        txtDIValue.Text = "0"
        txtHighValue.Text = "0"
        txtLowValue.Text = "0"
    End Sub

End Class

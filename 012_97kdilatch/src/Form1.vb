Imports PACNET

Public Class Form1
    ''' <summary>
    ''' These fields are reset before each read, so a failed read shows 0, not an earlier value.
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
        Dim SlotInt, ChannelInt As Integer
        ' CInt throws on an empty or non-numeric box. Both conversions run before Open, so bad
        ' input is reported and never leaves a connection open.
        Try
            SlotInt = CInt(cmbSlot.Text)
            ChannelInt = CInt(txtChannel.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        Dim myConnection As IntPtr = UART.Open("")
        Dim r As Boolean
        Dim ecode As UInt32

        DIValue = 0
        HightValue = 0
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
        Dim SlotInt As Integer
        Try
            SlotInt = CInt(cmbSlot.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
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

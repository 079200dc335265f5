' Handlers that write a hexadecimal value to a digital output channel, clear that channel to zero,
' or read a digital input value, each calling PAC_IO with a zero handle. Each handler parses the
' slot and channel fields again on every click, and any parse error is shown before any I/O call
' is made. When a call returns false, the handler shows the ErrCode name together with the hex
' code from ErrHandling.GetLastError.
Imports PACNET

Public Class Form1


    Private Sub btnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrite.Click
        Dim iSlot As Integer
        Dim iChannel As Integer
        Dim nWriteValue As UInt32
        Dim ok As Boolean

        Try
            ' take slot
            iSlot = CInt(cmbSlot.Text)

            ' take channel
            iChannel = CInt(txtDOChannel.Text)

            ' take value
            ' Parsed as hexadecimal, so "FF" gives 255, setting the low eight bits. Non-hex text or
            ' more than eight digits is reported here, and nothing is written.
            nWriteValue = Convert.ToUInt32(txtDOValue.Text, 16)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        ' write it
        ok = PAC_IO.WriteDO(IntPtr.Zero, iSlot, iChannel, nWriteValue)

        If Not ok Then
            Dim eError As UInt32 = ErrHandling.GetLastError()
            ' Casting to ErrCode gives the member name, or just the number if ErrCode has no such
            ' member; for example, 0x1A prints "1A" after the prefix.
            MessageBox.Show(CType(eError, ErrCode).ToString() + vbLf + "Error Code: 0x" + eError.ToString("X"))
        End If
    End Sub

    ''' <summary>
    ''' Always writes zero, so only slot and channel text can fail to parse here.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Dim iSlot As Integer
        Dim iChannel As Integer
        Dim ok As Boolean

        Try
            ' take slot
            iSlot = CInt(cmbSlot.Text)

            ' take channel
            iChannel = CInt(txtDOChannel.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try


        ' write it
        ok = PAC_IO.WriteDO(IntPtr.Zero, iSlot, iChannel, 0UI)

        If Not ok Then
            Dim eError As UInt32 = ErrHandling.GetLastError()
            MessageBox.Show(CType(eError, ErrCode).ToString() + vbLf + "Error Code: 0x" + eError.ToString("X"))
        End If
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        Dim nReadValue As UInt32
        Dim iSlot As Integer
        Dim iChannel As Integer
        Dim iChannelReadCnt As Integer
        Dim ok As Boolean

        Try
            ' take slot
            iSlot = CInt(cmbSlot.Text)

            ' take channel
            iChannel = CInt(txtDOChannel.Text)
            ' The number from txtDIChannel is what gets passed to ReadDI.
            iChannelReadCnt = CInt(txtDIChannel.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        ' read it
        ok = PAC_IO.ReadDI(IntPtr.Zero, iSlot, iChannelReadCnt, nReadValue)

        If Not ok Then
            Dim eError As UInt32
            eError = ErrHandling.GetLastError()
            MessageBox.Show(CType(eError, ErrCode).ToString() + vbLf + "Error Code: 0x" + eError.ToString("X"))

        Else
            ' Shown in hex without padding, so a read of 5 shows "5".
            txtDIValue.Text = nReadValue.ToString("X")
        End If
    End Sub
End Class

Imports PACNET
Public Class Form1
    ''' <summary>
    ''' These are class fields, so values from an earlier click stay in them until a call writes
    ''' over them.
    ''' </summary>
    Dim DIValue, DIHighLatchValue, DILowLatchValue, DOValue, DOHighLatchValue, DOLowLatchValue As UInt32

    ''' <summary>
    ''' Each click opens its own port handle, makes three reads with the same slot and channel
    ''' counts, and closes the handle at the end.
    ''' </summary>
    Private Sub btnReadDIOValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadDIOValue.Click
        'I will use Read_DIO_Latch function to get DI and DO value on 97k card
        'First Native_DIO_Latch gets DI and DO value at failing edge point at the same time
        'Native_DIO_Latch gets DO latch value at rising edge with module id =1
        'Native_DIO_Latch gets DI latch value at failing edge with module id = 0
        Dim di_ch, do_ch, insert_slot As Integer
        Dim m_handle As IntPtr

        ' Empty or non-numeric slot text throws InvalidCastException here, which is reported before
        ' the port is opened. The list offers slots 0 to 7, but the box also accepts typed text.
        Try
            insert_slot = cmbSlot.Text
            di_ch = txtDIChannel.Text
            do_ch = txtDOChannel.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        m_handle = UART.Open("")
        Dim m_return As Boolean
        'Get DI and DO value at failling edge point at the same time
        m_return = PAC_IO.ReadDIO(m_handle, insert_slot, di_ch, do_ch, DIValue, DOValue)
        ' A failed call only shows the error. The method goes on, and the boxes show whatever the
        ' fields then hold.
        If m_return = False Then
            Dim ErrCode As UInteger
            ErrCode = ErrHandling.GetLastError()
            MessageBox.Show(CType(ErrCode, PACNET.ErrCode).ToString() + vbLf + "Error Code: 0x" + ErrCode.ToString("X"))
        End If
        ' Hex is shown without padding, so 5 shows as "5", not "05".
        txtDIValue.Text = DIValue.ToString("X")
        txtDOValue.Text = DOValue.ToString("X")

        'Get DO latch value at rising edge point with module id =1
        m_return = PAC_IO.ReadDIOLatch(m_handle, insert_slot, di_ch, do_ch, 1, DIHighLatchValue, DOHighLatchValue)
        If m_return = False Then
            Dim ErrCode As UInteger
            ErrCode = ErrHandling.GetLastError()
            MessageBox.Show(CType(ErrCode, PACNET.ErrCode).ToString() + vbLf + "Error Code: 0x" + ErrCode.ToString("X"))
        End If
        txtDIHighValue.Text = DIHighLatchValue.ToString("X")
        txtDOHighValue.Text = DOHighLatchValue.ToString("X")

        'Clear DIHighLatchValue and DOHighLatchValue
        DIHighLatchValue = 0
        DOHighLatchValue = 0

        'Get DO latch value at rising edge point with module id =0
        m_return = PAC_IO.ReadDIOLatch(m_handle, insert_slot, di_ch, do_ch, 0, DILowLatchValue, DOLowLatchValue)
        If m_return = False Then
            Dim ErrCode As UInteger
            ErrCode = ErrHandling.GetLastError()
            MessageBox.Show(CType(ErrCode, PACNET.ErrCode).ToString() + vbLf + "Error Code: 0x" + ErrCode.ToString("X"))
        End If
        txtDILowValue.Text = DILowLatchValue.ToString("X")
        txtDOLowValu.Text = DOLowLatchValue.ToString("X")
        UART.Close(m_handle)
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Dim insert_slot As Integer
        Try
            insert_slot = cmbSlot.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        Dim m_handle As IntPtr
        m_handle = UART.Open("")
        Dim m_return As Boolean

        'Clear DI and DO latch value on card
        m_return = PAC_IO.ClearDIOLatch(m_handle, insert_slot)
        If m_return = False Then
            Dim ErrCode As UInteger
            ErrCode = ErrHandling.GetLastError()
            MessageBox.Show(CType(ErrCode, PACNET.ErrCode).ToString() + vbLf + "Error Code: 0x" + ErrCode.ToString("X"))
        End If
        ' The boxes show 0 even when the clear call failed, and the latch fields themselves are
        ' not reset.
        txtDIHighValue.Text = "0"
        txtDOHighValue.Text = "0"
        txtDILowValue.Text = "0"
        txtDOLowValu.Text = "0"
        UART.Close(m_handle)
    End Sub

    Private Sub btnWriteDo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteDo.Click
        'get insert slot and channel number
        Dim insert_slot, do_channel As Integer
        Dim DOWriteValue As UInt32
        Try
            insert_slot = cmbSlot.Text
            do_channel = txtDOChannel.Text
            ' The text is read as hex with an optional 0x prefix, so "1A" and "0x1A" both give 26. A
            ' value above FFFFFFFF throws OverflowException.
            DOWriteValue = Convert.ToUInt32(txtDOWriteValue.Text, 16)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        'open a handle port
        Dim m_handle As IntPtr
        m_handle = UART.Open("")

        'write data to the card
        Dim m_return As Boolean
        m_return = PAC_IO.WriteDO(m_handle, insert_slot, do_channel, DOWriteValue)

        'if can not write data to buffer, return error
        If m_return = False Then
            Dim ErrCode As UInteger
            ErrCode = ErrHandling.GetLastError()
            MessageBox.Show(CType(ErrCode, PACNET.ErrCode).ToString() + vbLf + "Error Code: 0x" + ErrCode.ToString("X"))
        End If

        UART.Close(m_handle)
    End Sub


End Class

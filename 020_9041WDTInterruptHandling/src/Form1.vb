' Drives a digital-output module in a chosen slot through the PAC_IO calls: each button parses the
' slot and channel count from the form, opens a UART handle, performs its reads or writes, and
' closes the handle again. Enabling the watchdog writes a safe value, switches the module watchdog
' on, registers Interrupt as its callback and starts timer1, whose ticks refresh the watchdog
' until refreshing is stopped or the watchdog is disabled. Interrupt and Timer2_Tick share the
' trigger flag, so a watchdog timeout reaches the form by polling rather than from the callback
' itself.
Imports PACNET

Public Class Form1
    ''' <summary>
    ''' Slot shared across handlers. timer1_Tick keeps using the last value stored here when the
    ''' combo text does not parse. Handlers that declare their own local iSlot leave this field
    ''' unchanged.
    ''' </summary>
    Dim iSlot As Int32
    ''' <summary>
    ''' Held in a shared field so the delegate handed to InitModuleWDTInterrupt stays referenced for
    ''' as long as the native side may call it.
    ''' </summary>
    Private Shared callbackFunc As New PAC_CALLBACK_FUNC(AddressOf Interrupt)
    ''' <summary>
    ''' Set to 1 by Interrupt and cleared by Timer2_Tick once it has shown the timeout message.
    ''' </summary>
    Private Shared trigger As Integer = 0
    ''' <summary>
    ''' Flipped between 0 and 1 on each timer1 tick so the refresh label blinks.
    ''' </summary>
    Dim time As Int32
    Private Sub btnWriteDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteDO.Click
        Dim iSlot As Integer
        Dim iChannels As Integer
        Dim uValue As UInt32
        Dim h As IntPtr
        Dim iErrCode As Integer = 0

        iErrCode = 0

        'ChannelData
        Try
            iSlot = CInt(cmbDOSlot.Text)
            iChannels = Convert.ToInt32(txtbDOChannels.Text)
            ' Parsed as hex, so "ffffffff" gives 4294967295. Text that is not hex is reported.
            uValue = Convert.ToUInt32(txtbDOValue.Text, 16)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        h = UART.Open("")
        PAC_IO.WriteDO(h, iSlot, iChannels, uValue)

        'close connection
        UART.Close(h)
    End Sub

    Private Sub btnClearDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearDO.Click
        Dim iSlot As Integer
        Dim iChannels As Integer
        Dim h As IntPtr

        Try
            iSlot = CInt(cmbDOSlot.Text)
            iChannels = Convert.ToInt32(txtbDOChannels.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        h = UART.Open("")
        ' Same as writing value 0 in btnWriteDO_Click, so every output in the channel count is
        ' turned off.
        PAC_IO.WriteDO(h, iSlot, iChannels, &H0)

        UART.Close(h)
    End Sub
    Private Sub btnReadDo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadDo.Click
        Dim iSlot As Integer
        Dim uValue As UInt32
        Dim h As IntPtr
        Dim iChannels As Int32

        Try
            iSlot = CInt(cmbDOSlot.Text)
            iChannels = Convert.ToInt32(txtbDOChannels.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        h = UART.Open("")

        uValue = &H0
        PAC_IO.ReadDO(h, iSlot, iChannels, uValue)

        ' Lowercase hex without leading zeros, so 255 shows as ff, matching the hex entry used for
        ' writing.
        txtbReadDo.Text = uValue.ToString("x")

        'close connection
        UART.Close(h)
    End Sub
    ''' <summary>
    ''' Watchdog interrupt callback. It only raises the flag and touches no control, leaving the
    ''' form update to Timer2_Tick.
    ''' </summary>
    Private Shared Function Interrupt() As Int32
        trigger = 1
        Return 0
    End Function

    Private Sub butSetSafeValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSetSafeValue.Click
        Dim h As IntPtr
        Dim iChannels As Int32
        Dim vTimeout As Int32
        Dim iErrCode As Int32 = 0
        Dim uSafeValue As UInt32

        Try
            iSlot = Convert.ToInt32(cmbDOSlot.Text)
            uSafeValue = Convert.ToUInt32(textBox_The_SafeValue.Text, 16)
            ' Int16.Parse rejects values above 32767, and these are reported like any other bad
            ' input.
            vTimeout = Int16.Parse(txtbWTDTimeout.Text)
            iChannels = Convert.ToInt32(txtbDOChannels.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        h = UART.Open("")

        Dim uValue As UInt32 = &H0

        PAC_IO.WriteModuleSafeValueDO(h, iSlot, 32, uSafeValue)

        ' Argument 1 switches the watchdog on with the given timeout. button_Disable_WDT_Click
        ' sends 0 with the same timeout to switch it off.
        PAC_IO.SetModuleWDTConfig(h, iSlot, 1, vTimeout, 0)

        label_WDT_State.Text = "Enable"

        PAC_IO.ReadModuleSafeValueDO(h, iSlot, iChannels, uValue)

        textBox_ReadSafeValue.Text = uValue.ToString("x")

        ' The callback is registered before the interrupt status is enabled, so a timeout raised
        ' right after enabling already has a handler.
        PAC_IO.InitModuleWDTInterrupt(iSlot, callbackFunc)
        PAC_IO.SetModuleWDTInterruptStatus(iSlot, 1)

        ' From here timer1_Tick keeps refreshing the watchdog.
        timer1.Enabled = True
        butStopRefresh.Enabled = True

        change_form_WDT_statement()

        'close connection
        UART.Close(h)

    End Sub
    Private Sub change_form_WDT_statement()
        iSlot = Convert.ToInt32(cmbDOSlot.Text)
        Dim h As IntPtr
        h = UART.Open("")
        UART.Close(h)
    End Sub
    Private Sub button_ReadSafeValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_ReadSafeValue.Click
        Dim h As IntPtr
        Dim iChannels As Int32

        Try
            iSlot = Convert.ToInt32(cmbDOSlot.Text)
            iChannels = Convert.ToInt32(txtbDOChannels.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        h = UART.Open("")

        Dim uValue As UInt32 = &H0
        PAC_IO.ReadModuleSafeValueDO(h, iSlot, iChannels, uValue)

        textBox_ReadSafeValue.Text = uValue.ToString("x")

        'close connection
        UART.Close(h)
    End Sub
    Private Sub butStopRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStopRefresh.Click
        ' Only the refreshes stop. The watchdog itself stays enabled.
        timer1.Enabled = False
        Label7.Text = ""
    End Sub
    Private Sub button_Disable_WDT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_Disable_WDT.Click
        Dim h As IntPtr
        Dim vTimeout As Int32
        Dim iErrCode As Int32 = 0

        Try
            iSlot = Convert.ToInt32(cmbDOSlot.Text)
            vTimeout = Int16.Parse(txtbWTDTimeout.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        h = UART.Open("")

        PAC_IO.SetModuleWDTConfig(h, iSlot, 0, vTimeout, 0)

        label_WDT_State.Text = "Disable"
        butStopRefresh.Enabled = False

        change_form_WDT_statement()

        'close connection
        UART.Close(h)

        ' The refresh timer is stopped after the watchdog has already been switched off.
        timer1.Enabled = False
        Label7.Text = ""

    End Sub
    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick
        Try
            iSlot = Convert.ToInt32(cmbDOSlot.Text)
            Dim vTimeout As Int32

            vTimeout = Int16.Parse(txtbWTDTimeout.Text)
            ' The slash is floating division, so nothing is truncated before the multiply: 30
            ' gives (30/3)*500 = 5000 ms, and 10 gives 3.33*500, which is rounded to 1667 ms.
            timer1.Interval = (vTimeout / 3) * 500
        Catch ex As Exception
            ' Text that does not parse (e.g. while the user retypes it) or a rejected Interval: the
            ' refresh goes on with the slot and interval in use.
        End Try

        Dim h As IntPtr

        h = UART.Open("")
        PAC_IO.RefreshModuleWDT(h, iSlot)
        label_WDT_State.Text = "Enable"

        UART.Close(h)

        If time = 1 Then
            Label7.Text = "Refresh!!"
            time = 0
        Else
            Label7.Text = ""
            time = 1
        End If

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Polled on the form thread, so the label is written here rather than inside the interrupt
        ' callback.
        If trigger = 1 Then
            Label7.Text = "WDT timeout!!"
            trigger = 0
        End If

    End Sub
End Class

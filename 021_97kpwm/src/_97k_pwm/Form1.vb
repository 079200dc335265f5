' A form drives eight PWM channels on a module in a selectable slot through the PACNET UART and
' PWM calls. Each button or check-box handler opens the port, makes its calls, shows any failure
' as the ErrCode name plus the hex code from GetLastError, then closes the port. A channel write
' is followed by a read-back of that channel, which refreshes its fields. The start mask sent to
' the module is rebuilt from the shared pwmStartBit array. A status read resynchronises that array
' and the enable boxes, and clears Byactivated around each box change so the change sends no start
' command.
Imports PACNET
Namespace _97k_pwm
Public Class Form1

    Private hPort As IntPtr
    ''' <summary>
    ''' Slot number used by every PWM call; cboSlot selection overwrites it.
    ''' </summary>
    Private slotIndex As Integer = 7

    ''' <summary>
    ''' One entry per channel (indexes 0 to 7), 1 meaning started; EnablePWM and ReadPWM_DIStatus
    ''' both keep it in step with the enable boxes.
    ''' </summary>
    Private Shared pwmStartBit(7) As Byte
    ''' <summary>
    ''' Stays False until the form is first activated, so check-state changes made before then send
    ''' nothing to the module.
    ''' </summary>
    Private Shared Byactivated As Boolean = False

    Private Sub btnSavePWM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePWM.Click
        hPort = UART.Open("")
        ' Saves the slot's current PWM configuration on the module; the port is closed whether or
        ' not this succeeds.
        Dim bRtnVal As Boolean = PWM.SavePWMConfig(hPort, slotIndex)
        If bRtnVal = False Then
            Dim dwError As UInt32 = ErrHandling.GetLastError()
            ' Casting to ErrCode gives its member name; a code with no matching member prints as
            ' its number instead.
            MessageBox.Show(CType(dwError, ErrCode).ToString & vbLf & "Error Code: 0x" & dwError.ToString("X"))
        End If
        Call UART.Close(hPort)
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        ReadPWM_DIStatus()
    End Sub

    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Byactivated = True

    End Sub

    ''' <summary>
    ''' One handler serves all eight channel buttons, and every array below is ordered so that its
    ''' index equals the channel number.
    ''' </summary>
    Private Sub ConfigPWMSettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPWM6.Click, btnPWM7.Click, btnPWM5.Click, btnPWM4.Click, btnPWM3.Click, btnPWM2.Click, btnPWM1.Click, btnPWM0.Click

        Dim chIndex As Short = 0
        Dim txthz() As TextBox = {txtHz0, txtHz1, txtHz2, txtHz3, txtHz4, txtHz5, txtHz6, txtHz7}
        Dim dty() As TextBox = {txtDuty0, txtDuty1, txtDuty2, txtDuty3, txtDuty4, txtDuty5, txtDuty6, txtDuty7}
        Dim mode() As ComboBox = {cboMode0, cboMode1, cboMode2, cboMode3, cboMode4, cboMode5, cboMode6, cboMode7}
        Dim pulsecnt() As TextBox = {txtCnt0, txtCnt1, txtCnt2, txtCnt3, txtCnt4, txtCnt5, txtCnt6, txtCnt7}

        ' The button's Tag holds the channel index 0 to 7.
        chIndex = Short.Parse(CType(sender, Button).Tag.ToString())

        Dim bRtnVal As Boolean = False
        Dim freq As UInt32, duty As Single, count As Integer
        ' Empty or non-numeric text makes Convert throw a FormatException, which is reported before
        ' the port is opened and before any write.
        Try
            freq = Convert.ToUInt32(txthz(chIndex).Text)
            duty = Convert.ToSingle(dty(chIndex).Text)
            count = Convert.ToInt32(pulsecnt(chIndex).Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        hPort = UART.Open("")

        ' Frequency is written first; if it fails, the jump skips the other writes and the
        ' read-back and goes straight to closing the port.
        bRtnVal = PWM.SetPWMFrequency(hPort, slotIndex, chIndex, freq)
        If bRtnVal = False Then
            Dim dwError As UInt32 = ErrHandling.GetLastError()
            MessageBox.Show(CType(dwError, ErrCode).ToString & vbLf & "Error Code: 0x" & dwError.ToString("X"))
            ' Each failed write skips the writes after it.
            GoTo CloseConnection
        End If

        bRtnVal = PWM.SetPWMDuty(hPort, slotIndex, chIndex, duty)

        ' AndAlso chains the remaining writes, so a failed duty skips pulse count and mode, and
        ' the single check below reports whichever write failed first.
        bRtnVal = bRtnVal AndAlso PWM.SetPWMPulseCount(hPort, slotIndex, chIndex, count)

        ' The combo's SelectedIndex is used directly as the mode number.
        bRtnVal = bRtnVal AndAlso PWM.SetPWMMode(hPort, slotIndex, chIndex, CShort(mode(chIndex).SelectedIndex))
        If bRtnVal = False Then
            Dim dwError As UInt32 = ErrHandling.GetLastError()
            MessageBox.Show(CType(dwError, ErrCode).ToString & vbLf & "Error Code: 0x" & dwError.ToString("X"))
        End If
        ' Read-back runs even after a failed duty, count or mode write, and it must come before
        ' the close because it uses the open hPort.
        Call GetPWMConfig(chIndex)

CloseConnection:
        Call UART.Close(hPort)
    End Sub
    ''' <summary>
    ''' Reads one channel's settings into its fields; the caller must already have hPort open.
    ''' </summary>
    Private Sub GetPWMConfig(ByVal chIndex As Short)

        Dim txthz() As TextBox = {txtHz0, txtHz1, txtHz2, txtHz3, txtHz4, txtHz5, txtHz6, txtHz7}
        Dim dty() As TextBox = {txtDuty0, txtDuty1, txtDuty2, txtDuty3, txtDuty4, txtDuty5, txtDuty6, txtDuty7}
        Dim mode() As ComboBox = {cboMode0, cboMode1, cboMode2, cboMode3, cboMode4, cboMode5, cboMode6, cboMode7}
        Dim pulsecnt() As TextBox = {txtCnt0, txtCnt1, txtCnt2, txtCnt3, txtCnt4, txtCnt5, txtCnt6, txtCnt7}

        Dim freq As UInt32 = 0
        Dim bRtnVal As Boolean = False

        ' Only a frequency read failure is reported; the duty, count and mode results are ignored
        ' and their values are shown as returned.
        bRtnVal = PWM.GetPWMFrequency(hPort, slotIndex, chIndex, freq)
        If bRtnVal = False Then

            Dim dwError As UInt32 = ErrHandling.GetLastError()
            MessageBox.Show(CType(dwError, ErrCode).ToString & vbLf & "Error Code: 0x" & dwError.ToString("X"))
        Else
            txthz(chIndex).Text = freq.ToString()
            Dim duty As Single = 0
            bRtnVal = PWM.GetPWMDuty(hPort, slotIndex, chIndex, duty)
            ' Duty is shown with at least two integer digits and one decimal, e.g. 7.5 becomes
            ' "07.5".
            dty(chIndex).Text = String.Format("{0:00.0}", duty)

            Dim pulsect As Integer = 0
            bRtnVal = PWM.GetPWMPulseCount(hPort, slotIndex, chIndex, pulsect)

            pulsecnt(chIndex).Text = pulsect.ToString

            Dim mdx As Integer = 0
            bRtnVal = PWM.GetPWMMode(hPort, slotIndex, chIndex, mdx)
            mode(chIndex).SelectedIndex = mdx
        End If
    End Sub

    Private Sub EnablePWM(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    ckEnPWM0.CheckStateChanged, ckEnPWM6.CheckStateChanged, ckEnPWM5.CheckStateChanged, _
    ckEnPWM4.CheckStateChanged, ckEnPWM3.CheckStateChanged, ckEnPWM2.CheckStateChanged, _
    ckEnPWM1.CheckStateChanged, ckEnPWM7.CheckStateChanged

        ' Ignores changes before activation and those made by ReadPWM_DIStatus while it clears the
        ' flag.
        If Not Byactivated Then Return

        Dim chIndex As Short = 0
        chIndex = Short.Parse(CType(sender, CheckBox).Tag.ToString())
        Dim bRtnVal As Boolean = False

        Dim ckBox As CheckBox = CType(sender, CheckBox)
        Dim oStatusByte As Short = 0

        If ckBox.Checked Then
            pwmStartBit(chIndex) = 1
        Else
            pwmStartBit(chIndex) = 0
        End If

        ' Builds a mask where bit l is channel l, e.g. channels 0 and 3 started give 1 + 8 = 9.
        Dim l As Integer = 0
        While l < 8
            oStatusByte = oStatusByte + (pwmStartBit(l) << l)
            l += 1
        End While

        hPort = UART.Open("")

        ' The whole mask is sent, so channels other than the one clicked keep the state recorded
        ' in pwmStartBit.
        bRtnVal = PWM.SetPWMStart(hPort, slotIndex, oStatusByte)
        If bRtnVal = False Then
            Dim dwError As UInt32 = ErrHandling.GetLastError()
            MessageBox.Show(CType(dwError, ErrCode).ToString & vbLf & "Error Code: 0x" & dwError.ToString("X"))
        End If

        Call UART.Close(hPort)
    End Sub


    Private Sub ReadPWM_DIStatus()
        Dim lbD() As Label = {lbDI0, lbDI1, lbDI2, lbDI3, lbDI4, lbDI5, lbDI6, lbDI7}
        Dim lbP() As Label = {pwm0, pwm1, pwm2, pwm3, pwm4, pwm5, pwm6, pwm7}
        Dim ckB() As CheckBox = {ckEnPWM0, ckEnPWM1, ckEnPWM2, ckEnPWM3, ckEnPWM4, ckEnPWM5, ckEnPWM6, ckEnPWM7}
        Dim mybitcondAF(7) As Byte
        Dim mybitstatusAF(7) As Byte

        Dim bRtnVal As Boolean = False
        hPort = UART.Open("")

        ' Fills two eight-entry arrays: the first holds each channel's PWM running state, the
        ' second its DI state.
        bRtnVal = PWM.GetPWMDIOStatus(hPort, slotIndex, mybitcondAF, mybitstatusAF)
        ' The port is closed before the result is checked, so the error path needs no close of its
        ' own.
        Call UART.Close(hPort)

        If bRtnVal = False Then
            Dim dwError As UInt32 = ErrHandling.GetLastError()
            MessageBox.Show(CType(dwError, ErrCode).ToString & vbLf & "Error Code: 0x" & dwError.ToString("X"))
            Exit Sub
        End If

        Dim i As Integer = 0
        While i < 8

            If mybitcondAF(i) = 1 Then
                lbP(i).Text = "ON"
                lbP(i).BackColor = Drawing.Color.Red
                ' The flag is cleared around the Checked change so EnablePWM returns early instead
                ' of writing a start mask.
                Byactivated = False
                ckB(i).Checked = True
                Byactivated = True
                pwmStartBit(i) = 1
            Else

                lbP(i).Text = "OFF"
                lbP(i).BackColor = Drawing.Color.Gray
                Byactivated = False
                ckB(i).Checked = False
                Byactivated = True
                pwmStartBit(i) = 0
            End If

            ' DI state is shown separately, in green when on.
            If mybitstatusAF(i) = 1 Then
                lbD(i).Text = "ON"
                lbD(i).BackColor = Drawing.Color.Green
            Else
                lbD(i).Text = "OFF"
                lbD(i).BackColor = Drawing.Color.Gray
            End If

            i += 1
        End While

    End Sub

    Private Sub cboSlot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSlot.SelectedIndexChanged
        ' The combo's index is taken as the slot number for all later calls.
        slotIndex = cboSlot.SelectedIndex
    End Sub
End Class
End Namespace

' A Windows Forms page that drives one module's watchdog through PACNET. Each button reads the
' slot from the combo box, opens the UART with an empty name, and makes one PAC_IO watchdog call:
' configure, read, reset or refresh. On failure it shows the error name and hex code, then closes
' the port and enables Timer1. Each timer tick opens the port again and shows the module's last
' output source in TextBox1. The shared field iSlot carries the slot from GetTxtValue to every
' call, including the timer's.
Imports System
Imports System.Windows.Forms
Imports PACNET

Public Class Form1

    ''' <summary>
    ''' Only GetTxtValue sets iSlot. Timer1_Tick polls whichever slot the most recent button click
    ''' stored.
    ''' </summary>
    Dim iSlot As Integer
    Dim iCurrentCh As Integer
    Dim iTotalCh As Integer
    Dim fValue As Single

    Private Sub btnCfgWDT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCfgWDT.Click

        GetTxtValue()
        Dim hComm As IntPtr
        Dim iTimeout As Integer = 0
        ' The value is in units of 0.1 s, so the default 50 means 5 s. Non-numeric text is
        ' reported here, before the port is opened.
        Try
            iTimeout = Convert.ToInt32(txtbWTDTimeout.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        hComm = UART.Open("")
        ' A False return means the call failed. The code then comes from ErrHandling.GetLastError
        ' and is shown as its ErrCode name plus hex, so a code of 26 appears as 0x1A.
        If PAC_IO.SetModuleWDTConfig(hComm, iSlot, 1, iTimeout, 0) = False Then
            Dim errCode As UInt32
            errCode = ErrHandling.GetLastError()
            MessageBox.Show(CType(errCode, ErrCode).ToString & vbLf & _
                            "Error Code: 0x" & errCode.ToString("X"))
        End If

        UART.Close(hComm)

        ' The handle is already closed here, and every tick opens its own, so the poll never
        ' shares this handle.
        Timer1.Enabled = True

    End Sub


    Private Sub btnGetWDT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetWDT.Click


        GetTxtValue()
        Dim hComm As IntPtr
        Dim iEnable As Short
        Dim iTimeout As Integer = 0
        Dim iOverwrite As Integer
        iOverwrite = 0



        hComm = UART.Open("")
        If PAC_IO.GetModuleWDTConfig(hComm, iSlot, iEnable, iTimeout, iOverwrite) = False Then
            Dim errCode As UInt32
            errCode = ErrHandling.GetLastError()
            MessageBox.Show(CType(errCode, ErrCode).ToString & vbLf & _
                            "Error Code: 0x" & errCode.ToString("X"))
        Else
            ' The text box shows the timeout only when the read succeeds. iEnable and iOverwrite
            ' are received but not shown.
            txtbWTDTimeout.Text = iTimeout.ToString()
        End If

        UART.Close(hComm)
        Timer1.Enabled = True

    End Sub

    Private Sub btnRestWDT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestWDT.Click

        GetTxtValue()
        Dim hComm As IntPtr

        hComm = UART.Open("")
        If PAC_IO.ResetModuleWDT(hComm, iSlot) = False Then
            Dim errCode As UInt32
            errCode = ErrHandling.GetLastError()
            MessageBox.Show(CType(errCode, ErrCode).ToString & vbLf & _
                            "Error Code: 0x" & errCode.ToString("X"))
        End If
        UART.Close(hComm)

        Timer1.Enabled = True


    End Sub

    Private Sub btnRefreshWDT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshWDT.Click

        GetTxtValue()
        Dim hComm As IntPtr

        hComm = UART.Open("")
        If PAC_IO.RefreshModuleWDT(hComm, iSlot) = False Then
            Dim errCode As UInt32
            errCode = ErrHandling.GetLastError()
            MessageBox.Show(CType(errCode, ErrCode).ToString & vbLf & _
                            "Error Code: 0x" & errCode.ToString("X"))
        End If
        UART.Close(hComm)

        Timer1.Enabled = True

    End Sub

    Private Sub GetTxtValue()

        ' Text that is not a whole number makes Convert.ToInt32 throw. Each handler calls this
        ' before it opens the port.
        iSlot = Convert.ToInt32(cmbDOSlot.Text)

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set default combo box
        cmbDOSlot.SelectedIndex = 1

    End Sub


    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim hComm As IntPtr
        Dim iLastCmdSrc As Short
        hComm = UART.Open("")
        iLastCmdSrc = PAC_IO.GetModuleLastOutputSource(hComm, iSlot)
        UART.Close(hComm)

        ' Only 0, 2 and -1 are mapped. Any other value leaves TextBox1 showing its previous text.
        If iLastCmdSrc = 0 Then
            TextBox1.Text = "Disable"
        ElseIf iLastCmdSrc = 2 Then
            TextBox1.Text = "Enable"
        ElseIf iLastCmdSrc = -1 Then
            TextBox1.Text = "CMD Time Out"
        End If

    End Sub
End Class

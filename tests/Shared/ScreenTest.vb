' Test helper of the DIO screens (006, 012, 015, 016, 018): each test gets its own form on a
' controller state of its own, with slot 5 empty and the given slot chosen.
Imports System.IO
Imports System.Windows.Forms
Imports PACNET

Public MustInherit Class ScreenTest(Of T As {Form, New})
    Implements IDisposable

    Protected Const ModuleNotFound As String = "ModuleNotFound" & vbLf & "Error Code: 0x10002"
    Protected ReadOnly form As T
    Private ReadOnly slot As Integer

    Protected Sub New(ByVal slot As Integer)
        Environment.SetEnvironmentVariable("PAC_STATE", Path.GetTempFileName())
        Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "5")
        Me.slot = slot
        form = Open(New T())
        ChooseSlot(slot)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Protected Sub ChooseSlot(ByVal index As Integer)
        Find(Of ComboBox)(form, "cmbSlot").SelectedIndex = index
    End Sub

    Protected Function Box(ByVal name As String) As TextBox
        Return Find(Of TextBox)(form, name)
    End Function

    Protected Function Button(ByVal name As String) As Button
        Return Find(Of Button)(form, name)
    End Function

    ' What a DO screen on the same controller writes to the chosen slot, one word after the other.
    Protected Sub WriteDO(ByVal ParamArray values() As UInteger)
        For Each value As UInteger In values
            PAC_IO.WriteDO(UART.Open(""), slot, 32, value)
        Next
    End Sub

    Protected Function ReadDO() As UInteger
        Dim value As UInteger
        PAC_IO.ReadDO(UART.Open(""), slot, 32, value)
        Return value
    End Function
End Class

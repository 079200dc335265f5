' Test helper: drives a real form as a user would, on the test's own thread under Xvfb, and
' closes each message box that the form opens, keeping what it said in Messages.
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

Public Module FormDriver
    Public ReadOnly Messages As New List(Of String)
    Private closer As System.Windows.Forms.Timer

    Public Function Open(Of T As Form)(ByVal form As T) As T
        If closer Is Nothing Then
            closer = New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler closer.Tick, Sub() CloseMessageBoxes()
            closer.Start()
        End If
        Messages.Clear()
        form.Show()
        Pump(100)
        Return form
    End Function

    Public Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ' Clicks a button and lets the form's message loop run; gives back the message boxes it showed.
    Public Function Click(ByVal button As Button) As String
        Messages.Clear()
        button.PerformClick()
        Pump(100)
        Return String.Join(vbLf, Messages.ToArray())
    End Function

    Public Sub Pump(ByVal milliseconds As Integer)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While watch.ElapsedMilliseconds < milliseconds
    End Sub

    ' Runs the message loop until the condition holds, at most the given time.
    Public Function Until(ByVal condition As Func(Of Boolean), ByVal milliseconds As Integer) As Boolean
        Dim watch As Stopwatch = Stopwatch.StartNew()
        While Not condition()
            If watch.ElapsedMilliseconds > milliseconds Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return True
    End Function

    Private Sub CloseMessageBoxes()
        Dim open As New List(Of Form)
        For Each form As Form In Application.OpenForms
            open.Add(form)
        Next
        For Each form As Form In open
            If form.GetType().Name <> "MessageBoxForm" Then Continue For
            Dim text As FieldInfo = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Messages.Add(CStr(text.GetValue(form)))
            form.Close()
        Next
    End Sub
End Module

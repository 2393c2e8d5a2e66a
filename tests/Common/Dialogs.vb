Imports System.Reflection

' Test helper: closes the modal message boxes a program shows and keeps their text, so that a
' MsgBox never hangs a test run. A WinForms timer ticks inside the message box's own modal loop.
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK
    Private WithEvents Tick As New Timer With {.Interval = 100}

    Public Sub New()
        Tick.Start()
    End Sub

    Private Sub Tick_Tick(sender As Object, e As EventArgs) Handles Tick.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name.Contains("MessageBox") Then
                Dim field = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Texts.Add(If(field Is Nothing, f.Text, CStr(field.GetValue(f))))
                f.DialogResult = Answer
                f.Close()
            End If
        Next
    End Sub

    Public ReadOnly Property Last As String
        Get
            Return If(Texts.Count = 0, "", Texts(Texts.Count - 1))
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        Tick.Stop()
        Tick.Dispose()
    End Sub
End Class

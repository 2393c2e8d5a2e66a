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

    ' A message box that no test's Dialogs closes (one a window shows while a test sets it up) is
    ' answered No after it has stood for the given time, from a watcher of its own, so that it
    ' never hangs the run. Its text is written to the test output.
    Public Shared Sub Guard(seconds As Integer)
        Dim seen As New Dictionary(Of Form, Date)
        Dim watcher As New Threading.Thread(
            Sub()
                Do
                    Threading.Thread.Sleep(1000)
                    Try
                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                            If Not f.GetType().Name.Contains("MessageBox") Then Continue For
                            If Not seen.ContainsKey(f) Then seen(f) = Now
                            If Now - seen(f) > TimeSpan.FromSeconds(seconds) Then
                                Dim field = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                Console.WriteLine("(message box left open, answered No: " & If(field Is Nothing, f.Text, CStr(field.GetValue(f))) & ")")
                                seen.Remove(f)
                                f.BeginInvoke(Sub()
                                                  f.DialogResult = DialogResult.No
                                                  f.Close()
                                              End Sub)
                            End If
                        Next
                    Catch ex As Exception
                    End Try
                Loop
            End Sub) With {.IsBackground = True}
        watcher.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Tick.Stop()
        Tick.Dispose()
    End Sub
End Class

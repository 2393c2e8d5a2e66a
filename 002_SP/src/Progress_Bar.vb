' Shows a progress dialog that discards left mouse clicks for the whole application by registering
' itself as a message filter. The filter is added on load and removed when OK_Button turns visible
' or the form closes or is disposed, whichever comes first. Callers must reveal OK_Button once
' their work ends so the user can click it.
Imports System.Windows.Forms

Public Class Progress_Bar
    Implements IMessageFilter
    Public Status_Form As String

    Private Const LButtonDown As Integer = &H201
    Private Const LButtonUp As Integer = &H202
    Private Const LButtonDoubleClick As Integer = &H203
    ''' <summary>
    ''' Returning True drops the message before any control sees it; only left-button down, up and
    ''' double-click are caught, so other mouse buttons and keyboard input still get through.
    ''' </summary>
    Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage
        Select Case m.Msg
            Case LButtonDown, LButtonUp, LButtonDoubleClick
                Return True
        End Select
        Return False
    End Function
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

    Private Sub TBJ_Bunga_Progress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clicks stay blocked until OK_Button becomes visible or the form is closed or disposed,
        ' so the caller must show it when work ends.
        Application.AddMessageFilter(Me)
    End Sub

    Private Sub Progress_Bar_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed, MyBase.Disposed
        Application.RemoveMessageFilter(Me)
    End Sub

    Private Sub OK_Button_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.VisibleChanged
        If OK_Button.Visible Then
            Application.RemoveMessageFilter(Me)
        End If
    End Sub
End Class

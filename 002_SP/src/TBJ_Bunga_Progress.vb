''' <summary>
''' Blocks left mouse clicks across the whole application from load until the OK button becomes
''' visible, by registering the form as a message filter. Clicking OK when Status_Form is "TBS"
''' shows and refreshes TBS_Transaksi_List with Status_Transaksi "Bunga", then closes
''' TBS_Bunga_Auto.
''' </summary>
Public Class TBJ_Bunga_Progress
    Implements IMessageFilter

    Const LButtonDown As Integer = &H201
    Const LButtonUp As Integer = &H202
    Const LButtonDoubleClick As Integer = &H203

    Public Status_Form As String

    Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage
        ' Any other message falls through to the default False, so keyboard input is still
        ' delivered.
        If m.Msg = LButtonDown OrElse m.Msg = LButtonUp OrElse m.Msg = LButtonDoubleClick Then
            Return True
            '...returning True stops the message from being delivered....
        End If
    End Function
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Status_Form = "TBS" Then
            With TBS_Transaksi_List
                .Status_Transaksi = "Bunga"
                ' The list is given MDI_Parent as its parent only outside "Basic" mode.
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show()
                .Focus()
                .btnRefresh.PerformClick()
            End With
            TBS_Bunga_Auto.Close()
        End If
        Me.Close()
    End Sub

    Private Sub TBJ_Bunga_Progress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The filter applies to every form in the application until it is removed in
        ' OK_Button_VisibleChanged.
        Application.AddMessageFilter(Me)
    End Sub

    Private Sub OK_Button_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.VisibleChanged
        ' Lifting the block as OK appears lets the user click it.
        If OK_Button.Visible = True Then
            Application.RemoveMessageFilter(Me)
        End If
    End Sub
End Class

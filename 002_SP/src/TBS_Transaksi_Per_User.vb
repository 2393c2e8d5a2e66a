Imports System.Data.SqlClient

''' <summary>
''' Period and user for RG "TBS Transaksi Per User"; F5 picks the user in Find_User_Web, which
''' calls CEK_User.
''' </summary>
Public Class TBS_Transaksi_Per_User
    ''' <summary>
    ''' Looks up the typed user ID and shows that user's name; only the first matching row is read.
    ''' </summary>
    Public Sub CEK_User()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            ' Only the UserName column of the first matching row is used.
            .CommandText = "Select * From Users WHERE User_ID=@User_ID"
            .Parameters.AddWithValue("@User_ID", txtUserID.Text)
            Try
                Reader = cmd.ExecuteReader
                If Reader.Read Then
                    ' On a match, focus moves to btnPrint, so the next Enter press clicks it and
                    ' opens the report.
                    txtUsername.Text = Reader.Item("UserName")
                    btnPrint.Focus()
                Else
                    ' When no user matches, txtUsername keeps its previous text.
                    MsgBox("Users tidak ditemukan.")
                End If
                ' The connection is closed on both outcomes. The Catch closes it too, because a
                ' failed ExecuteReader skips this line.
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    Private Sub Periode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' The cursor starts in the user ID box, so a user can be typed in at once.
        txtUserID.Select()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' ReportType is shared with Reports_General and is set before that form is shown.
        ReportType = "TBS Transaksi Per User"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtUserID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserID.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in an empty box opens the search, the same as F5. With text in the box, Enter
            ' checks the typed ID directly.
            If txtUserID.Text = "" Then
                btnCari.PerformClick()
            Else
                CEK_User()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With Find_User_Web
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Status = "Tabungan User"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

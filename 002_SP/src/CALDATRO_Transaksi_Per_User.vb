Imports System.Data.SqlClient

''' <summary>
''' Period and user for RG "CALDATRO Transaksi Per User".
''' </summary>
Public Class CALDATRO_Transaksi_Per_User
    ''' <summary>
    ''' Looks up the typed user ID and shows that user's name; only the first matching row is read.
    ''' </summary>
    Public Sub CEK_User()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select * From Users WHERE User_ID=@User_ID"
            .Parameters.AddWithValue("@User_ID", txtUserID.Text)
            Try
                Reader = cmd.ExecuteReader
                If Reader.Read Then
                    ' A null UserName throws on this assignment, and the Catch shows the error. On
                    ' a match, focus moves to print.
                    txtUsername.Text = Reader.Item("UserName")
                    btnPrint.Focus()
                Else
                    ' When nothing matches, the previously shown name stays in txtUsername.
                    MsgBox("Users tidak ditemukan.")
                End If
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
        ' Focus starts in the ID box, so typing an ID and pressing Enter runs the lookup straight
        ' away.
        txtUserID.Select()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Set before Show, so Reports_General finds the type when it opens.
        ReportType = "CALDATRO Transaksi Per User"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtUserID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserID.KeyDown
        ' Enter on an empty box does nothing. Unlike the collector screen, this one has no search
        ' form to open.
        If e.KeyCode = Keys.Enter And txtUserID.Text <> "" Then CEK_User()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

' Lets the operator pick a user by ID and then open the per-user instalment report. Pressing Enter
' with an ID looks the user up and fills in the name. Enter on an empty box, or F5, opens the
' Find_User search form instead. Print stores the report type in shared state and shows
' Reports_General. Both pop-up forms become MDI children unless Mode is "Basic".
Imports System.Data.SqlClient

Public Class PB_Angsuran_Per_User
    ''' <summary>
    ''' Queries Users by the typed ID through a parameter. On a match it fills the username and
    ''' moves focus to Print.
    ''' </summary>
    Public Sub CEK_User()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open

            .CommandText = "Select * From Users WHERE User_ID=@User_ID"
            .Parameters.AddWithValue("@User_ID", txtUserID.Text)

            Try

                Reader = cmd.ExecuteReader

                ' Only the first returned row is read. With no row, the message points the user to
                ' the F5 search.
                If Reader.Read Then

                    txtUsername.Text = Reader.Item("UserName")
                    btnPrint.Focus()
                Else
                    MsgBox("Users tidak ditemukan. tekan F5 untuk mencari!")
                End If
                CONN.Close()

            Catch ex As Exception

                MessageBox.Show(ex.Message)
                ' The connection is closed on the error path as well as after a normal read.
                CONN.Close()
            End Try

        End With
    End Sub
    Private Sub Periode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)

        Me.BackColor = My.Settings.FormColour
        txtUserID.Select()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' ReportType is assigned before Reports_General is shown.
        ReportType = "PB Angsuran Per User"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()

        End With
    End Sub

    Private Sub txtNoRek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserID.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty ID cannot be looked up, so Enter falls back to the search form.
            If txtUserID.Text = "" Then
                btnCari.PerformClick()
            Else
                CEK_User()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()

        End If
    End Sub

    Private Sub btnCari_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With Find_User
            If Mode <> "Basic" Then

                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
            End If
            ' Status is set before Find_User is shown.
            .Status = "Pinjaman User"
            .Show()
            .Focus()

        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

Imports System.Data.SqlClient

''' <summary>
''' Period and collector for RG "CALDATRO Transaksi Per Kolektor"; F5 picks the collector in
''' Find_Kolektor, which calls CEK_Kolektor.
''' </summary>
Public Class CALDATRO_Transaksi_Per_Kolektor
    ''' <summary>
    ''' Matches the typed ID exactly and reads only the first row. On a match the name is shown and
    ''' focus moves to the print button, so a second Enter prints.
    ''' </summary>
    Public Sub CEK_Kolektor()
        Dim sqlCommand As New SqlCommand
        With sqlCommand
            .Connection = CONN.Open
            .CommandText = "Select * From TBS_Kolektor WHERE ID_Kolektor=@ID_Kolektor"
            .Parameters.AddWithValue("@ID_Kolektor", txtKolektor.Text)
            Try
                Reader = sqlCommand.ExecuteReader
                If Reader.Read Then
                    ' A null Nama throws on this assignment, and the Catch shows the error.
                    txtNama.Text = Reader.Item("Nama")
                    btnPrint.Focus()
                Else
                    MsgBox("Kolektor tidak ditemukan. tekan F5 untuk mencari!")
                End If
                ' The connection is closed on both the found and not-found paths, and again in the
                ' Catch.
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    Private Sub Periode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        txtKolektor.Select()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Set before Show, so Reports_General finds this type when it opens.
        ReportType = "CALDATRO Transaksi Per Kolektor"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtKolektor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKolektor.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty box opens the search instead of looking up nothing. F5 opens it at
            ' any time.
            If txtKolektor.Text = "" Then
                btnCari.PerformClick()
            Else
                CEK_Kolektor()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With Find_Kolektor
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            ' Status carries this report's name, as the list screen does when it sends
            ' Find_Kolektor a report name.
            .Status = "CALDATRO Transaksi Per Kolektor"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

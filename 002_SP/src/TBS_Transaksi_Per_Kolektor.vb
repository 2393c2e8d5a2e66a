' Form where the user picks a collector and opens a savings report. The kind of report depends on
' the Source string, which must be set before the form loads. On load, Source becomes the window
' title, and the collector fields are disabled for the collective recap. Pressing Enter with an ID
' looks it up in TBS_Kolektor and fills in the name; an empty box or F5 opens the Find_Kolektor
' search instead. Print maps Source to a ReportType value and shows Reports_General, docked in
' MDI_Parent unless Mode is "Basic".
Imports System.Data.SqlClient
Public Class TBS_Transaksi_Per_Kolektor
    Public Source As String
    ''' <summary>
    ''' The typed text is passed as a query parameter. On a match, the Nama column fills txtNama and
    ''' focus moves to Print; otherwise a message points the user to the F5 search.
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
                    txtNama.Text = Reader.Item("Nama")
                    btnPrint.Focus()
                Else
                    MsgBox("Kolektor tidak ditemukan. tekan F5 untuk mencari!")
                End If
                ' The connection is closed in both the success branch and the Catch branch.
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
        Me.Text = Me.Source
        ' For the collective recap the collector ID and name fields are disabled, so no single
        ' collector is entered.
        If Me.Source = "Rekap Tabungan Kolektif" Then
            Me.txtKolektor.Enabled = False
            Me.txtNama.Enabled = False
        Else
            Me.txtKolektor.Enabled = True
            Me.txtNama.Enabled = True
            Me.txtKolektor.Select()
        End If

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Any Source value other than the two checked here falls through to "TBS Transaksi
        ' Kolektif".
        If Me.Source = "Transaksi Tabungan Per Kolektor" Then
            ReportType = "TBS Transaksi Per Kolektor"
            With Reports_General
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
            End With
        ElseIf Me.Source = "Rekap Tabungan Kolektif" Then
            ReportType = "TBS Rekap Kolektif"
            With Reports_General
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
            End With
        Else
            ReportType = "TBS Transaksi Kolektif"
            With Reports_General
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub txtNoRek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKolektor.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter with an empty box opens the search form; with text, it checks the typed ID
            ' directly.
            If Me.txtKolektor.Text = "" Then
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

            If Mode <> "Basic" Then
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
            End If
            .Status = "TBS Transaksi Per Kolektor"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

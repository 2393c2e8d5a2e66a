Imports System.Data.SqlClient

''' <summary>
''' Opening balances: the Saldo_Awal of every account in Akun_Daftar, edited in the grid.
''' </summary>
Public Class Saldo_Awal
    ''' <summary>
    ''' Form-level table bound to DG. btnSimpan reads its row states to find edits.
    ''' </summary>
    Dim dtAkun As New DataTable

    Sub SELECT_Akun()
        Try
            ' A fresh table each time discards the row states from earlier edits.
            dtAkun = New DataTable
            DTCreate("SELECT KodeAkun, NamaAkun, Normal_Post, Saldo_Awal FROM Akun_Daftar ORDER BY KodeAkun", dtAkun)
            With DG
                .DataSource = dtAkun
                For Each C As DataGridViewColumn In .Columns
                    ' Only Saldo_Awal stays editable. Column names come straight from the SELECT.
                    C.ReadOnly = (C.Name <> "Saldo_Awal")
                Next
                With .Columns("Saldo_Awal")
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' The trailing 0 forces two decimals, so 1234.5 shows as 1,234.50.
                    .DefaultCellStyle.Format = "###,##0.#0"
                End With
            End With
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Saldo_Awal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = My.Settings.FormColour
        SELECT_Akun()
        ' As in the other opening-balance fields, they can be changed only while Data_Awal is
        ' "On Progress".
        DG.ReadOnly = (My.Settings.Data_Awal <> "On Progress")
        ' Saving is possible only while the grid is editable.
        btnSimpan.Enabled = Not DG.ReadOnly
    End Sub

    ' Writes only the rows whose balance was changed.
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' Commits the cell still being edited into dtAkun; otherwise the last change would not
        ' count as Modified.
        DG.EndEdit()
        Try
            For Each R As DataRow In dtAkun.Rows
                If R.RowState <> DataRowState.Modified Then Continue For
                Dim cmd As New SqlCommand
                With cmd
                    ' A connection is opened and closed for each changed row.
                    .Connection = CONN.Open
                    .CommandText = "UPDATE Akun_Daftar SET Saldo_Awal=@Saldo_Awal WHERE KodeAkun=@KodeAkun"
                    ' A cleared cell arrives as DBNull and is stored as 0.
                    .Parameters.AddWithValue("@Saldo_Awal", If(IsDBNull(R("Saldo_Awal")), 0, R("Saldo_Awal")))
                    .Parameters.AddWithValue("@KodeAkun", R("KodeAkun"))
                    .ExecuteNonQuery()
                End With
                CONN.Close()
                ' Each changed account is logged with its new balance.
                LOG("Edit", "Saldo Awal", R("KodeAkun").ToString, CDbl(If(IsDBNull(R("Saldo_Awal")), 0, R("Saldo_Awal"))), "")
            Next
            ' Resets every row to Unchanged so a second save writes nothing again. This line is
            ' reached only if every update succeeded; otherwise the rows that were already written
            ' stay Modified and are written again on the next save.
            dtAkun.AcceptChanges()
            MsgBox("Data Tersimpan.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

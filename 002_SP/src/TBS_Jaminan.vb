' Links a savings account to a credit account as collateral, stored as rows in TBS_Jaminan,
' through a form of text boxes. CEK_Jaminan, CEK_TBS and CEK_Kredit each run a query on a
' connection from CONN and fill the boxes from the shared Reader. CEK_Jaminan reloads an existing
' pairing and then calls the other two. Saving reads the filled boxes back, so a lookup must run
' first. The save replaces any earlier row for the savings account in one transaction, and the
' delete button removes that row.
Imports System.Data.SqlClient
Public Class TBS_Jaminan
    ''' <summary>
    ''' When a row already exists for the typed savings number, the user answers a yes/no prompt. On
    ''' yes, both numbers are copied from that row and both lookups run. On no, nothing more
    ''' happens. With no row, only the savings lookup runs.
    ''' </summary>
    Public Sub CEK_Jaminan()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBS_Jaminan WHERE No_Rek_Tab=@No_Rek_Tab"
            .Parameters.AddWithValue("@No_Rek_Tab", txtNo_Rek_Tab.Text)
        End With

        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                Msg = MsgBox("Tabungan Ini Sudah Dijadikan Jaminan. Lanjutkan?", vbYesNo)
                If Msg = vbYes Then
                    ' Both lookups read their account numbers from the text boxes, so the boxes
                    ' are set from the row before the calls.
                    txtNo_Rek_Tab.Text = Reader("No_Rek_Tab")
                    txtNo_Rek_Kredit.Text = Reader("No_Rek_Kredit")

                    CEK_TBS()
                    CEK_Kredit()
                End If
            Else
                CEK_TBS()
            End If

        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Public Sub CEK_TBS()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBS_Nasabah_Q WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek_Tab.Text)
        End With

        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtNama_Tab.Text = Reader("Nama_Nasabah")
                ' Formats the balance with grouping and no decimals, so 1234567.5 shows as
                ' 1,234,568 under comma grouping. btnSimpan_Click parses this text back.
                txtSaldo_Tab.Text = Format(CDec(Reader("Saldo")), "###,##0")
            Else
                ' On no match, the name and balance from an earlier lookup stay in their boxes.
                MsgBox("Tidak Ditemukan", MsgBoxStyle.Critical)
            End If

        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Public Sub CEK_Kredit()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM Piutang_B_Nasabah_Q WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek_Kredit.Text)
        End With

        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtNama_Kredit.Text = Reader("Nama_nasabah")
                txtSisa_Kredit.Text = Format(CDec(Reader("Sisa")), "###,##0")
                ' Focus moves to the remaining-credit box, which is the amount btnSimpan_Click
                ' stores.
                txtSisa_Kredit.Select()
            Else
                MsgBox("Tidak Ditemukan", MsgBoxStyle.Critical)
            End If

        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Close()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        Dim trans As SqlTransaction = Nothing
        Try
            ' A balance of 1,000,000 against a remaining credit of 1,500,000 stops here. Empty or
            ' non-numeric text throws before any transaction starts, so the catch runs with trans
            ' still Nothing.
            If Convert.ToDecimal(txtSaldo_Tab.Text) < Convert.ToDecimal(txtSisa_Kredit.Text) Then
                MsgBox("Saldo Tabungan Lebih Kecil Dari Sisa Kredit. Tidak dapat dilanjutkan", MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dim cmd As New SqlCommand
            With cmd
                .Connection = CONN.Open
                ' DELETE and INSERT share this transaction, so the old pairing is removed only if
                ' the new one is written.
                trans = .Connection.BeginTransaction
                .Transaction = trans
                .CommandText = "DELETE FROM TBS_Jaminan WHERE No_Rek_Tab=@No_Rek_Tab"
                .Parameters.AddWithValue("@No_Rek_Tab", txtNo_Rek_Tab.Text)
                .ExecuteNonQuery()

                ' The @No_Rek_Tab parameter added for the DELETE stays on the command and supplies
                ' the first value here.
                .CommandText = "INSERT INTO TBS_Jaminan Values(@No_Rek_Tab,@No_Rek_Kredit,@Sisa)"
                .Parameters.AddWithValue("@No_Rek_Kredit", txtNo_Rek_Kredit.Text)
                .Parameters.AddWithValue("@Sisa", Convert.ToDecimal(txtSisa_Kredit.Text))
                .ExecuteNonQuery()
            End With
            trans.Commit()

            LOG("Insert", "Tabungan Sebagai Jaminan", "Deposito:" & txtNo_Rek_Tab.Text & " Kredit:" & txtNo_Rek_Kredit.Text & "", 0, "")
            MsgBox("Sukses", vbInformation)

        Catch ex As Exception
            ' After Commit the transaction's Connection is Nothing, so an error from LOG or the
            ' message box skips the rollback.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHapus.Click
        Try
            Dim cmd As New SqlCommand
            With cmd
                .Connection = CONN.Open
                .CommandText = "DELETE FROM TBS_Jaminan WHERE No_Rek_Tab=@No_Rek_Tab"
                .Parameters.AddWithValue("@No_Rek_Tab", txtNo_Rek_Tab.Text)
                ' Runs without a transaction. When no row matches, zero rows are affected and the
                ' success message still shows.
                .ExecuteNonQuery()
            End With

            LOG("Delete", "Tabungan Sebagai Jaminan", "Deposito:" & txtNo_Rek_Tab.Text & " Kredit:" & txtNo_Rek_Kredit.Text & "", 0, "")
            MsgBox("Sukses", vbInformation)

        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub btnCari_Tab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari_Tab.Click
        With TBS_Nasabah_List
            .Status_Form = "From TBS_Jaminan"
            ' Any Mode other than "Basic" shows the list as an MDI child of MDI_Parent.
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub txtNo_Rek_Tab_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek_Tab.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs only the savings lookup, so an existing pairing is not loaded this way.
            CEK_TBS()
        End If
    End Sub

    Private Sub btnCari_Kredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari_Kredit.Click
        With PB_Nasabah_List
            .Status_Form = "TBS_Jaminan"
            If Mode <> "Basic" Then If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub txtNo_Rek_Kredit_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek_Kredit.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter looks up the credit account by itself.
            CEK_Kredit()
        End If
    End Sub

End Class

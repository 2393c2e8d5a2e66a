' A Windows form that records a deposit account as collateral for a credit account in the
' TBJ_Jaminan table. Typing an account number and pressing Enter, or loading an existing pledge,
' fills the name and balance fields from TBJ_Nasabah_Q and Piutang_B_Nasabah_Q. Saving compares
' the shown deposit balance with the shown remaining credit, then replaces any pledge row for the
' deposit account inside one transaction. Deleting removes that row directly. All lookups read
' through the shared Reader field and report errors prefixed with the failing method's name.
Imports System.Data.Sqlclient

Public Class TBJ_Jaminan
#Region "Check Exist"

    ''' <summary>
    ''' Looks up an existing pledge for the typed deposit account. If one exists and the user
    ''' answers Yes, the stored credit account is copied into its textbox so that CEK_Kredit queries
    ''' that account. Answering No loads nothing. When no pledge exists, only the deposit lookup
    ''' runs.
    ''' </summary>
    Sub CEK_Jaminan()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBJ_Jaminan WHERE No_Rek_Tab=@No_Rek_Tab"
            .Parameters.AddWithValue("@No_Rek_Tab", txtNo_Rek_Tab.Text)
        End With
        Try
            Reader = CMD.ExecuteReader()
            ' Only the first matching row is used. Saving deletes before inserting, so each save
            ' leaves one row per deposit account.
            If Reader.Read Then
                Msg = MsgBox("Deposito Ini Sudah Dijadikan Jaminan. Lanjutkan?", MsgBoxStyle.YesNo)

                If Msg = Windows.Forms.DialogResult.Yes Then
                    txtNo_Rek_Tab.Text = Reader.Item("No_Rek_Tab")
                    txtNo_Rek_Kredit.Text = Reader.Item("No_Rek_Kredit")
                    CEK_TBS()
                    CEK_Kredit()
                End If
            Else
                CEK_TBS()
            End If
        Catch ex As Exception
            MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Sub CEK_TBS()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBJ_Nasabah_Q WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek_Tab.Text)
        End With
        Try
            Reader = CMD.ExecuteReader()
            If Reader.Read Then
                txtNama_Tab.Text = Reader.Item("Nama_Nasabah")
                ' The group separator comes from the current culture. For example, 1234567 becomes
                ' "1,234,567". Convert.ToDecimal in the save handler parses that text back,
                ' separators included.
                txtSaldo_Tab.Text = Format(CDec(Reader.Item("Sisa")), "###,##0")

            Else
                MsgBox("Tidak Ditemukan", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Sub CEK_Kredit()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM Piutang_B_Nasabah_Q WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek_Kredit.Text)
        End With
        Try
            Reader = CMD.ExecuteReader()
            If Reader.Read Then
                txtNama_Kredit.Text = Reader.Item("Nama_nasabah")
                txtSisa_Kredit.Text = Format(CDec(Reader.Item("Sisa")), "###,##0")
                ' Moves focus to the remaining-credit field. The saved amount is read from this
                ' textbox, so a user edit here changes what is stored.
                txtSisa_Kredit.Select()
            Else
                MsgBox("Tidak Ditemukan", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

#End Region
#Region "Save"

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        Dim TRX As SqlTransaction = Nothing
        Try
            '' CEK SALDO TABUNGAN DENGAN KREDIT
            If Convert.ToDecimal(txtSaldo_Tab.Text) < Convert.ToDecimal(txtSisa_Kredit.Text) Then
                MsgBox("Saldo Deposito Lebih Kecil Dari Sisa Kredit. Tidak dapat dilanjutkan", MsgBoxStyle.Critical)
                Exit Sub
            End If
            'SAVE

            Dim CMD As New SqlCommand
            With CMD
                .Connection = CONN.Open
                ' Runs the delete and the insert as one unit, so a failed insert cannot leave the
                ' pledge removed.
                TRX = .Connection.BeginTransaction()
                .Transaction = TRX
                .CommandText = "DELETE FROM TBJ_Jaminan WHERE No_Rek_Tab=@No_Rek_Tab"
                .Parameters.AddWithValue("@No_Rek_Tab", txtNo_Rek_Tab.Text)
                .ExecuteNonQuery()
                ' Values are matched to the table's columns by position, in this order.
                .CommandText = "INSERT INTO TBJ_Jaminan Values(@No_Rek_Tab,@No_Rek_Kredit,@Sisa)"
                ' The @No_Rek_Tab parameter added for the delete stays on the command and is
                ' reused by this insert.
                .Parameters.AddWithValue("@No_Rek_Kredit", txtNo_Rek_Kredit.Text)
                .Parameters.AddWithValue("@Sisa", Convert.ToDecimal(txtSisa_Kredit.Text))
                .ExecuteNonQuery()
                TRX.Commit()
            End With
            ' Logging runs only after the commit succeeds.
            LOG("Insert", "Deposito Sebagai Jaminan", "Deposito:" & txtNo_Rek_Tab.Text & " Kredit:" & txtNo_Rek_Kredit.Text & "", 0, "")
            MsgBox("Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Rolls back only if a transaction was begun and is still attached to a connection.
            ' After a commit, SqlTransaction.Connection is Nothing.
            If TRX IsNot Nothing AndAlso TRX.Connection IsNot Nothing Then TRX.Rollback()
            MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub btnHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHapus.Click
        Try
            Dim CMD As New SqlCommand
            With CMD
                .Connection = CONN.Open
                ' Runs without a transaction. "Sukses" is shown even when no row matched.
                .CommandText = "DELETE FROM TBJ_Jaminan WHERE No_Rek_Tab=@No_Rek_Tab"
                .Parameters.AddWithValue("@No_Rek_Tab", txtNo_Rek_Tab.Text)
                .ExecuteNonQuery()
            End With
            LOG("Delete", "Deposito Sebagai Jaminan", "Deposito:" & txtNo_Rek_Tab.Text & " Kredit:" & txtNo_Rek_Kredit.Text & "", 0, "")
            MsgBox("Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnCari_Tab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari_Tab.Click
        With TBS_Nasabah_List
            ' The list form receives this exact string. It differs from the one the credit search
            ' button passes.
            .Status_Form = "From TBJ_Jaminan"
            ' In "Basic" mode the list opens as a standalone window; otherwise it becomes an MDI
            ' child.
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnCari_Kredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari_Kredit.Click
        With PB_Nasabah_List
            .Status_Form = "TBJ_Jaminan"

            If Mode <> "Basic" Then
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub txtNo_Rek_Tab_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek_Tab.KeyDown
        ' Enter runs only the deposit lookup, not the pledge check in CEK_Jaminan.
        If e.KeyCode = Windows.Forms.Keys.Enter Then CEK_TBS()
    End Sub

    Private Sub txtNo_Rek_Kredit_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek_Kredit.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then CEK_Kredit()
    End Sub
#End Region

End Class

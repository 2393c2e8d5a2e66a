' Loads the single row of the Settings table into the form's text boxes when the form opens, lets
' the user pick an account for a box through Find_Account, and writes every box back when Save is
' pressed. Each picker button stores a key in Account_ID and sets StatusAkun before showing
' Find_Account. Saving runs Delete_Setting and then INS_Setting, which share the TRX transaction
' field, so the delete and the insert commit or roll back together. After that, two user settings
' are saved, the main window re-reads its settings, and the change is logged. The shared CONN
' connection and Reader are opened and closed by each database step here.
Imports System.Data.SqlClient
Public Class Conected_Account
    ''' <summary>
    ''' Each picker button sets this field just before opening Find_Account, and it is the only
    ''' value that differs between those buttons, since all of them set StatusAkun to the same text.
    ''' </summary>
    Public Account_ID As String
    ''' <summary>
    ''' Fills every box from the Settings table. Columns 1 to 27 are read by position and the last
    ''' six by name. The Kas box is filled from the saved user settings instead of the table. Errors
    ''' are shown in a message and never rethrown, so the form still opens.
    ''' </summary>
    Sub Read_Setting()
        Try
            Dim CMD As New SqlCommand

            With CMD
                ' Because of Select *, the positions 1 to 27 used below follow the table's column
                ' order. Reordering or inserting columns in the table would shift values into the
                ' wrong boxes without raising any error.
                .CommandText = "Select * From Settings"
                .Connection = CONN.Open
                Reader = .ExecuteReader
                ' Each row overwrites all the boxes, so if there are several rows the last one
                ' read wins. If there are no rows, the boxes keep their designer text. The
                ' delete-then-insert save normally leaves exactly one row.
                While Reader.Read = True

                    ' Column 0 is never read. If the table's Kas value and the DefaultKas setting
                    ' differ, the box shows the setting. btnSave writes the same box text to both,
                    ' which keeps them in step.
                    txtKas_ID.Text = My.Settings.DefaultKas
                    ' A NULL column is shown as an empty box.
                    txtPiutang_Bulanan_ID.Text = Reader.GetValue(1).ToString()
                    txtPiutang_Musiman_ID.Text = Reader.GetValue(2).ToString()
                    txtPendapatan_YMH_Diterima_ID.Text = Reader.GetValue(3).ToString()
                    txtPendapatan_Bunga_ID.Text = Reader.GetValue(4).ToString()
                    txtPendapatan_Denda_ID.Text = Reader.GetValue(5).ToString()
                    txtPendapatan_Adm_ID.Text = Reader.GetValue(6).ToString()
                    txtTab_Wajib_ID.Text = Reader.GetValue(7).ToString()
                    txtSimpanan_S.Text = Reader.GetValue(8).ToString()
                    txtByBunga_SS.Text = Reader.GetValue(9).ToString()
                    txtDeposito.Text = Reader.GetValue(10).ToString()
                    txtBy_Bunga_Deposito.Text = Reader.GetValue(11).ToString()
                    txtByStok_ID.Text = Reader.GetValue(12).ToString()
                    txtLabaDitahan_ID.Text = Reader.GetValue(13).ToString()
                    txtSP.Text = Reader.GetValue(14).ToString()
                    txtSW.Text = Reader.GetValue(15).ToString()
                    txtSS.Text = Reader.GetValue(16).ToString()
                    txtCALDATRO.Text = Reader.GetValue(17).ToString()
                    txtBunga_CALDATRO.Text = Reader.GetValue(18).ToString()
                    txtPRK.Text = Reader.GetValue(19).ToString()
                    txtBunga_PRK.Text = Reader.GetValue(20).ToString()
                    txtDenda_PRK.Text = Reader.GetValue(21).ToString()
                    txtBunga_Giro.Text = Reader.GetValue(22).ToString()
                    txtMaterai_ID.Text = Reader.GetValue(23).ToString()
                    txtNotaris_ID.Text = Reader.GetValue(24).ToString()
                    txtAsuransi_ID.Text = Reader.GetValue(25).ToString()
                    txtBS.Text = Reader.GetValue(26).ToString()
                    txtBS_Debet.Text = Reader.GetValue(27).ToString()
                    ' From here the columns are read by name, so their position in the table does
                    ' not matter. A missing column still throws an error and lands in the Catch.
                    txtPajak_Bunga.Text = Reader("Pajak_Bunga").ToString()
                    txtTBS_Splited.Text = Reader("TBS_Splited").ToString()
                    txtTBJ_Splited.Text = Reader("TBJ_Splited").ToString()
                    txtPPOB.Text = Reader("PPOB").ToString()
                    txtPPPOB.Text = Reader("PPPOB").ToString()
                    txtBPDBali.Text = Reader("BPDBali").ToString()
                End While
                ' The connection is closed only after every row has been read. The reader must
                ' stay open on it for the whole loop.
                CONN.Close()
            End With
        Catch ex As Exception
            CONN.Close()
            ' Boxes filled before the failing column keep their new values. For example, if the
            ' BPDBali column is missing, every box down to txtPPPOB is already filled and only
            ' txtBPDBali keeps its old text.
            MsgBox("ERROR ON READ " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' The delete and the insert in INS_Setting share this transaction.
    ''' </summary>
    Dim TRX As SqlTransaction

    ''' <summary>
    ''' Clears the whole table so the insert that follows leaves exactly one row. There is no Try
    ''' here, so a failure stops btnSave before the insert runs. The delete is left open in TRX:
    ''' INS_Setting commits it with the new row, or rolls it back when the insert fails, so the
    ''' old row stays.
    ''' </summary>
    Sub Delete_Setting()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "Delete From Settings"
            .Connection = CONN.Open
            ' The transaction outlives this method through TRX. INS_Setting reads TRX.Connection
            ' outside its Try, so it must run only after this method has set TRX.
            TRX = .Connection.BeginTransaction()
            .Transaction = TRX
            .ExecuteNonQuery()
        End With
    End Sub


    ''' <summary>
    ''' Writes one row from the current box values. Empty boxes are stored as empty strings, not
    ''' NULL, so Read_Setting can convert them on the next load. Errors are caught and shown here,
    ''' after the delete is rolled back, so the caller carries on either way.
    ''' </summary>
    Sub INS_Setting()
        Dim CMD As New SqlCommand
        With CMD
            ' Every value is the raw box text, with no trimming or checking that the account
            ' exists. The Kas value comes from the box that Read_Setting filled from the
            ' DefaultKas setting.
            .Parameters.AddWithValue("@Kas", txtKas_ID.Text)
            .Parameters.AddWithValue("@Piutang_Bulanan", txtPiutang_Bulanan_ID.Text)
            .Parameters.AddWithValue("@Piutang_Musiman", txtPiutang_Musiman_ID.Text)
            .Parameters.AddWithValue("@Pendapatan_YMH_Diterima", txtPendapatan_YMH_Diterima_ID.Text)
            .Parameters.AddWithValue("@Pendapatan_Bunga", txtPendapatan_Bunga_ID.Text)
            .Parameters.AddWithValue("@Pendapatan_Denda", txtPendapatan_Denda_ID.Text)
            .Parameters.AddWithValue("@Pendapatan_Adm", txtPendapatan_Adm_ID.Text)
            .Parameters.AddWithValue("@Tab_Wajib", txtTab_Wajib_ID.Text)
            .Parameters.AddWithValue("@Simpanan_Sukarela", txtSimpanan_S.Text)
            .Parameters.AddWithValue("@By_Bunga_SS", txtByBunga_SS.Text)
            .Parameters.AddWithValue("@Deposito", txtDeposito.Text)
            .Parameters.AddWithValue("@By_Bunga_deposito", txtBy_Bunga_Deposito.Text)
            ' The parameter names do not have to match the column names. @ByStok is stored in
            ' By_Stok and @LabaDitahan in Laba_Ditahan, because the VALUES list pairs each
            ' parameter with a column by its position.
            .Parameters.AddWithValue("@ByStok", txtByStok_ID.Text)
            .Parameters.AddWithValue("@LabaDitahan", txtLabaDitahan_ID.Text)
            .Parameters.AddWithValue("@SP", txtSP.Text)
            .Parameters.AddWithValue("@SW", txtSW.Text)
            .Parameters.AddWithValue("@SS", txtSS.Text)
            .Parameters.AddWithValue("@CALDATRO", txtCALDATRO.Text)
            .Parameters.AddWithValue("@Bunga_CALDATRO", txtBunga_CALDATRO.Text)
            .Parameters.AddWithValue("@PRK", txtPRK.Text)
            .Parameters.AddWithValue("@Bunga_PRK", txtBunga_PRK.Text)
            .Parameters.AddWithValue("@Denda_PRK", txtDenda_PRK.Text)
            .Parameters.AddWithValue("@Bunga_Giro", txtBunga_Giro.Text)
            .Parameters.AddWithValue("@Materai", txtMaterai_ID.Text)
            .Parameters.AddWithValue("@Notaris", txtNotaris_ID.Text)
            .Parameters.AddWithValue("@Asuransi", txtAsuransi_ID.Text)
            .Parameters.AddWithValue("@BS", txtBS.Text)
            .Parameters.AddWithValue("@BS_Debet", txtBS_Debet.Text)
            .Parameters.AddWithValue("@Pajak_Bunga", txtPajak_Bunga.Text)
            .Parameters.AddWithValue("@TBS_Splited", txtTBS_Splited.Text)
            .Parameters.AddWithValue("@TBJ_Splited", txtTBJ_Splited.Text)
            .Parameters.AddWithValue("@PPOB", txtPPOB.Text)
            .Parameters.AddWithValue("@PPPOB", txtPPPOB.Text)
            .Parameters.AddWithValue("@BPDBali", txtBPDBali.Text)
            ' Both lists hold 34 entries in the same order as the parameters above. Adding a
            ' setting means adding a box, a parameter, a column and a placeholder here, and a read
            ' line in Read_Setting.
            .CommandText = "Insert Into Settings (Kas,Piutang_Bulanan,Piutang_Musiman,Pendapatan_YMH_Diterima,Pendapatan_Bunga,Pendapatan_Denda,Pendapatan_Adm,Tab_Wajib,Simpanan_Sukarela,By_Bunga_SS,Deposito,By_Bunga_Deposito,By_Stok,Laba_Ditahan,SP,SW,SS,CALDATRO,Bunga_CALDATRO,PRK,Bunga_PRK,Denda_PRK,Bunga_Giro,Materai,Notaris,Asuransi,BS,BS_Debet,Pajak_Bunga,TBS_Splited,TBJ_Splited,PPOB,PPPOB,BPDBali)VALUES(@Kas,@Piutang_Bulanan,@Piutang_Musiman,@Pendapatan_YMH_Diterima,@Pendapatan_Bunga,@Pendapatan_Denda,@Pendapatan_Adm,@Tab_Wajib,@Simpanan_Sukarela,@By_Bunga_SS,@Deposito,@By_Bunga_Deposito,@ByStok,@LabaDitahan,@SP,@SW,@SS,@CALDATRO,@Bunga_CALDATRO,@PRK,@Bunga_PRK,@Denda_PRK,@Bunga_Giro,@Materai,@Notaris,@Asuransi,@BS,@BS_Debet,@Pajak_Bunga,@TBS_Splited,@TBJ_Splited,@PPOB,@PPPOB,@BPDBali)"
            ' Runs on the connection and in the transaction that Delete_Setting left open.
            .Connection = TRX.Connection
            .Transaction = TRX
            Try
                .ExecuteNonQuery()
                ' The commit makes the delete and the new row visible together, so other readers
                ' of the table never see it empty.
                TRX.Commit()
                MsgBox("Pengaturan Tersimpan", MsgBoxStyle.Information)
                CONN.Close()
            Catch ex As Exception
                ' A SqlTransaction's Connection becomes Nothing once the transaction is committed
                ' or rolled back. This test therefore skips Rollback when the transaction has
                ' already finished, such as when the failure happened after Commit.
                If TRX IsNot Nothing AndAlso TRX.Connection IsNot Nothing Then TRX.Rollback()
                MessageBox.Show(ex.Message)
                ' The connection is closed on both paths, so the next Read_Setting or
                ' Delete_Setting opens it again from a closed state.
                CONN.Close()
            End Try
        End With
    End Sub
    Private Sub Conected_Account_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This style allows the BackColor taken from settings to be partly transparent without the
        ' control rejecting it.
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' The boxes are filled before the checkbox and the group visibility are set. A failed read
        ' still lets both of those steps run.
        Read_Setting()
        chkAuto_Jurnal.Checked = My.Settings.Auto_Journal
        ' Only the False case changes anything. When the setting is True, the group keeps its
        ' designer visibility.
        If My.Settings.Bank_Sampah = False Then
            GroupBankSampah.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Every picker button follows this same pattern and differs only in the Account_ID key.
    ''' Changing how the picker opens means editing each handler separately.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Account_ID = "Kas"
        StatusAkun = "Conected Account"
        With Find_Account
            ' In "Basic" mode the form is left without an MDI parent and opens as its own
            ' top-level window. In any other mode it opens inside MDI_Parent.
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            ' Show is non-modal, so this handler returns at once and this form stays open and
            ' usable while Find_Account is shown.
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Account_ID = "Persediaan"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Account_ID = "Piutang"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Account_ID = "Hutang"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Account_ID = "Penjualan"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Account_ID = "HPP"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Account_ID = "ByDisc"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Account_ID = "PndDisc"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Account_ID = "ByRetur"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Account_ID = "PndHPP"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Account_ID = "ByHPP"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Account_ID = "PndStok"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Account_ID = "ByStok"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' This key contains a space, unlike the Laba_Ditahan column and the txtLabaDitahan_ID box.
        ' The keys are therefore not column names, and they must be kept exactly as written.
        Account_ID = "Laba Ditahan"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The button numbers do not follow the order of the accounts. Button17 sets SP, Button16 sets
    ''' SW and Button15 sets SS, so the Handles clause is what links each button to its key.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Account_ID = "SP"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Account_ID = "SW"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Account_ID = "SS"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Button19 sets CALDATRO and Button18 sets Bunga_CALDATRO, the reverse of their numbers.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Account_ID = "CALDATRO"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Account_ID = "Bunga_CALDATRO"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Account_ID = "PRK"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Account_ID = "Bunga_PRK"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Account_ID = "Denda_PRK"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Account_ID = "Bunga_Giro"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        ' The Materai, Notaris and Asuransi handlers match the pattern above. Only their keys
        ' differ.
        Account_ID = "Materai"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Account_ID = "Notaris"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Account_ID = "Asuransi"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With

    End Sub

    ''' <summary>
    ''' The order matters here. Delete_Setting opens TRX and INS_Setting finishes it. If the delete
    ''' throws, nothing below it runs, including the settings save and the log entry.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Delete_Setting()
        INS_Setting()
        ' INS_Setting catches its own errors, so these settings are saved, and the main window
        ' reloads, even when the table write was rolled back.
        My.Settings.Auto_Journal = chkAuto_Jurnal.CheckState
        ' Read_Setting shows Kas from this setting. Saving the box text here is what lets the next
        ' load show the value just entered.
        My.Settings.DefaultKas = txtKas_ID.Text
        My.Settings.Save()
        ' The main window re-reads the table (and Kas from the settings just saved) so journaling
        ' uses the new accounts without a restart.
        MDI_Parent.Read_Setting()
        ' The log entry is written on every save that gets past Delete_Setting, whether or not the
        ' insert committed.
        LOG("Edit/Insert", "Connected Account", "", 0, "Modifikasi Koneksi Akun Akuntansi Standard")
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Button28 sets BS_Debet and Button29 sets BS, so their numbers again do not follow the order
    ''' of the boxes.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        Account_ID = "BS_Debet"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        Account_ID = "BS"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Button27 sets the Pajak_Bunga key, one of the six values that Read_Setting reads by column
    ''' name.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        Account_ID = "Pajak_Bunga"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        Account_ID = "TBS_Splited"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        Account_ID = "TBJ_Splited"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Button33 sets PPOB and Button32 sets PPPOB, which is the reverse of their numbers.
    ''' </summary>
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        Account_ID = "PPOB"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        Account_ID = "PPPOB"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub


    ''' <summary>
    ''' The last picker follows the same pattern. Its box, txtBPDBali, is the final value both read
    ''' by name and inserted.
    ''' </summary>
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        Account_ID = "BPDBali"
        StatusAkun = "Conected Account"
        With Find_Account
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            Else
            End If
            .Show()
            .Focus()
        End With
    End Sub
End Class

' Manages one loan account record in the PB_Nasabah form. CEK_Rekening looks up the typed account
' number in the Piutang_B_Nasabah_Q view, then either fills the controls and sets Status to
' "Edit", or prepares a new entry with Status "New". Enable_Content and Disable_Content lock or
' unlock the inputs. UPDATE_Piutang and DELETE_Nasabah write the controls back to
' PIUTANG_B_Nasabah, keyed by the account number. INSERT_Ilustrasi builds a repayment schedule
' into PB_Ilustrasi, and DELETE_Ilustrasi empties that whole table. The SELECT_ routines bind the
' lookup combos, which CEK_Rekening later positions by SelectedValue.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Partial Public Class PB_Nasabah
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every editable control into the row whose No_Rek equals txtNo_Rek, so No_Rek is
    ''' reassigned to the same value. Amount boxes go through Convert.ToDecimal under the current
    ''' culture, which accepts group separators such as "1,000,000". An empty or non-numeric amount
    ''' throws before the command runs, and nothing is written.
    ''' </summary>
    Sub UPDATE_Piutang()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            .Parameters.AddWithValue("@Bunga", Convert.ToDecimal(txtBunga.Text))
            .Parameters.AddWithValue("@Jenis", cboJenis.SelectedValue)
            .Parameters.AddWithValue("@Pinjaman", Convert.ToDecimal(txtPinjaman.Text))
            ' Stores the rupiah amount from the IDR box, not the percentage shown in txtAdm; the
            ' same applies to Tab_Wajib below.
            .Parameters.AddWithValue("@Adm", Convert.ToDecimal(txtAdmIDR.Text))
            .Parameters.AddWithValue("@Materai", Convert.ToDecimal(txtMaterai.Text))
            .Parameters.AddWithValue("@Tab_Wajib", Convert.ToDecimal(txtTab_WajibIDR.Text))
            .Parameters.AddWithValue("@Realisasi", txtRealisasi.Text)
            .Parameters.AddWithValue("@JW", txtJW.Text)
            .Parameters.AddWithValue("@Jaminan", txtJaminan.Text)
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            ' Passes the CheckState enum, so an indeterminate checkbox would send 2 rather than 0
            ' or 1.
            .Parameters.AddWithValue("@Data_Lama", Chk_Lama.CheckState)
            .Parameters.AddWithValue("@TBS_Rek", txtTBS_Rek.Text)
            .Parameters.AddWithValue("@No_PK", txtPK.Text)
            .Parameters.AddWithValue("@Sektor", cboSektor.Text)
            .Parameters.AddWithValue("@Alokasi", cboAlokasi.Text)
            .Parameters.AddWithValue("@Notaris", Convert.ToDecimal(txtNotaris.Text))
            .Parameters.AddWithValue("@Asuransi", Convert.ToDecimal(txtAsuransi.Text))
            .Parameters.AddWithValue("@Kelompok", cboKelompok.Text)
            .Parameters.AddWithValue("@Kolektor", txtKolektor.Text)
            .Parameters.AddWithValue("@Kas_ID", cboAkun.SelectedValue)
            .CommandText = "UPDATE PIUTANG_B_Nasabah SET No_Rek=@No_Rek,No_ID=@No_ID,Bunga=@Bunga,Jenis=@Jenis,Pinjaman=@Pinjaman,Adm=@Adm,Materai=@Materai,Tab_Wajib=@Tab_Wajib,Realisasi=@Realisasi,JW=@JW,Jaminan=@Jaminan,Jurnal_ID=@Jurnal_ID, TBS_Rek=@TBS_Rek, Data_Lama=@Data_Lama, No_PK=@No_PK, Sektor=@Sektor, Alokasi=@Alokasi, Notaris=@Notaris, Asuransi=@Asuransi, Kelompok=@Kelompok, Kolektor=@Kolektor, Kas_ID=@Kas_ID WHERE No_Rek=@No_Rek"
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Blanks the loan detail boxes but resets the realisation date to today rather than empty. The
    ''' account number, journal ID, checkbox and combos are left as they are.
    ''' </summary>
    Sub CLEAR_Text()
        txtNo_ID.Text = ""
        txtNama.Text = ""
        txtBunga.Text = ""
        txtRealisasi.Text = Today.Date
        txtJW.Text = ""
        txtJT.Text = ""
        txtPinjaman.Text = ""
        txtAngsuran.Text = ""
        txtAdm.Text = ""
        txtAdmIDR.Text = ""
        txtMaterai.Text = ""
        txtTab_Wajib.Text = ""
        txtTab_WajibIDR.Text = ""
        txtJaminan.Text = ""
        txtTBS_Rek.Text = ""
        txtPK.Text = ""
        txtNotaris.Text = ""
        txtAsuransi.Text = ""
    End Sub
    ''' <summary>
    ''' Removes the loan row matching the account number currently in txtNo_Rek.
    ''' </summary>
    Sub DELETE_Nasabah()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            .Connection = CONN.Open
            .CommandText = "DELETE From PIUTANG_B_Nasabah WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Removes every row of PB_Ilustrasi, whatever its account.
    ''' </summary>
    Sub DELETE_Ilustrasi()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            .Connection = CONN.Open
            .CommandText = "DELETE FROM PB_Ilustrasi"
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Writes one schedule row per instalment for txtJW periods, starting one month after the
    ''' realisation date. Amounts are rounded to multiples of the Pembulatan setting: interest is
    ''' rounded up and annuity principal is rounded down.
    ''' </summary>
    Sub INSERT_Ilustrasi()
        Dim sqlCmd As New SqlCommand
        Dim a As Integer = CInt(txtJW.Text)
        Dim n As Integer = CInt(txtJW.Text)
        Dim TglAwal As Date = CDate(txtRealisasi.Text)
        Dim Bunga As Double = CDbl(txtBunga.Text)
        Dim Pinjaman As Double = CDbl(txtPinjaman.Text)
        Dim Pokok As Double = CDbl(txtAngsuran.Text)
        Dim Tot_Bunga As Double
        Dim x As Integer
        ' Annuity: a fixed payment is rounded up to a whole thousand. For example, 1% per period
        ' on 1,000,000 over 12 periods gives 10,000 × 1.126825 / 0.126825 ≈ 88,849, so the
        ' instalment is 89,000.
        If cboJenis.Text = "Anuitas" Then
            Dim BT_B As Double = Bunga / 100
            Dim BT_A1 As Double = Pinjaman
            Dim BB As Double = BT_B * BT_A1
            Dim Per1 As Double = (1 + BT_B) ^ a
            Dim Per2 As Double = ((1 + BT_B) ^ a) - 1
            Dim Angsuran As Double = Math.Ceiling(BB * (Per1 / Per2) / 1000) * 1000
            ' Covers periods 1 to n−1 only. The last period is written separately, so the balance
            ' ends at exactly zero despite the rounding.
            For x = 1 To n - 1
                With sqlCmd
                    .Connection = CONN.Open
                    .CommandText = "Insert Into PB_Ilustrasi (No_Rek,No_Angs,Tgl_Angs,Pokok,Bunga,Denda,Jumlah,Sisa) VALUES(@No_Rek,@No_Angs,@Tgl_Angs,@Pokok,@Bunga,@Denda,@Jumlah,@Sisa)"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                    .Parameters.AddWithValue("@No_Angs", x)
                    .Parameters.AddWithValue("@Tgl_Angs", DateAdd(DateInterval.Month, x, TglAwal))
                    .Parameters.AddWithValue("@Jumlah", Angsuran)

                    ' Interest is charged on the running balance BT_A1, and principal is the
                    ' payment minus that interest. With Pembulatan 100, period 1 gives interest
                    ' 10,000, principal 79,000 and a remaining balance of 921,000.
                    Tot_Bunga = Math.Ceiling(BT_B * BT_A1 / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    Pokok = Math.Floor((Angsuran - Tot_Bunga) / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    .Parameters.AddWithValue("@Bunga", Tot_Bunga)
                    .Parameters.AddWithValue("@Pokok", Pokok)
                    .Parameters.AddWithValue("@Denda", 0)
                    .Parameters.AddWithValue("@Sisa", BT_A1 - Pokok)
                    .ExecuteNonQuery()
                    ' Carries the reduced balance into the next period's interest.
                    BT_A1 = BT_A1 - Pokok
                End With
            Next
            ' After the loop, VB leaves x at n, so this row is numbered n. When n is 1 the loop
            ' never runs, x stays 1, and this single row repays the whole loan.
            With sqlCmd
                .Connection = CONN.Open
                .CommandText = "Insert Into PB_Ilustrasi (No_Rek,No_Angs,Tgl_Angs,Pokok,Bunga,Denda,Jumlah,Sisa) VALUES(@No_Rek,@No_Angs,@Tgl_Angs,@Pokok,@Bunga,@Denda,@Jumlah,@Sisa)"
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .Parameters.AddWithValue("@No_Angs", x)
                .Parameters.AddWithValue("@Tgl_Angs", DateAdd(DateInterval.Month, n, TglAwal))
                Tot_Bunga = Math.Ceiling(BT_B * BT_A1 / My.Settings.Pembulatan) * My.Settings.Pembulatan
                ' The final principal is whatever balance remains, so Jumlah here can differ from
                ' the regular instalment.
                .Parameters.AddWithValue("@Pokok", BT_A1)
                .Parameters.AddWithValue("@Bunga", Tot_Bunga)
                .Parameters.AddWithValue("@Denda", 0)
                .Parameters.AddWithValue("@Jumlah", BT_A1 + Tot_Bunga)
                .Parameters.AddWithValue("@Sisa", 0)
                .ExecuteNonQuery()
            End With
        Else
            ' Non-annuity types: principal per period is the fixed amount from txtAngsuran, and
            ' all n periods go through this loop.
            For x = 1 To n - 0
                With sqlCmd
                    .Connection = CONN.Open
                    .CommandText = "Insert Into PB_Ilustrasi (No_Rek,No_Angs,Tgl_Angs,Pokok,Bunga,Denda,Jumlah,Sisa) VALUES(@No_Rek,@No_Angs,@Tgl_Angs,@Pokok,@Bunga,@Denda,@Jumlah,@Sisa)"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                    .Parameters.AddWithValue("@No_Angs", x)
                    .Parameters.AddWithValue("@Tgl_Angs", DateAdd(DateInterval.Month, x, TglAwal))
                    .Parameters.AddWithValue("@Pokok", Pokok)
                    ' Flat ("Menetap") interest is always a percentage of the original loan. For
                    ' example, 2% of 1,200,000 is 24,000 every period.
                    If cboJenis.Text = "Menetap" Then
                        Tot_Bunga = Math.Ceiling(Bunga / 100 * Pinjaman / My.Settings.Pembulatan) * My.Settings.Pembulatan
                        .Parameters.AddWithValue("@Bunga", Tot_Bunga)
                    Else
                        ' Otherwise interest uses the balance before this period. With 100,000
                        ' principal, period 3 charges 2% of 1,000,000, which is 20,000.
                        Tot_Bunga = Math.Ceiling(Bunga / 100 * (Pinjaman - (Pokok * (x - 1))) / My.Settings.Pembulatan) * My.Settings.Pembulatan
                        .Parameters.AddWithValue("@Bunga", Tot_Bunga)
                    End If
                    .Parameters.AddWithValue("@Denda", 0)
                    .Parameters.AddWithValue("@Jumlah", Pokok + Tot_Bunga)
                    ' The balance is computed from the original loan, not accumulated. It reaches
                    ' zero only if Pokok × n equals Pinjaman.
                    .Parameters.AddWithValue("@Sisa", Pinjaman - (Pokok * x))
                    .ExecuteNonQuery()
                End With
            Next
        End If
    End Sub
    ''' <summary>
    ''' Locks the loan inputs and the search, new and save buttons. The account number box, combos
    ''' and kolektor box are not touched.
    ''' </summary>
    Sub Disable_Content()
        txtNo_ID.Enabled = False
        cboJenis.Enabled = False
        txtBunga.Enabled = False
        txtRealisasi.Enabled = False
        txtJW.Enabled = False
        txtPinjaman.Enabled = False
        txtAdm.Enabled = False
        txtMaterai.Enabled = False
        txtTab_Wajib.Enabled = False
        txtJaminan.Enabled = False
        txtAdmIDR.Enabled = False
        txtTab_WajibIDR.Enabled = False
        btnCari.Enabled = False
        btnNew.Enabled = False
        txtPK.Enabled = False
        txtAsuransi.Enabled = False
        txtNotaris.Enabled = False
        btnSimpan.Enabled = False
    End Sub
    ''' <summary>
    ''' Unlocks the inputs. txtPinjaman stays disabled only for an existing record (Status not
    ''' "New") that is flagged as old data (Chk_Lama) while the Data_Awal setting is "Locked".
    ''' </summary>
    Sub Enable_Content()
        If Status = "New" Then
        Else
            If Chk_Lama.Checked = True And My.Settings.Data_Awal = "Locked" Then
                txtPinjaman.Enabled = False
            ElseIf Chk_Lama.Checked = True And My.Settings.Data_Awal = "On Progress" Then
                txtPinjaman.Enabled = True
            ElseIf Chk_Lama.Checked = False Then
                txtPinjaman.Enabled = True
            End If
        End If
        txtNo_ID.Enabled = True
        cboJenis.Enabled = True
        txtBunga.Enabled = True
        txtRealisasi.Enabled = True
        txtJW.Enabled = True
        ' Repeats the rule above, so the principal box ends up enabled for new records even when
        ' the old-data checkbox is ticked.
        If Status = "New" Or Not (Chk_Lama.Checked = True And My.Settings.Data_Awal = "Locked") Then txtPinjaman.Enabled = True
        txtAdm.Enabled = True
        txtMaterai.Enabled = True
        txtTab_Wajib.Enabled = True
        txtJaminan.Enabled = True
        txtPK.Enabled = True
        txtAdmIDR.Enabled = True
        txtNotaris.Enabled = True
        txtAsuransi.Enabled = True
        txtTab_WajibIDR.Enabled = True
        btnCari.Enabled = True
        btnNew.Enabled = True
        btnSimpan.Enabled = True
    End Sub
    ''' <summary>
    ''' Loads the account typed in txtNo_Rek from the view into the controls. It reads only the
    ''' first matching row through the form-level Reader. Any failure here, for example a zero loan
    ''' making the percentage divisions below throw, shows the method name and message, and the
    ''' remaining fields stay unfilled.
    ''' </summary>
    Sub CEK_Rekening()
        Dim Cmd As New SqlCommand
        With Cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM Piutang_B_Nasabah_Q WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = .ExecuteReader()
                If Reader.Read Then
                    txtNo_ID.Text = CStr(Reader.Item("No_ID"))
                    txtNama.Text = CStr(Reader.Item("Nama_Nasabah"))
                    cboJenis.Text = CStr(Reader.Item("Jenis"))
                    txtBunga.Text = Format(CDec(Reader.Item("Bunga")), "###,##0.#0")
                    txtRealisasi.Text = CStr(Reader.Item("Realisasi"))
                    txtJW.Text = CStr(Reader.Item("JW"))
                    txtJT.Text = CStr(Reader.Item("JT"))
                    txtPinjaman.Text = Format(CDec(Reader.Item("Pinjaman")), "###,##0")
                    txtAngsuran.Text = Format(CDec(Reader.Item("Angsuran")), "###,##0")
                    txtAdmIDR.Text = Format(CDec(Reader.Item("Adm")), "###,##0")
                    ' Derives the admin percentage from the formatted amounts. For example, 25,000
                    ' on a 1,000,000 loan shows 2.50.
                    txtAdm.Text = Format((Convert.ToDecimal(txtAdmIDR.Text) / Convert.ToDecimal(txtPinjaman.Text)) * 100, "###,##0.#0")
                    txtTab_WajibIDR.Text = Format(CDec(Reader.Item("Tab_Wajib")), "###,##0")
                    txtTab_Wajib.Text = Format((Convert.ToDecimal(txtTab_WajibIDR.Text) / Convert.ToDecimal(txtPinjaman.Text)) * 100, "###,##0.#0")
                    txtMaterai.Text = Format(CDec(Reader.Item("Materai")), "###,##0")
                    txtNotaris.Text = Format(CDec(Reader.Item("Notaris")), "###,##0")
                    txtAsuransi.Text = Format(CDec(Reader.Item("Asuransi")), "###,##0")
                    txtJaminan.Text = CStr(Reader.Item("Jaminan"))
                    txtPK.Text = CStr(Reader.Item("No_PK"))
                    txtTBS_Rek.Text = CStr(Reader.Item("TBS_Rek"))
                    txtJurnal_ID.Text = CStr(Reader.Item("Jurnal_ID"))
                    Chk_Lama.Checked = CBool(Reader.Item("Data_Lama"))
                    ' These combos hold only the values loaded by the SELECT_ routines. A stored
                    ' value missing from the list leaves the selection unmatched.
                    cboSektor.SelectedValue = Reader.Item("Sektor")
                    cboAlokasi.SelectedValue = Reader.Item("Alokasi")
                    cboKelompok.SelectedValue = Reader.Item("Kelompok")
                    ' If Kolektor is null, CStr throws, the error is ignored, and CEK_Kolektor is
                    ' not called.
                    Try
                        txtKolektor.Text = CStr(Reader.Item("Kolektor"))
                        CEK_Kolektor()
                    Catch ex As Exception
                    End Try
                    Try
                        txtNotaris.Text = Format(CDec(Reader.Item("Notaris")), "###,##0")
                        txtAsuransi.Text = Format(CDec(Reader.Item("Asuransi")), "###,##0")
                    Catch ex As Exception
                    End Try
                    Try
                        Dim ttt As New DataTable
                        ' Kas_ID is read from the base table with the account number inlined,
                        ' doubling single quotes to keep the SQL literal intact. If several rows
                        ' match, the last one sets the combo.
                        DTCreate("SELECT No_Rek,Kas_ID FROM Piutang_B_Nasabah WHERE No_Rek='" & txtNo_Rek.Text.Replace("'", "''") & "'", ttt)
                        If ttt.Rows.Count > 0 Then
                            For Each item As DataRow In ttt.Rows
                                cboAkun.SelectedValue = item.Item("Kas_ID")
                            Next
                        End If
                    Catch ex As Exception
                    End Try
                    ' Existing record: inputs stay locked if it is posted or editing is off, and
                    ' unlock only when it is unposted and Editing is true.
                    Status = "Edit"
                    btnSimpan.Text = "Update"
                    If Posted = False Then
                        If Editing = False Then
                            Disable_Content()
                        Else
                            Enable_Content()
                        End If
                    Else
                        Disable_Content()
                    End If
                Else
                    ' New account: clears Posted, then calls INS_NUM and GET_NUM_JURNAL so the
                    ' journal box shows "Auto".
                    Status = "New"
                    If Status = "New" Then
                        Enable_Content()
                        Posted = False
                        INS_NUM()
                        GET_NUM_JURNAL()
                    Else
                        If Editing = True Then
                            Enable_Content()
                        Else
                            Disable_Content()
                            MsgBox("Anda Tidak Dapat Melakukan Perubahan Terhadap Data Ini. ", MsgBoxStyle.Exclamation)
                        End If
                    End If
                    txtNo_ID.Select()
                    btnSimpan.Text = "Simpan"
                    Enable_Content()
                End If
            Catch ex As Exception
                MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
        ' The account number is locked after every lookup, found or not, and even after an error.
        ' Batal is enabled to leave this state.
        txtNo_Rek.Enabled = False
        btnBatal.Enabled = True
    End Sub
    ''' <summary>
    ''' Binds cboAlokasi to Piutang_B_Alokasi. The display and value are the same column, so
    ''' SelectedValue matches on the stored text. This must run before CEK_Rekening positions the
    ''' combo. Errors are shown rather than thrown.
    ''' </summary>
    Sub SELECT_Alokasi()
        Dim cmd As SqlCommand
        Dim adapter As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Try
            cmd = New SqlCommand
            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "Select * From Piutang_B_Alokasi"
            adapter = New SqlDataAdapter(cmd)
            ds.Clear()
            adapter.Fill(ds, "MDT_Alokasi")
            ' The data is already copied into the DataSet, so the connection can be closed before
            ' binding.
            CONN.Close()
            dt = ds.Tables("MDT_Alokasi")
            With Me.cboAlokasi
                .DataSource = ds.Tables("MDT_Alokasi")
                .DisplayMember = "Alokasi"
                .ValueMember = "Alokasi"
            End With
        Catch ex As Exception
            MsgBox("ERROR READ Alokasi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Same as SELECT_Alokasi for cboSektor, using Piutang_B_Sektor.
    ''' </summary>
    Sub SELECT_Sektor()
        Dim cmd As SqlCommand
        Dim adapter As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Try
            cmd = New SqlCommand
            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "Select * From Piutang_B_Sektor"
            adapter = New SqlDataAdapter(cmd)
            ds.Clear()
            adapter.Fill(ds, "MDT_Sektor")
            CONN.Close()
            dt = ds.Tables("MDT_Sektor")
            With Me.cboSektor
                .DataSource = ds.Tables("MDT_Sektor")
                .DisplayMember = "Sektor"
                .ValueMember = "Sektor"
            End With
        Catch ex As Exception
            MsgBox("ERROR READ Sektor " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Same as SELECT_Alokasi for cboKelompok, using Piutang_B_Kelompok.
    ''' </summary>
    Sub SELECT_Kelompok()
        Dim cmd As SqlCommand
        Dim adapter As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Try
            cmd = New SqlCommand
            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "Select * From Piutang_B_Kelompok"
            adapter = New SqlDataAdapter(cmd)
            ds.Clear()
            adapter.Fill(ds, "MDT_Kelompok")
            CONN.Close()
            dt = ds.Tables("MDT_Kelompok")
            With Me.cboKelompok
                .DataSource = ds.Tables("MDT_Kelompok")
                .DisplayMember = "Kelompok"
                .ValueMember = "Kelompok"
            End With
        Catch ex As Exception
            MsgBox("ERROR READ Kelompok " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the literal "Auto" in the journal box. UPDATE_Piutang saves whatever text this box
    ''' holds as Jurnal_ID.
    ''' </summary>
    Sub GET_NUM_JURNAL()
        txtJurnal_ID.Text = "Auto"
    End Sub
End Class

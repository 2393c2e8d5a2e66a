' Supports the installment-payment form by preparing it for a new entry, reserving a transaction
' number, loading a borrower's loan record and payment history, and computing installment numbers
' and lateness. For a new record, FIRST_LOAD runs GET_NUM and then INS_NUM, so the number shown is
' stored at once as a header row and the next MAX query sees it. CEK_Nasabah calls
' GET_Last_Angsuran before reading the account. SELECT_Piutang_B_Head must fill the dataset before
' DG_Piutang_B_Head binds it and FORMAT_DG styles its columns. The database methods open the
' shared CONN through CONN.Open and close it again on their normal path.
Imports System.Data.SqlClient

Partial Public Class PB_Angsuran_Backup
    Inherits System.Windows.Forms.Form

    Sub FIRST_LOAD()
        If Status = "New" Then
            ' GET_NUM must run before INS_NUM, because INS_NUM stores whatever txtNo_Trx holds.
            GET_NUM()
            INS_NUM()
            GET_NUM_JURNAL()
        End If

        lblPokok.Text = "Pokok"
        lblBunga.Text = "Bunga"
        lblDenda.Text = "Denda"

        With cboCaraBayar
            .Items.Add("Cash")
            .Items.Add("Auto Debet")
            .Text = "Cash"
        End With

        txtNo_Angsuran.Enabled = True
        txtNo_Rek.Select()

        ' When EditBunga is False, interest, penalty and payment date stay read-only, so only code
        ' sets their values.
        If EditBunga = False Then
            txtBunga.Enabled = False
            txtDenda.Enabled = False
            dtTanggal.Enabled = False
        End If

        With cboAkun
            .DataSource = dtAkunKas
            .DisplayMember = "NamaAkun"
            .ValueMember = "KodeAkun"
            ' Preselects the cash account held in MDI_Parent.Kas among the accounts in dtAkunKas.
            .SelectedValue = MDI_Parent.Kas
        End With

    End Sub

    Sub GET_NUM()
        Dim Angka As Integer
        Dim Va As String
        Dim MaxID_SQL As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM PIUTANG_B_Header WHERE No_Trx LIKE @Prefix", CONN.Open)
        ' The prefix is branch code, computer ID and today's date as yyMMdd, so the counter
        ' restarts each day for each branch and computer.
        MaxID_SQL.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim Vb As Object = MaxID_SQL.ExecuteScalar

        ' MAX over no matching rows returns NULL, which ExecuteScalar gives back as DBNull, so the
        ' day's first number is 1.
        If Vb Is DBNull.Value Then
            Angka = 1
            Va = CStr(1)
        Else
            ' Drops the first eight characters of the highest number and converts the rest to an
            ' integer through late binding; a remainder "0007" gives 7, then 8.
            Angka = Vb.Remove(0, 8)
            Angka = Angka + 1
            Va = Angka.ToString
        End If

        Dim Digit As Integer = Va.Length
        Dim Nol As String

        ' Left-pads the counter to four digits, so 8 becomes "0008" and 123 becomes "0123". Five
        ' or more digits leave Nol unset, which concatenates as an empty string, so the counter is
        ' appended unpadded.
        If Digit = 1 Then
            Nol = "000"
        ElseIf Digit = 2 Then
            Nol = "00"
        ElseIf Digit = 3 Then
            Nol = "0"
        ElseIf Digit = 4 Then
            Nol = ""
        End If

        ' Rebuilds the full number from the same prefix used in the query, using Angka rather than
        ' Va as the counter text.
        Va = (My.Settings.KodeCabang & "" & My.Settings.IDKomputer) & Format(Date.Today, "yyMMdd") & Nol & Angka.ToString

        txtNo_Trx.Text = Va

        CONN.Close()
    End Sub

    Sub INS_NUM()
        Dim InsertID As New SqlCommand
        With InsertID
            .Connection = CONN.Open
            ' Inserts a header row holding only No_Trx so the number is taken; a later GET_NUM
            ' then finds it as the MAX and moves past it.
            .CommandText = "Insert Into PIUTANG_B_Header (No_Trx) VALUES(@No_Trx)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", (txtNo_Trx.Text))

            Try
                .ExecuteNonQuery()
                CONN.Close()

            Catch ex As Exception
                ' On failure the error is only shown, and txtNo_Trx keeps the number even though
                ' it was not stored.
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    Sub GET_NO_Angsuran()

        Dim Angka As Integer
        Dim Va As String

        ' An account with no rows, or with only null installment numbers, yields DBNull and starts
        ' at installment 1.
        Dim MaxID_SQL As New SqlCommand("SELECT MAX([No_Angsuran]) AS MaxID FROM PIUTANG_B_Header WHERE No_Rek=@No_Rek", CONN.Open)
        MaxID_SQL.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        Dim Vb As Object = MaxID_SQL.ExecuteScalar

        If Vb Is DBNull.Value Then
            Angka = 1
        Else
            Va = Vb
            ' Remove(0, 0) removes nothing, so the whole stored value is converted to an integer.
            Angka = Va.Remove(0, 0)
            Angka = Angka + 1
        End If

        Max_Angsuran = Angka

        ' Nomor_Angsuran is the last installment covered when Jumlah_Angsuran installments are
        ' paid together. A highest of 3 and Jumlah_Angsuran 2 give Max_Angsuran 4 and
        ' Nomor_Angsuran 5.
        Nomor_Angsuran = Angka + (Jumlah_Angsuran - 1)
        CONN.Close()
    End Sub

    Sub GET_Last_Angsuran()

        Dim Angka As Integer
        Dim Va As String

        Dim MaxID_SQL As New SqlCommand("SELECT MAX([No_Angsuran]) AS MaxID FROM PIUTANG_B_Header WHERE No_Rek=@No_Rek", CONN.Open)
        MaxID_SQL.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        Dim Vb As Object = MaxID_SQL.ExecuteScalar

        If Vb Is DBNull.Value Then
            Angka = 1
        Else
            Va = Vb
            Angka = Va.Remove(0, 0)
            Angka = Angka + 1
        End If

        ' LastAngsuran is the highest installment already recorded, or 0 for an account without
        ' any.
        LastAngsuran = Angka - 1
        CONN.Close()
    End Sub

    Sub CEK_Nasabah()
        ' Runs first, with its own open and close of CONN, so LastAngsuran is set before the
        ' account details are shown.
        GET_Last_Angsuran()
        Dim CekNasabah As New SqlCommand
        With CekNasabah
            .Connection = CONN.Open
            .CommandText = "Select * From PIUTANG_B_Nasabah_Q WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        End With

        Try
            Reader = CekNasabah.ExecuteReader
            If Reader.Read Then

                Dim Sisa As Double = Reader.Item("Sisa")

                ' A loan with a remaining balance of zero or below can still be continued after
                ' confirmation; answering No leaves the form fields unchanged.
                If Sisa <= 0 Then
                    Msg = MsgBox("Kredit ini sudah lunas. Lanjutkan?", vbYesNo + vbQuestion)
                    If Msg = vbNo Then
                        Reader.Close()
                        CONN.Close()
                        Exit Sub
                    End If
                End If
                txtNo_Rek2.Text = txtNo_Rek.Text

                ' Columns read without & "" must not be null, because assigning DBNull to a text
                ' property throws and lands in the outer Catch. Appending "" turns a null column
                ' into an empty string.
                txtNama.Text = Reader.Item("Nama_Nasabah")
                txtAlamat.Text = Reader.Item("Alamat") & ""
                txtSuku_Bunga.Text = Reader.Item("Bunga")
                Suku_Bunga = txtSuku_Bunga.Text

                txtJenis.Text = Reader.Item("Jenis")

                txtRealisasi.Text = Reader.Item("Realisasi")
                Realisasi = Reader.Item("Realisasi")

                txtJW.Text = Reader.Item("JW")
                txtJT.Text = Reader.Item("JT")
                txtPinjaman.Text = Format(CDec(Reader.Item("Pinjaman")), "###,##0")
                Pinjaman = txtPinjaman.Text
                txtAngsuran.Text = Format(CDec(Reader.Item("Angsuran")), "###,##0")
                Anuitas = txtAngsuran.Text
                txtSisa.Text = Format(CDec(Reader.Item("Sisa")), "###,##0")
                txtTBS_Rek.Text = Reader.Item("TBS_Rek") & ""
                txtPhone.Text = Reader.Item("Telephone") & ""

                Dim Telat As Date

                Try
                    ' A missing or null TelegramID column is caught here and becomes an empty
                    ' string instead of aborting the lookup.
                    TelegramID = Reader.Item("TelegramID")
                Catch ex As Exception
                    TelegramID = ""
                End Try

                ' For daily loans the installment number field is disabled and the term is
                ' labelled in days. Other types let the user type the number and label the term in
                ' months.
                If txtJenis.Text = "Harian" Or txtJenis.Text = "Harian Menetap" Then
                    txtNo_Angsuran.Enabled = False
                    lblJW.Text = "Hari"
                Else
                    txtNo_Angsuran.Enabled = True
                    txtNo_Angsuran.Select()
                    lblJW.Text = "Bulan"
                End If

                Telat = CDate(txtJT.Text)
                ' Only a due date strictly after today passes silently; a loan due today or
                ' earlier gets the warning that penalty calculation changes.
                If Telat > Date.Today.Date Then

                Else
                    MsgBox("Kredit Sudah Jatuh Tempo. Perhitungan Denda berubah", vbExclamation)
                End If

            Else
                MsgBox("Nasabah Tidak Ditemukan. Masukkan kembali No. Nasabah atau tekan F5 untuk mencari.", vbExclamation)
                ' The not-found case and the error case both fall back to the cancel button's
                ' Click handler.
                btnBatal.PerformClick()
            End If
        Catch ex As Exception
            MsgBox("Program Error" & vbCrLf & ex.Message, vbExclamation)
            btnBatal.PerformClick()
        End Try


        CONN.Close()

    End Sub

    Sub SELECT_Piutang_B_Head()
        cmdPiutang_B_Head = New SqlCommand
        With cmdPiutang_B_Head
            .Connection = CONN.Open
            .CommandType = CommandType.Text
            .CommandText = "Select * From PIUTANG_B_Header WHERE No_Rek=@No_Rek Order By No_Trx"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        End With

        Try
            daPiutang_B_Head = New SqlDataAdapter(cmdPiutang_B_Head)

            ' Clearing first keeps repeated lookups from appending one account's rows to
            ' another's.
            dsPiutang_B_Head.Clear()
            daPiutang_B_Head.Fill(dsPiutang_B_Head, "MDT_Piutang_B_Head")
            dtPiutang_B_Head = dsPiutang_B_Head.Tables("MDT_Piutang_B_Head")
            CONN.Close()

        Catch e As Exception
            MsgBox("Program Error" & vbCrLf & Err.Description)
            CONN.Close()
        End Try
    End Sub

    Sub DG_Piutang_B_Head()
        With DG
            ' Binding through DefaultViewManager with DataMember shows the table filled by
            ' SELECT_Piutang_B_Head, which must run first.
            .DataSource = dsPiutang_B_Head.DefaultViewManager
            .DataMember = "MDT_Piutang_B_Head"
        End With
    End Sub

    Sub FORMAT_DG()
        With DG

            ' Editing decides whether cells enter edit mode on focus or only from code; columns
            ' set ReadOnly below stay locked either way.
            If Editing = True Then
                .EditMode = DataGridViewEditMode.EditOnEnter
            Else
                .EditMode = DataGridViewEditMode.EditProgrammatically
            End If

            ' Columns are addressed by position, so this layout follows the column order that
            ' SELECT * returns from PIUTANG_B_Header. The named columns below must exist, or
            ' indexing them throws.
            .Columns(0).Visible = False
            .Columns(1).Visible = False

            With .Columns(2)
                .ReadOnly = True
                .HeaderText = "No.Ags"
                .Width = 50
            End With

            With .Columns(3)
                .Width = 70
                .ReadOnly = True
            End With

            With .Columns(4)
                .Width = 80
                .ReadOnly = True
            End With

            ' Columns 5 to 8 are amounts, shown right-aligned with thousands separators and no
            ' decimals.
            With .Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"

            End With

            With .Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            .Columns("Jurnal_ID").ReadOnly = True
            .Columns("Keterangan").ReadOnly = True
            .Columns("User_ID").ReadOnly = True
            .Columns("TBS_ID").ReadOnly = True
            .Columns("Kas_ID").ReadOnly = True

        End With
    End Sub

    Sub HITUNG_Tanggal()
        Toleransi = My.Settings.Toleransi
        No_Angsuran = txtNo_Angsuran.Text
        ' The due date is the realisation date plus No_Angsuran months; txtNo_Angsuran must hold a
        ' whole number or the conversion throws.
        Tanggal_Angsuran = DateAdd(DateInterval.Month, No_Angsuran, txtRealisasi.Value.Date)
        Tanggal_Toleransi = DateAdd(DateInterval.Day, Toleransi, Tanggal_Angsuran)
        ' Days late are counted from the end of the grace period. With realisation on the 10th,
        ' installment 3 is due on the 10th three months later; with Toleransi 5, grace ends on the
        ' 15th, so paying on the 20th gives 5 and paying on the 12th gives -3, clamped to 0.
        Keterlambatan = DateDiff(DateInterval.Day, Tanggal_Toleransi, dtTanggal.Value.Date)

        If Keterlambatan < 0 Then
            Keterlambatan = 0
        End If

        txtTgl_Angsuran.Text = Tanggal_Angsuran
        txtTgl_Angsuran2.Text = Tanggal_Toleransi
        txtKeterlambatan.Text = Keterlambatan

    End Sub

End Class

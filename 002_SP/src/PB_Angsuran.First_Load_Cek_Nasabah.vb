' Sets up the instalment payment form and loads a borrower's loan data from SQL Server. For a new
' entry, FIRST_LOAD claims a transaction number: GET_NUM computes the next number in today's
' sequence into txtNo_Trx, and INS_NUM inserts a header row holding it. CEK_Nasabah first calls
' GET_Last_Angsuran to record the highest instalment number. It then reads the borrower row for
' txtNo_Rek into the text boxes and into form-level fields such as Pinjaman, Anuitas and
' Realisasi. SELECT_Piutang_B_Head fills a dataset with the account's header rows,
' DG_Piutang_B_Head binds the grid to it, and FORMAT_DG styles the bound columns. HITUNG_Tanggal
' derives the due date, grace date and days late; the database methods pass CONN.Open as their
' connection and call CONN.Close when done.
Imports System.Data.SqlClient

Partial Public Class PB_Angsuran
    Inherits System.Windows.Forms.Form

    Sub FIRST_LOAD()

        ' GET_NUM must run before INS_NUM, because INS_NUM inserts whatever GET_NUM left in
        ' txtNo_Trx.
        If Status = "New" Then
            Call GET_NUM()
            Call INS_NUM()
            Call GET_NUM_JURNAL()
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

        ' When EditBunga is False, interest, penalty and payment date are locked against user
        ' entry.
        If EditBunga = False Then
            txtBunga.Enabled = False
            txtDenda.Enabled = False
            dtTanggal.Enabled = False
        End If

        ' SelectedValue is matched against KodeAkun values in dtAkunKas; the visible text comes
        ' from NamaAkun.
        With cboAkun
            .DataSource = dtAkunKas
            .DisplayMember = "NamaAkun"
            .ValueMember = "KodeAkun"
            .SelectedValue = MDI_Parent.Kas
        End With

    End Sub

    Sub GET_NUM()

        Dim Number As Integer
        Dim Prefix As String
        Dim trxID As String

        ' The pattern is KodeCabang & IDKomputer & today's date as yyMMdd, so MAX finds the
        ' highest number issued today under that prefix; with no match the result is DBNull.
        Dim cmd = New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM PIUTANG_B_Header WHERE No_Trx LIKE @Pattern", CONN.Open)
        cmd.Parameters.AddWithValue("@Pattern", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim result As Object = cmd.ExecuteScalar

        If result Is DBNull.Value Then
            Number = 1
            trxID = 1
        Else
            ' Removing 8 characters assumes KodeCabang and IDKomputer are 2 characters together
            ' before the 6-digit date; e.g. with prefix "01240517" and max "012405170007" the tail
            ' "0007" parses to 7 and the next number is 8.
            Number = CInt(result.Remove(0, 8))
            Number = Number + 1

            trxID = Number.ToString()
        End If

        ' Pads the sequence to four digits: 8 becomes "0008", 123 becomes "0123". A five-digit
        ' number matches no branch, so Prefix stays Nothing and the number is appended unpadded.
        If trxID.Length = 1 Then
            Prefix = "000"
        ElseIf trxID.Length = 2 Then
            Prefix = "00"
        ElseIf trxID.Length = 3 Then
            Prefix = "0"
        ElseIf trxID.Length = 4 Then
            Prefix = ""
        End If

        trxID = (My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd")) & (Prefix & Number.ToString())
        txtNo_Trx.Text = trxID

        CONN.Close()

    End Sub

    ''' <summary>
    ''' Inserts a header row with only No_Trx filled. An SqlException is shown in a message box and
    ''' the connection still closed, but FIRST_LOAD is not told that the insert failed.
    ''' </summary>
    Sub INS_NUM()

        Dim cmdNum = New SqlCommand

        With cmdNum
            .Connection = CONN.Open
            .CommandText = "Insert Into PIUTANG_B_Header (No_Trx) VALUES(@No_Trx)"

            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)

            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As SqlException
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Sets Max_Angsuran to the next instalment for the account and Nomor_Angsuran to the last one
    ''' covered when Jumlah_Angsuran instalments are paid together. For example, a max of 4 and
    ''' Jumlah_Angsuran 3 give 5 and 7. Remove(0, 0) strips nothing, so the whole value is parsed.
    ''' </summary>
    Sub GET_NO_Angsuran()

        Dim Number As Integer
        Dim NoAngsuran As Object
        Dim strNoAngsuran As String

        Dim cmd = New SqlCommand("SELECT MAX([No_Angsuran]) AS MaxID FROM PIUTANG_B_Header WHERE No_Rek=@No_Rek", CONN.Open)
        cmd.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        NoAngsuran = cmd.ExecuteScalar

        If NoAngsuran Is DBNull.Value Then
            Number = 1
        Else
            strNoAngsuran = CStr(NoAngsuran)
            Number = CInt(strNoAngsuran.Remove(0, 0))
            Number = Number + 1
        End If

        Max_Angsuran = Number
        Nomor_Angsuran = Number + (Jumlah_Angsuran - 1)
        CONN.Close()

    End Sub

    ''' <summary>
    ''' Runs the same query as GET_NO_Angsuran but keeps the current maximum. LastAngsuran is 0 when
    ''' the account has no instalments yet, because 1 - 1 = 0.
    ''' </summary>
    Sub GET_Last_Angsuran()

        Dim Number As Integer
        Dim NoAngsuran As Object
        Dim strNoAngsuran As String

        Dim cmd = New SqlCommand("SELECT MAX([No_Angsuran]) AS MaxID FROM PIUTANG_B_Header WHERE No_Rek=@No_Rek", CONN.Open)
        cmd.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        NoAngsuran = cmd.ExecuteScalar

        If NoAngsuran Is DBNull.Value Then
            Number = 1
        Else
            strNoAngsuran = CStr(NoAngsuran)
            Number = CInt(strNoAngsuran.Remove(0, 0))
            Number = Number + 1
        End If

        LastAngsuran = Number - 1

        CONN.Close()

    End Sub

    Sub CEK_Nasabah()

        ' Runs before the lookup, so LastAngsuran is updated even when the borrower is not found
        ' or the user cancels.
        GET_Last_Angsuran()
        Dim cmd = New SqlCommand

        With cmd
            .Connection = CONN.Open
            .CommandText = "Select * From PIUTANG_B_Nasabah_Q WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        End With

        Try
            Reader = cmd.ExecuteReader

            If Reader.Read Then

                Dim Verifikasi As Double = Reader.Item("Sisa")
                ' A Sisa of zero or below means the loan is paid off. Answering No closes the
                ' reader and connection and leaves the form fields as they were.
                If Verifikasi <= 0D Then
                    Msg = MsgBox("Kredit ini sudah lunas. Lanjutkan?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                    If Msg = vbNo Then : Reader.Close() : CONN.Close() : Exit Sub : End If
                End If

                txtNo_Rek2.Text = txtNo_Rek.Text
                txtNama.Text = Reader.Item("Nama_Nasabah")
                ' Appending "" turns DBNull into an empty string. Fields without it, such as
                ' Nama_Nasabah, throw on a null value and land in the outer Catch.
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

                Try
                    ' Principal per period is Pinjaman / JW. Menetap types charge interest on the
                    ' original Pinjaman and other types on the remaining Sisa; e.g. Pinjaman
                    ' 12,000,000, JW 12, Bunga 2 gives 1,000,000 principal and 240,000 flat
                    ' interest. Any error, such as a zero or null JW, leaves both boxes unchanged.
                    txtAngsuran1.Text = Format(CDec(Reader.Item("Pinjaman") / Reader.Item("JW")), "###,##0")
                    If txtJenis.Text = "Menetap" Or txtJenis.Text = "Harian Menetap" Then
                        txtBunga1.Text = Format(CDec(Reader.Item("Pinjaman") * (Reader.Item("Bunga") / 100)), "###,##0")
                    Else
                        txtBunga1.Text = Format(CDec(Reader.Item("Sisa") * (Reader.Item("Bunga") / 100)), "###,##0")
                    End If
                Catch ex As Exception

                End Try

                Try
                    ' A missing column or a null TelegramID both fall back to an empty string.
                    TelegramID = Reader.Item("TelegramID")
                Catch ex As Exception
                    TelegramID = ""
                End Try


                ' Harian types count JW in days and take no typed instalment number; the other
                ' types count months and move focus to the instalment number.
                If txtJenis.Text = "Harian" Or txtJenis.Text = "Harian Menetap" Then
                    txtNo_Angsuran.Enabled = False
                    lblJW.Text = "Hari"
                Else
                    txtNo_Angsuran.Enabled = True
                    txtNo_Angsuran.Select()
                    lblJW.Text = "Bulan"
                End If

                ' The text is converted back to a Date using the current culture. A JT equal to
                ' today already counts as due.
                Dim myDate As Date = txtJT.Text
                If myDate > Today.Date Then : Else
                    MsgBox("Kredit Sudah Jatuh Tempo. Perhitungan Denda berubah", MsgBoxStyle.Exclamation)
                End If

            Else
                MsgBox("Nasabah Tidak Ditemukan. Masukkan kembali No. Nasabah atau tekan F5 untuk mencari.", MsgBoxStyle.Exclamation)
                ' Triggers btnBatal's Click handler as if the user had pressed it.
                btnBatal.PerformClick()
            End If

        Catch ex As Exception
            MsgBox("Program Error" & vbCrLf + Err.Description)
            btnBatal.PerformClick()
        End Try

        CONN.Close()

    End Sub

    Sub SELECT_Piutang_B_Head()

        cmdPiutang_B_Head = New SqlCommand

        With cmdPiutang_B_Head
            .Connection = CONN.Open
            .CommandType = CommandType.Text
            .CommandText = "Select * From PIUTANG_B_Header WHERE No_Rek=@No_Rek Order By No_Angsuran DESC"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        End With

        Try
            daPiutang_B_Head = New SqlDataAdapter(cmdPiutang_B_Head)
            ' Clearing the dataset first keeps rows from piling up when another account is loaded.
            ' DESC ordering puts the latest instalment first.
            dsPiutang_B_Head.Clear()
            daPiutang_B_Head.Fill(dsPiutang_B_Head, "MDT_Piutang_B_Head")
            dtPiutang_B_Head = dsPiutang_B_Head.Tables("MDT_Piutang_B_Head")
            CONN.Close()

        Catch ex As Exception
            MsgBox("Program Error" & vbCrLf + Err.Description)
            CONN.Close()
        End Try

    End Sub

    Sub DG_Piutang_B_Head()

        With DG
            ' Binds through DefaultViewManager with the table name as DataMember. This must run
            ' after SELECT_Piutang_B_Head has created that table.
            .DataSource = dsPiutang_B_Head.DefaultViewManager
            .DataMember = "MDT_Piutang_B_Head"
        End With

    End Sub

    ''' <summary>
    ''' Columns 0–8 are addressed by position, so their meaning follows the column order that SELECT
    ''' * returns. The named columns must also exist, or the indexer throws.
    ''' </summary>
    Sub FORMAT_DG()

        With DG
            If Editing = True Then
                .EditMode = DataGridViewEditMode.EditOnEnter
            Else
                .EditMode = DataGridViewEditMode.EditProgrammatically
            End If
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

    ''' <summary>
    ''' Example: Realisasi 15 Jan and instalment 2 give a due date of 15 Mar. Toleransi 3 moves the
    ''' grace date to 18 Mar, so paying on 20 Mar is 2 days late. Paying on or before 18 Mar gives a
    ''' negative difference, which is clamped to 0.
    ''' </summary>
    Sub HITUNG_Tanggal()

        Toleransi = My.Settings.Toleransi
        No_Angsuran = txtNo_Angsuran.Text
        Tanggal_Angsuran = DateAdd(DateInterval.Month, No_Angsuran, txtRealisasi.Value.Date)
        Tanggal_Toleransi = DateAdd(DateInterval.Day, Toleransi, Tanggal_Angsuran)
        Keterlambatan = DateDiff(DateInterval.Day, Tanggal_Toleransi, dtTanggal.Value.Date)
        If Keterlambatan < 0 Then
            Keterlambatan = 0
        End If
        txtTgl_Angsuran.Text = Tanggal_Angsuran
        txtTgl_Angsuran2.Text = Tanggal_Toleransi
        txtKeterlambatan.Text = Keterlambatan

    End Sub

End Class

' Account-form logic for new customer receivable records: it proposes the next eight-digit account
' number, inserts and checks the record, loads customer and type data, and computes maturity,
' instalment, admin fee and mandatory savings. BARU starts a new entry and calls GET_NUM to fill
' txtNo_Rek, which INS_NUM and CEK_Saved then use. Each database method opens the shared CONN and
' closes it on success and in its error path. The HITUNG_ routines read text boxes and write to
' shared fields such as Pinjaman, JT and Angsuran.
Option Explicit On

Imports System.Data.SqlClient
Partial Class PB_Nasabah
    Inherits System.Windows.Forms.Form

    Public Sub GET_NUM()
        Try
            ' Takes the highest existing No_Rek; the new number is that value plus one.
            Dim cmdNomor As New SqlCommand("SELECT MAX([No_Rek]) AS MaxID FROM PIUTANG_B_Nasabah ", CONN.Open)
            Dim Nomor As Object = cmdNomor.ExecuteScalar
            Dim LastNo, NewNo As String
            Dim bit As Integer
            Dim i As String

            ' An empty table (NULL max) or a max of zero both start numbering at "00000001".
            If Nomor Is System.DBNull.Value Then
                bit = 1
                NewNo = "0000000" & bit.ToString
            Else
                If Nomor = 0 Then
                    bit = 1
                    NewNo = "0000000" & bit.ToString
                Else

                    LastNo = CStr(Nomor)

                    ' Remove(0, 0) removes nothing, so bit is the whole previous number; e.g.
                    ' "00000041" gives 41, then 42.
                    i = LastNo.Remove(0, 0)
                    bit = CInt(i)
                    bit = CInt(bit + 1)
                    NewNo = bit.ToString

                    Dim Pjg As Integer
                    Dim Nol As String = Nothing
                    Pjg = NewNo.Length
                    ' Left-pads to eight digits: "42" gets "000000" and becomes "00000042". A
                    ' result longer than eight digits leaves Nol as Nothing, so Insert throws, the
                    ' Catch runs and txtNo_Rek keeps its previous text.
                    If Pjg = 1 Then
                        Nol = "0000000"
                    ElseIf Pjg = 2 Then
                        Nol = "000000"
                    ElseIf Pjg = 3 Then
                        Nol = "00000"
                    ElseIf Pjg = 4 Then
                        Nol = "0000"
                    ElseIf Pjg = 5 Then
                        Nol = "000"
                    ElseIf Pjg = 6 Then
                        Nol = "00"
                    ElseIf Pjg = 7 Then
                        Nol = "0"
                    ElseIf Pjg = 8 Then
                        Nol = ""
                    End If
                    NewNo = NewNo.Insert(0, Nol)
                End If
            End If
            txtNo_Rek.Text = NewNo
            CONN.Close()
        Catch ex As Exception
            CONN.Close()
            txtNo_Rek.Select()
        End Try
    End Sub

    Public Sub INS_NUM()
        Dim cmd As New SqlCommand

        Try
            With cmd
                .Connection = CONN.Open
                ' Only No_Rek and Kas_ID are written here; Kas_ID always comes from the DefaultKas
                ' setting.
                .CommandText = "Insert Into PIUTANG_B_Nasabah " & _
                               "(No_Rek,Kas_ID) VALUES" & _
                               "(@No_Rek,@Kas_ID)"
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
                .ExecuteNonQuery()
            End With
        Finally
            CONN.Close()
        End Try
    End Sub

    Public Sub CEK_Saved()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .CommandText = "SELECT * FROM PIUTANG_B_Nasabah_InnerJoin WHERE No_Rek=@No_Rek"
        End With
        Try
            Reader = cmd.ExecuteReader
            ' Saved becomes True when at least one row with this No_Rek exists in
            ' PIUTANG_B_Nasabah_InnerJoin.
            If Reader.Read Then
                Saved = True
            Else
                Saved = False
            End If
            CONN.Close()
        Catch ex As Exception
            MsgBox("Error " + Err.Description)
            CONN.Close()
        End Try
    End Sub

    Public Sub BARU()
        CLEAR_Text()
        Status = "New"
        Posted = False
        ' Clearing the number first means it stays empty if GET_NUM fails.
        txtNo_Rek.Text = ""
        txtJurnal_ID.Text = ""
        Enable_Content()
        GET_NUM()
        txtNo_Rek.Enabled = True
        txtNo_Rek.Select()
    End Sub

    Public Sub CEK_Nasabah()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open

            .CommandText = "Select Nama_Nasabah,Alamat " & _
                           "From TBLNasabah " & _
                           "Where No_ID=@No_ID"
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
        End With
        Try
            Reader = cmd.ExecuteReader
            ' On a match, name and address are filled and focus moves to the type combo; otherwise
            ' the user is asked to re-enter or search.
            If Reader.Read Then
                txtNama.Text = CStr(Reader.GetValue(0))
                txtAlamat.Text = CStr(Reader.GetValue(1))
                cboJenis.Focus()
            Else
                MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", MsgBoxStyle.Exclamation)
            End If
            Reader.Close()
            CONN.Close()
        Catch ex As Exception
            CONN.Close()
            MsgBox("Error " + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Sub SELECT_Jenis()
        Try
            cmdPB_Jenis = New SqlCommand()
            cmdPB_Jenis.Connection = CONN.Open()
            cmdPB_Jenis.CommandType = CommandType.Text
            cmdPB_Jenis.CommandText = "Select * From PIUTANG_B_Jenis"
            daPB_Jenis = New SqlDataAdapter(cmdPB_Jenis)
            ' Clearing the dataset first keeps repeated calls from adding duplicate rows.
            dsPB_Jenis.Clear()
            daPB_Jenis.Fill(dsPB_Jenis, "MDT_PB_Jenis")
            CONN.Close()
            dtPB_Jenis = dsPB_Jenis.Tables("MDT_PB_Jenis")

            With (cboJenis)
                .DataSource = dsPB_Jenis.Tables("MDT_PB_Jenis")
                ' The combo shows Jenis and returns Kode as its value; HITUNG_JT tests the
                ' displayed text.
                .DisplayMember = "Jenis"
                .ValueMember = "Kode"
            End With

        Catch ex As Exception
            CONN.Close()
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name + " " + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Sub HITUNG_JT()
        Dim n As Double
        Dim d As DateTime
        n = CDbl(txtJW.Text)
        d = CDate(txtRealisasi.Text)

        'Jika Jenis =Harian, jatuh tempo/maturity dihitung per hari,
        'selain itu per bulan
        If cboJenis.Text = "Harian Menetap" Or cboJenis.Text = "Harian" Then
            ' With txtJW = 3, a "Harian" type gives 3 days after the realisation date; other types
            ' give 3 months.
            JT = DateAdd(DateInterval.Day, n, d)
        Else
            JT = DateAdd(DateInterval.Month, n, d)
        End If

        txtJT.Text = CStr(JT)

    End Sub

    Public Sub HITUNG_Angsuran()
        Pinjaman = CDbl(txtPinjaman.Text)
        'Menghitung Angsuran Langsung
        Dim n As Double

        n = CDbl(txtJW.Text)

        ' For example, 1,200,000 over 12 gives 100,000. The format rounds to whole numbers with
        ' thousands separators. A term of zero gives Infinity, which CDec cannot convert, so the
        ' call throws.
        Angsuran = Pinjaman / n
        txtPinjaman.Text = Format(CDec(Pinjaman), "###,##0")
        txtAngsuran.Text = Format(CDec(Angsuran), "###,##0")
    End Sub

    Public Sub HITUNG_Adm()
        Pinjaman = CDbl(txtPinjaman.Text)
        Dim n As Double
        n = CDbl(txtAdm.Text)
        'Menghitung Biaya Administrasi,bulat keatas kelipatan pembulatan
        Administrasi = Math.Ceiling(Pinjaman * (n / 100) / My.Settings.Pembulatan) * My.Settings.Pembulatan
    End Sub

    Public Sub HITUNG_Tab_Wajib()
        Pinjaman = CDbl(txtPinjaman.Text)
        Dim n As Double
        n = CDbl(txtTab_Wajib.Text)
        'Menghitung Tabungan Wajib,bulat keatas kelipatan pembulatan
        Tabungan_Wajib = Math.Ceiling(Pinjaman * (n / 100) / My.Settings.Pembulatan) * My.Settings.Pembulatan
    End Sub

End Class

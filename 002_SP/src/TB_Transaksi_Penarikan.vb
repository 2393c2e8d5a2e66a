Imports System.Data.SqlClient

''' <summary>
''' Withdrawal of a loan's mandatory savings (Tab_Wajib). The balance is the Tab_Wajib of the loan
''' less its earlier TB_Header withdrawals. Each withdrawal is a TB_Header row with its own journal
''' (debit Tab_Wajib, credit the cash account); TB_Header_List deletes both together.
''' </summary>
Public Class TB_Transaksi_Penarikan
    Public Status As String
    ''' <summary>
    ''' Holds the balance loaded by CEK_Rekening. HITUNG_Saldo caps the withdrawal at this value and
    ''' subtracts from it. CLEAR_Text resets it to 0.
    ''' </summary>
    Private Saldo_Lalu As Double

    ''' <summary>
    ''' KodeCabang &amp; IDKomputer &amp; yyMMdd &amp; a four-digit counter, as TBJ_Transaksi.
    ''' </summary>
    Function GET_NUM() As String
        ' MAX compares the numbers as strings. That gives the right result only because the
        ' counter after the prefix is always four digits wide. If today's highest number is the
        ' prefix & "0007", the next is the prefix & "0008"; with no rows yet it is the prefix &
        ' "0001".
        Dim cmd As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM TB_Header WHERE No_Trx LIKE @Prefix", CONN.Open)
        Dim Prefix As String = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd")
        cmd.Parameters.AddWithValue("@Prefix", Prefix & "%")
        Dim val As Object = cmd.ExecuteScalar
        Dim No_Urut As Integer = 1
        If Not val Is DBNull.Value Then No_Urut = CInt(CStr(val).Substring(Prefix.Length)) + 1
        CONN.Close()
        Return Prefix & No_Urut.ToString.PadLeft(4, "0")
    End Function

    ''' <summary>
    ''' Journal number as Cross_Cek makes it: yyMMdd of the date and a sequence from 1001.
    ''' </summary>
    Function GET_NUM_JURNAL() As String
        ' The first six characters hold the date, so the counter is per day and starts at 1001:
        ' the first journal of a day is yyMMdd1001, the next yyMMdd1002. The date comes from
        ' dtTanggal, while GET_NUM uses today.
        Dim cmd As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM Jurnal_Head WHERE Left(No_Trx,6)=@Prefix", CONN.Open)
        cmd.Parameters.AddWithValue("@Prefix", Format(dtTanggal.Value, "yyMMdd"))
        Dim val As Object = cmd.ExecuteScalar
        Dim No_Urut As Integer = 1001
        If Not val Is DBNull.Value Then No_Urut = CLng(CStr(val).Remove(0, 6)) + 1
        CONN.Close()
        Return Format(dtTanggal.Value, "yyMMdd") & No_Urut.ToString
    End Function

    Sub CEK_Rekening()
        ' The balance is computed in SQL as Tab_Wajib minus all earlier withdrawals on this
        ' account, with ISNULL turning missing values into 0. For example, Tab_Wajib 500,000 with
        ' withdrawals of 200,000 and 100,000 gives 200,000. Only the first row returned is read.
        Dim cmd As New SqlCommand("SELECT No_ID, ISNULL(Tab_Wajib,0) - ISNULL((SELECT SUM(Penarikan) FROM TB_Header WHERE No_Rek=@No_Rek),0) AS Saldo FROM PIUTANG_B_Nasabah WHERE No_Rek=@No_Rek", CONN.Open)
        cmd.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtNo_ID.Text = Reader("No_ID") & ""
                Saldo_Lalu = Reader("Saldo")
                txtSaldo_Lalu.Text = Format(CDec(Saldo_Lalu), "###,##0")
                ' The whole balance is proposed, as TBJ_Transaksi does.
                txtNominal.Text = txtSaldo_Lalu.Text
                ' Setting txtNominal above raises TextChanged, which runs HITUNG_Saldo, so
                ' txtSaldo shows 0 for a full withdrawal.
                txtNominal.Select()
            Else
                txtNo_ID.Text = ""
                MsgBox("Nasabah tidak ditemukan. Masukkan kembali No Rekening, atau tekan F5 untuk mencari.", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        ' This runs after both the found and not-found paths, and after a caught error.
        CONN.Close()
    End Sub

    Sub CEK_Nasabah()
        ' This uses the txtNo_ID value filled in by CEK_Rekening, so it must run after it. When no
        ' row matches, the name and address keep their old text.
        Dim cmd As New SqlCommand("SELECT Nama_Nasabah, Alamat FROM TBLNasabah WHERE No_ID=@No_ID", CONN.Open)
        cmd.Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtNama.Text = Reader("Nama_Nasabah") & ""
                txtAlamat.Text = Reader("Alamat") & ""
            End If
        Catch ex As Exception
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' A withdrawal above the balance is cut back to the balance.
    ''' </summary>
    Sub HITUNG_Saldo()
        ' Empty or half-typed text leaves txtSaldo unchanged.
        If Not IsNumeric(txtNominal.Text) Then Exit Sub
        ' Example: with a balance of 200,000 and 250,000 typed, the message appears and the text
        ' is set to 200,000. That assignment raises TextChanged again; the nested call finds no
        ' excess and sets txtSaldo to 0, and the outer call then sets it to 0 again.
        If CDbl(txtNominal.Text) > Saldo_Lalu Then
            MsgBox("Penarikan melebihi saldo tabungan wajib. Jumlah penarikan akan disesuaikan.")
            txtNominal.Text = Format(CDec(Saldo_Lalu), "###,##0")
        End If
        txtSaldo.Text = Format(CDec(Saldo_Lalu - CDbl(txtNominal.Text)), "###,##0")
    End Sub

    ''' <summary>
    ''' Writes the journal head, its two lines and the TB_Header row that points at it.
    ''' </summary>
    Sub SIMPAN()
        ' The amount is parsed from the formatted text using the current culture, so "200,000"
        ' reads as 200000 when the comma is the group separator.
        Dim Jumlah As Decimal = Convert.ToDecimal(txtNominal.Text)
        ' Both numbers are taken fresh at save time. Each lookup opens and closes CONN itself, so
        ' the command's connection is opened only afterwards.
        txtNo_Trx.Text = GET_NUM()
        txtJurnal_ID.Text = GET_NUM_JURNAL()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            ' All four statements share one parameter set, and each statement uses only some of
            ' the parameters.
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@Tgl", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Jumlah", Jumlah)
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            ' & "" turns a Nothing account code into an empty string.
            .Parameters.AddWithValue("@Tab_Wajib", MDI_Parent.Tab_Wajib & "")
            .Parameters.AddWithValue("@Keterangan", txtKeterangan.Text)
            .Parameters.AddWithValue("@Jenis_Trx", "Penarikan Tabungan Wajib")
            .CommandText = "INSERT INTO Jurnal_Head VALUES(@Jurnal_ID,@Tgl,@Jenis_Trx,@Jumlah,0)"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,Debet,Kredit,Keterangan,Posted) VALUES(@Jurnal_ID,@Tgl,1,@Tab_Wajib,@Jumlah,0,@Keterangan,0)"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,Debet,Kredit,Keterangan,Posted) VALUES(@Jurnal_ID,@Tgl,2,@Kas_ID,0,@Jumlah,@Keterangan,0)"
            .ExecuteNonQuery()
            ' The TB_Header row is what CEK_Rekening subtracts from later. The statements run one
            ' at a time; if one throws, the ones after it do not run, and btnSimpan_Click's Catch
            ' closes the connection.
            .CommandText = "INSERT INTO TB_Header (No_Trx,No_Rek,Tgl_Transaksi,Penarikan,Jurnal_ID,User_ID,Kas_ID) VALUES(@No_Trx,@No_Rek,@Tgl,@Jumlah,@Jurnal_ID,@User_ID,@Kas_ID)"
            .ExecuteNonQuery()
        End With
        CONN.Close()
    End Sub

    Sub CLEAR_Text()
        For Each t As TextBox In New TextBox() {txtNo_Rek, txtNo_ID, txtNama, txtAlamat, txtKeterangan, txtJurnal_ID}
            t.Text = ""
        Next
        ' Saldo_Lalu is reset before txtNominal, so the HITUNG_Saldo run triggered by the next
        ' lines calculates against 0.
        Saldo_Lalu = 0
        txtSaldo_Lalu.Text = 0
        txtNominal.Text = 0
        txtSaldo.Text = 0
        ' This number only shows the user what comes next; SIMPAN takes a new one when saving.
        txtNo_Trx.Text = GET_NUM()
        ' Save and Cancel are enabled again only from the Enter key in txtKeterangan, once an
        ' account has been found.
        btnSimpan.Enabled = False
        btnBatal.Enabled = False
        txtNo_Rek.Select()
    End Sub

    Private Sub TB_Transaksi_Penarikan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        dtTanggal.Value = Date.Today.Date
        ' Editing is a shared flag. When it is false, the withdrawal date is fixed to today.
        dtTanggal.Enabled = Editing
        CLEAR_Text()
    End Sub

    Private Sub txtNo_Rek_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                CEK_Rekening()
                CEK_Nasabah()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        With PB_Nasabah_List
            .Status_Form = "From Transaksi TB"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtNominal_TextChanged(sender As Object, e As EventArgs) Handles txtNominal.TextChanged
        HITUNG_Saldo()
    End Sub

    Private Sub txtNominal_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNominal.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtNominal.Text) Then
            ' Reformatting raises TextChanged, so the balance is calculated again from the
            ' formatted text.
            txtNominal.Text = Format(CDec(txtNominal.Text), "###,##0")
            txtKeterangan.Select()
        End If
    End Sub

    Private Sub txtKeterangan_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKeterangan.KeyDown
        If e.KeyCode = Keys.Enter And txtNo_ID.Text <> "" Then
            ' A blank description gets a default text built from the customer's name.
            If txtKeterangan.Text = "" Then txtKeterangan.Text = "Penarikan Tabungan Wajib AN. " & txtNama.Text
            btnSimpan.Enabled = True
            btnBatal.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        ' Without a found account, or with an amount that is not numeric or is zero or less, the
        ' save returns without any message.
        If txtNo_ID.Text = "" Or Not IsNumeric(txtNominal.Text) OrElse CDec(txtNominal.Text) <= 0 Then Exit Sub
        Try
            SIMPAN()
            ' The log uses txtNo_Trx as filled in by SIMPAN, so it has to be written before
            ' CLEAR_Text replaces that number.
            LOG("Insert", "Penarikan Tabungan Wajib Kredit", txtNo_Trx.Text, txtNominal.Text, txtKeterangan.Text)
            MsgBox("Data Tersimpan", MsgBoxStyle.Information)
            Status = "New"
            ' The form resets only after a successful save. After an error, the entered values
            ' stay on screen so the save can be tried again.
            CLEAR_Text()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Private Sub btnBatal_Click(sender As Object, e As EventArgs) Handles btnBatal.Click
        CLEAR_Text()
    End Sub

    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

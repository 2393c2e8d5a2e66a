Imports System.Data.SqlClient

''' <summary>
''' Deposit (TBJ) account form. Status holds "New" or "Edit". TBJ_Nasabah_List sets it and, for an
''' edit, writes the account number into txtNo_Rek before the form is shown. A new deposit is
''' journaled later by Proses_Jurnal (Jurnal_ID "Auto", Kas_ID); a "Data Lama" one is not.
''' </summary>
Public Class TBJ_Nasabah
    Public Status As String

    ''' <summary>
    ''' Resets the form. A number is drawn only when Status is already "New".
    ''' </summary>
    Sub FIRST_Load()
        CLEAR_Text()
        btnSimpan.Enabled = False
        btnBatal.Enabled = False
        btnSplit.Enabled = False
        btnSimpan.Text = "Simpan"
        If Status = "New" Then GET_NUM()
        txtNo_Rek.Enabled = True
        txtNo_Rek.Select()
    End Sub

    ''' <summary>
    ''' Next account number in the TBS_Nasabah way: the highest No_Rek without its first character
    ''' and dots, plus one, padded to eight digits. "00000041" gives "00000042".
    ''' </summary>
    Sub GET_NUM()
        Try
            Dim SQLCmd As New SqlCommand("SELECT MAX([No_Rek]) AS MaxID FROM TBJ_Nasabah", CONN.Open)
            Dim val As Object = SQLCmd.ExecuteScalar
            Dim intnumeric As Integer = 1
            If Not val Is DBNull.Value Then intnumeric = CInt(CStr(val).Remove(0, 1).Replace(".", "")) + 1
            txtNo_Rek.Text = intnumeric.ToString.PadLeft(8, "0")
            CONN.Close()
        Catch ex As Exception
            CONN.Close()
            txtNo_Rek.Select()
        End Try
    End Sub

    Sub Disable_Content()
        txtNo_ID.Enabled = False
        dtTgl_Simpan.Enabled = False
        txtJW.Enabled = False
        txtBunga.Enabled = False
        chkTahunan.Enabled = False
        txtSimpanan.Enabled = False
        txtTBS_Rek.Enabled = False
        btnCariTBS.Enabled = False
        cboAuto.Enabled = False
        Chk_Lama.Enabled = False
        btnSimpan.Enabled = False
    End Sub

    ''' <summary>
    ''' A deposit may be flagged "Data Lama" only while Data_Awal is not "Locked".
    ''' </summary>
    Sub Enable_Content()
        txtNo_ID.Enabled = True
        dtTgl_Simpan.Enabled = True
        txtJW.Enabled = True
        txtBunga.Enabled = True
        chkTahunan.Enabled = True
        txtSimpanan.Enabled = True
        txtTBS_Rek.Enabled = True
        btnCariTBS.Enabled = True
        cboAuto.Enabled = True
        If My.Settings.Data_Awal = "Locked" Then
            Chk_Lama.Checked = False
            Chk_Lama.Enabled = False
        Else
            Chk_Lama.Enabled = True
        End If
    End Sub

    Sub CLEAR_Text()
        txtNo_ID.Text = ""
        txtNama.Text = ""
        dtTgl_Simpan.Value = Date.Today.Date
        txtJW.Text = ""
        dtJT.Value = Date.Today.Date
        txtBunga.Text = My.Settings.TBJ_Bunga
        chkTahunan.Checked = False
        txtSimpanan.Text = 0
        txtTBS_Rek.Text = ""
        cboAuto.SelectedIndex = 0
        Chk_Lama.Checked = False
    End Sub

    ''' <summary>
    ''' Loads the account typed in txtNo_Rek. If it exists the form switches to Edit, and if not it
    ''' prepares a new account under that number. CEK_Nasabah runs after the reader is done,
    ''' because it replaces the shared Reader.
    ''' </summary>
    Sub CEK_Rekening()
        Dim SQLCmd As New SqlCommand
        Dim Found As Boolean = False
        With SQLCmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .CommandText = "SELECT * FROM TBJ_Nasabah WHERE No_Rek=@No_Rek"
        End With
        Try
            Reader = SQLCmd.ExecuteReader
            If Reader.Read Then
                Found = True
                Status = "Edit"
                txtNo_ID.Text = Reader("No_ID") & ""
                dtTgl_Simpan.Value = Reader("Tgl_Simpan")
                txtJW.Text = Reader("JW")
                dtJT.Value = Reader("JT")
                txtBunga.Text = Format(Reader("Suku_Bunga"), "###,##0.##")
                chkTahunan.Checked = (Reader("Tahunan") = 1)
                txtSimpanan.Text = Format(Reader("Simpanan"), "###,##0")
                txtTBS_Rek.Text = Reader("TBS_Rek") & ""
                If IsDBNull(Reader("Auto_Perpanjang")) Then cboAuto.SelectedIndex = 0 Else cboAuto.SelectedIndex = Reader("Auto_Perpanjang")
                Chk_Lama.Checked = Reader("Data_Lama")
                ' The list's CEK_Posted rule: an old-data deposit is closed once Data_Awal is
                ' "Locked"; an "Auto" one never is. Otherwise the value the list found stays.
                If Chk_Lama.Checked Then
                    Posted = (My.Settings.Data_Awal = "Locked")
                ElseIf Reader("Jurnal_ID") & "" = "Auto" Then
                    Posted = False
                End If
            End If
            CONN.Close()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
        If Found Then
            CEK_Nasabah()
            btnSimpan.Text = "Update"
            btnSplit.Enabled = True
            If Posted = False And Editing = True Then
                Enable_Content()
                btnSimpan.Enabled = True
            Else
                Disable_Content()
            End If
        Else
            Status = "New"
            Posted = False
            btnSimpan.Text = "Simpan"
            Enable_Content()
            txtNo_ID.Select()
        End If
        txtNo_Rek.Enabled = False
        btnBatal.Enabled = True
    End Sub

    Sub CEK_Nasabah()
        Dim SQLCmd As New SqlCommand
        With SQLCmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            .CommandText = "Select Nama_Nasabah From TBLNasabah Where No_ID=@No_ID"
        End With
        Try
            Reader = SQLCmd.ExecuteReader
            If Reader.Read Then
                txtNama.Text = Reader.GetValue(0)
                dtTgl_Simpan.Select()
            Else
                MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah.", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Maturity is the deposit date plus the term in months.
    ''' </summary>
    Sub HITUNG_JT()
        If IsNumeric(txtJW.Text) Then dtJT.Value = dtTgl_Simpan.Value.Date.AddMonths(CInt(txtJW.Text))
    End Sub

    ''' <summary>
    ''' Checks that every required field is filled before saving is allowed. TBS_Nasabah_List calls
    ''' it after handing back the savings account.
    ''' </summary>
    Sub CEK_Textbox()
        If txtNo_ID.Text <> "" And txtNama.Text <> "" And IsNumeric(txtJW.Text) And IsNumeric(txtBunga.Text) And IsNumeric(txtSimpanan.Text) And txtTBS_Rek.Text <> "" Then
            HITUNG_JT()
            txtSimpanan.Text = Format(CDec(txtSimpanan.Text), "###,##0")
            btnSimpan.Enabled = True
            btnBatal.Enabled = True
            btnSimpan.Focus()
        Else
            MsgBox("Data belum Lengkap.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Inserts or updates the account, depending on btnSimpan.Text.
    ''' </summary>
    Sub UPDATE_TBJ_Nasabah()
        Dim SQLCmd As New SqlCommand
        With SQLCmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            .Parameters.AddWithValue("@Tgl_Simpan", dtTgl_Simpan.Value.Date)
            .Parameters.AddWithValue("@JW", CInt(txtJW.Text))
            .Parameters.AddWithValue("@JT", dtJT.Value.Date)
            .Parameters.AddWithValue("@Suku_Bunga", Convert.ToDecimal(txtBunga.Text))
            .Parameters.AddWithValue("@Simpanan", Convert.ToDecimal(txtSimpanan.Text))
            .Parameters.AddWithValue("@TBS_Rek", txtTBS_Rek.Text)
            If Chk_Lama.Checked Then
                .Parameters.AddWithValue("@Jurnal_ID", "Data Lama")
            Else
                .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            End If
            .Parameters.AddWithValue("@Data_Lama", Chk_Lama.Checked)
            .Parameters.AddWithValue("@Auto_Perpanjang", cboAuto.SelectedIndex)
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            .Parameters.AddWithValue("@Tahunan", If(chkTahunan.Checked, 1, 0))
            If btnSimpan.Text = "Simpan" Then
                .CommandText = "INSERT INTO TBJ_Nasabah (No_Rek,No_ID,Tgl_Simpan,JW,JT,Suku_Bunga,Simpanan,TBS_Rek,Jurnal_ID,Data_Lama,Auto_Perpanjang,Kas_ID,Tahunan) VALUES(@No_Rek,@No_ID,@Tgl_Simpan,@JW,@JT,@Suku_Bunga,@Simpanan,@TBS_Rek,@Jurnal_ID,@Data_Lama,@Auto_Perpanjang,@Kas_ID,@Tahunan)"
            Else
                .CommandText = "UPDATE TBJ_Nasabah SET No_ID=@No_ID,Tgl_Simpan=@Tgl_Simpan,JW=@JW,JT=@JT,Suku_Bunga=@Suku_Bunga,Simpanan=@Simpanan,TBS_Rek=@TBS_Rek,Jurnal_ID=@Jurnal_ID,Data_Lama=@Data_Lama,Auto_Perpanjang=@Auto_Perpanjang,Kas_ID=@Kas_ID,Tahunan=@Tahunan WHERE No_Rek=@No_Rek"
            End If
        End With
        SQLCmd.ExecuteNonQuery()
        CONN.Close()
    End Sub

    Private Sub TBJ_Nasabah_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' The index is the stored Auto_Perpanjang value; TBJ_Nasabah_List extends 1 and 2 on maturity.
        cboAuto.Items.AddRange(New Object() {"0 - Tidak", "1 - Perpanjang 1 Bulan", "2 - Perpanjang Otomatis"})
        FIRST_Load()
        Disable_Content()
        ' An edit from the list arrives with the account number already filled in.
        If Status = "Edit" And txtNo_Rek.Text <> "" Then CEK_Rekening()
    End Sub

    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then Exit Sub
            CEK_Rekening()
        End If
    End Sub

    Private Sub txtNo_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_ID.KeyDown
        If e.KeyCode = Keys.Enter And txtNo_ID.Text <> "" Then CEK_Nasabah()
    End Sub

    Private Sub dtTgl_Simpan_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTgl_Simpan.ValueChanged
        HITUNG_JT()
    End Sub

    Private Sub txtJW_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJW.TextChanged
        HITUNG_JT()
    End Sub

    Private Sub txtJW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJW.KeyDown
        If e.KeyCode = Keys.Enter Then txtBunga.Select()
    End Sub

    Private Sub txtBunga_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBunga.KeyDown
        If e.KeyCode = Keys.Enter Then txtSimpanan.Select()
    End Sub

    Private Sub txtSimpanan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSimpanan.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtSimpanan.Text) Then
            txtSimpanan.Text = Format(CDec(txtSimpanan.Text), "###,##0")
            txtTBS_Rek.Select()
        End If
    End Sub

    Private Sub txtTBS_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTBS_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtTBS_Rek.Text = "" Then
                btnCariTBS.PerformClick()
            Else
                CEK_Textbox()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCariTBS.PerformClick()
        End If
    End Sub

    Private Sub btnCariTBS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCariTBS.Click
        With TBS_Nasabah_List
            .Status_Form = "From TBJ"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' LOG reads Status and the amount, so it runs before the form is reset.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        If Posted = True Then
            MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Try
            UPDATE_TBJ_Nasabah()
            LOG(Status, "Nasabah Deposito", txtNo_Rek.Text, CDbl(txtSimpanan.Text), "")
            Status = "New"
            FIRST_Load()
            Disable_Content()
            MsgBox("Data Tersimpan", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        Status = "New"
        FIRST_Load()
        Disable_Content()
    End Sub

    ''' <summary>
    ''' TBJ_Split reads the account, amount and term from this form while it loads.
    ''' </summary>
    Private Sub btnSplit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSplit.Click
        If IsNumeric(txtSimpanan.Text) And IsNumeric(txtJW.Text) Then TBJ_Split.ShowDialog()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        mnuPrint.Show(btnPrint, 0, btnPrint.Height)
    End Sub

    Private Sub DetailNasabah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailNasabah.Click, DetailNasabahBack.Click
        If sender Is DetailNasabah Then ReportType = "TBJ Nasabah Detail" Else ReportType = "TBJ Nasabah Detail Back"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

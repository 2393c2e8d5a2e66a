Imports System.Data.SqlClient

''' <summary>
''' Customer master record (TBLNasabah). Status "New" makes a new No_ID on save, "Edit" updates the
''' loaded one. Status_Form names the opener: after saving, "BS"/"KRK"/"PB"/"TBS" get the No_ID back
''' in their txtNo_ID, "List" refreshes Nasabah_List. rdo1/rdo2 are the sex.
''' </summary>
Public Class Nasabah
    ''' <summary>
    ''' "New" makes Load clear the fields and makes the save take a fresh No_ID and INSERT. Any
    ''' other value saves with an UPDATE keyed on the current txtNo_ID.
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Names the form to notify after a successful save. A value that matches no case in
    ''' btnSimpan_Click notifies nobody.
    ''' </summary>
    Public Status_Form As String

    ''' <summary>
    ''' Resets the entry fields for a new record. The sex radio buttons are left as they are.
    ''' </summary>
    Sub CLEAR_Text()
        txtNo_ID.Text = ""
        txtNama.Text = ""
        txtNo_Identitas.Text = ""
        txtTempatLahir.Text = ""
        dtTanggalLahir.Value = Date.Today
        txtTelephone.Text = ""
        txtIbuKandung.Text = ""
        txtAhliWaris.Text = ""
        txtWil.Text = ""
        ' New customers start from the defaults kept in Settings.
        txtAlamat.Text = My.Settings.Alamat
        txtKota.Text = My.Settings.Kota
        txtProvinsi.Text = My.Settings.Provinsi
        txtPekerjaan.Text = My.Settings.Pekerjaan
        txtAgama.Text = My.Settings.Agama
    End Sub

    ''' <summary>
    ''' Next No_ID: the highest number so far plus one, eight digits with leading zeros.
    ''' </summary>
    Function GET_NUM() As String
        ' Example: when MAX returns "00000041", Val gives 41, adding one gives 42, and Format
        ' returns "00000042".
        Dim cmd As New SqlCommand("SELECT MAX(No_ID) FROM TBLNasabah", CONN.Open)
        Dim Temp As Object = cmd.ExecuteScalar
        CONN.Close()
        ' An empty table makes MAX return NULL, so numbering starts at "00000001".
        If Temp Is DBNull.Value Or Temp Is Nothing Then Return "00000001"
        Return Format(Val(Temp) + 1, "00000000")
    End Function

    ''' <summary>
    ''' Fills the fields from the TBLNasabah row matching txtNo_ID through the shared Reader. When
    ''' no row matches, the fields keep their current contents.
    ''' </summary>
    Public Sub CEK_Nasabah()
        Dim cmd As New SqlCommand("SELECT * FROM TBLNasabah WHERE No_ID=@No_ID", CONN.Open)
        cmd.Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtNama.Text = Reader.Item("Nama_Nasabah").ToString
                txtNo_Identitas.Text = Reader.Item("No_Identitas").ToString
                txtTempatLahir.Text = Reader.Item("TempatLahir").ToString
                ' A NULL birth date leaves the picker at whatever value it already had.
                If Not IsDBNull(Reader.Item("TanggalLahir")) Then dtTanggalLahir.Value = Reader.Item("TanggalLahir")
                ' Any Sex value other than "Perempuan", including an empty one, selects rdo1.
                rdo1.Checked = Reader.Item("Sex").ToString <> "Perempuan"
                rdo2.Checked = Not rdo1.Checked
                txtAlamat.Text = Reader.Item("Alamat").ToString
                txtKota.Text = Reader.Item("Kota").ToString
                txtProvinsi.Text = Reader.Item("Provinsi").ToString
                txtTelephone.Text = Reader.Item("Telephone").ToString
                txtPekerjaan.Text = Reader.Item("Pekerjaan").ToString
                txtAgama.Text = Reader.Item("Agama").ToString
                txtIbuKandung.Text = Reader.Item("IbuKandung").ToString
                txtAhliWaris.Text = Reader.Item("AhliWaris").ToString
                txtWil.Text = Reader.Item("Wil").ToString
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        ' This sits after the Try, so it runs both when loading succeeds and when it fails.
        CONN.Close()
    End Sub

    Private Sub Nasabah_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' Only a new record is cleared. For any other Status the fields keep what the opener put
        ' in them.
        If Status = "New" Then CLEAR_Text()
        txtNama.Select()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' The name is the only field that must be filled before saving.
        If txtNama.Text = "" Then
            MsgBox("Nama Harus Diisi", MsgBoxStyle.Exclamation)
            txtNama.Select()
            Exit Sub
        End If
        Dim cmd As New SqlCommand
        Try
            ' The number is taken right before the INSERT, and it is shown in txtNo_ID so it can
            ' be logged and passed back afterwards.
            If Status = "New" Then txtNo_ID.Text = GET_NUM()
            With cmd
                .Connection = CONN.Open
                .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
                .Parameters.AddWithValue("@Nama_Nasabah", txtNama.Text)
                .Parameters.AddWithValue("@No_Identitas", txtNo_Identitas.Text)
                .Parameters.AddWithValue("@TempatLahir", txtTempatLahir.Text)
                .Parameters.AddWithValue("@TanggalLahir", dtTanggalLahir.Value.Date)
                ' Writes the same text that CEK_Nasabah reads back: rdo1 gives "Laki-Laki",
                ' otherwise "Perempuan".
                .Parameters.AddWithValue("@Sex", If(rdo1.Checked, "Laki-Laki", "Perempuan"))
                .Parameters.AddWithValue("@Alamat", txtAlamat.Text)
                .Parameters.AddWithValue("@Kota", txtKota.Text)
                .Parameters.AddWithValue("@Provinsi", txtProvinsi.Text)
                .Parameters.AddWithValue("@Telephone", txtTelephone.Text)
                .Parameters.AddWithValue("@Pekerjaan", txtPekerjaan.Text)
                .Parameters.AddWithValue("@Agama", txtAgama.Text)
                .Parameters.AddWithValue("@IbuKandung", txtIbuKandung.Text)
                .Parameters.AddWithValue("@AhliWaris", txtAhliWaris.Text)
                .Parameters.AddWithValue("@Wil", txtWil.Text)
                ' Only the INSERT uses TglRegistrasi. The UPDATE leaves that column untouched, so
                ' an edit keeps the original registration date.
                .Parameters.AddWithValue("@TglRegistrasi", Date.Today)
                If Status = "New" Then
                    .CommandText = "INSERT INTO TBLNasabah (No_ID,Nama_Nasabah,No_Identitas,TempatLahir,TanggalLahir,Sex,Alamat,Kota,Provinsi,Telephone,Pekerjaan,Agama,IbuKandung,AhliWaris,Wil,TglRegistrasi) " & _
                                   "VALUES (@No_ID,@Nama_Nasabah,@No_Identitas,@TempatLahir,@TanggalLahir,@Sex,@Alamat,@Kota,@Provinsi,@Telephone,@Pekerjaan,@Agama,@IbuKandung,@AhliWaris,@Wil,@TglRegistrasi)"
                    Tindakan = "Insert"
                Else
                    ' No_ID appears only in the WHERE clause, so an edit can never change a
                    ' customer's key.
                    .CommandText = "UPDATE TBLNasabah SET Nama_Nasabah=@Nama_Nasabah,No_Identitas=@No_Identitas,TempatLahir=@TempatLahir,TanggalLahir=@TanggalLahir,Sex=@Sex,Alamat=@Alamat,Kota=@Kota," & _
                                   "Provinsi=@Provinsi,Telephone=@Telephone,Pekerjaan=@Pekerjaan,Agama=@Agama,IbuKandung=@IbuKandung,AhliWaris=@AhliWaris,Wil=@Wil WHERE No_ID=@No_ID"
                    Tindakan = "Edit"
                End If
                .ExecuteNonQuery()
            End With
            CONN.Close()
        Catch ex As Exception
            ' On failure the form stays open with its entries, and nothing is logged or passed
            ' back to the opener.
            CONN.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' Reached only after a successful write, recording whichever action the Status chose.
        LOG(Tindakan, "Nasabah", txtNo_ID.Text, 0, "")
        MsgBox("Data Nasabah " & txtNo_ID.Text & " Tersimpan", MsgBoxStyle.Information)
        ' Each customer opener receives the No_ID and reloads the customer through its own
        ' CEK_Nasabah. The list form is refreshed through its button instead.
        Select Case Status_Form
            Case "BS"
                BS_Nasabah.txtNo_ID.Text = txtNo_ID.Text
                BS_Nasabah.CEK_Nasabah()
            Case "KRK"
                KRK_Nasabah.txtNo_ID.Text = txtNo_ID.Text
                KRK_Nasabah.CEK_Nasabah()
            Case "PB"
                PB_Nasabah.txtNo_ID.Text = txtNo_ID.Text
                PB_Nasabah.CEK_Nasabah()
            Case "TBS"
                TBS_Nasabah.txtNo_ID.Text = txtNo_ID.Text
                TBS_Nasabah.CEK_Nasabah()
            Case "List"
                Nasabah_List.btnRefresh.PerformClick()
        End Select
        ' The form closes only after the opener has been updated.
        Me.Close()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' Shows and edits the company profile stored in the System table. On load, the text boxes are
''' bound to a table filled into a shared dataset. On save, the required fields are checked, a
''' parameterised UPDATE is run, the boxes are cleared and reloaded from the database, and a log
''' entry is written only if the update succeeded. The SQL text, the field-check result and the
''' success flag pass between methods through form-level fields rather than arguments.
''' </summary>
Public Class Vendors
    Dim SQLVendor As String
    Dim Dalsatro As String
    Dim Text_Status As String
    Dim Update_Status As Boolean
    Sub FIRST_LOAD()
        txtDalsatro.Select()
        btnSimpan.Text = "Simpan"
        Call SELECT_Vendor()
    End Sub

    Sub SELECT_Vendor()
        Try
            cmdVendor = New SqlClient.SqlCommand
            cmdVendor.Connection = CONN.Open
            cmdVendor.CommandType = CommandType.Text
            cmdVendor.CommandText = "Select * From System"
            daVendor = New SqlClient.SqlDataAdapter(cmdVendor)
            ' The dataset is cleared before Fill because this method runs again after every save;
            ' without it, the reload would append a second copy of the rows.
            dsVendor.Clear()
            daVendor.Fill(dsVendor, "MDT_Vendor")
            CONN.Close()
            dtVendor = dsVendor.Tables("MDT_Vendor")
            ' Existing bindings are removed first because adding a second binding to the same Text
            ' property throws. Reloading after a save would otherwise fail here.
            txtDalsatro.DataBindings.Clear()
            txtWeb_ID.DataBindings.Clear()
            txtUnit.DataBindings.Clear()
            txtDes.DataBindings.Clear()
            txtAlamat.DataBindings.Clear()
            txtTel.DataBindings.Clear()
            txtWA.DataBindings.Clear()
            txtPromo.DataBindings.Clear()
            txtDalsatro.DataBindings.Add("Text", dtVendor, "NamaPerusahaan")
            ' Read right after binding, so it holds NamaPerusahaan from the table's current row,
            ' which is the first row after a fresh fill.
            Dalsatro = txtDalsatro.Text
            txtWeb_ID.DataBindings.Add("Text", dtVendor, "Web_ID")
            txtUnit.DataBindings.Add("Text", dtVendor, "Unit")
            txtDes.DataBindings.Add("Text", dtVendor, "Deskripsi")
            txtAlamat.DataBindings.Add("Text", dtVendor, "Alamat")
            txtTel.DataBindings.Add("Text", dtVendor, "Tlp")
            txtWA.DataBindings.Add("Text", dtVendor, "WA")
            txtPromo.DataBindings.Add("Text", dtVendor, "Promo")

        Catch ex As Exception
            MsgBox("Program error" & ex.Message, vbCritical)
            CONN.Close()
        End Try
    End Sub

    Sub UPDATE_Vendor()
        Dim cmdUpdateVendor As New SqlClient.SqlCommand
        With cmdUpdateVendor
            .Connection = CONN.Open
            ' SQLVendor must be assigned before this is called; btnSimpan_Click sets it.
            .CommandText = SQLVendor
            .Parameters.Clear()
            .Parameters.AddWithValue("@Dalsatro", txtDalsatro.Text)
            .Parameters.AddWithValue("@Web_ID", txtWeb_ID.Text)
            .Parameters.AddWithValue("@Unit", txtUnit.Text)
            .Parameters.AddWithValue("@Deskripsi", txtDes.Text)
            .Parameters.AddWithValue("@Alamat", txtAlamat.Text)
            .Parameters.AddWithValue("@Tel", txtTel.Text)
            .Parameters.AddWithValue("@WA", txtWA.Text)
            .Parameters.AddWithValue("@Promo", txtPromo.Text)
        End With
        ' The flag is reset before executing, so a failed save is not mistaken for success left
        ' over from an earlier one.
        Update_Status = False
        Try
            cmdUpdateVendor.ExecuteNonQuery()
            Update_Status = True
            MsgBox("Data Tersimpan", MsgBoxStyle.Information)
            CONN.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            CONN.Close()
        End Try
    End Sub

    Sub CEK_TextBox()
        ' Web_ID and WA are not checked, so leaving only WA blank still yields "OK".
        If txtDalsatro.Text = "" Or txtUnit.Text = "" Or txtDes.Text = "" Or txtAlamat.Text = "" Or txtTel.Text = "" Or txtPromo.Text = "" Then
            Text_Status = "Not OK"
        Else : Text_Status = "OK"
        End If
    End Sub
    Sub CLEAR_TEXT()
        txtDalsatro.Text = ""
        txtUnit.Text = ""
        txtWeb_ID.Text = ""
        txtDes.Text = ""
        txtAlamat.Text = ""
        txtTel.Text = ""
        txtWA.Text = ""
        txtPromo.Text = ""
    End Sub

    Private Sub Vendors_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        Call FIRST_LOAD()
    End Sub

    Private Sub btnSimpan_Click(sender As System.Object, e As System.EventArgs) Handles btnSimpan.Click
        Call CEK_TextBox()

        If Text_Status = "OK" Then

            ' There is no WHERE clause, so every row in System receives the same values.
            SQLVendor = "UPDATE System " & _
            "SET NamaPerusahaan=@Dalsatro, Unit=@Unit, Deskripsi=@Deskripsi, Alamat=@Alamat, Tlp=@Tel, Promo=@Promo,Web_ID=@Web_ID, WA=@WA"
            Call UPDATE_Vendor()
            Call CLEAR_TEXT()
            ' The reload refills the cleared boxes from the database, so the form shows what was
            ' actually stored, whether the update succeeded or not.
            Call FIRST_LOAD()
            ' This runs only when the update succeeded; UPDATE_Vendor shows its own errors and
            ' does not rethrow.
            If Update_Status Then
                LOG("Edit", "Perusahaan", "", 0, "Modifikasi Data Perusahaan")
            End If
        Else
            MsgBox("Tidak Dapat Menyimpan. Data Belum Lengkap. Setiap Textbox Harus Terisi", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub btnTutup_Click(sender As System.Object, e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

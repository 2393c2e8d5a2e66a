' Records payment rows for a loan account in PIUTANG_B_Header by first reserving a transaction
' number and then filling that row in. While Status is "New", GET_NUM builds the next number for
' today's prefix and INS_NUM inserts a row holding only that number. Cancelling, closing,
' switching to a listed row or changing the date deletes that row again. Entry runs date, then
' No_Rek (CEK_Nasabah loads the account and the list), then No_Angsuran (HITUNG_Tanggal), then
' Jumlah, Bunga and Denda (HITUNG_MANUAL), and ends in Simpan, which runs the UPDATE. Database
' methods take a connection from CONN.Open and call CONN.Close before returning, and they share
' the Reader field and the Posted flag.
Imports System.Data.SqlClient
Public Class PB_Penyesuaian

    Dim Tanggal_Angsuran As Date
    Dim Tanggal_Toleransi As Date
    ''' <summary>
    ''' Class-level working values for the calculations. HITUNG_MANUAL declares locals with the same
    ''' names, so only HITUNG_Pokok and HITUNG_Tanggal change these fields.
    ''' </summary>
    Dim Toleransi, No_Angsuran, Keterlambatan, Sisa, Sisa2, Pinjaman, Suku_Bunga, Persen_Denda, Angsuran, Bunga, Denda, Minimum, Pokok, Jumlah, Sisa_Awal, Pokok_Awal As Double
    Dim Status_Bunga_Denda As Boolean
    Dim Realisasi As Date
    Dim Jumlah_Angsuran, Nomor_Angsuran As Integer
    ''' <summary>
    ''' Status "New" means a header row is reserved under txtNo_Trx and must be deleted if the entry
    ''' is dropped. "Edit" means the form shows an existing row and nothing is reserved. This class
    ''' only reads Count_Bunga and Count_Denda, passing them to the report.
    ''' </summary>
    Public Status, Count_Bunga, Count_Denda As String

#Region "Subroutines"
    ''' <summary>
    ''' Form setup for a new entry: reserves a number, resets the three labels and unlocks the date
    ''' so entry starts there. The Status check repeats the one in the Load handler, so calling it
    ''' directly in Edit only resets the labels and date.
    ''' </summary>
    Sub FIRST_LOAD()
        If Status = "New" Then
            GET_NUM()
            INS_NUM()
        End If
        lblPokok.Text = "Pokok"
        lblBunga.Text = "Bunga"
        lblDenda.Text = "Denda"
        dtTanggal.Enabled = True
        dtTanggal.Select()

    End Sub
    ''' <summary>
    ''' Builds the next transaction number as KodeCabang &amp; IDKomputer &amp; yyMMdd &amp; a
    ''' four-digit counter. It takes the highest No_Trx with today's prefix and adds one. With no
    ''' match, MAX returns NULL, read as DBNull, and the counter starts at 1, giving suffix "0001".
    ''' Otherwise the first eight characters are stripped and the rest is converted to an integer: a
    ''' remainder of "0007" becomes 7, then 8, and is padded to "0008". Only one to four digits get
    ''' padding; a longer counter is appended as it is, because an unassigned String adds nothing
    ''' when concatenated.
    ''' </summary>
    Sub GET_NUM()
        Dim myLen As Integer
        Dim myText As String
        Dim myNumber As Integer
        Dim myIDTRX As String
        Dim Cmd_GET_NUM As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM PIUTANG_B_Header WHERE No_Trx LIKE @Prefix", CONN.Open)
        Cmd_GET_NUM.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim result As Object = Cmd_GET_NUM.ExecuteScalar
        If result Is DBNull.Value Then
            myNumber = 1
            myIDTRX = 1
        Else
            myNumber = result.Remove(0, 8)
            myNumber = myNumber + 1
            myIDTRX = myNumber.ToString

        End If

        myLen = myIDTRX.Length

        If myLen = 1 Then
            myText = "000"
        ElseIf myLen = 2 Then
            myText = "00"
        ElseIf myLen = 3 Then
            myText = "0"
        ElseIf myLen = 4 Then
            myText = ""
        End If
        ' The prefix is rebuilt from the settings and today's date, so it must match the LIKE
        ' pattern above, or numbering restarts at one.
        myIDTRX = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & myText & myNumber.ToString

        txtNo_Trx.Text = myIDTRX
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Reserves the number from GET_NUM by inserting a row holding only No_Trx.
    ''' UPDATE_Piutang_B_Head later fills this same row. A failed insert is only shown, so the form
    ''' goes on with a number that has no row.
    ''' </summary>
    Sub INS_NUM()
        Dim cmdINS_NUM As New SqlCommand
        With cmdINS_NUM
            .Connection = CONN.Open
            .CommandText = "Insert Into PIUTANG_B_Header (No_Trx) VALUES(@No_Trx)"
            .Parameters.Clear()

            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)

            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch myException As Exception
                MessageBox.Show(myException.Message)
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Looks up the account in PIUTANG_B_Nasabah_Q and copies its fields into the read-only boxes.
    ''' It also sets the Suku_Bunga and Pinjaman fields from the text just written. Callers treat an
    ''' empty txtNama afterwards as "not found or failed".
    ''' </summary>
    Sub CEK_Nasabah()
        Dim Cmd_Cek_Nasabah As New SqlCommand
        With Cmd_Cek_Nasabah
            .Connection = CONN.Open()
            .CommandText = "Select * From PIUTANG_B_Nasabah_Q WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        End With

        ' Any exception here is shown and txtNama is cleared, so the grid is not loaded for
        ' this lookup.
        Try
            Reader = Cmd_Cek_Nasabah.ExecuteReader()
            If Reader.Read Then
                txtNo_Rek2.Text = txtNo_Rek.Text
                txtNama.Text = Reader("Nama_Nasabah")
                txtSuku_Bunga.Text = Reader("Bunga")
                Suku_Bunga = txtSuku_Bunga.Text
                txtJenis.Text = Reader("Jenis")
                txtRealisasi.Text = Reader("Realisasi")
                Realisasi = Reader("Realisasi")
                txtJW.Text = Reader("JW")

                txtJT.Text = Reader("JT")
                txtPinjaman.Text = (Format(CDec(Reader("Pinjaman")), "###,##0"))
                ' Pinjaman is parsed back from the formatted text: "1,500,000" converts to 1500000
                ' under the same culture that formatted it.
                Pinjaman = txtPinjaman.Text
                txtAngsuran.Text = (Format(CDec(Reader("Angsuran")), "###,##0"))
                txtSisa.Text = Format(CDec(Reader("Sisa")), "###,##0")
                txtNo_Angsuran.Select()
                btnBatal.Enabled = True
            Else
                txtNama.Text = ""
                MsgBox("Nasabah Tidak Ditemukan. Masukkan kembali No. Nasabah atau tekan F5 untuk mencari.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            txtNama.Text = ""
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        End Try
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Reloads all header rows for the current No_Rek, ordered by No_Trx, into the dataset table
    ''' "MDT_Piutang_B_Head". The dataset is cleared first, so a reload replaces the rows instead of
    ''' adding to them. DG_Piutang_B_Head binds to this table by name, so the two names must stay
    ''' equal.
    ''' </summary>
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
            dsPiutang_B_Head.Clear()
            daPiutang_B_Head.Fill(dsPiutang_B_Head, "MDT_Piutang_B_Head")
            dtPiutang_B_Head = dsPiutang_B_Head.Tables("MDT_Piutang_B_Head")
            CONN.Close()


        Catch myException As Exception

            MsgBox("Program Error" & vbCrLf & Err.Description)
            CONN.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Binds DG to the dataset's view manager with the table filled by SELECT_Piutang_B_Head as its
    ''' member. Refilling that table updates the binding without binding again.
    ''' </summary>
    Sub DG_Piutang_B_Head()
        With DG

            .DataSource = dsPiutang_B_Head.DefaultViewManager
            .DataMember = "MDT_Piutang_B_Head"

        End With

    End Sub
    ''' <summary>
    ''' Column positions follow the column order of PIUTANG_B_Header returned by SELECT *.
    ''' DG_To_Text reads the same indices (0 No_Trx, 1 No_Rek, 2 No_Angsuran, 3 payment date, 4
    ''' Tgl_Angsuran, 5–8 amounts). Columns 0 and 1 are hidden and 5 to 8 are right-aligned with
    ''' thousands grouping. Changing the table's column order moves all of these.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            With .Columns(2)
                .HeaderText = "No.Ags"
                .Width = 50
            End With
            .Columns(3).Width = 70
            .Columns(4).Width = 80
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

        End With

    End Sub
    ''' <summary>
    ''' Computes Pokok = Jumlah − Bunga − Denda and Sisa2 = Sisa − Pokok, and only recomputes them
    ''' while Status is "New". In Edit the previous Pokok is shown. For example, Jumlah 500000,
    ''' Bunga 50000 and Denda 10000 give Pokok 440000, and a Sisa of 2000000 leaves Sisa2 1560000.
    ''' </summary>
    Sub HITUNG_Pokok()

        ' An empty amount is treated as 0, so the conversion below does not fail on blank input.
        If txtJumlah.Text = "" Then
            txtJumlah.Text = 0
        End If

        Jumlah = txtJumlah.Text
        Bunga = txtBunga.Text
        Denda = txtDenda.Text

        ' When the amount is below Minimum the user chooses. Yes only puts Minimum into txtJumlah
        ' and returns without recomputing, and that text change disables Save and Print. No goes
        ' on exactly like the Else branch with the lower amount.
        If Jumlah < Minimum Then
            Msg = MsgBox("Jumlah pembayaran lebih kecil dari Angsuran yang harus dibayar. Pembayaran akan disesuaikan menjadi Rp." & Format(CDec(Minimum), "###,##0") & ". Pilih Yes Untuk Menyesuaikan, Pilih No Untuk Melanjutkan", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If Msg = MsgBoxResult.Yes Then
                txtJumlah.Text = Minimum
            Else
                If Status = "New" Then
                    Pokok = Jumlah - Bunga - Denda
                    Sisa2 = Sisa - Pokok

                    txtSisa2.Text = Format(CDec(Sisa2), "###,##0")
                End If

                txtPokok.Text = Format(CDec(Pokok), "###,##0")

                txtJumlah.Text = Format(CDec(txtJumlah.Text), "###,##0")

                If Status = "New" Then
                    btnSimpan.Enabled = True
                    btnPrint.Enabled = True
                End If

                ' The Auto_Print setting decides whether Enter lands on Print or Save.
                If My.Settings.Auto_Print = True Then
                    btnPrint.Focus()
                Else
                    btnSimpan.Focus()
                End If

            End If
        Else
            If Status = "New" Then
                Pokok = Jumlah - Bunga - Denda
                Sisa2 = Sisa - Pokok

                txtSisa2.Text = Format(CDec(Sisa2), "###,##0")
            End If
            txtPokok.Text = Format(CDec(Pokok), "###,##0")

            txtJumlah.Text = Format(CDec(txtJumlah.Text), "###,##0")

            If Status = "New" Then
                btnSimpan.Enabled = True
                btnPrint.Enabled = True
            End If

            If My.Settings.Auto_Print = True Then
                btnPrint.Focus()
            Else
                btnSimpan.Focus()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Writes all entered values into the reserved row. Amounts are parsed from their formatted
    ''' text by Convert.ToDecimal, which accepts the group separators that "###,##0" produced under
    ''' the same culture. Tgl_Angsuran is passed as the text shown in its box, not as a Date.
    ''' Jurnal_ID and Keterangan are always the fixed text "Data Lama".
    ''' </summary>
    Sub UPDATE_Piutang_B_Head()
        Dim cmdUPDATE_Piutang_B_Head As New SqlCommand
        With cmdUPDATE_Piutang_B_Head
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@No_Angsuran", txtNo_Angsuran.Text)
            .Parameters.AddWithValue("@Tgl_Bayar", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Tgl_Angsuran", txtTgl_Angsuran.Text)
            .Parameters.AddWithValue("@Pokok", Convert.ToDecimal(txtPokok.Text))
            .Parameters.AddWithValue("@Bunga", Convert.ToDecimal(txtBunga.Text))
            .Parameters.AddWithValue("@Denda", Convert.ToDecimal(txtDenda.Text))
            .Parameters.AddWithValue("@Jumlah", Convert.ToDecimal(txtJumlah.Text))
            .Parameters.AddWithValue("@Jurnal_ID", "Data Lama")
            .Parameters.AddWithValue("@Keterangan", "Data Lama")

            ' Updates the row reserved by INS_NUM. If that row is gone, nothing matches and
            ' nothing is stored. Errors are shown in a message box.
            .CommandText = "UPDATE PIUTANG_B_Header " & _
                           "SET No_Trx=@No_Trx," & _
                               "No_Rek=@No_Rek," & _
                               "No_Angsuran=@No_Angsuran," & _
                               "Tgl_Bayar=@Tgl_Bayar," & _
                               "Tgl_Angsuran=@Tgl_Angsuran," & _
                               "Pokok=@Pokok," & _
                               "Bunga=@Bunga," & _
                               "Denda=@Denda," & _
                               "Jumlah=@Jumlah," & _
                               "Jurnal_ID=@Jurnal_ID, " & _
                               "Keterangan=@Keterangan " & _
                               "WHERE No_Trx=@No_Trx"


        End With

        Try
            cmdUPDATE_Piutang_B_Head.ExecuteNonQuery()
            MsgBox("Data Tersimpan.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        End Try
        CONN.Close()

    End Sub
    ''' <summary>
    ''' Deletes the row with the current txtNo_Trx. It releases a reserved number whenever a "New"
    ''' entry is dropped, and the date change handler also uses it before reserving a replacement.
    ''' </summary>
    Sub DELETE_Piutang_B_Head()
        Dim cmdDELETE_Piutang_B_Head As New SqlCommand
        With cmdDELETE_Piutang_B_Head
            .Connection = CONN.Open
            .CommandText = "DELETE From PIUTANG_B_Header WHERE No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch myException As Exception
                MessageBox.Show(myException.Message)
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Saves, then reloads and rebinds the list so the saved row appears. Save, Print and Cancel
    ''' are disabled until the next calculation enables them again.
    ''' </summary>
    Sub Simpan()
        UPDATE_Piutang_B_Head()
        SELECT_Piutang_B_Head()
        DG_Piutang_B_Head()
        btnSimpan.Enabled = False
        btnPrint.Enabled = False
        btnBatal.Enabled = False

        dtTanggal.Select()

    End Sub
    ''' <summary>
    ''' Empties every input and the account boxes and reloads the list for an empty No_Rek. Setting
    ''' dtTanggal.Value raises ValueChanged if the date actually changes. Because txtNo_Trx is
    ''' already empty, that handler then skips the delete and, when Status is "New", only reserves a
    ''' fresh number. Callers therefore set Status before calling this.
    ''' </summary>
    Sub CLEAR_Text()
        txtNo_Trx.Text = ""
        dtTanggal.Text = ""
        dtTanggal.Value = Date.Today.Date
        txtNo_Rek.Text = ""
        txtNo_Angsuran.Text = ""
        txtTgl_Angsuran.Text = ""
        txtTgl_Angsuran2.Text = ""
        txtKeterlambatan.Text = ""
        txtJumlah.Text = ""
        txtMinimum.Text = ""
        txtPokok.Text = ""
        txtBunga.Text = ""
        txtDenda.Text = ""
        txtSisa2.Text = ""

        txtNo_Rek2.Text = ""
        txtNama.Text = ""
        txtSuku_Bunga.Text = ""
        txtJenis.Text = ""
        txtRealisasi.Text = ""
        txtJW.Text = ""
        txtJT.Text = ""
        txtPinjaman.Text = ""
        txtAngsuran.Text = ""
        txtSisa.Text = ""

        SELECT_Piutang_B_Head()
        DG_Piutang_B_Head()
    End Sub
    ''' <summary>
    ''' Copies the current DG row into the inputs by column index, in the same order FORMAT_DG
    ''' assumes. Setting txtJumlah here raises its TextChanged, so Save and Print end up disabled
    ''' for the loaded row.
    ''' </summary>
    Sub DG_To_Text()

        txtNo_Trx.Text = DG.Item(0, DG.CurrentRow.Index).Value
        txtNo_Rek.Text = DG.Item(1, DG.CurrentRow.Index).Value
        txtNo_Angsuran.Text = DG.Item(2, DG.CurrentRow.Index).Value
        dtTanggal.Text = DG.Item(3, DG.CurrentRow.Index).Value
        txtTgl_Angsuran.Text = DG.Item(4, DG.CurrentRow.Index).Value
        txtPokok.Text = Format(CDec(DG.Item(5, DG.CurrentRow.Index).Value), "###,##0")
        txtBunga.Text = Format(CDec(DG.Item(6, DG.CurrentRow.Index).Value), "###,##0")
        txtDenda.Text = Format(CDec(DG.Item(7, DG.CurrentRow.Index).Value), "###,##0")
        txtJumlah.Text = Format(CDec(DG.Item(8, DG.CurrentRow.Index).Value), "###,##0")


    End Sub
    ''' <summary>
    ''' The due date is the realisation date plus No_Angsuran months. The Toleransi setting adds
    ''' days to it, and lateness is the number of days from that tolerance date to the payment date,
    ''' floored at zero. For example, realisation on the 10th with instalment 3 gives the 10th three
    ''' months later. With Toleransi 5 the tolerance date is the 15th, so paying on the 20th gives 5
    ''' and paying on the 12th gives 0. Adding months to a late day of the month clamps to the last
    ''' day of shorter months.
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
    ''' <summary>
    ''' Recalculates Pokok and Sisa2 from the current text boxes into locals, so the class-level
    ''' fields stay as they were. Formatted inputs such as "2,000,000" convert to Double through the
    ''' current culture. Each call also writes a LOG entry, so pressing Enter in Bunga and then
    ''' Denda logs twice.
    ''' </summary>
    Sub HITUNG_MANUAL()
        Dim Sisa As Double = txtSisa.Text
        Dim Sisa2 As Double
        Dim Jumlah As Double = txtJumlah.Text
        Dim Pokok As Double
        Dim Bunga As Double = txtBunga.Text
        Dim Denda As Double = txtDenda.Text
        Pokok = Jumlah - Bunga - Denda
        Sisa2 = Sisa - Pokok
        txtPokok.Text = Format(CDec(Pokok), "###,##0")
        txtSisa2.Text = Format(CDec(Sisa2), "###,##0")
        LOG("Edit", "Penyesuaian Kredit", txtNo_Rek.Text, 0, "Bunga dan Denda dirubah")

    End Sub
    ''' <summary>
    ''' Fills the parameters of the loaded report one by one. Each block looks a parameter up by
    ''' name, adds a single discrete value and applies it. Every name used must exist in the report
    ''' file loaded by btnPrint_Click. GET_System runs first so the three company values are
    ''' current. Most values come from the text boxes as displayed, so the report receives formatted
    ''' strings.
    ''' </summary>
    Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        GET_System()
        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("No_Rek")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNo_Rek.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Nama")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNama.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah_Pinjaman")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtPinjaman.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)


        crParameterFieldLocation = crParameterFieldDefinitions("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNo_Trx.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = dtTanggal.Value
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Angsuran")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtTgl_Angsuran.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Pokok")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtPokok.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Bunga")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtBunga.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Denda")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtDenda.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtJumlah.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Saldo")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtSisa2.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jurnal_ID")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = ""
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Count_Bunga")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Count_Bunga
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Count_Denda")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Count_Denda
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Terbilang")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Bilangan is set in txtJumlah_KeyDown, so it reflects the amount as it was when Enter was
        ' last pressed there.
        crParameterDiscreteValue.Value = Bilangan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub
    ''' <summary>
    ''' Reads the company name, address and phone from the System table into the shared fields used
    ''' by GET_PARAMETER. With several rows, the loop leaves the values of the last row. If reading
    ''' fails, all three are set to "-" so the report still gets values. ExecuteReader runs before
    ''' the Try, so a failure there is not caught here.
    ''' </summary>
    Sub GET_System()
        cmdSystem = New SqlCommand
        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT (NamaPerusahaan),(Alamat),(Tlp),(Promo) FROM System"
        End With

        Reader = cmdSystem.ExecuteReader
        Try
            While Reader.Read
                Dalsatro = Reader.GetValue(0)
                Alamat = Reader.GetValue(1)
                Telpon = Reader.GetValue(2)

            End While
        Catch myException As Exception
            Dalsatro = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub

#End Region
    ''' <summary>
    ''' Enter on an empty account number opens the search form; otherwise the account is loaded.
    ''' With AutoNum on, the number is left-padded with zeros to eight characters, so "123" becomes
    ''' "00000123" before the lookup. The list is loaded and formatted only when CEK_Nasabah filled
    ''' txtNama.
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                If My.Settings.AutoNum = True Then txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0")
                CEK_Nasabah()

                If txtNama.Text = "" Then Exit Sub
                SELECT_Piutang_B_Head()
                DG_Piutang_B_Head()
                FORMAT_DG()
            End If

        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Closing during a "New" entry deletes the reserved, unfilled row. The list form is then
    ''' refreshed through its own button.
    ''' </summary>
    Private Sub Piutang_B_Angsuran_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Status = "New" Then
            DELETE_Piutang_B_Head()
        End If

        PB_Angsuran_List.btnRefresh.PerformClick()

    End Sub


    ''' <summary>
    ''' Applies the configured back colour and, for a new entry, reserves the first number before
    ''' the date gets focus.
    ''' </summary>
    Private Sub Piutang_B_Angsuran_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = My.Settings.FormColour

        If Status = "New" Then
            FIRST_LOAD()
        End If

        dtTanggal.Select()

    End Sub

    ''' <summary>
    ''' Enter locks the date, which keeps dtTanggal_ValueChanged from swapping the reserved number
    ''' during the rest of the entry.
    ''' </summary>
    Private Sub dtTanggal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtTanggal.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtTanggal.Enabled = False
            txtNo_Rek.Select()
        End If

    End Sub

    ''' <summary>
    ''' While Status is "New", every date change deletes the reserved row and reserves a fresh
    ''' number. The date is locked on Enter so this does not fire during entry.
    ''' </summary>
    Private Sub dtTanggal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTanggal.ValueChanged

        If Status <> "New" Then Exit Sub
        If txtNo_Trx.Text <> "" Then DELETE_Piutang_B_Head()
        GET_NUM()
        INS_NUM()

    End Sub

    ''' <summary>
    ''' The instalment number is required before the due date and lateness can be computed by
    ''' HITUNG_Tanggal.
    ''' </summary>
    Private Sub txtNo_Angsuran_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Angsuran.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Angsuran.Text = "" Then
                MsgBox("Maskukkan No Angsuran Terakhir!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)

            Else
                HITUNG_Tanggal()
                txtJumlah.Select()
            End If


        End If

    End Sub


    ''' <summary>
    ''' Confirming the amount stores its words for the report's Terbilang parameter and resets Bunga
    ''' and Denda to 0, so earlier values in those boxes are replaced. An empty or non-numeric
    ''' txtJumlah makes Convert.ToDecimal throw before the reset.
    ''' </summary>
    Private Sub txtJumlah_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJumlah.KeyDown
        If e.KeyCode = Keys.Enter Then
            Bilangan = Terbilang(Convert.ToDecimal(txtJumlah.Text)) & " Rupiah"
            txtBunga.Text = 0
            txtDenda.Text = 0
            txtBunga.Select()
        End If

    End Sub

    ''' <summary>
    ''' Posted blocks printing and saving. Otherwise the report is loaded and filled from the
    ''' current inputs and one copy is printed. Only then does Simpan run and the form reset, so the
    ''' printout uses the values before they are cleared. Setting Status to "New" before CLEAR_Text
    ''' lets its date reset reserve a number for the next entry.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Posted = True Then
            MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        Else
            ReportType = "Nota Piutang"
            GET_System()

            Select Case ReportType
                Case "Nota Piutang"
                    cryRpt.Close()
                    cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nota_Piutang.rpt")
                    GET_PARAMETER()
                    CrDBLogin()
                    CR.ReportSource = cryRpt
                    cryRpt.PrintToPrinter(1, False, 1, 0)
            End Select

            Simpan()

            Status = "New"
            Posted = False
            CLEAR_Text()
            dtTanggal.Enabled = True
            dtTanggal.Select()
        End If

    End Sub

    ''' <summary>
    ''' Same save-and-reset sequence as printing, without the report.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        If Posted = True Then
            MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        Else
            Simpan()
            Status = "New"
            Posted = False
            CLEAR_Text()
            dtTanggal.Enabled = True
            dtTanggal.Select()
        End If
    End Sub

    ''' <summary>
    ''' Releases the reservation only for a "New" entry. The row of an edited entry is never deleted
    ''' here. It then starts a fresh entry.
    ''' </summary>
    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        If Status = "New" Then
            DELETE_Piutang_B_Head()
        End If

        Status = "New"
        Posted = False
        CLEAR_Text()
        dtTanggal.Enabled = True
        dtTanggal.Select()
    End Sub

    ''' <summary>
    ''' Loads a listed row for viewing. A pending reservation is deleted first. Status becomes
    ''' "Edit" before DG_To_Text writes the date, so dtTanggal_ValueChanged exits without reserving.
    ''' While in Edit, closing or cancelling deletes nothing.
    ''' </summary>
    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        If Posted = True Then
            MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        Else
            MsgBox("Anda tidak dapat melakukan perubahan terhadap transaksi ini.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            If Status = "New" Then
                DELETE_Piutang_B_Head()
            End If
            Status = "Edit"
            DG_To_Text()
            DG_To_Text()
            dtTanggal.Select()
        End If

    End Sub

    ''' <summary>
    ''' Any change to the amount disables Save and Print until Enter in txtDenda recalculates and
    ''' enables them again.
    ''' </summary>
    Private Sub txtJumlah_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJumlah.TextChanged
        btnSimpan.Enabled = False
        btnPrint.Enabled = False

    End Sub

    ''' <summary>
    ''' Opens the account search with Status_Form "Penyesuaian". Outside "Basic" mode it is shown
    ''' inside MDI_Parent.
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With PB_Nasabah_List
            .Status_Form = "Penyesuaian"

            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Recalculates with the new Bunga before moving on to Denda.
    ''' </summary>
    Private Sub txtBunga_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBunga.KeyDown
        If e.KeyCode = Keys.Enter Then
            HITUNG_MANUAL()
            txtDenda.Select()

        End If

    End Sub

    ''' <summary>
    ''' An emptied box is set back to "0" so HITUNG_MANUAL always has a number to convert. Setting
    ''' the text raises this handler once more, which then sees "0" and stops.
    ''' </summary>
    Private Sub txtBunga_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBunga.TextChanged
        If txtBunga.Text = "" Then
            txtBunga.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Recalculates and enables Save and Print. This is where a manual entry becomes ready to save.
    ''' </summary>
    Private Sub txtDenda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDenda.KeyDown
        If e.KeyCode = Keys.Enter Then
            HITUNG_MANUAL()
            btnSimpan.Enabled = True
            btnPrint.Enabled = True
            btnSimpan.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Same empty-to-"0" rule as txtBunga, for the Denda conversion.
    ''' </summary>
    Private Sub txtDenda_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDenda.TextChanged
        If txtDenda.Text = "" Then
            txtDenda.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' Closing raises FormClosed, which releases a "New" reservation.
    ''' </summary>
    Private Sub btnTutup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTutup.Click

        Me.Close()

    End Sub
End Class

' Drives a Windows Forms screen that loads, creates and updates one TBS_Nasabah row keyed by
' No_Rek, and can print a Crystal Reports slip for it. Pressing Enter in txtNo_Rek runs
' CEK_Rekening. If a row exists, the form switches to Status "Edit" with button text "Update".
' Otherwise it switches to Status "New" with button text "Simpan". UPDATE_TBS_Nasabah later picks
' INSERT or UPDATE from that button text, not from Status. Lookups chain through CEK_Nasabah
' (TBLNasabah by No_ID), CEK_Kolektor and CEK_Jenis (defaults from TBS_Jenis). Status, the Posted
' and Editing flags and My.Settings.Data_Awal together decide which inputs are enabled.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO

Public Class TBS_Nasabah
    ''' <summary>
    ''' Holds "New" or "Edit" and is read by FIRST_Load, Enable_Content, CEK_Jenis and
    ''' btnSimpan_Click. It is Public, so code outside the form can set it before the form loads.
    ''' </summary>
    Public Status As String
    Dim Jurnaling As Boolean
    Dim strSQLTBS_Jenis As String
    Dim cmdTBS_Jenis As SqlCommand
    Dim daTBS_Jenis As SqlDataAdapter
    Dim drTBS_Jenis As SqlDataReader
    ''' <summary>
    ''' Holds the TBS_Jenis rows under the table name MDT_TBS_Jenis. SELECT_Jenis refills it, and
    ''' CEK_Rekening binds cboJenis to that table.
    ''' </summary>
    Dim dsTBS_Jenis As New DataSet
    Dim dtTBS_Jenis As New DataTable
    Dim dvTBS_Jenis As DataView

    ''' <summary>
    ''' Draws the source image into a new Bitmap using high-quality bicubic interpolation. The
    ''' returned bitmap is always size.Width by size.Height, so a 400x300 picture passed with New
    ''' Size(135, 135) comes back 135x135, stretched. The caller owns the new image and should
    ''' dispose it, as UPDATE_TBS_Nasabah does.
    ''' </summary>
    Shared Function ResizeImage(ByVal image As Image, ByVal size As Size, Optional ByVal preserveAspectRatio As Boolean = False) As Image
        Dim newWidth As Integer
        Dim newHeight As Integer
        If preserveAspectRatio Then

            Dim originalWidth As Integer = image.Width
            Dim originalHeight As Integer = image.Height

            Dim percentWidth As Single = size.Width / originalWidth
            Dim percentHeight As Single = size.Height / originalHeight

            Dim percent As Single = If(percentHeight < percentWidth, percentHeight, percentWidth)
            newWidth = size.Width
            newHeight = size.Height
        Else
            newWidth = size.Width
            newHeight = size.Height
        End If
        ' A fresh bitmap is created at the target size, so the source image itself is not altered.
        Dim newImage As Image = New Bitmap(newWidth, newHeight)
        ' Using disposes the Graphics object once drawing is done, even if DrawImage throws.
        Using graphicsHandle As Graphics = Graphics.FromImage(newImage)
            graphicsHandle.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            graphicsHandle.DrawImage(image, 0, 0, newWidth, newHeight)
        End Using
        Return newImage
    End Function

    ''' <summary>
    ''' Resets the form for a fresh entry: it clears inputs, disables save and cancel, and reloads
    ''' the TBS_Jenis list. When Status is already "New" it also proposes the next No_Rek through
    ''' GET_NUM. txtNo_Rek is left enabled and focused, so the next Enter runs CEK_Rekening.
    ''' </summary>
    Sub FIRST_Load()
        CLEAR_Text()
        btnSimpan.Enabled = False
        btnBatal.Enabled = False
        btnSimpan.Text = "Simpan"
        ' A CheckState of 1 is CheckState.Checked.
        chkAktif.CheckState = 1
        If Status = "New" Then Call GET_NUM()
        txtNo_Rek.Enabled = True
        txtNo_Rek.Select()
        SELECT_Jenis()

    End Sub
    ''' <summary>
    ''' Proposes the next No_Rek as an eight-character zero-padded string built from MAX(No_Rek).
    ''' The maximum loses its first character and any dots before parsing, then is incremented and
    ''' left-padded. Example: a max of "00000041" becomes "0000041", which parses to 41, then 42,
    ''' then "00000042". An empty table (DBNull) gives "00000001". On any error txtNo_Rek is cleared
    ''' and a message names this method.
    ''' </summary>
    Sub GET_NUM()
        Dim strnumeric As String
        Dim intnumeric As Integer

        Dim strnumadd As String
        Dim straddition As String
        Try
            Dim SQLCmd As New SqlCommand("SELECT MAX([No_Rek]) AS MaxID FROM TBS_Nasabah", CONN.Open)
            Dim val As Object

            val = SQLCmd.ExecuteScalar
            If val Is DBNull.Value Then
                intnumeric = 1
                strnumeric = "0000000" + intnumeric.ToString
            ElseIf val = 0 Then
                intnumeric = 1
                strnumeric = "0000000" + intnumeric.ToString
            Else
                strnumeric = CStr(val)
                intnumeric = CInt(strnumeric.Remove(0, 0))
                intnumeric = CInt(strnumeric.Remove(0, 1).Replace(".", ""))
                intnumeric = intnumeric + 1
                strnumeric = intnumeric.ToString
                Dim CharCount As Integer = strnumeric.Length
                ' The pad length makes the total eight characters. A result of nine or more digits
                ' matches no line, leaving strnumadd unset, so Insert throws and the catch path
                ' clears txtNo_Rek.
                If CharCount = 1 Then strnumadd = "0000000"
                If CharCount = 2 Then strnumadd = "000000"
                If CharCount = 3 Then strnumadd = "00000"
                If CharCount = 4 Then strnumadd = "0000"
                If CharCount = 5 Then strnumadd = "000"
                If CharCount = 6 Then strnumadd = "00"
                If CharCount = 7 Then strnumadd = "0"
                If CharCount = 8 Then strnumadd = ""
                strnumeric = strnumeric.Insert(0, strnumadd)
            End If
            txtNo_Rek.Text = strnumeric
            CONN.Close()
        Catch ex As Exception
            CONN.Close()
            txtNo_Rek.Text = ""
            ' The message is prefixed with the running method's name, taken through reflection, so
            ' the same pattern can be pasted into any method.
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            txtNo_Rek.Select()
        End Try

    End Sub
    ''' <summary>
    ''' Locks the detail inputs for viewing but enables btnSimpan. It runs after load, after cancel,
    ''' and for rows CEK_Rekening finds when they are posted or Editing is False.
    ''' </summary>
    Sub Disable_Content()
        txtNo_ID.Enabled = False
        txtBunga.Enabled = False
        txtPajak.Enabled = False
        txtPotongan.Enabled = False
        txtSaldo_Awal.Enabled = False
        txtKolektor.Enabled = False
        btnCari.Enabled = False
        btnNew.Enabled = False
        btnCariKolektor.Enabled = False
        btnSimpan.Enabled = True
        Chk_Lama.Enabled = False
        chkAktif.Enabled = False
    End Sub
    ''' <summary>
    ''' Unlocks the detail inputs. How Chk_Lama and txtSaldo_Awal end up depends on
    ''' My.Settings.Data_Awal ("Locked" or "On Progress") and on Status.
    ''' </summary>
    Sub Enable_Content()
        ' With Data_Awal "Locked", Chk_Lama is forced off and disabled. Otherwise a new record
        ' defaults it to checked, while an edited record keeps the value CEK_Rekening loaded.
        If My.Settings.Data_Awal = "Locked" Then
            Chk_Lama.Checked = False
            Chk_Lama.Enabled = False

        Else
            If Status <> "Edit" Then Chk_Lama.Checked = True
            Chk_Lama.Enabled = True
        End If
        txtNo_ID.Enabled = True
        txtBunga.Enabled = True
        txtKolektor.Enabled = True
        txtPajak.Enabled = True
        txtPotongan.Enabled = True


        ' Setting Chk_Lama.Checked above can already have toggled txtSaldo_Awal through
        ' Chk_Lama_CheckedChanged; the lines here run afterwards and decide the final state.
        ' Example: Status "New", Data_Awal "On Progress", Chk_Lama checked gives an editable
        ' txtSaldo_Awal. A Data_Awal outside the two listed values leaves Enabled as the event
        ' handler set it.
        If Chk_Lama.Checked Then
            If Status = "New" And My.Settings.Data_Awal = "On Progress" Then
                txtSaldo_Awal.Enabled = True
            ElseIf Status = "New" And My.Settings.Data_Awal = "Locked" Then
                txtSaldo_Awal.Enabled = False
            ElseIf Status = "Edit" And My.Settings.Data_Awal = "Locked" Then
                txtSaldo_Awal.Enabled = False
            ElseIf Status = "Edit" And My.Settings.Data_Awal = "On Progress" Then
                txtSaldo_Awal.Enabled = True
            End If
        Else
            ' The integer 0 is converted implicitly to the text "0", so an unchecked Chk_Lama
            ' always saves an opening balance of zero.
            txtSaldo_Awal.Text = 0
            txtSaldo_Awal.Enabled = False
        End If
        chkAktif.Enabled = True
        btnCari.Enabled = True
        btnNew.Enabled = True
        btnCariKolektor.Enabled = True
        btnSimpan.Enabled = True
    End Sub

    ''' <summary>
    ''' Resets the detail inputs to their defaults: txtSplited takes My.Settings.TBS_Splited, and
    ''' chkAktif and chkAdm start checked. txtNo_Rek, cboJenis and txtNamaKolektor are not touched.
    ''' Clearing Chk_Lama raises its CheckedChanged handler, which disables txtSaldo_Awal.
    ''' </summary>
    Sub CLEAR_Text()
        txtNo_ID.Text = ""
        txtNama.Text = ""
        txtBunga.Text = ""
        txtPajak.Text = 0
        txtPotongan.Text = 0
        txtSaldo_Awal.Text = 0
        txtSplited.Text = My.Settings.TBS_Splited
        txtKolektor.Text = ""
        Chk_Lama.Checked = False
        chkAktif.Checked = True
        chkAdm.Checked = True
        PicGambar.Image = Nothing
        txtSaldo_Min_Bunga.Text = ""
        txtPengendapan.Text = ""
        ' This second assignment leaves txtPotongan blank rather than 0. btnSimpan_Click sets it
        ' back to 0 after its reset.
        txtPotongan.Text = ""
    End Sub

    ''' <summary>
    ''' Reloads every TBS_Jenis row into dsTBS_Jenis under the name MDT_TBS_Jenis. The DataSet is
    ''' cleared first, so repeated calls from FIRST_Load do not stack duplicate rows. On failure a
    ''' message is shown and CONN is closed.
    ''' </summary>
    Sub SELECT_Jenis()
        Try

            cmdTBS_Jenis = New SqlClient.SqlCommand
            cmdTBS_Jenis.Connection = CONN.Open
            ' A CommandType of 1 is CommandType.Text.
            cmdTBS_Jenis.CommandType = 1
            cmdTBS_Jenis.CommandText = "Select * From TBS_Jenis"
            daTBS_Jenis = New SqlDataAdapter(cmdTBS_Jenis)
            dsTBS_Jenis.Clear()
            daTBS_Jenis.Fill(dsTBS_Jenis, "MDT_TBS_Jenis")

            CONN.Close()
            dtTBS_Jenis = dsTBS_Jenis.Tables("MDT_TBS_Jenis")

        Catch ex As Exception
            MsgBox("Error Getting TBS_Jenis" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Looks up txtNo_Rek in TBS_Nasabah. On a hit it sets Status "Edit", fills the controls, loads
    ''' the member name through CEK_Nasabah, and picks Disable_Content or Enable_Content from Posted
    ''' and Editing. On a miss it sets Status "New", optionally clears the inputs and enables them
    ''' for entry. Either way txtNo_Rek is then locked and btnBatal enabled, so another number can
    ''' only be typed after Batal runs FIRST_Load.
    ''' </summary>
    Sub CEK_Rekening()
        Dim SQLCmd As New System.Data.SqlClient.SqlCommand
        With SQLCmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .CommandText = "SELECT * FROM TBS_Nasabah WHERE No_Rek=@No_Rek"
        End With
        Try
            Reader = SQLCmd.ExecuteReader
            If Reader.Read Then
                Status = "Edit"
                txtNo_ID.Text = Reader("No_ID")
                txtBunga.Text = Format(Reader("Suku_Bunga"), "###,##0.##")
                txtSaldo_Awal.Text = Reader("Saldo_Awal")
                txtKolektor.Text = Reader("Kolektor")
                ' Rows whose Jurnal_ID is "Data Lama" or "00" count as old data. They become
                ' read-only (Posted) only when Data_Awal is "Locked". Example: Jurnal_ID "00" with
                ' Data_Awal "On Progress" gives a checked Chk_Lama and Posted False.
                If Reader("Jurnal_ID") = "Data Lama" Or Reader("Jurnal_ID") = "00" Then
                    Chk_Lama.Checked = True
                    If My.Settings.Data_Awal = "Locked" Then
                        Posted = True
                    Else
                        Posted = False
                    End If
                Else
                    Chk_Lama.Checked = False
                    Posted = False
                End If
                txtPotongan.Text = Format(Reader("Potongan_Bulanan"), "###,##0")
                txtSaldo_Min_Bunga.Text = Format(Reader("Saldo_Min_Bunga"), "###,##0")
                chkAktif.Checked = Reader("Aktif")
                chkAdm.Checked = Reader("Adm")


                ' cboJenis is bound before its Text is set, so the stored Jenis can match a loaded
                ' item. A resulting SelectedIndexChanged calls CEK_Jenis, which returns at once
                ' because Status is already "Edit", so the stored rate and amounts are kept.
                With cboJenis
                    .DataSource = dsTBS_Jenis.Tables("MDT_TBS_Jenis")
                    .DisplayMember = "Jenis"
                End With
                cboJenis.Text = Reader("Jenis")
                CEK_Jenis()

                txtPengendapan.Text = Format(Reader("Pengendapan"), "###,##0")

                ' TTD holds image bytes. A DBNull or unreadable value lands in the catch and
                ' leaves the picture box empty instead of failing the whole load.
                Try
                    Dim readByteArray As Byte() = CType(Reader("TTD"), Byte())
                    Dim stream As New MemoryStream(readByteArray)
                    PicGambar.Image = System.Drawing.Image.FromStream(stream)
                Catch ex As Exception
                    PicGambar.Image = Nothing
                End Try

                ' A NULL Splited is shown as 0, so the later Convert.ToDecimal in
                ' UPDATE_TBS_Nasabah has a number to parse.
                If Not IsDBNull(Reader("Splited")) Then
                    txtSplited.Text = Reader("Splited")
                Else
                    txtSplited.Text = 0
                End If
                ' The reader is closed before CEK_Nasabah, which assigns Reader again for its own
                ' query.
                Reader.Close()
                CEK_Nasabah()
                btnSimpan.Text = "Update"
                ' Posted rows always stay locked. Unposted rows unlock only when Editing is True.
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
                Reader.Close()
                Status = "New"
                ' Answering No keeps whatever was already typed, so those entries carry over to
                ' the new No_Rek.
                Msg = MsgBox("Kosongkan Data Isian?", MsgBoxStyle.YesNo)
                If Msg = vbYes Then
                    CLEAR_Text()
                End If
                With cboJenis
                    .DataSource = dsTBS_Jenis.Tables("MDT_TBS_Jenis")
                    .DisplayMember = "Jenis"
                End With
                Posted = False
                txtNo_ID.Select()
                btnSimpan.Text = "Simpan"
                Enable_Content()
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            Status = "New"
            CLEAR_Text()
            txtNo_ID.Select()
            btnSimpan.Text = "Simpan"
        End Try
        txtNo_Rek.Enabled = False
        btnBatal.Enabled = True
        ' The connection is closed here on every path through the method, including after the
        ' catch.
        CONN.Close()
        SQLCmd = Nothing
    End Sub
    ''' <summary>
    ''' Fills the member name for txtNo_ID. Errors are shown and leave the name as it was.
    ''' </summary>
    Sub CEK_Nasabah()
        Dim SQLCmd As New System.Data.SqlClient.SqlCommand
        With SQLCmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            .CommandText = "Select Nama_Nasabah From TBLNasabah Where No_ID=@No_ID"
        End With
        Try
            Reader = SQLCmd.ExecuteReader
            ' On a match focus moves on to txtBunga. With no match the exclamation is shown and
            ' txtNama keeps its previous text.
            If Reader.Read Then
                txtNama.Text = Reader.GetValue(0)
                txtBunga.Select()
            Else
                MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", MsgBoxStyle.Exclamation)
            End If
            Reader.Close()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Fills txtNamaKolektor from TBS_Kolektor by ID_Kolektor. The Finally block also runs on both
    ''' Exit Sub paths, so Reader and CONN are closed whether or not the collector is found. A miss
    ''' leaves txtNamaKolektor as it was.
    ''' </summary>
    Sub CEK_Kolektor()
        Dim SQLCmd As New System.Data.SqlClient.SqlCommand
        With SQLCmd
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kolektor", txtKolektor.Text)
            .CommandText = "Select * From TBS_Kolektor Where ID_Kolektor=@Kolektor"
        End With
        Try
            Reader = SQLCmd.ExecuteReader
            If Reader.Read = True Then
                txtNamaKolektor.Text = Reader("Nama")
            Else
                MsgBox("Kolektor Tidak Ditemukan", MsgBoxStyle.Critical)
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            If Reader IsNot Nothing Then Reader.Close()
            CONN.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Checks that the listed inputs are non-empty; txtNamaKolektor is included, so a collector
    ''' name must be present. It then regroups txtSaldo_Awal, e.g. "1500000" becomes "1,500,000"
    ''' under a culture that groups with commas, and enables save, print, cancel and delete. A
    ''' non-numeric txtSaldo_Awal makes CDec throw to the caller.
    ''' </summary>
    Sub CEK_Textbox()
        If txtNo_ID.Text <> "" And txtNama.Text <> "" And txtBunga.Text <> "" And txtPajak.Text <> "" And txtPotongan.Text <> "" And txtSaldo_Awal.Text <> "" And txtKolektor.Text <> "" And txtNamaKolektor.Text <> "" Then
            txtSaldo_Awal.Text = Format(CDec(txtSaldo_Awal.Text), "###,##0")

            btnSimpan.Enabled = True
            btnPrint.Enabled = True
            btnBatal.Enabled = True
            btnHapus.Enabled = True
            btnSimpan.Focus()
        Else
            MsgBox("Data belum Lengkap.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Writes one TBS_Transaksi row for a newly created account, dated today. Kode_Trx is 1002,
    ''' Debet, Kredit and Saldo are zero, Keterangan is "Saldo Awal" and Jurnal_ID is "00". No_Trx
    ''' reuses the No_Rek text. btnSimpan_Click calls it after the TBS_Nasabah insert, for new rows
    ''' with Chk_Lama unchecked.
    ''' </summary>
    Sub INS_Transaksi()
        Dim SQLCmd As New SqlClient.SqlCommand
        With SQLCmd
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo_Rek.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", 1002)
            .Parameters.AddWithValue("@Debet", 0)
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Saldo", 0)
            .Parameters.AddWithValue("@Keterangan", "Saldo Awal")
            .Parameters.AddWithValue("@Jurnal_ID", "00")
            .Parameters.AddWithValue("@User_ID", User_ID)

            .CommandText = "INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID) VALUES(@No_Trx,@No_Rek,@Tgl_Trx,@Kode_Trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID)"
            ' Finally closes CONN, and any insert error still propagates to btnSimpan_Click.
            Try
                .ExecuteNonQuery()
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Saves the form to TBS_Nasabah. Button text "Simpan" inserts, and "Update" rewrites the row
    ''' with the same No_Rek. Each numeric box goes through Convert.ToDecimal, so an empty or
    ''' non-numeric one throws before any statement runs, and btnSimpan_Click's catch reports it.
    ''' </summary>
    Sub UPDATE_TBS_Nasabah()
        Dim SQLCmd As New System.Data.SqlClient.SqlCommand
        With SQLCmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            .Parameters.AddWithValue("@Suku_Bunga", Convert.ToDecimal(txtBunga.Text))
            .Parameters.AddWithValue("@Saldo_Awal", Convert.ToDecimal(txtSaldo_Awal.Text))
            ' CheckState is passed as its enum value, so Checked is stored as 1 and Unchecked as
            ' 0.
            .Parameters.AddWithValue("@Aktif", chkAktif.CheckState)
            .Parameters.AddWithValue("@Adm", chkAdm.CheckState)
            ' An unchecked Chk_Lama writes "000" and a checked one writes "Data Lama".
            ' CEK_Rekening treats "Data Lama" as old data when the row is reloaded.
            If Chk_Lama.Checked = False Then
                .Parameters.AddWithValue("@Jurnal_ID", "000")
            Else
                .Parameters.AddWithValue("@Jurnal_ID", "Data Lama")
            End If
            .Parameters.AddWithValue("@Pajak_Bunga", Convert.ToDecimal(txtPajak.Text))
            .Parameters.AddWithValue("@Potongan_Bulanan", Convert.ToDecimal(txtPotongan.Text))
            .Parameters.AddWithValue("@Saldo_Min_Bunga", Convert.ToDecimal(txtSaldo_Min_Bunga.Text))
            .Parameters.AddWithValue("@Kolektor", txtKolektor.Text)
            .Parameters.AddWithValue("@Splited", Convert.ToDecimal(txtSplited.Text))
            .Parameters.AddWithValue("@Jenis", cboJenis.Text)
            .Parameters.AddWithValue("@Pengendapan", Convert.ToDecimal(txtPengendapan.Text))
            ' The signature picture is shrunk to 135x135 and stored as PNG bytes. GotImage picks a
            ' statement with or without TTD, so an empty picture box leaves an existing TTD
            ' untouched on update and omits the column on insert.
            Dim GotImage As Boolean
            Try
                Dim stream = New MemoryStream
                If PicGambar.Image IsNot Nothing Then
                    Dim resizeImage2 As Image = ResizeImage(PicGambar.Image, New Size(135, 135), False)
                    resizeImage2.Save(stream, System.Drawing.Imaging.ImageFormat.Png)
                    ' The resized copy is disposed once its bytes are in the stream;
                    ' PicGambar.Image itself is kept.
                    resizeImage2.Dispose()
                    Dim picinbyte = stream.ToArray
                    .Parameters.AddWithValue("@TTD", picinbyte)
                    GotImage = True
                Else
                    GotImage = False
                End If
            Catch ex As Exception
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try

            If btnSimpan.Text = "Simpan" Then
                If GotImage = True Then
                    ' This INSERT has no column list, so it depends on the table's column order
                    ' matching the parameter order exactly.
                    .CommandText = "INSERT INTO TBS_Nasabah VALUES(@No_Rek,@No_ID,@Suku_Bunga,@Saldo_Awal,@Aktif,@Jurnal_ID,@Pajak_Bunga,@Potongan_Bulanan,@Saldo_Min_Bunga,@Kolektor,@TTD,@Splited,@Adm,@Jenis,@Pengendapan)"
                Else
                    .CommandText = "INSERT INTO TBS_Nasabah (No_Rek,No_ID,Suku_Bunga,Saldo_Awal,Aktif,Jurnal_ID,Pajak_Bunga,Potongan_Bulanan,Saldo_Min_Bunga,Kolektor,Splited,Adm,Jenis,Pengendapan) VALUES(@No_Rek,@No_ID,@Suku_Bunga,@Saldo_Awal,@Aktif,@Jurnal_ID,@Pajak_Bunga,@Potongan_Bulanan,@Saldo_Min_Bunga,@Kolektor,@Splited,@Adm,@Jenis,@Pengendapan)"
                End If
            ElseIf btnSimpan.Text = "Update" Then
                If GotImage = True Then
                    ' No_Rek appears both in SET and in WHERE with the same value, so this
                    ' statement never changes a row's key.
                    .CommandText = "UPDATE TBS_Nasabah SET No_Rek=@No_Rek,No_ID=@No_ID,Suku_Bunga=@Suku_Bunga,Saldo_Awal=@Saldo_Awal,Aktif=@Aktif,Jurnal_ID=@Jurnal_ID,Pajak_Bunga=@Pajak_Bunga,Potongan_Bulanan=@Potongan_Bulanan,Saldo_Min_Bunga=@Saldo_Min_Bunga, Kolektor=@Kolektor, TTD=@TTD,Splited=@Splited,Adm=@Adm, Jenis=@Jenis, Pengendapan=@Pengendapan WHERE No_Rek=@No_Rek"
                Else
                    .CommandText = "UPDATE TBS_Nasabah SET No_Rek=@No_Rek,No_ID=@No_ID,Suku_Bunga=@Suku_Bunga,Saldo_Awal=@Saldo_Awal,Aktif=@Aktif,Jurnal_ID=@Jurnal_ID,Pajak_Bunga=@Pajak_Bunga,Potongan_Bulanan=@Potongan_Bulanan,Saldo_Min_Bunga=@Saldo_Min_Bunga, Kolektor=@Kolektor,Splited=@Splited,Adm=@Adm, Jenis=@Jenis, Pengendapan=@Pengendapan WHERE No_Rek=@No_Rek"
                End If

            End If
        End With

        ' Finally closes CONN even when the statement fails, and the exception still reaches
        ' btnSimpan_Click.
        Try
            SQLCmd.ExecuteNonQuery()
        Finally
            CONN.Close()
        End Try

    End Sub

    ''' <summary>
    ''' For new records only, copies the selected TBS_Jenis defaults into txtBunga, txtPengendapan,
    ''' txtSaldo_Min_Bunga and txtPotongan (taken from Administrasi). In Edit mode it returns at
    ''' once, so values loaded by CEK_Rekening survive a change of cboJenis. An empty cboJenis text
    ''' also skips the lookup.
    ''' </summary>
    Sub CEK_Jenis()
        If Status = "New" Then
            If cboJenis.Text = "" Then Exit Sub
            Dim SQLCmd As New SqlClient.SqlCommand
            With SQLCmd
                .Connection = CONN.Open
                .Parameters.AddWithValue("@Jenis", cboJenis.Text)
                .CommandText = "SELECT * FROM TBS_Jenis WHERE Jenis=@Jenis"
            End With
            Reader = SQLCmd.ExecuteReader
            If Reader.Read Then
                ' Here the rate always shows two decimals, e.g. 5.5 becomes "5.50", whereas
                ' CEK_Rekening's "###,##0.##" drops trailing zeros.
                txtBunga.Text = Format(Reader("Suku_Bunga"), "###,##0.#0")
                txtPengendapan.Text = Format(Reader("Pengendapan"), "###,##0")
                txtSaldo_Min_Bunga.Text = Format(Reader("Saldo_Min_Bunga"), "###,##0")
                txtPotongan.Text = Format(Reader("Administrasi"), "###,##0")
            End If
            Reader.Close()
        End If

    End Sub

    ''' <summary>
    ''' Fills cryRpt's report parameters using one repeated pattern: for each named field, take its
    ''' CurrentValues, add one discrete value and apply it back. Company name, address and phone
    ''' come from GET_System. Terbilang takes Bilangan, so the caller must set Bilangan before
    ''' calling.
    ''' </summary>
    Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        ' GET_System refreshes Dalsatro, Alamat and Telpon before they are written into the
        ' parameters below.
        Call GET_System()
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


        ' The No_Trx parameter is filled from txtJurnal_ID.Text, not from No_Rek.
        crParameterFieldLocation = crParameterFieldDefinitions("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtJurnal_ID.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Date.Today.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jenis_Bayar")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = "Saldo Awal Tabungan"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Jumlah receives the displayed text, e.g. "1,500,000", not a parsed number.
        crParameterDiscreteValue.Value = txtSaldo_Awal.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Terbilang")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Bilangan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)


    End Sub
    ''' <summary>
    ''' Reads NamaPerusahaan, Alamat and Tlp from the System table into Dalsatro, Alamat and Telpon.
    ''' With several rows the last one wins, because each pass overwrites them. With no rows they
    ''' keep their previous contents. An error during reading sets all three to "-".
    ''' </summary>
    Sub GET_System()
        cmdSystem = New System.Data.SqlClient.SqlCommand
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
        Catch ex As Exception
            Dalsatro = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub
    ''' <summary>
    ''' This handler fires whenever Checked changes, including changes made from code in CLEAR_Text,
    ''' Enable_Content and CEK_Rekening. txtSaldo_Awal therefore follows the box unless later code
    ''' overrides it.
    ''' </summary>
    Private Sub Chk_Lama_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Lama.CheckedChanged
        If Chk_Lama.Checked = True Then ' jika bukan rekening baru
            txtSaldo_Awal.Enabled = True
        Else
            txtSaldo_Awal.Enabled = False
        End If
    End Sub

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        ' Nasabah_List is the Visual Basic default form instance, so repeated clicks reuse one
        ' window. It opens as a sibling MDI child with Status_Form "TBS".
        With Nasabah_List
            .Status_Form = "TBS"
            .MdiParent = Me.MdiParent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Opens the Nasabah form in "New" mode as a sibling MDI child, with Status_Form "TBS" and
        ' rdo1 preselected.
        With Nasabah
            .Status = "New"
            .Status_Form = "TBS"
            .MdiParent = Me.MdiParent
            .rdo1.Checked = True
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Enter on an empty ID opens the search, and Enter with text runs CEK_Nasabah. F5 always opens
    ''' the search, matching the F5 hint in CEK_Nasabah's not-found message.
    ''' </summary>
    Private Sub txtNo_ID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_ID.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_ID.Text = "" Then
                btnCari.PerformClick()
            Else
                CEK_Nasabah()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub TBS_Nasabah_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' FIRST_Load disables btnSimpan and Disable_Content then re-enables it, so the form opens
        ' with the inputs locked but save available.
        FIRST_Load()
        Disable_Content()


    End Sub

    Private Sub txtBunga_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBunga.GotFocus
        ' An empty rate is filled with My.Settings.TBS_Bunga when the box gains focus.
        If txtBunga.Text = "" Then txtBunga.Text = My.Settings.TBS_Bunga
        txtBunga.Select()
    End Sub

    Private Sub txtBunga_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBunga.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' With Data_Awal "Locked" the opening balance cannot be edited, so Enter jumps
            ' straight to txtKolektor.
            If My.Settings.Data_Awal = "Locked" Then ' Jika diLock tidak select saldo awal
                txtKolektor.Select()
            Else
                txtSaldo_Awal.Select()
            End If
        End If
    End Sub

    Private Sub txtSaldo_Awal_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSaldo_Awal.KeyDown
        If e.KeyCode = Keys.Enter Then txtKolektor.Select()
    End Sub

    ''' <summary>
    ''' Saves the form, then adds the opening transaction for a new account whose Chk_Lama is
    ''' unchecked. It then logs the action using the current Status and opening balance, and resets
    ''' the form for the next new entry. An exception stops the sequence where it occurred: a failed
    ''' INS_Transaksi leaves the TBS_Nasabah row already saved and the form not reset.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        Try
            Call UPDATE_TBS_Nasabah()
            If Chk_Lama.Checked = False And Status = "New" Then
                Call INS_Transaksi()
            End If
            ' CDbl parses the grouped text such as "1,500,000" under the current culture.
            Call LOG(Status, "Nasabah Tabungan", txtNo_Rek.Text, CDbl(txtSaldo_Awal.Text), "")
            CLEAR_Text()
            Status = "New"
            FIRST_Load()
            ' These restore 0 in the two fields that the reset inside FIRST_Load left blank or
            ' zeroed.
            txtPajak.Text = 0
            txtPotongan.Text = 0
            MsgBox("Data Tersimpan", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        ' FIRST_Load runs before Status is set to "New", so GET_NUM proposes a number only if
        ' Status was already "New" when cancel was pressed.
        CLEAR_Text()
        FIRST_Load()
        Status = "New"
        Disable_Content()
    End Sub


    Private Sub btnPrint_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPrint.MouseClick
        ' A left click opens the print menu at the pointer position inside btnPrint.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ContextMenu.Show(btnPrint, e.Location)
        End If
    End Sub

    Private Sub BuktiKasMasukToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuktiKasMasukToolStripMenuItem.Click
        ' Bilangan is built first, from txtSaldo_Awal through Terbilang plus " Rupiah", because
        ' GET_PARAMETER reads it. The report is then closed and reloaded from the Report folder
        ' under the startup path. Parameters are applied and CrDBLogin runs before one copy is
        ' printed.
        Bilangan = Terbilang(Convert.ToDecimal(Convert.ToDecimal(txtSaldo_Awal.Text))) & " Rupiah"
        Call GET_System()
        cryRpt.Close()
        Dim pathin As String = Application.StartupPath & "\Report\rptTBS_BKM.rpt"
        cryRpt.Load(pathin)
        Call GET_PARAMETER()
        CrDBLogin()
        CR.ReportSource = cryRpt
        cryRpt.PrintToPrinter(1, False, 1, 0)
    End Sub

    Private Sub DetailNasabahKartuDepositoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailNasabah.Click

        ' ReportType tells the shared Reports_General form which report to show. Outside "Basic"
        ' mode that form becomes an MDI child.
        ReportType = "TBS Nasabah Detail"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtPotongan_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPotongan.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty opening balance is set to 0 before focus moves there, so later decimal
            ' conversions have a number to parse.
            If txtSaldo_Awal.Text = "" Then txtSaldo_Awal.Text = 0
            txtSaldo_Awal.Select()
        End If
    End Sub

    Private Sub txtPajak_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPajak.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in txtPajak overwrites txtPotongan with My.Settings.TBS_Potongan formatted
            ' with grouping, replacing any value copied by CEK_Jenis.
            txtPotongan.Text = Format(CDec(My.Settings.TBS_Potongan), "###,##0")
            txtPotongan.Select()
        End If
    End Sub

    Private Sub btnCariKolektor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCariKolektor.Click
        ' Opens the collector search as an MDI child outside "Basic" mode and puts the cursor in
        ' its search box.
        With Find_Kolektor
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .txtCari.Select()
        End With
    End Sub

    Private Sub txtKolektor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKolektor.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty ID opens the search. Otherwise CEK_Kolektor looks up the name, and
            ' CEK_Textbox then runs whatever the lookup result.
            If txtKolektor.Text = "" Then
                btnCariKolektor.PerformClick()
            Else
                CEK_Kolektor()
                CEK_Textbox()
            End If
        End If
    End Sub

    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty account number is ignored, so CEK_Rekening only ever queries a typed value.
            If txtNo_Rek.Text = "" Then Exit Sub
            CEK_Rekening()
        End If
    End Sub

    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        ' Sumber points to the same report file that BuktiKasMasuk prints, so layout edits affect
        ' that printout.
        Sumber = Application.StartupPath & "\Report\rptTBS_BKM.rpt"
        Edit_layout()
    End Sub

    ''' <summary>
    ''' The chosen file is loaded into PicGambar and replaced by a 200x200 copy. UPDATE_TBS_Nasabah
    ''' later shrinks it again to 135x135 for storage. Cancelling the dialog leaves the picture
    ''' unchanged.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        OFDAmbil_Gambar.Filter = "Image File (*.jpg;*.jpeg;*.bmp;*.png)|*.jpg;*.jpeg;*.bmp;*.png"
        OFDAmbil_Gambar.RestoreDirectory = True
        If OFDAmbil_Gambar.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        If OFDAmbil_Gambar.FileName <> "" Then
            PicGambar.SizeMode = PictureBoxSizeMode.StretchImage
            PicGambar.ImageLocation = OFDAmbil_Gambar.FileName
            PicGambar.Load()
            PicGambar.Image = ResizeImage(PicGambar.Image, New Size(200, 200), False)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If PicGambar.Image Is Nothing Then Exit Sub
        Msg = MsgBox("Hapus?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question)
        If Msg = vbYes Then
            ' The picture is cleared only when the dialog returns Yes. A later save then omits
            ' TTD, so a stored signature is not removed by this.
            PicGambar.Image = Nothing
        Else
            Exit Sub
        End If
    End Sub

    Private Sub cboJenis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJenis.SelectedIndexChanged
        ' A changed type reapplies its defaults, but only while Status is "New".
        CEK_Jenis()
    End Sub

    Private Sub txtPengendapan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPengendapan.KeyDown

        ' Enter moves on only when the field has a value, giving the order Pengendapan, then
        ' Saldo_Min_Bunga, then Bunga.
        If e.KeyCode = Keys.Enter And txtPengendapan.Text <> "" Then
            txtSaldo_Min_Bunga.Select()
        End If

    End Sub

    Private Sub txtSaldo_Min_Bunga_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSaldo_Min_Bunga.KeyDown

        ' As with txtPengendapan, an empty minimum balance keeps focus here until a value is
        ' typed.
        If e.KeyCode = Keys.Enter And txtSaldo_Min_Bunga.Text <> "" Then
            txtBunga.Select()
        End If

    End Sub
End Class

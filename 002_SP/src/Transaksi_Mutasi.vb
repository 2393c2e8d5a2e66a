' Records a transfer journal entry: a transaction number is derived from the chosen date and
' reserved in Jurnal_Head, lines are staged in Jurnal_Detail_Temp, and Save copies them into
' Jurnal_Detail only when debits equal credits. Entry follows a keyboard sequence: Enter on the
' date reserves the number and unlocks the position combo, which unlocks the account box, then
' description, amount and Submit. Each Submit or row delete reloads the grid from the staging
' table, re-sums both sides and recolours txtBalance, and Save checks that colour. The class
' fields Index, Debet, Kredit, Balance and Status_Trx carry state between these steps, while the
' database helpers open the shared CONN per command and close it when done.
Imports System
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Public Class Transaksi_Mutasi

#Region "Deklarasi"
    ''' <summary>
    ''' Idx value for the next staged line, or the Idx of the line being edited. GET_INDEX sets it
    ''' before an insert and DG_To_Text sets it before an update.
    ''' </summary>
    Dim Index As Integer
    ''' <summary>
    ''' "New" makes Enter on the date generate and reserve a fresh number, and makes Save log an
    ''' Insert rather than an Edit. UNDO and a successful Save both reset it to "New".
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Set by CEK_Detail to "OK" when posted rows exist in Jurnal_Detail, "Not OK" when none exist,
    ''' and "" when the query fails. Close and Cancel branch on it.
    ''' </summary>
    Dim Status_Trx As String
    ''' <summary>
    ''' Totals from the last Test_Balance call. After_Submit reads them to preselect the opposite
    ''' side, and txtNominal_GotFocus reads Balance to prefill the amount.
    ''' </summary>
    Dim Debet As Double
    Dim Kredit As Double
    Dim Balance As Double
#End Region

    ''' <summary>
    ''' Builds the next number as the six-character yyMMdd prefix of dtTanggal plus a running
    ''' counter. The highest existing No_Trx with that prefix has its first six characters removed
    ''' and the rest incremented. For example, a maximum of prefix &amp; "1005" gives 1006. With no
    ''' match, MAX returns DBNull and the counter starts at 1001.
    ''' </summary>
    Sub GET_NUM()
        Dim Kodex As String
        Dim Ax As Integer

        Dim cmdMAX As New SqlClient.SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM Jurnal_Head WHERE  Left(No_Trx,6) =@Prefix", CONN.Open)
        cmdMAX.Parameters.AddWithValue("@Prefix", Format(dtTanggal.Value, "yyMMdd"))
        Dim No As Object = cmdMAX.ExecuteScalar()
        If No Is DBNull.Value Then
            Ax = 1001
        Else
            Kodex = CStr(No)
            Ax = CLng((Kodex.Remove(0, 6)))
            Ax += 1
        End If

        Kodex = Format(dtTanggal.Value, "yyMMdd") & Ax.ToString
        txtNo.Text = Kodex
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Takes the Idx in column 2 of the last visible grid row and adds one, so a last Idx of 3
    ''' gives 4. It reads the last row rather than the largest value, and an empty grid starts at 1.
    ''' </summary>
    Sub GET_INDEX()
        Dim i As Double
        i = DGJurnal.Rows.Count
        If i > 0 Then
            Index = DGJurnal.Item(2, DGJurnal.Rows.GetLastRow(DataGridViewElementStates.Visible)).Value + 1
        Else
            Index = 1
        End If
    End Sub

    ''' <summary>
    ''' Reserves the number by inserting a bare Jurnal_Head row right after GET_NUM. A later GET_NUM
    ''' for the same date then sees it as MAX and moves past it. The date, type and amount are
    ''' filled in later by UPDATE_Head.
    ''' </summary>
    Sub INS_NUM()
        cmdJurnal_Head = New SqlClient.SqlCommand

        With cmdJurnal_Head
            .Connection = CONN.Open

            Select Case List_Type
                Case "MUT"
                    .CommandText = "Insert Into Jurnal_Head (No_Trx) VALUES(@No_Trx)"
            End Select

            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)

            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try

        End With
    End Sub

    ''' <summary>
    ''' Looks up the typed code among Akun_Daftar accounts with MT=1. On a match, the name goes into
    ''' the read-only name box and the description and amount boxes are unlocked. Otherwise a
    ''' message is shown and focus returns to the code box.
    ''' </summary>
    Sub CEK_Akun()
        cmdAkun = New SqlClient.SqlCommand

        With cmdAkun
            .Connection = CONN.Open
            .CommandText = "Select (KodeAkun),(NamaAkun) From Akun_Daftar Where KodeAkun=@KodeAkun And MT=1"
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
        End With

        Try
            Reader = cmdAkun.ExecuteReader
            If Reader.Read Then
                ' Column 1 of the result is NamaAkun, matching the SELECT order.
                txtNakun.Text = Reader.GetValue(1)
                ENABLE_Control()
                txtKet.Select()
            Else
                MsgBox("Akun Dengan Nomor " & txtNokun.Text & " Tidak Ditemukan,Atau Akun Tersebut Bukan Merupan Akun Kas Atau Bank. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)
                txtNokun.Select()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Only the description and amount are unlocked here; the position combo and the account box
    ''' are unlocked by the date and combo Enter handlers.
    ''' </summary>
    Sub ENABLE_Control()
        txtKet.Enabled = True
        txtNominal.Enabled = True
    End Sub

    Sub DISABLE_Control()
        cmbPosisi.Enabled = False
        txtNokun.Enabled = False
        txtKet.Enabled = False
        txtNominal.Enabled = False
    End Sub

    Sub CBO_POSISI()
        cmbPosisi.Items.Clear()
        cmbPosisi.Items.Add("Debet")
        cmbPosisi.Items.Add("Kredit")
        cmbPosisi.Text = "Debet"
    End Sub

    ''' <summary>
    ''' Writes one line to the staging table. The amount goes to Debet or Kredit according to
    ''' cmbPosisi, and the other side gets 0, so each line has exactly one nonzero side.
    ''' </summary>
    Sub INS_Detail_Temp()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Idx", Index)
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
            .Parameters.AddWithValue("@NamaAkun", txtNakun.Text)

            If cmbPosisi.Text = "Debet" Then
                ' Convert.ToDecimal parses with the current culture, which accepts the group
                ' separators that txtNominal_KeyDown adds. For example, "1,500" read in a culture
                ' using comma grouping becomes 1500.
                .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Convert.ToDecimal(txtNominal.Text)))
            Else
                .Parameters.AddWithValue("@Debet", 0)
            End If

            If cmbPosisi.Text = "Kredit" Then
                .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Convert.ToDecimal(txtNominal.Text)))
            Else
                .Parameters.AddWithValue("@Kredit", 0)
            End If

            .Parameters.AddWithValue("@Keterangan", txtKet.Text)

            ' The button caption selects the mode: "Submit" inserts a new line under the Index
            ' from GET_INDEX. "Update" rewrites the line keyed by Idx and No_Trx that DG_To_Text
            ' loaded. Idx is set to its own value, so the key stays unchanged.
            If btnSubmit.Text = "Submit" Then
                .CommandText = "Insert Into Jurnal_Detail_Temp (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
            "VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,@NamaAkun,@Debet,@Kredit,@Keterangan)"
            Else
                .CommandText = "UPDATE Jurnal_Detail_Temp SET No_Trx=@No_Trx,Tanggal=@Tanggal,Idx=@Idx,KodeAkun=@KodeAkun,NamaAkun=@NamaAkun,Debet=@Debet,Kredit=@Kredit,Keterangan=@Keterangan WHERE Idx=@Idx AND No_Trx=@No_Trx"
            End If

            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' SUM over no matching rows returns NULL. CDec on DBNull throws, so the catch writes 0, and
    ''' Test_Balance can still parse the box.
    ''' </summary>
    Sub SUM_DEBET()
        cmdSumJurnal = New SqlClient.SqlCommand
        With cmdSumJurnal
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            .CommandText = "SELECT SUM(Debet) FROM Jurnal_Detail_Temp WHERE No_Trx=@No_Trx"
        End With
        Reader = cmdSumJurnal.ExecuteReader
        txtSumDebet.Clear()
        Try
            Do While Reader.Read
                ' The query yields a single row, so the loop runs once and writes the formatted
                ' total, for example 150000 becomes "150,000".
                txtSumDebet.Text = Format(CDec(Reader.GetValue(0)), "###,##0.##")
            Loop
        Catch ex As Exception
            txtSumDebet.Text = 0
        End Try
        CONN.Close()
    End Sub

    Sub SUM_KREDIT()
        cmdSumJurnal = New SqlClient.SqlCommand
        With cmdSumJurnal
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            .CommandText = "SELECT SUM(Kredit) FROM Jurnal_Detail_Temp WHERE No_Trx=@No_Trx"
        End With
        Reader = cmdSumJurnal.ExecuteReader
        txtSumKredit.Clear()
        Try
            Do While Reader.Read
                txtSumKredit.Text = Format(CDec(Reader.GetValue(0)), "###,##0.##")
            Loop
        Catch ex As Exception
            txtSumKredit.Text = 0
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Clears dsTemp before filling so a reload replaces the previous rows instead of appending to
    ''' them. The grid reads the table named MDT_Jurnal_Temp.
    ''' </summary>
    Sub SELECT_Jurnal_Detail_Temp()
        cmdTemp = New SqlClient.SqlCommand
        Try
            With cmdTemp
                .Connection = CONN.Open
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", txtNo.Text)
                .CommandText = "Select * From Jurnal_Detail_Temp Where No_Trx=@No_Trx Order By Idx"
            End With

            daTemp = New SqlClient.SqlDataAdapter(cmdTemp)
            dsTemp.Clear()
            daTemp.Fill(dsTemp, "MDT_Jurnal_Temp")
            dtTemp = dsTemp.Tables("MDT_Jurnal_Temp")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' FORMAT_DG must run after binding, because the columns it indexes only exist once the grid is
    ''' bound to MDT_Jurnal_Temp.
    ''' </summary>
    Sub DG()
        SELECT_Jurnal_Detail_Temp()
        With DGJurnal
            .DataSource = dsTemp.DefaultViewManager
            .DataMember = "MDT_Jurnal_Temp"
        End With

        FORMAT_DG()
    End Sub

    ''' <summary>
    ''' The column positions follow the order No_Trx, Tanggal, Idx, KodeAkun, NamaAkun, Debet,
    ''' Kredit, Keterangan. GET_INDEX, DELL_Temp and DG_To_Text rely on the same positions, so
    ''' reordering the table's columns shifts all of them.
    ''' </summary>
    Sub FORMAT_DG()
        With DGJurnal
            .Columns(0).Visible = False
            .Columns(1).Visible = False

            .Columns(2).Width = 40

            .Columns(3).Width = 70

            .Columns(4).Width = 200

            With .Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.##"
                .Width = 120
            End With

            With .Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.##"
                .Width = 120
            End With

            .Columns(7).Width = 195

        End With
    End Sub

    ''' <summary>
    ''' Emptying txtNo fires txtNo_TextChanged, which disables Cancel. The sums and balance are
    ''' reset to 0 rather than blank, so they stay parseable as numbers.
    ''' </summary>
    Sub CLEAR_Text()
        txtNo.Text = ""
        txtNokun.Text = ""
        txtNakun.Text = ""
        cmbPosisi.Text = ""
        txtKet.Text = ""
        txtNominal.Text = ""
        txtSumDebet.Text = 0
        txtSumKredit.Text = 0
        txtBalance.Text = 0
    End Sub

    ''' <summary>
    ''' Completes the reserved header with date, type and amount. Nominal is taken from the credit
    ''' total, which matches the debit total because Save only runs when the balance is zero.
    ''' </summary>
    Sub UPDATE_Head()
        cmdJurnal_Head = New SqlClient.SqlCommand

        With cmdJurnal_Head
            .Connection = CONN.Open

            Select Case List_Type
                Case "MUT"
                    .CommandText = "UPDATE Jurnal_Head SET No_Trx=@No_Trx,Tanggal=@Tanggal,Jenis_Trx=@Jenis_Trx,Nominal=@Nominal WHERE No_Trx=@No_Trx"
            End Select

            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Jenis_Trx", List_Type)
            .Parameters.AddWithValue("@Nominal", (Convert.ToDecimal(txtSumKredit.Text)))

            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' The copy runs only while the save button reads "Save". It moves every staged line for this
    ''' number into Jurnal_Detail in one INSERT…SELECT.
    ''' </summary>
    Sub INSERT_Detail()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open

            If btnSave.Text = "Save" Then
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                "SELECT No_Trx,Tanggal,Idx, KodeAkun, NamaAkun,Debet, Kredit, Keterangan FROM Jurnal_Detail_Temp" & _
                " WHERE No_Trx=@No_Trx"
                .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            Else
            End If

            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    Sub DEL_ALL_Temp()
        cmdTemp = New SqlClient.SqlCommand

        With cmdTemp
            .Connection = CONN.Open
            .CommandText = "DELETE FROM Jurnal_Detail_Temp WHERE No_Trx=@No_Trx"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Removes the staged line under the grid's current row, identified by its Idx in column 2
    ''' together with the transaction number.
    ''' </summary>
    Sub DELL_Temp()
        cmdTemp = New SqlClient.SqlCommand

        With cmdTemp
            .Connection = CONN.Open
            .CommandText = "DELETE FROM Jurnal_Detail_Temp WHERE Idx=@Idx AND No_Trx=@No_Trx"
            .Parameters.Clear()
            .Parameters.AddWithValue("@Idx", DGJurnal.Item(2, DGJurnal.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Debet minus Kredit decides the colour. For example, 150000 and 100000 give 50000 and red,
    ''' while equal totals give 0 and aqua. btnSave_Click treats aqua as the balanced state.
    ''' </summary>
    Sub Test_Balance()
        Debet = txtSumDebet.Text
        Kredit = txtSumKredit.Text
        Balance = Debet - Kredit
        txtBalance.Text = Format(CDec(Balance), "###,##0.##")
        If Balance > 0 Or Balance < 0 Then
            txtBalance.BackColor = Color.Red
        Else
            txtBalance.BackColor = Color.Aqua
        End If
    End Sub

    ''' <summary>
    ''' The grid must be reloaded and both sums recomputed before Test_Balance, because Test_Balance
    ''' reads the sum boxes that SUM_DEBET and SUM_KREDIT fill.
    ''' </summary>
    Sub After_Submit()
        DG()
        SUM_DEBET()
        SUM_KREDIT()
        Test_Balance()

        txtNokun.Text = ""
        txtNakun.Text = ""
        txtNominal.Text = ""

        txtNokun.DataBindings.Clear()
        txtNakun.DataBindings.Clear()

        ' The next line is preselected on the side that would close the gap. Excess debit suggests
        ' Kredit, excess credit suggests Debet, and when balanced the combo keeps its current
        ' side.
        If Debet > Kredit Then
            cmbPosisi.Text = "Kredit"

        ElseIf Kredit > Debet Then
            cmbPosisi.Text = "Debet"
        End If
        cmbPosisi.Select()
        ' Resetting the caption makes the next Submit insert a new line again.
        btnSubmit.Text = "Submit"
    End Sub

    ''' <summary>
    ''' Loads the current grid row into the inputs for editing and records its Idx in Index. A
    ''' nonzero Debet cell means a debit line; otherwise the Kredit cell supplies the amount.
    ''' </summary>
    Sub DG_To_Text()
        Index = DGJurnal.Item(2, DGJurnal.CurrentRow.Index).Value
        txtNokun.Text = DGJurnal.Item(3, DGJurnal.CurrentRow.Index).Value
        txtNakun.Text = DGJurnal.Item(4, DGJurnal.CurrentRow.Index).Value
        If DGJurnal.Item(5, DGJurnal.CurrentRow.Index).Value <> 0 Then
            cmbPosisi.Text = "Debet"
            txtNominal.Text = DGJurnal.Item(5, DGJurnal.CurrentRow.Index).Value
        Else
            cmbPosisi.Text = "Kredit"
            txtNominal.Text = DGJurnal.Item(6, DGJurnal.CurrentRow.Index).Value
        End If
        txtKet.Text = DGJurnal.Item(7, DGJurnal.CurrentRow.Index).Value
        cmbPosisi.Enabled = True
        cmbPosisi.Select()
        ' With the caption "Update", btnSubmit_Click skips GET_INDEX, so INS_Detail_Temp updates
        ' the row with this Index instead of inserting.
        btnSubmit.Text = "Update"
    End Sub

    Sub DEL_Detail()
        cmdTemp = New SqlClient.SqlCommand

        With cmdTemp
            .Connection = CONN.Open
            .CommandText = "DELETE FROM Jurnal_Detail WHERE No_Trx=@No_Trx"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Any matching row in Jurnal_Detail means the transaction has already been saved at least
    ''' once. That is how Close and Cancel tell a merely reserved number from a posted one.
    ''' </summary>
    Sub CEK_Detail()
        cmdDetail = New SqlClient.SqlCommand

        With cmdDetail
            .Connection = CONN.Open
            .CommandText = "Select (No_Trx) From Jurnal_Detail WHERE No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
        End With

        Try
            Reader = cmdDetail.ExecuteReader
            If Reader.Read = True Then
                Status_Trx = "OK"

            Else
                Status_Trx = "Not OK"
            End If
        Catch ex As Exception
            Status_Trx = ""
            MessageBox.Show(ex.Message)
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Removes the header row for the current number.
    ''' </summary>
    Sub DEL_Head()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE FROM Jurnal_Head WHERE No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            CONN.Close()
        End With
    End Sub

    ''' <summary>
    ''' Returns the form to new-entry state: fields are cleared and locked, the grid is reloaded,
    ''' and the date is unlocked and reset to today.
    ''' </summary>
    Sub UNDO()
        CLEAR_Text()
        DISABLE_Control()
        DG()
        dtTanggal.Select()
        Status = "New"
        dtTanggal.Value = Date.Today
        cmbPosisi.Text = "Debet"
        dtTanggal.Enabled = True
        dtTanggal.Select()
    End Sub

    ''' <summary>
    ''' GET_System runs first to fill Dalsatro, Alamat and Telpon. Each name must match a parameter
    ''' defined in ACC_Mutasi.rpt.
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

        ' Jurnal_ID and Tgl_Trx are read from the form. GET_PARAMETER must therefore run while
        ' txtNo and dtTanggal still hold the transaction being saved, before btnSave_Click clears
        ' them.
        crParameterFieldLocation = crParameterFieldDefinitions("Jurnal_ID")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNo.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = dtTanggal.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub

    ''' <summary>
    ''' Reads company details from the System table into Dalsatro, Alamat and Telpon. With several
    ''' rows the last one read wins, and a read failure sets all three to "-".
    ''' </summary>
    Sub GET_System()
        cmdSystem = New SqlClient.SqlCommand

        With cmdSystem
            .Connection = CONN.Open

            .CommandText = "SELECT (NamaPerusahaan),(Alamat),(Tlp),(Promo) FROM System"
        End With

        Reader = cmdSystem.ExecuteReader

        Try
            Do While Reader.Read
                Dalsatro = Reader.GetValue(0)
                Alamat = Reader.GetValue(1)
                Telpon = Reader.GetValue(2)
            Loop
        Catch ex As Exception
            Dalsatro = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()

    End Sub

    ''' <summary>
    ''' When nothing has been posted yet, closing with a number asks whether to cancel, and Yes runs
    ''' the Cancel logic before closing. When posted rows exist, or the check failed, only the
    ''' staging rows are cleared. The transaction list is refreshed in every case.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        CEK_Detail()
        If Status_Trx = "Not OK" Then
            If txtNo.Text <> "" Then
                Msg = MsgBox("Transaksi No. " & txtNo.Text & " Belum Tersimpan. Apakah Akan Dibatalkan?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                If Msg = MsgBoxResult.Yes Then
                    btnCancel.PerformClick()
                    Me.Close()
                End If
            Else
                Me.Close()
            End If
        Else
            DEL_ALL_Temp()
            Me.Close()
        End If
        List_Transaksi.btnRefresh.PerformClick()
    End Sub

    ''' <summary>
    ''' Enter on the date fixes the number. In "New" mode, GET_NUM and INS_NUM reserve it right
    ''' away. The date is then locked, because the number's prefix comes from it.
    ''' </summary>
    Private Sub dtTanggal_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dtTanggal.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Status = "New" Then
                GET_NUM()
                INS_NUM()
            End If
            dtTanggal.Enabled = False
            CBO_POSISI()
            cmbPosisi.Enabled = True
            cmbPosisi.Select()
        End If
    End Sub

    ''' <summary>
    ''' Applies the saved colour and the theme background. An unrecognised theme name leaves the
    ''' background image untouched.
    ''' </summary>
    Private Sub Mutasi_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If
        If Status = "New" Then
            dtTanggal.Value = Date.Today
            cmbPosisi.Text = "Debet"
        End If
        dtTanggal.Select()
        ' Cancel starts disabled; txtNo_TextChanged enables it once a number exists.
        btnCancel.Enabled = False
    End Sub

    ''' <summary>
    ''' Enter with an empty code opens Find_Account and still runs CEK_Akun. F5 opens Find_Account
    ''' without a lookup. Find_Account is attached to MDI_Parent only when Mode is not "Basic".
    ''' </summary>
    Private Sub txtNokun_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNokun.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNokun.Text = "" Then
                StatusAkun = "MUT"
                With Find_Account
                    If Mode <> "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            End If
            CEK_Akun()
        ElseIf e.KeyCode = Keys.F5 Then
            StatusAkun = "MUT"
            With Find_Account
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' A blank description is replaced by "-", which satisfies the non-empty check in
    ''' btnSubmit_Click.
    ''' </summary>
    Private Sub txtKet_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtKet.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKet.Text <> "" Then
                txtNominal.Select()
            Else
                txtKet.Text = "-"
                txtNominal.Select()
            End If
        End If
    End Sub

    Private Sub cmbPosisi_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbPosisi.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNokun.Enabled = True
            txtNokun.Select()
        End If
    End Sub

    ''' <summary>
    ''' Prefills the amount with the size of the current imbalance. For example, a Balance of -50000
    ''' puts 50000 in the box, so one more line balances the journal. When balanced, the box is left
    ''' as it is.
    ''' </summary>
    Private Sub txtNominal_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtNominal.GotFocus
        If Balance < 0 Then
            txtNominal.Text = -Balance
        End If
        If Balance > 0 Then
            txtNominal.Text = Balance
        End If
    End Sub

    ''' <summary>
    ''' Reformats the typed amount with group separators before enabling Submit. CDec throws here if
    ''' the text is not a number, such as a lone "-".
    ''' </summary>
    Private Sub txtNominal_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtNominal.KeyDown
        If e.KeyCode = Keys.Enter And txtNominal.Text <> "" Then
            txtNominal.Text = Format(CDec(txtNominal.Text), "###,##0.##")
            btnSubmit.Enabled = True
            btnSubmit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only digits, the point, the minus sign and backspace (code 8) reach the box. Any other key
    ''' is replaced with Chr(0), which suppresses it.
    ''' </summary>
    Private Sub txtNominal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNominal.KeyPress
        If InStr("0123456789.-", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' All fields must be filled and the position must be Debet or Kredit. A new Index is drawn
    ''' only in Submit mode, so an edit keeps the Idx of the row it replaces.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSubmit.Click
        If (cmbPosisi.Text = "Debet" Or cmbPosisi.Text = "Kredit") And txtNokun.Text <> "" And txtNakun.Text <> "" And txtKet.Text <> "" And txtNominal.Text <> "" Then
            If btnSubmit.Text = "Submit" Then
                GET_INDEX()
            End If
            INS_Detail_Temp()
            After_Submit()
        Else
            MsgBox("Data Belum Lengkap", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Saving is allowed only when txtBalance is aqua, meaning debits equal credits. The optional
    ''' printout runs first, while the form still holds the transaction.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If txtBalance.BackColor = Color.Aqua Then
            Msg = MsgBox("Cetak Bukti Transaksi?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            ' 6 is the value of MsgBoxResult.Yes.
            If Msg = 6 Then
                ' Closes any previously loaded report before loading the template again.
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath + "\Report\ACC_Mutasi.rpt")

                If My.Settings.Authentication = "SQL Server Authentication" Then
                    cryRpt.SetDatabaseLogon(My.Settings.UserID, My.Settings.Password)
                End If

                GET_PARAMETER()

                CrDBLogin()
                CR.ReportSource = cryRpt
                cryRpt.PrintToPrinter(1, False, 1, 0)
            End If

            ' Order matters. The header is completed, then earlier posted lines are deleted so
            ' re-saving an edited transaction replaces them rather than duplicating them. The
            ' staged lines are copied next, and the staging rows are removed only after the copy.
            UPDATE_Head()
            DEL_Detail()
            INSERT_Detail()
            DEL_ALL_Temp()

            ' LOG runs before CLEAR_Text because it reads txtNo and txtSumDebet, which CLEAR_Text
            ' resets.
            If Status = "New" Then
                LOG("Insert", "Jurnal Umum", txtNo.Text, txtSumDebet.Text, "")
            Else
                LOG("Edit", "Jurnal Umum", txtNo.Text, txtSumDebet.Text, "")
            End If

            DISABLE_Control()
            CLEAR_Text()
            DG()

            dtTanggal.Enabled = True
            dtTanggal.Select()
            Status = "New"
        Else
            MsgBox("Tidak Bisa Menyimpan. Jurnal Belum Balance", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub DGJurnal_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGJurnal.CellDoubleClick
        DG_To_Text()
    End Sub

    ''' <summary>
    ''' Delete asks for confirmation, removes the staged line, recomputes Index and refreshes the
    ''' grid, totals and balance.
    ''' </summary>
    Private Sub DGJurnal_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DGJurnal.KeyDown
        If e.KeyCode = Keys.Delete AndAlso DGJurnal.CurrentRow IsNot Nothing Then
            Msg = MsgBox("Yakin Akan Dihapus.?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If Msg = vbYes Then
                DELL_Temp()
                GET_INDEX()
                After_Submit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Staging rows are always discarded. The header is deleted only when no posted detail exists,
    ''' so cancelling an edit of a saved transaction keeps its header and posted lines.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        DEL_ALL_Temp()
        CEK_Detail()
        If Status_Trx = "Not OK" Then
            DEL_Head()
        End If
        UNDO()
    End Sub

    ''' <summary>
    ''' Removes staged lines, posted lines and the header, then logs the deletion. All of these read
    ''' txtNo, so they must run before UNDO clears it.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Msg = MsgBox("Yakin Akan Menghapus Transaksi No. " & txtNo.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Msg = MsgBoxResult.Yes Then
            DEL_ALL_Temp()
            DEL_Detail()
            DEL_Head()
            LOG("Delete", "Jurnal Umum", txtNo.Text, txtSumDebet.Text, "")
            UNDO()
        End If
    End Sub

    Private Sub txtNo_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtNo.TextChanged
        If txtNo.Text <> "" Then
            btnCancel.Enabled = True
        Else
            btnCancel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The account search is allowed only after a number has been assigned by pressing Enter on the
    ''' date.
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCari.Click
        If txtNo.Text = "" Then
            MsgBox("Mohon Tekan Enter Pada Tanggal Transaksi Untuk Menentukan Nomor Transaksi", MsgBoxStyle.Critical)
        Else
            StatusAkun = "MUT"
            With Find_Account
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
End Class

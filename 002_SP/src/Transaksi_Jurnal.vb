' Runs a data-entry form for general journal ("Jurnal Umum") transactions stored in SQL Server.
' Pressing Enter on the date builds a transaction number and reserves it with a bare Jurnal_Head
' row. Each journal line is staged in Jurnal_Detail_Temp under that number and an Idx, and the
' grid, debit/credit totals and balance colour are refreshed after every change. Save is allowed
' only while the balance box is Aqua, meaning debits equal credits. It then fills the header,
' replaces the saved Jurnal_Detail rows with the staged ones and empties the staging rows. The
' text of txtNo keys every query, so it must be set before any database step runs.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class Transaksi_Jurnal
    ''' <summary>
    ''' Idx of the line being entered or edited. GET_INDEX sets it for a new line and DG_To_Text
    ''' sets it for an edit, and INS_Detail_Temp writes it.
    ''' </summary>
    Private Index As Integer
    ''' <summary>
    ''' When "New", Enter on the date creates a fresh number and header row, Load resets the date,
    ''' and Save logs an Insert rather than an Edit.
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Set by CEK_Detail and read by btnClose_Click and btnCancel_Click to decide whether the
    ''' reserved header must be discarded.
    ''' </summary>
    Private Status_Trx As String
    ''' <summary>
    ''' Filled by Test_Balance. After_Submit reads Debet and Kredit to pick the next side, and
    ''' txtNominal_GotFocus reads Balance to prefill the amount.
    ''' </summary>
    Private Debet, Kredit, Balance As Double

    ''' <summary>
    ''' Numbers are the date as yyMMdd followed by a sequence. The highest existing number with that
    ''' prefix has its first six characters stripped and is incremented, so a day whose highest
    ''' number ends in 1007 gets one ending in 1008. MAX over no rows returns NULL, which arrives as
    ''' DBNull and starts the day at 1001.
    ''' </summary>
    Sub GET_NUM()
        Dim cmdNomor As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM Jurnal_Head WHERE  Left(No_Trx,6) ='" & Format(dtTanggal.Value, "yyMMdd") & "'", CONN.Open())
        Dim Temp As Object
        Dim MaxNo As String
        Dim No_Urut As Integer
        Temp = cmdNomor.ExecuteScalar
        If Temp Is DBNull.Value Then
            No_Urut = 1001
        Else
            MaxNo = Temp
            No_Urut = CLng(MaxNo.Remove(0, 6))
            No_Urut = No_Urut + 1
        End If

        Dim XX As String
        XX = Format(dtTanggal.Value, "yyMMdd") & No_Urut.ToString
        txtNo.Text = XX
        CONN.Close()
    End Sub

    ''' <summary>
    ''' A new line's Idx is one more than column 2 of the last visible grid row, or 1 for an empty
    ''' grid. The grid is ordered by Idx, so this is the current maximum. Gaps are not refilled:
    ''' after deleting Idx 2 from 1, 2, 3, the next line gets 4.
    ''' </summary>
    Sub GET_INDEX()
        If DGJurnal.Rows.Count > 0 Then
            Index = DGJurnal.Item(2, DGJurnal.Rows.GetLastRow(DataGridViewElementStates.Visible)).Value + 1
        Else
            Index = 1
        End If

    End Sub

    ''' <summary>
    ''' Reserves the number from GET_NUM by inserting a header row that holds only No_Trx, so the
    ''' next GET_NUM for the same date sees it as the maximum. UPDATE_Head fills in the other
    ''' columns on Save.
    ''' </summary>
    Sub INS_NUM()
        'Insert Nomor
        cmdJurnal_Head = New SqlClient.SqlCommand
        With cmdJurnal_Head
            .Connection = CONN.Open

            ' Only the "JUM" case assigns a statement.
            Select Case List_Type

                Case "JUM"
                    .CommandText = "Insert Into Jurnal_Head (No_Trx) VALUES(@No_Trx)"

            End Select

            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", Format(CLng(txtNo.Text), ""))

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
    ''' Looks up the account code typed in txtNokun. On a match it shows the account name (column
    ''' 1), enables the description and amount fields and moves focus to the description. With no
    ''' match it reports the code and returns focus to it.
    ''' </summary>
    Sub CEK_Akun()
        'Cek NoAkun
        cmdAkun = New SqlClient.SqlCommand
        With cmdAkun
            .Connection = CONN.Open

            .CommandText = "Select (KodeAkun),(NamaAkun) From Akun_Daftar Where KodeAkun=@KodeAkun"
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)

        End With

        ' A query error is shown, leaving the fields and controls as they were.
        Try
            Reader = cmdAkun.ExecuteReader
            If Reader.Read = True Then
                txtNakun.Text = Reader.GetValue(1)
                ENABLE_Control()
                txtKet.Select()
            Else
                MsgBox("Akun Dengan Nomor " & txtNokun.Text & " Tidak Ditemukan,Atau Akun Tersebut Merupan Akun Kas. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)
                txtNokun.Select()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Leaves the position and account-code fields as they are. Those are enabled separately by the
    ''' date and position Enter handlers and by DG_To_Text.
    ''' </summary>
    Sub ENABLE_Control()
        txtKet.Enabled = True
        txtNominal.Enabled = True
    End Sub

    ''' <summary>
    ''' Locks every line-entry field, returning the form to the state where only the date can be
    ''' used.
    ''' </summary>
    Sub DISABLE_Control()
        cmbPosisi.Enabled = False
        txtNokun.Enabled = False
        txtKet.Enabled = False
        txtNominal.Enabled = False
    End Sub

    ''' <summary>
    ''' These two texts are the exact strings compared in INS_Detail_Temp, btnSubmit_Click,
    ''' DG_To_Text and After_Submit, so changing them breaks those checks.
    ''' </summary>
    Sub CBO_POSISI()
        cmbPosisi.Items.Clear()
        cmbPosisi.Items.Add("Debet")
        cmbPosisi.Items.Add("Kredit")
        cmbPosisi.Text = "Debet"

    End Sub

    ''' <summary>
    ''' Writes the current entry as one staging row keyed by No_Trx and Index. The amount goes to
    ''' the column named by the position and the other column gets 0. For example, Kredit with
    ''' "1,500" stores Debet 0 and Kredit 1500.
    ''' </summary>
    Sub INS_Detail_Temp()
        Dim cmdInsertDetailTemp As New SqlCommand
        With cmdInsertDetailTemp
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Idx", Index)
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
            .Parameters.AddWithValue("@NamaAkun", txtNakun.Text)

            If cmbPosisi.Text = "Debet" Then
                .Parameters.AddWithValue("@Debet", Convert.ToDecimal(CDec(Convert.ToDecimal(txtNominal.Text))))
            Else
                .Parameters.AddWithValue("@Debet", 0)
            End If

            If cmbPosisi.Text = "Kredit" Then
                .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(CDec(Convert.ToDecimal(txtNominal.Text))))
            Else
                .Parameters.AddWithValue("@Kredit", 0)
            End If

            .Parameters.AddWithValue("@Keterangan", txtKet.Text)


            ' The button reads "Update" only after DG_To_Text has loaded a grid row. The WHERE
            ' clause then targets that row through the Idx it copied into Index.
            If btnSubmit.Text = "Submit" Then
                .CommandText = "Insert Into Jurnal_Detail_Temp (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,@NamaAkun,@Debet,@Kredit,@Keterangan)"

            Else
                'Update 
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
    ''' SUM over the staged Debet values of this number. With no staged rows SUM returns NULL, CDec
    ''' fails, and the catch writes 0. That keeps the text numeric for Test_Balance.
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
                txtSumDebet.Text = Format(CDec(Reader.GetValue(0)), "###,##0.##")

            Loop

        Catch
            txtSumDebet.Text = 0
        End Try

        CONN.Close()
    End Sub

    ''' <summary>
    ''' Same as SUM_DEBET for the Kredit column, with the same fallback to 0 when nothing is staged.
    ''' </summary>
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

        Catch
            txtSumKredit.Text = 0
        End Try

        CONN.Close()
    End Sub

    ''' <summary>
    ''' Reloads the shared dsTemp table "MDT_Jurnal_Temp" with this number's staged rows. It clears
    ''' the dataset first so rows do not accumulate across reloads. Ordering by Idx is what lets
    ''' GET_INDEX treat the last visible row as the highest Idx.
    ''' </summary>
    Sub SELECT_Jurnal_Detail_Temp()
        cmdTemp = New SqlClient.SqlCommand
        With cmdTemp
            Try
                .Connection = CONN.Open
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", txtNo.Text)
                .CommandText = "Select * From Jurnal_Detail_Temp Where No_Trx=@No_Trx Order By Idx"

                daTemp = New SqlClient.SqlDataAdapter(cmdTemp)
                dsTemp.Clear()
                daTemp.Fill(dsTemp, "MDT_Jurnal_Temp")
                dtTemp = dsTemp.Tables("MDT_Jurnal_Temp")
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            CONN.Close()
        End With
    End Sub

    ''' <summary>
    ''' Binds the grid to the freshly filled table and formats it afterwards, because the columns
    ''' exist only once binding has created them.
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
    ''' Columns are addressed by position. These positions must stay in step with the indexes read
    ''' in GET_INDEX, DELL_Temp and DG_To_Text, where column 2 is the Idx, 3 and 4 the account code
    ''' and name, 5 and 6 Debet and Kredit, and 7 the description.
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
    ''' The totals are reset to 0 rather than emptied so later CDbl calls in Test_Balance and LOG
    ''' get a number. Emptying txtNo fires txtNo_TextChanged, which disables Cancel.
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
    ''' Completes the header row reserved by INS_NUM. Nominal is taken from the credit total, which
    ''' equals the debit total because btnSave_Click calls this only when balanced.
    ''' </summary>
    Sub UPDATE_Head()
        cmdJurnal_Head = New SqlClient.SqlCommand
        With cmdJurnal_Head
            .Connection = CONN.Open

            Select Case List_Type

                Case "JUM"
                    .CommandText = "UPDATE Jurnal_Head SET No_Trx=@No_Trx,Tanggal=@Tanggal,Jenis_Trx=@Jenis_Trx,Nominal=@Nominal WHERE No_Trx=@No_Trx"

            End Select

            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Jenis_Trx", List_Type)
            .Parameters.AddWithValue("@Nominal", Convert.ToDecimal(txtSumKredit.Text))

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
    ''' Copies every staged row of this number into Jurnal_Detail with a single INSERT…SELECT.
    ''' btnSave_Click deletes the previously saved rows first, so saving an edited journal replaces
    ''' its lines instead of duplicating them.
    ''' </summary>
    Sub INSERT_Detail()
        Dim cmdInsertDetail As New SqlCommand

        With cmdInsertDetail
            .Connection = CONN.Open
            If btnSave.Text = "Save" Then
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)SELECT No_Trx,Tanggal,Idx, KodeAkun, NamaAkun,Debet, Kredit, Keterangan FROM Jurnal_Detail_Temp WHERE No_Trx=@No_Trx"
                .Parameters.AddWithValue("@No_Trx", txtNo.Text)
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
    ''' Removes all staged lines of this number. It is used after Save, on Cancel, on Delete and
    ''' when closing a journal that already has saved lines.
    ''' </summary>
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
    ''' Removes one staged line, identified by the Idx in column 2 of the grid's current row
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
    ''' Balance is debits minus credits. For example, 2,000 against 1,500 gives 500 and a red box,
    ''' while equal totals give 0 and Aqua. btnSave_Click tests the colour, so the colour is the
    ''' save gate.
    ''' </summary>
    Sub Test_Balance()

        Debet = CDbl(txtSumDebet.Text)
        Kredit = CDbl(txtSumKredit.Text)
        Balance = Debet - Kredit

        txtBalance.Text = Format(CDec(Balance), "###,##0.##")

        ' Any nonzero difference, of either sign, counts as unbalanced.
        If Balance > 0 Or Balance < 0 Then
            txtBalance.BackColor = Color.Red
        Else
            txtBalance.BackColor = Color.Aqua
        End If

    End Sub

    ''' <summary>
    ''' The grid and totals are refreshed before Test_Balance because it parses the total text
    ''' boxes. The button text is reset to "Submit" afterwards to end any edit in progress.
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

        ' Suggests the side that would reduce the imbalance for the next line. Equal totals leave
        ' the previous choice unchanged.
        If Debet > Kredit Then
            cmbPosisi.Text = "Kredit"
        ElseIf Kredit > Debet Then
            cmbPosisi.Text = "Debet"
        End If

        cmbPosisi.Select()
        btnSubmit.Text = "Submit"

    End Sub
    ''' <summary>
    ''' Loads the current grid row into the entry fields for editing and copies its Idx into Index,
    ''' so the following INS_Detail_Temp updates that row. A nonzero Debet value marks a debit line;
    ''' otherwise the Kredit amount is shown.
    ''' </summary>
    Sub DG_To_Text()
        Index = DGJurnal.Item(2, DGJurnal.CurrentRow.Index).Value
        txtNokun.Text = DGJurnal.Item(3, DGJurnal.CurrentRow.Index).Value 'Kode Akun
        txtNakun.Text = DGJurnal.Item(4, DGJurnal.CurrentRow.Index).Value 'Nama Akun
        If DGJurnal.Item(5, DGJurnal.CurrentRow.Index).Value <> 0 Then
            cmbPosisi.Text = "Debet" 'Debet
            txtNominal.Text = DGJurnal.Item(5, DGJurnal.CurrentRow.Index).Value

        Else
            cmbPosisi.Text = "Kredit"
            txtNominal.Text = DGJurnal.Item(6, DGJurnal.CurrentRow.Index).Value 'Kredit
        End If

        txtKet.Text = DGJurnal.Item(7, DGJurnal.CurrentRow.Index).Value 'Keterangan

        cmbPosisi.Enabled = True
        cmbPosisi.Select()
        btnSubmit.Text = "Update"
    End Sub

    ''' <summary>
    ''' Removes the saved lines of this number from Jurnal_Detail.
    ''' </summary>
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
    ''' Status_Trx becomes "OK" when at least one saved detail line exists. On a query error it
    ''' is cleared.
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
                ' A reserved number with no saved lines is treated as a journal never saved. With
                ' the cleared value from an error, btnCancel_Click keeps the header, and
                ' btnClose_Click takes its saved-journal branch.
                Status_Trx = "Not OK"
            End If

        Catch ex As Exception
            Status_Trx = ""
            MessageBox.Show(ex.Message)
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Removes the header row. btnCancel_Click calls it only for never-saved numbers, while
    ''' btnDelete_Click calls it after both detail tables are cleared.
    ''' </summary>
    Sub DEL_Head()
        Dim cmdDel_Head As New SqlCommand

        With cmdDel_Head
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
    ''' Returns the form to an empty new-entry state. Because txtNo is cleared first, DG reloads the
    ''' grid for an empty number.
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
    ''' Sets five named report parameters. GET_System runs first so the company fields hold current
    ''' values. Each block looks up the field by name, adds one discrete value to its current values
    ''' and applies them, so every name must exist in the loaded report.
    ''' </summary>
    Sub GET_PARAMETER()

        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields

        GET_System()

        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues

        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues

        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues

        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)


        crParameterFieldLocation = crParameterFieldDefinitions("Jurnal_ID")
        crParameterValues = crParameterFieldLocation.CurrentValues

        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNo.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Parameter Tanggal
        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues

        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = dtTanggal.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)


    End Sub

    ''' <summary>
    ''' Reads the company name, address and phone from the System table. If several rows exist, the
    ''' last one read wins, and a read error falls back to "-" for all three.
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
    ''' A number with no saved lines prompts for cancellation. Yes runs Cancel's cleanup and closes,
    ''' while No leaves the form open. A saved journal only loses its staged edits. List_Transaksi
    ''' is refreshed in every path, including No.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        CEK_Detail()
        If Status_Trx = "Not OK" Then
            If txtNo.Text <> "" Then
                Msg = MsgBox("Transaksi No. " & txtNo.Text & " Belum Tersimpan. Apakah Akan Dibatalkan?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If Msg = vbYes Then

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
    ''' An existing journal keeps its number. The date is locked afterwards so the number's date
    ''' prefix cannot drift from the chosen date.
    ''' </summary>
    Private Sub dtTanggal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtTanggal.KeyDown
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
    ''' Selects the background image from the theme setting, where only "Green Doted" tiles and
    ''' "None" removes the image. Cancel stays disabled until txtNo_TextChanged sees a number.
    ''' </summary>
    Private Sub Jurnal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = My.Settings.FormColour

        If My.Settings.Theme = "Silver" Then
            BackgroundImage = My.Resources.Silver
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            BackgroundImage = My.Resources.Light_Blue
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            BackgroundImage = My.Resources.Green_Doted
            BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            BackgroundImage = My.Resources.Pink
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            BackgroundImage = My.Resources.Yellow
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            BackgroundImage = My.Resources.Violet
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            BackgroundImage = Nothing
        End If

        If Status = "New" Then
            dtTanggal.Value = Date.Today
            cmbPosisi.Text = "Debet"
        End If

        dtTanggal.Select()
        btnCancel.Enabled = False
    End Sub

    ''' <summary>
    ''' Enter on an empty code, or F5 at any time, opens Find_Account with StatusAkun "JUM", as an
    ''' MDI child unless Mode is "Basic". Enter on a typed code validates it through CEK_Akun.
    ''' </summary>
    Private Sub txtNokun_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNokun.KeyDown

        If e.KeyCode = Keys.Enter Then
            If txtNokun.Text = "" Then
                StatusAkun = "JUM"
                With Find_Account
                    If Mode <> "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            Else
                CEK_Akun()
            End If

        ElseIf e.KeyCode = Keys.F5 Then
            StatusAkun = "JUM"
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
    ''' An empty description is replaced by "-" because btnSubmit_Click rejects a line with an empty
    ''' description.
    ''' </summary>
    Private Sub txtKet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKet.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKet.Text <> "" Then
                txtNominal.Select()
            Else
                txtKet.Text = "-"
                txtNominal.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlocks the account code only after a position has been confirmed, keeping the Enter-driven
    ''' order of the fields.
    ''' </summary>
    Private Sub cmbPosisi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPosisi.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNokun.Enabled = True
            txtNokun.Select()
        End If
    End Sub

    ''' <summary>
    ''' Prefills the amount that would bring the journal back to balance. A debit surplus of 500
    ''' shows "500", and After_Submit has already switched the side to Kredit. A zero balance leaves
    ''' the text unchanged.
    ''' </summary>
    Private Sub txtNominal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNominal.GotFocus
        If Balance < 0 Then
            txtNominal.Text = -Balance

        End If

        If Balance > 0 Then
            txtNominal.Text = Balance

        End If
    End Sub

    ''' <summary>
    ''' Reformats the amount with thousands separators. Submit is enabled only after this, so a line
    ''' cannot be submitted before an amount is confirmed.
    ''' </summary>
    Private Sub txtNominal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNominal.KeyDown
        If e.KeyCode = Keys.Enter And txtNominal.Text <> "" Then
            txtNominal.Text = Format(CDec(txtNominal.Text), "###,##0.##")
            btnSubmit.Enabled = True
            btnSubmit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only digits, the point, the minus sign and backspace (code 8) pass. Any other key is
    ''' replaced by Chr(0), so the text box does not insert it.
    ''' </summary>
    Private Sub txtNominal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNominal.KeyPress
        If InStr("0123456789.-", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Only a new line takes a fresh Index. An edit keeps the Idx loaded by DG_To_Text, so the
    ''' update hits the same row.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click



        If (cmbPosisi.Text = "Debet" Or cmbPosisi.Text = "Kredit") And txtNokun.Text <> "" _
            And txtNakun.Text <> "" And txtKet.Text <> "" And txtNominal.Text <> "" Then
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
    ''' The order of the database steps matters. The header is updated, old saved lines are deleted,
    ''' and the staged lines are copied in before staging is emptied, because INSERT_Detail reads
    ''' staging. LOG runs before CLEAR_Text because it reads the debit total.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtBalance.BackColor = Color.Aqua Then
            Msg = MsgBox("Cetak Bukti Transaksi?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If Msg = vbYes Then

                cryRpt.Close()
                ' The report file is loaded from a Report folder under the startup path.
                ' Parameters are set before the report source is assigned, and one copy is sent to
                ' the default printer.
                cryRpt.Load(Application.StartupPath & "\Report\ACC_Memorial.rpt")

                If My.Settings.Authentication = "SQL Server Authentication" Then
                    cryRpt.SetDatabaseLogon(My.Settings.UserID, My.Settings.Password)
                End If

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt

                cryRpt.PrintToPrinter(1, False, 1, 0)

            End If


            UPDATE_Head()
            DEL_Detail()
            INSERT_Detail()
            DEL_ALL_Temp()
            If Status = "New" Then
                LOG("Insert", "Jurnal Umum", txtNo.Text, CDbl(txtSumDebet.Text), "")

            Else
                LOG("Edit", "Jurnal Umum", txtNo.Text, CDbl(txtSumDebet.Text), "")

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

    ''' <summary>
    ''' Double-clicking any cell puts its row into edit mode.
    ''' </summary>
    Private Sub DGJurnal_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGJurnal.CellDoubleClick
        DG_To_Text()

    End Sub

    ''' <summary>
    ''' After confirmation the staged line is deleted, Index is recomputed, and the grid, totals and
    ''' balance are refreshed.
    ''' </summary>
    Private Sub DGJurnal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGJurnal.KeyDown
        If e.KeyCode = Keys.Delete AndAlso DGJurnal.CurrentRow IsNot Nothing Then
            Msg = MsgBox("Yakin Akan Dihapus.?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If Msg = vbYes Then

                DELL_Temp()
                GET_INDEX()
                After_Submit()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Staged lines are always discarded. The header is removed only when no saved lines exist, so
    ''' cancelling an edit of a saved journal keeps it intact.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DEL_ALL_Temp()
        CEK_Detail()
        If Status_Trx = "Not OK" Then
            DEL_Head()
        End If
        UNDO()
    End Sub

    ''' <summary>
    ''' The three deletes remove staging, saved lines and header in that order. LOG runs before UNDO
    ''' because UNDO clears the number and totals it records.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Msg = MsgBox("Yakin Akan Menghapus Transaksi No. " & txtNo.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Msg = vbYes Then
            DEL_ALL_Temp()
            DEL_Detail()
            DEL_Head()
            LOG("Delete", "Jurnal Umum", txtNo.Text, CDbl(txtSumDebet.Text), "")
            UNDO()

        End If
    End Sub

    ''' <summary>
    ''' Cancel has nothing to undo until a transaction number exists.
    ''' </summary>
    Private Sub txtNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNo.TextChanged
        If txtNo.Text <> "" Then
            btnCancel.Enabled = True
        Else
            btnCancel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The search requires a number, which exists only after Enter has been pressed on the date.
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        If txtNo.Text = "" Then
            MsgBox("Mohon Tekan Enter Pada Tanggal Transaksi Untuk Menentukan Nomor Transaksi", MsgBoxStyle.Critical)
        Else
            StatusAkun = "JUM"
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

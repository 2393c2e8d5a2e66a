' Records a balanced journal entry. Pressing Enter on the date reserves a transaction number as a
' bare row in Jurnal_Head. Each debit or credit line is then staged in Jurnal_Detail_Temp and
' shown in the grid. After every staged change the grid is reloaded, both totals are summed from
' the staging table and compared, and Save goes ahead only when they match. Saving fills in the
' head, replaces the rows in Jurnal_Detail with the staged ones and empties the staging table.
' Every command shares the CONN connection, opening it before running and closing it afterwards,
' and uses txtNo.Text as the transaction key.
Imports System.Data.SqlClient


Public Class Transaksi_Kas_Masuk

    ''' <summary>
    ''' Idx of the line being written: set by GET_INDEX for a new line, or by DG_To_Text when an
    ''' existing line is loaded for editing.
    ''' </summary>
    Dim Index As Integer
    ''' <summary>
    ''' "New" makes Enter on the date reserve a fresh number and makes Save log an Insert; any other
    ''' value skips the reservation and logs an Edit. UNDO and a successful save both set it back to
    ''' "New".
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Set only by CEK_Detail and read by btnClose_Click and btnCancel_Click.
    ''' </summary>
    Dim Status_Trx As String
    ''' <summary>
    ''' Debet, Kredit and Balance are cached by Test_Balance. After_Submit and txtNominal_GotFocus
    ''' read them later without recomputing.
    ''' </summary>
    Dim Debet As Double
    Dim Kredit As Double
    Dim Balance As Double

    ''' <summary>
    ''' The number is the date as yyMMdd followed by a running sequence for that day. For example,
    ''' if the largest number for the chosen date ends in 1007, the new one ends in 1008.
    ''' </summary>
    Public Sub GET_NUM()

        Dim Akhir As String
        Dim NomerOtoNumber As Integer

        Dim cmdGetID As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM Jurnal_Head WHERE  Left(No_Trx,6) ='" & Format(dtTanggal.Value, "yyMMdd") & "'", CONN.Open)
        Dim IDMaks = cmdGetID.ExecuteScalar

        ' No head exists yet for that date, so MAX returns DBNull and the sequence starts at 1001.
        If IDMaks Is DBNull.Value Then
            NomerOtoNumber = 1001

        Else
            Akhir = IDMaks
            ' Removes the six-character date prefix, leaving only the sequence part to increment.
            NomerOtoNumber = CLng(Akhir.Remove(0, 6))
            NomerOtoNumber = NomerOtoNumber + 1

        End If

        Akhir = Format(dtTanggal.Value, "yyMMdd") & NomerOtoNumber.ToString
        txtNo.Text = Akhir

        CONN.Close()

    End Sub
    ''' <summary>
    ''' The next Idx is the Idx (column 2) of the last visible grid row plus one. For example, rows
    ''' with Idx 1, 2 and 5 give 6. This relies on the grid being loaded in Idx order by
    ''' SELECT_Jurnal_Detail_Temp. An empty grid starts at 1.
    ''' </summary>
    Public Sub GET_INDEX()

        If DGJurnal.Rows.Count > 0 Then
            Index = DGJurnal.Item(2, DGJurnal.Rows.GetLastRow(DataGridViewElementStates.Visible)).Value + 1
        Else
            Index = 1
        End If

    End Sub
    ''' <summary>
    ''' Reserves the number from GET_NUM by inserting a head row that holds only No_Trx. UPDATE_Head
    ''' fills in the date, type and amount at save time. The statement is chosen by List_Type.
    ''' </summary>
    Public Sub INS_NUM()

        cmdJurnal_Head = New SqlCommand
        With cmdJurnal_Head

            .Connection = CONN.Open

            Select Case List_Type

                Case Is = "BKM"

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
    ''' Checks the typed account code against Akun_Daftar using a filter that depends on the side:
    ''' Debet needs CF=1, Kredit needs CF=0 and MT=0. A match fills the name and opens the
    ''' description and amount boxes. A miss shows a message and returns focus to the code box.
    ''' </summary>
    Public Sub CEK_Akun()

        cmdAkun = New SqlCommand

        With cmdAkun

            .Connection = CONN.Open

            If cmbPosisi.Text = "Debet" Then
                .CommandText = "Select (KodeAkun),(NamaAkun) From Akun_Daftar Where KodeAkun=@KodeAkun And CF=1"

            ElseIf cmbPosisi.Text = "Kredit" Then

                .CommandText = "Select (KodeAkun),(NamaAkun) From Akun_Daftar Where KodeAkun=@KodeAkun And CF=0 And MT=0"

            End If

            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)

        End With

        Try
            Reader = cmdAkun.ExecuteReader
            If Reader.Read Then

                ' Index 1 is NamaAkun, following the column order in the SELECT.
                txtNakun.Text = Reader.GetValue(1)
                ENABLE_Control()
                txtKet.Select()

            Else

                If cmbPosisi.Text = "Debet" Then
                    MsgBox("Akun Dengan Nomor " & txtNokun.Text & " Tidak Ditemukan,Atau Akun Tersebut Bukan Merupan Akun Kas. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)
                ElseIf cmbPosisi.Text = "Kredit" Then
                    MsgBox("Akun Dengan Nomor " & txtNokun.Text & " Tidak Ditemukan,Atau Akun Tersebut Merupan Akun Kas. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)
                End If

                txtNokun.Select()
            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

        CONN.Close()

    End Sub
    ''' <summary>
    ''' Only description and amount are enabled here. The position box is enabled by
    ''' dtTanggal_KeyDown and the account box by cmbPosisi_KeyDown, so input opens one step at a
    ''' time.
    ''' </summary>
    Public Sub ENABLE_Control()
        txtKet.Enabled = True
        txtNominal.Enabled = True
    End Sub
    Public Sub DISABLE_Control()
        cmbPosisi.Enabled = False
        txtNokun.Enabled = False
        txtKet.Enabled = False
        txtNominal.Enabled = False
    End Sub
    ''' <summary>
    ''' Refills the two choices each time the date is confirmed, so they never duplicate, and
    ''' preselects Kredit.
    ''' </summary>
    Public Sub CBO_POSISI()

        cmbPosisi.Items.Clear()
        cmbPosisi.Items.Add("Debet")
        cmbPosisi.Items.Add("Kredit")

        cmbPosisi.Text = "Kredit"

    End Sub
    ''' <summary>
    ''' Writes the current input line to staging. The btnSubmit caption chooses the statement:
    ''' "Submit" inserts a new row under the Index from GET_INDEX. "Update", set by DG_To_Text,
    ''' rewrites the row matched by Idx and No_Trx.
    ''' </summary>
    Public Sub INS_Detail_Temp()

        Dim cmdInsert_Temp As New SqlCommand
        With cmdInsert_Temp

            .Connection = CONN.Open

            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Idx", Index)
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
            .Parameters.AddWithValue("@NamaAkun", txtNakun.Text)

            ' The amount goes to one side only and the other side gets 0. For example, Kredit with
            ' 150,000 stores Debet 0 and Kredit 150,000.
            If cmbPosisi.Text = "Debet" Then
                .Parameters.AddWithValue("@Debet", Convert.ToDecimal(txtNominal.Text))
            Else
                .Parameters.AddWithValue("@Debet", 0)
            End If

            If cmbPosisi.Text = "Kredit" Then
                .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(txtNominal.Text))
            Else
                .Parameters.AddWithValue("@Kredit", 0)
            End If

            .Parameters.AddWithValue("@Keterangan", txtKet.Text)

            If btnSubmit.Text = "Submit" Then

                .CommandText = "Insert Into Jurnal_Detail_Temp (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                "VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,@NamaAkun,@Debet,@Kredit,@Keterangan)"


            Else

                .CommandText = "UPDATE Jurnal_Detail_Temp " & _
                 "SET No_Trx=@No_Trx,Tanggal=@Tanggal,Idx=@Idx,KodeAkun=@KodeAkun,NamaAkun=@NamaAkun,Debet=@Debet,Kredit=@Kredit,Keterangan=@Keterangan " & _
                 "WHERE Idx=@Idx AND No_Trx=@No_Trx"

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
    ''' Totals the debit side of the staged lines for this number. When no lines exist, SUM yields
    ''' NULL and CDec throws, so the catch puts 0 in the box.
    ''' </summary>
    Public Sub SUM_DEBET()

        cmdSumJurnal = New SqlCommand
        With cmdSumJurnal
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            .CommandText = "SELECT SUM(Debet) FROM Jurnal_Detail_Temp WHERE No_Trx=@No_Trx"
        End With

        Reader = cmdSumJurnal.ExecuteReader
        txtSumDebet.Clear()

        Try
            While Reader.Read

                ' "###,##0.##" groups thousands and keeps at most two decimals without padding.
                ' For example, 1234567.5 shows as 1,234,567.5.
                txtSumDebet.Text = Format(CDec(Reader.GetValue(0)), "###,##0.##")

            End While
        Catch
            txtSumDebet.Text = 0

        End Try

        CONN.Close()

    End Sub
    ''' <summary>
    ''' Same as SUM_DEBET but for the credit side. UPDATE_Head later stores this total as the head
    ''' amount.
    ''' </summary>
    Public Sub SUM_KREDIT()

        cmdSumJurnal = New SqlCommand
        With cmdSumJurnal
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            .CommandText = "SELECT SUM(Kredit) FROM Jurnal_Detail_Temp WHERE No_Trx=@No_Trx"
        End With

        Reader = cmdSumJurnal.ExecuteReader
        txtSumKredit.Clear()

        Try
            While Reader.Read

                txtSumKredit.Text = Format(CDec(Reader.GetValue(0)), "###,##0.##")

            End While
        Catch
            txtSumKredit.Text = 0

        End Try

        CONN.Close()


    End Sub
    ''' <summary>
    ''' Loads the staged lines in Idx order into table MDT_Jurnal_Temp of the shared dsTemp. The
    ''' dataset is cleared first so repeated reloads do not append duplicates.
    ''' </summary>
    Public Sub SELECT_Jurnal_Detail_Temp()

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
    ''' FORMAT_DG must run after binding, because the grid columns exist only once the data source
    ''' is attached.
    ''' </summary>
    Public Sub DG()

        SELECT_Jurnal_Detail_Temp()

        With DGJurnal
            .DataSource = dsTemp.DefaultViewManager
            .DataMember = "MDT_Jurnal_Temp"
        End With
        FORMAT_DG()

    End Sub
    ''' <summary>
    ''' Column positions follow the staging table's columns: No_Trx, Tanggal, Idx, KodeAkun,
    ''' NamaAkun, Debet, Kredit, Keterangan. GET_INDEX, DELL_Temp and DG_To_Text read cells by these
    ''' same indexes.
    ''' </summary>
    Public Sub FORMAT_DG()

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
    ''' The sum and balance boxes are reset to 0 rather than emptied, so their text still converts
    ''' to a number. Emptying txtNo disables Cancel through txtNo_TextChanged.
    ''' </summary>
    Public Sub CLEAR_Text()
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
    ''' Completes the head row reserved by INS_NUM. Because Save runs only when the totals are
    ''' equal, the credit total used as Nominal also equals the debit total.
    ''' </summary>
    Public Sub UPDATE_Head()

        cmdJurnal_Head = New SqlCommand

        With cmdJurnal_Head

            .Connection = CONN.Open

            Select Case List_Type

                Case Is = "BKM"

                    .CommandText = "UPDATE Jurnal_Head " & _
                                   "SET No_Trx=@No_Trx,Tanggal=@Tanggal,Jenis_Trx=@Jenis_Trx,Nominal=@Nominal WHERE No_Trx=@No_Trx"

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
    ''' Copies every staged line for this number into Jurnal_Detail in a single INSERT…SELECT.
    ''' btnSave_Click calls DEL_Detail first, so an edited transaction's saved lines are replaced
    ''' rather than duplicated.
    ''' </summary>
    Public Sub INSERT_Detail()

        Dim cmdInsert_Detail As New SqlCommand
        With cmdInsert_Detail

            .Connection = CONN.Open

            If btnSave.Text = "Save" Then

                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                                "SELECT No_Trx,Tanggal,Idx, KodeAkun, NamaAkun,Debet, Kredit, Keterangan FROM Jurnal_Detail_Temp " & _
                                "WHERE No_Trx=@No_Trx"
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
    ''' Removes all staged lines for the number. Called after a save and on cancel, close and
    ''' delete.
    ''' </summary>
    Public Sub DEL_ALL_Temp()

        cmdTemp = New SqlCommand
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
    ''' Deletes the single staged line whose Idx is in the current grid row. Remaining lines keep
    ''' their Idx values, so numbering can have gaps.
    ''' </summary>
    Public Sub DELL_Temp()

        cmdTemp = New SqlCommand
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
    ''' Reads the formatted totals back as numbers; Balance is debit minus credit. For example,
    ''' 500,000 debit and 350,000 credit give 150,000 and a red box. The box is Aqua only when the
    ''' balance is exactly zero, and btnSave_Click treats Aqua as the balanced flag.
    ''' </summary>
    Public Sub Test_Balance()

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
    ''' The order matters: the grid reloads, both sums are recalculated from staging, and
    ''' Test_Balance then uses the fresh sums.
    ''' </summary>
    Public Sub After_Submit()

        DG()
        SUM_DEBET()
        SUM_KREDIT()
        Test_Balance()

        txtNokun.Text = ""
        txtNakun.Text = ""
        txtNominal.Text = ""

        txtNokun.DataBindings.Clear()
        txtNakun.DataBindings.Clear()

        ' Suggests the side that would bring the entry back to balance. When both totals are
        ' equal, the current side is left unchanged.
        If Debet > Kredit Then
            cmbPosisi.Text = "Kredit"
        ElseIf Kredit > Debet Then
            cmbPosisi.Text = "Debet"
        End If

        cmbPosisi.Select()
        ' Resets the caption so the next Submit inserts a new line instead of updating.
        btnSubmit.Text = "Submit"

    End Sub
    ''' <summary>
    ''' Loads the current grid row into the inputs for editing. Setting Index to the row's Idx makes
    ''' INS_Detail_Temp's UPDATE target that row. A nonzero debit selects Debet; otherwise Kredit is
    ''' selected with the credit amount. For example, a row with debit 0 and credit 75,000 loads as
    ''' Kredit 75,000.
    ''' </summary>
    Public Sub DG_To_Text()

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
        btnSubmit.Text = "Update"

    End Sub
    ''' <summary>
    ''' Removes the saved lines of this number from Jurnal_Detail. Used before re-inserting on save
    ''' and when the transaction is deleted.
    ''' </summary>
    Public Sub DEL_Detail()

        cmdTemp = New SqlCommand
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
    ''' Status_Trx is "OK" when at least one saved detail row exists, meaning the head is more than
    ''' a bare reservation. On error it is cleared.
    ''' </summary>
    Public Sub CEK_Detail()

        cmdDetail = New SqlCommand

        With cmdDetail
            .Connection = CONN.Open
            .CommandText = "Select (No_Trx) From Jurnal_Detail WHERE No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)

        End With
        Try
            Reader = cmdDetail.ExecuteReader
            If Reader.Read Then

                Status_Trx = "OK"

            Else

                ' No saved lines means the head is only the row reserved by INS_NUM, which callers
                ' treat as safe to discard.
                Status_Trx = "Not OK"

            End If

        Catch ex As Exception

            Status_Trx = ""
            MessageBox.Show(ex.Message)

        End Try

        CONN.Close()

    End Sub
    ''' <summary>
    ''' Called by btnCancel_Click only when no saved lines exist, and by btnDelete_Click after the
    ''' lines are removed.
    ''' </summary>
    Public Sub DEL_Head()

        Dim cmdDelete_Head As New SqlCommand
        With cmdDelete_Head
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
    ''' Returns the form to its starting state. Status becomes "New" so the next Enter on the date
    ''' reserves a new number.
    ''' </summary>
    Public Sub UNDO()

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
    ''' Must run after cryRpt.Load, because the parameter definitions come from the loaded report.
    ''' GET_System runs first to fill the three shared company values. Each block then adds one
    ''' discrete value to a field's current values and applies it. The five fields get the three
    ''' company values, the transaction number and the date.
    ''' </summary>
    Public Sub GET_PARAMETER()

        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields

        GET_System()

        'Nama Perusahaan
        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Alamat
        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Telpon
        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'ID
        crParameterFieldLocation = crParameterFieldDefinitions("Jurnal_ID")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNo.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)


        'Tanggal Transaksi
        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = dtTanggal.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub
    ''' <summary>
    ''' Reads company details from System. If several rows come back, the last one wins. On a read
    ''' error all three become "-". If the table is empty they keep whatever they held before.
    ''' </summary>
    Public Sub GET_System()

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
        Catch
            Dalsatro = "-"
            Alamat = "-"
            Telpon = "-"

            CONN.Close()

        End Try

        CONN.Close()

    End Sub

    ''' <summary>
    ''' If the number has no saved lines, the user is asked whether to cancel. Yes runs the Cancel
    ''' handler to drop staging and the reserved head, then closes the form. If any saved lines
    ''' exist, or the check failed and left Status_Trx empty, only staging is discarded. The list
    ''' form is refreshed in every path.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click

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
    ''' Enter confirms the date. GET_NUM must run before INS_NUM, since the insert uses the number
    ''' it writes to txtNo. The date is then locked so it stays consistent with the number's date
    ''' prefix.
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
    Private Sub Kas_Masuk_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '=================== BACKGROUND==========================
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
        '======================END===============================

        If Status = "New" Then
            dtTanggal.Value = Date.Today
            cmbPosisi.Text = "Debet"
        End If

        dtTanggal.Select()

        ' Cancel stays disabled until a number exists; txtNo_TextChanged then enables it.
        btnCancel.Enabled = False

    End Sub
    ''' <summary>
    ''' Enter with an empty code, or F5 at any time, opens the account search. Enter with a code
    ''' validates it through CEK_Akun. Outside "Basic" mode the search form is shown inside
    ''' MDI_Parent.
    ''' </summary>
    Private Sub txtNokun_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNokun.KeyDown

        If e.KeyCode = Keys.Enter Then

            If txtNokun.Text = "" Then

                StatusAkun = "BKM"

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


            StatusAkun = "BKM"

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
    ''' An empty description becomes "-" so the completeness check in btnSubmit_Click still passes.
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
    Private Sub cmbPosisi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPosisi.KeyDown

        If e.KeyCode = Keys.Enter Then

            txtNokun.Enabled = True
            txtNokun.Select()

        End If

    End Sub
    ''' <summary>
    ''' Prefills the amount that would bring the entry back to balance, using the absolute value of
    ''' Balance. For example, a debit total of 500,000 against 0 credit gives 500000. A zero balance
    ''' leaves the box unchanged.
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
    ''' Formats the entered amount and enables Submit. Enter on an empty box does nothing.
    ''' </summary>
    Private Sub txtNominal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNominal.KeyDown

        If e.KeyCode = Keys.Enter And txtNominal.Text <> "" Then

            txtNominal.Text = Format(CDec(txtNominal.Text), "###,##0.##")
            btnSubmit.Enabled = True
            btnSubmit.Focus()

        End If

    End Sub
    Private Sub txtNominal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNominal.KeyPress

        ' Only digits, '.', '-' and backspace (code 8) get through. Any other key is replaced with
        ' Chr(0), which the TextBox ignores.
        If InStr("0123456789.-", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then e.KeyChar = Chr(0)

    End Sub
    ''' <summary>
    ''' All five inputs must be filled. GET_INDEX runs only for a new line, so an update keeps the
    ''' Index loaded by DG_To_Text.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSubmit.Click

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
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Aqua is set by Test_Balance only when debit equals credit.
        If txtBalance.BackColor = Color.Aqua Then

            'PRint
            Msg = MsgBox("Cetak Bukti Transaksi?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

            If Msg = vbYes Then

                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\ACC_Kas_Masuk.rpt")

                If My.Settings.Authentication = "SQL Server Authentication" Then
                    cryRpt.SetDatabaseLogon(My.Settings.UserID, My.Settings.Password)
                End If

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
                cryRpt.PrintToPrinter(1, False, 1, 0)

            End If

            ' The order matters: the head is completed, old saved lines are removed, staged lines
            ' are copied, and only then is staging emptied. Emptying staging earlier would leave
            ' nothing to copy.
            UPDATE_Head()
            DEL_Detail()
            INSERT_Detail()
            DEL_ALL_Temp()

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
    ''' <summary>
    ''' Double-clicking a row loads it into the inputs and switches Submit into update mode.
    ''' </summary>
    Private Sub DGJurnal_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGJurnal.CellDoubleClick
        DG_To_Text()
    End Sub
    ''' <summary>
    ''' After confirmation, the current staged line is deleted, the next Index is recomputed from
    ''' the remaining rows, and the grid, totals and balance are refreshed.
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
    ''' Staging is always cleared. The head row is deleted only when it has no saved lines, so
    ''' cancelling never removes a transaction saved earlier. Deleting the day's last head lets
    ''' GET_NUM hand out that number again.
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
    ''' Removes staging, saved lines and the head in that order. The log entry is written before
    ''' UNDO, which clears the number and totals it uses.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Msg = MsgBox("Yakin Akan Menghapus Transaksi No. " & txtNo.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

        If Msg = vbYes Then
            DEL_ALL_Temp()
            DEL_Detail()
            DEL_Head()
            LOG("Delete", "Jurnal Umum", txtNo.Text, txtSumDebet.Text, "")
            UNDO()
        End If

    End Sub
    Private Sub txtNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNo.TextChanged

        If txtNo.Text <> "" Then
            btnCancel.Enabled = True
        Else
            btnCancel.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The search form is opened only after a number exists, that is, once the date has been
    ''' confirmed.
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click

        If txtNo.Text = "" Then
            MsgBox("Mohon Tekan Enter Pada Tanggal Transaksi Untuk Menentukan Nomor Transaksi", MsgBoxStyle.Critical)
        Else

            StatusAkun = "BKM"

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

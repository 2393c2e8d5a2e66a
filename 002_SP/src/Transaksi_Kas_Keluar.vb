''' <summary>
''' Records a cash-out journal transaction. Pressing Enter on the date reserves a number in
''' Jurnal_Head, and each entered line is staged in Jurnal_Detail_Temp under No_Trx and Idx; the
''' grid, totals and balance are then reloaded from that staging table. Saving needs equal debits
''' and credits, shown by txtBalance turning Aqua. It can print a report, then updates the head,
''' replaces the Jurnal_Detail rows with the staged ones, clears staging and logs. Methods share
''' state through txtNo, the Index, Debet, Kredit, Balance and Status_Trx fields and the button
''' captions, and each database method opens and closes CONN itself.
''' </summary>
Public Class Transaksi_Kas_Keluar

    Dim Index As Integer
    ''' <summary>
    ''' "New" marks a transaction that has not been saved yet. UNDO and btnSave_Click set it, and
    ''' Load and dtTanggal_KeyDown only reset the date or reserve a number when it holds this value.
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Set by CEK_Detail: "OK" when Jurnal_Detail already holds rows for txtNo, "Not OK" when it
    ''' holds none, and empty when the query fails.
    ''' </summary>
    Dim Status_Trx As String

    ''' <summary>
    ''' Debet, Kredit and Balance hold the last totals parsed by Test_Balance, with Balance = Debet
    ''' - Kredit. After_Submit uses them to choose the next side and txtNominal_GotFocus uses them
    ''' to suggest an amount.
    ''' </summary>
    Dim Debet As Double
    Dim Kredit As Double
    Dim Balance As Double

    ''' <summary>
    ''' Builds the next transaction number from the yyMMdd of the chosen date followed by a per-day
    ''' counter. For example, if the highest number for that day ends in 1004, the counter part is
    ''' 1004 and the new number ends in 1005. A day with no transactions starts at 1001.
    ''' </summary>
    Sub GET_NUM()
        Dim sNewId As String
        Dim iNewId As Integer

        Dim cmdNextOrder As SqlClient.SqlCommand
        ' Only numbers whose first six characters equal the date prefix take part in the MAX, so
        ' each day keeps its own counter.
        cmdNextOrder = New SqlClient.SqlCommand _
                  ("SELECT MAX([No_Trx]) AS MaxID FROM Jurnal_Head WHERE  Left(No_Trx,6) ='" & Format(Me.dtTanggal.Value, "yyMMdd") & "'", _
                    CONN.Open)
        Dim pNextId As Object = cmdNextOrder.ExecuteScalar
        ' ExecuteScalar returns DBNull when MAX finds no matching row, which is the case for the
        ' first transaction of the day.
        If pNextId Is DBNull.Value Then
            iNewId = 1001
        Else
            sNewId = CStr(pNextId)
            ' Removing the six date characters leaves only the counter. CLng parses it and the
            ' result is stored in an Integer.
            iNewId = CLng(sNewId.Remove(0, 6))
            iNewId += 1
        End If


        ' Writing the number into txtNo also fires txtNo_TextChanged, which enables the Cancel
        ' button.
        sNewId = Format(Me.dtTanggal.Value, "yyMMdd") & iNewId.ToString
        Me.txtNo.Text = sNewId

        CONN.Close()
    End Sub

    ''' <summary>
    ''' The next line index is the Idx in column 2 of the last visible grid row plus one, or 1 when
    ''' the grid is empty. Rows are loaded ordered by Idx, so the last row holds the highest value.
    ''' For example, rows with Idx 1, 2 and 4 give Index 5.
    ''' </summary>
    Sub GET_INDEX()
        If Me.DGJurnal.Rows.Count > 0 Then
            Index = Me.DGJurnal.Item(2, Me.DGJurnal.Rows.GetLastRow(DataGridViewElementStates.Visible)).Value + 1
        Else
            Index = 1
        End If
    End Sub

    ''' <summary>
    ''' Reserves the number by inserting a Jurnal_Head row that holds only No_Trx. UPDATE_Head fills
    ''' in the date, type and amount when the transaction is saved.
    ''' </summary>
    Sub INS_NUM()
        Dim iSQL As String
        Dim mySQLCommand As SqlClient.SqlCommand

        cmdJurnal_Head = New SqlClient.SqlCommand()
        mySQLCommand = cmdJurnal_Head
        mySQLCommand.Connection = CONN.Open

        ' A statement is set only when the shared List_Type is "BKK".
        Select Case List_Type

            Case "BKK"

                iSQL = "Insert Into Jurnal_Head (No_Trx) VALUES(@No_Trx)"

        End Select

        With mySQLCommand
            .CommandText = iSQL
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", Me.txtNo.Text)

            Try

                .ExecuteNonQuery()
                CONN.Close()
            Catch oException As Exception
                MessageBox.Show(oException.Message)
                CONN.Close()
            End Try
        End With

    End Sub

    ''' <summary>
    ''' Looks up the typed account code with a filter that depends on the side. A Kredit line needs
    ''' CF=1, which the message below calls a cash account, and a Debet line needs CF=0 and MT=0. On
    ''' a match the name is filled in and the description and amount fields are unlocked; otherwise
    ''' a message is shown and focus returns to the code box.
    ''' </summary>
    Sub CEK_Akun()
        Dim iSQL As String
        Dim mySQLCommand As SqlClient.SqlCommand
        cmdAkun = New SqlClient.SqlCommand()
        mySQLCommand = cmdAkun
        mySQLCommand.Connection = CONN.Open
        If Me.cmbPosisi.Text = "Kredit" Then
            iSQL = "Select (KodeAkun),(NamaAkun) From Akun_Daftar Where KodeAkun=@KodeAkun And CF=1"
        ElseIf Me.cmbPosisi.Text = "Debet" Then
            iSQL = "Select (KodeAkun),(NamaAkun) From Akun_Daftar Where KodeAkun=@KodeAkun And CF=0 And MT=0"

        End If
        With mySQLCommand
            .CommandText = iSQL
            .Parameters.AddWithValue("@KodeAkun", Me.txtNokun.Text)
        End With
        Try
            Reader = cmdAkun.ExecuteReader()
            If Reader.Read() Then
                ' Column 1 of the result is NamaAkun. It must be filled, because btnSubmit_Click
                ' refuses a line with an empty name.
                Me.txtNakun.Text = Reader.GetValue(1)
                ENABLE_Control()
                Me.txtKet.Select()
            Else
                If Me.cmbPosisi.Text = "Kredit" Then
                    MsgBox("Akun Dengan Nomor " & Me.txtNokun.Text & " Tidak Ditemukan,Atau Akun Tersebut Bukan Merupan Akun Kas. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)
                ElseIf Me.cmbPosisi.Text = "Debet" Then
                    MsgBox("Akun Dengan Nomor " & Me.txtNokun.Text & " Tidak Ditemukan,Atau Akun Tersebut Merupan Akun Kas. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)

                End If
                Me.txtNokun.Select()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        CONN.Close()
    End Sub


    ''' <summary>
    ''' Only the description and amount fields are re-enabled here. The side box and the code box
    ''' are enabled step by step by the key handlers.
    ''' </summary>
    Sub ENABLE_Control()
        Me.txtKet.Enabled = True
        Me.txtNominal.Enabled = True

    End Sub

    ''' <summary>
    ''' Locks every entry field, so a new line can only start after a date has been confirmed.
    ''' </summary>
    Sub DISABLE_Control()
        Me.cmbPosisi.Enabled = False
        Me.txtNokun.Enabled = False
        Me.txtKet.Enabled = False
        Me.txtNominal.Enabled = False
    End Sub

    ''' <summary>
    ''' These two exact strings, "Debet" and "Kredit", are the values compared by every method that
    ''' decides which column an amount belongs to.
    ''' </summary>
    Sub CBO_POSISI()
        Me.cmbPosisi.Items.Clear()
        Me.cmbPosisi.Items.Add("Debet")
        Me.cmbPosisi.Items.Add("Kredit")
        Me.cmbPosisi.Text = "Debet"

    End Sub

    ''' <summary>
    ''' Writes the current entry to the staging table. The amount goes to Debet or Kredit according
    ''' to cmbPosisi, and the other column gets 0. The "Submit" caption inserts a new row; any other
    ''' caption updates the row that has the same Idx and No_Trx.
    ''' </summary>
    Sub INS_Detail_Temp()
        Dim iSQL As String
        Dim mySQLCommand As SqlClient.SqlCommand

        mySQLCommand = New SqlClient.SqlCommand
        mySQLCommand = mySQLCommand
        mySQLCommand.Connection = CONN.Open

        With mySQLCommand
            ' Parameters are named, so adding them before the command text is set has no effect on
            ' binding.
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", Me.txtNo.Text)
            .Parameters.AddWithValue("@Tanggal", Me.dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Idx", Index)
            .Parameters.AddWithValue("@KodeAkun", Me.txtNokun.Text)
            .Parameters.AddWithValue("@NamaAkun", Me.txtNakun.Text)
            If Me.cmbPosisi.Text = "Debet" Then
                ' The amount text may contain group separators added by txtNominal_KeyDown.
                ' Convert.ToDecimal parses them under the current culture.
                .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Me.txtNominal.Text))
            Else
                .Parameters.AddWithValue("@Debet", 0)
            End If
            If Me.cmbPosisi.Text = "Kredit" Then
                .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Me.txtNominal.Text))
            Else
                .Parameters.AddWithValue("@Kredit", 0)
            End If

            .Parameters.AddWithValue("@Keterangan", Me.txtKet.Text)

            If Me.btnSubmit.Text = "Submit" Then
                iSQL = "Insert Into Jurnal_Detail_Temp (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES" _
                    & "(@No_Trx,@Tanggal,@Idx,@KodeAkun,@NamaAkun,@Debet,@Kredit,@Keterangan)"
            Else
                ' The WHERE clause matches on the same Idx that the SET writes, so an edited line
                ' keeps its position.
                iSQL = "UPDATE Jurnal_Detail_Temp SET No_Trx=@No_Trx,Tanggal=@Tanggal,Idx=@Idx,KodeAkun=@KodeAkun,NamaAkun=@NamaAkun,Debet=@Debet,Kredit=@Kredit,Keterangan=@Keterangan WHERE Idx=@Idx And No_Trx=@No_Trx"
            End If

            .CommandText = iSQL


            Try

                .ExecuteNonQuery()
                CONN.Close()

            Catch oException As Exception
                MessageBox.Show(oException.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Sums the staged debits for txtNo into txtSumDebet, with group separators and at most two
    ''' decimals. For example, debits of 1500 and 250.5 show as 1,750.5. With no rows SUM returns
    ''' DBNull, CDec throws, and the Catch writes 0.
    ''' </summary>
    Sub SUM_DEBET()
        Dim iSQL As String
        Dim mySQLCommand As SqlClient.SqlCommand
        cmdSumJurnal = New SqlClient.SqlCommand()
        mySQLCommand = cmdSumJurnal
        mySQLCommand.Connection = CONN.Open
        mySQLCommand.Parameters.AddWithValue("@No_Trx", Me.txtNo.Text)
        iSQL = "SELECT SUM(Debet) FROM Jurnal_Detail_Temp WHERE No_Trx=@No_Trx"
        With mySQLCommand
            .CommandText = iSQL
        End With
        Reader = cmdSumJurnal.ExecuteReader
        Me.txtSumDebet.Clear()
        Try
            While Reader.Read
                Me.txtSumDebet.Text = Format(CDec(Reader.GetValue(0)), "###,##0.##")
            End While
        Catch
            Me.txtSumDebet.Text = 0
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Same as SUM_DEBET but for the Kredit column. UPDATE_Head later stores this box's text as the
    ''' head amount.
    ''' </summary>
    Sub SUM_KREDIT()
        Dim iSQL As String
        Dim mySQLCommand As SqlClient.SqlCommand
        cmdSumJurnal = New SqlClient.SqlCommand()
        mySQLCommand = cmdSumJurnal
        mySQLCommand.Connection = CONN.Open
        mySQLCommand.Parameters.AddWithValue("@No_Trx", Me.txtNo.Text)
        iSQL = "SELECT SUM(Kredit) FROM Jurnal_Detail_Temp WHERE No_Trx=@No_Trx"
        With mySQLCommand
            .CommandText = iSQL
        End With
        Reader = cmdSumJurnal.ExecuteReader
        Me.txtSumKredit.Clear()
        Try
            While Reader.Read
                Me.txtSumKredit.Text = Format(CDec(Reader.GetValue(0)), "###,##0.##")
            End While
        Catch
            Me.txtSumKredit.Text = 0
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Loads the staged rows of the current number, ordered by Idx, into the "MDT_Jurnal_Temp"
    ''' table of dsTemp. dsTemp is cleared first, so each reload replaces the earlier rows instead
    ''' of appending to them.
    ''' </summary>
    Sub SELECT_Jurnal_Detail_Temp()
        Dim iSQL As String
        cmdTemp = New SqlClient.SqlCommand
        Dim mySQLCommand As SqlClient.SqlCommand
        Try

            mySQLCommand = cmdTemp
            mySQLCommand.Connection = CONN.Open
            mySQLCommand.Parameters.Clear()
            mySQLCommand.Parameters.AddWithValue("@No_Trx", Me.txtNo.Text)
            iSQL = "Select * From Jurnal_Detail_Temp Where No_Trx=@No_Trx Order By Idx"
            mySQLCommand.CommandText = iSQL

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
    ''' Reloads the staging rows, binds the grid to them, and then applies column layout. FORMAT_DG
    ''' only works once the columns exist.
    ''' </summary>
    Sub DG()
        SELECT_Jurnal_Detail_Temp()
        With Me.DGJurnal
            .DataSource = dsTemp.DefaultViewManager
            .DataMember = "MDT_Jurnal_Temp"
        End With
        FORMAT_DG()
    End Sub

    ''' <summary>
    ''' Column positions are fixed: 2 is read as Idx, 3 as code, 4 as name, 5 as debit, 6 as credit
    ''' and 7 as description, here and in GET_INDEX, DG_To_Text and DELL_Temp. The staging table's
    ''' column order must match these positions.
    ''' </summary>
    Sub FORMAT_DG()
        With Me.DGJurnal
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(2).Width = 40
            .Columns(3).Width = 70
            .Columns(4).Width = 200
        End With
        With Me.DGJurnal.Columns(5)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "###,##0.##"
            .Width = 120
        End With
        With Me.DGJurnal.Columns(6)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "###,##0.##"
            .Width = 120
        End With
        Me.DGJurnal.Columns(7).Width = 195
    End Sub

    Sub CLEAR_Text()
        Me.txtNo.Text = ""

        Me.txtNokun.Text = ""
        Me.txtNakun.Text = ""
        Me.cmbPosisi.Text = ""
        Me.txtKet.Text = ""
        Me.txtNominal.Text = ""
        ' The totals are reset to 0 rather than left empty, so CDbl in Test_Balance and in the LOG
        ' calls can still parse them.
        Me.txtSumDebet.Text = 0
        Me.txtSumKredit.Text = 0
        Me.txtBalance.Text = 0

    End Sub

    ''' <summary>
    ''' Completes the reserved head row. The amount is the credit total, which equals the debit
    ''' total because btnSave_Click only runs this when the balance is zero.
    ''' </summary>
    Sub UPDATE_Head()
        Dim iSQL As String
        Dim mySQLCommand As SqlClient.SqlCommand

        cmdJurnal_Head = New SqlClient.SqlCommand()
        mySQLCommand = cmdJurnal_Head
        mySQLCommand.Connection = CONN.Open

        Select Case List_Type

            Case "BKK"

                iSQL = "UPDATE Jurnal_Head SET No_Trx=@No_Trx,Tanggal=@Tanggal,Jenis_Trx=@Jenis_Trx,Nominal=@Nominal WHERE No_Trx=@No_Trx"

        End Select

        With mySQLCommand
            .CommandText = iSQL
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", Me.txtNo.Text)
            .Parameters.AddWithValue("@Tanggal", Me.dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Jenis_Trx", List_Type)
            .Parameters.AddWithValue("@Nominal", Convert.ToDecimal(Me.txtSumKredit.Text))

            Try

                .ExecuteNonQuery()
                CONN.Close()
            Catch oException As Exception
                MessageBox.Show(oException.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Copies every staged row of the current number into Jurnal_Detail with one INSERT ... SELECT.
    ''' btnSave_Click runs DEL_Detail first, so saving an edited transaction replaces its old lines
    ''' instead of duplicating them.
    ''' </summary>
    Sub INSERT_Detail()
        Dim iSQL As String
        Dim mySQLCommand As SqlClient.SqlCommand

        mySQLCommand = New SqlClient.SqlCommand
        mySQLCommand = mySQLCommand
        mySQLCommand.Connection = CONN.Open

        If Me.btnSave.Text = "Save" Then
            iSQL = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" _
            & "SELECT No_Trx,Tanggal,Idx, KodeAkun, NamaAkun,Debet, Kredit, Keterangan FROM Jurnal_Detail_Temp WHERE No_Trx=@No_Trx"
            mySQLCommand.Parameters.AddWithValue("@No_Trx", Me.txtNo.Text)
        Else

        End If

        With mySQLCommand
            .CommandText = iSQL


            Try

                .ExecuteNonQuery()
                CONN.Close()

            Catch oException As Exception
                MessageBox.Show(oException.Message)
                CONN.Close()
            End Try
        End With

    End Sub

    ''' <summary>
    ''' Removes every staged line of the current number. It runs after a save, on Close, on Cancel
    ''' and on Delete.
    ''' </summary>
    Sub DEL_ALL_Temp()
        Dim iSQL As String
        Dim mySQLCommand As SqlClient.SqlCommand
        cmdTemp = New SqlClient.SqlCommand
        mySQLCommand = cmdTemp
        mySQLCommand.Connection = CONN.Open
        iSQL = "DELETE FROM Jurnal_Detail_Temp WHERE No_Trx=@No_Trx"
        mySQLCommand.Parameters.Clear()
        mySQLCommand.Parameters.AddWithValue("@No_Trx", Me.txtNo.Text)

        With mySQLCommand
            .CommandText = iSQL
            Try

                .ExecuteNonQuery()
                CONN.Close()

            Catch oException As Exception
                MessageBox.Show(oException.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Deletes only the staged line under the grid's current row, identified by its Idx in column 2
    ''' together with txtNo.
    ''' </summary>
    Sub DELL_Temp()
        Dim iSQL As String
        Dim mySQLCommand As SqlClient.SqlCommand
        cmdTemp = New SqlClient.SqlCommand
        mySQLCommand = cmdTemp
        mySQLCommand.Connection = CONN.Open
        iSQL = "DELETE FROM Jurnal_Detail_Temp WHERE Idx=@Idx And No_Trx=@No_Trx"
        mySQLCommand.Parameters.Clear()
        mySQLCommand.Parameters.AddWithValue("@Idx", Me.DGJurnal.Item(2, Me.DGJurnal.CurrentRow.Index).Value)
        mySQLCommand.Parameters.AddWithValue("@No_Trx", Me.txtNo.Text)

        With mySQLCommand
            .CommandText = iSQL
            Try

                .ExecuteNonQuery()
                CONN.Close()

            Catch oException As Exception
                MessageBox.Show(oException.Message)
                CONN.Close()
            End Try
        End With

    End Sub

    ''' <summary>
    ''' Parses both total boxes, including their group separators, and colours the balance box. Any
    ''' non-zero difference turns it Red and zero turns it Aqua; btnSave_Click checks for Aqua. For
    ''' example, 1,750.5 against 1,500 gives a balance of 250.5 and a red box.
    ''' </summary>
    Sub Test_Balance()
        Debet = CDbl(Me.txtSumDebet.Text)
        Kredit = CDbl(Me.txtSumKredit.Text)
        Balance = Debet - Kredit
        Me.txtBalance.Text = Format(CDec(Balance), "###,##0.##")
        If Balance > 0 Or Balance < 0 Then
            Me.txtBalance.BackColor = Color.Red
        Else
            Me.txtBalance.BackColor = Color.Aqua
        End If
    End Sub

    ''' <summary>
    ''' The order matters here. The grid and both sums must be refreshed before Test_Balance reads
    ''' the sum boxes. The side for the next line is then set to the one that reduces the
    ''' difference, and it is left unchanged when the totals are equal.
    ''' </summary>
    Sub After_Submit()
        DG()
        SUM_DEBET()
        SUM_KREDIT()
        Test_Balance()
        Me.txtNokun.Text = ""
        Me.txtNakun.Text = ""
        Me.txtNominal.Text = ""
        Me.txtNokun.DataBindings.Clear()
        Me.txtNakun.DataBindings.Clear()

        If Debet > Kredit Then
            Me.cmbPosisi.Text = "Kredit"
        ElseIf Kredit > Debet Then
            Me.cmbPosisi.Text = "Debet"
        End If

        Me.cmbPosisi.Select()
        ' Resetting the caption to "Submit" makes the next submit insert a row instead of updating
        ' the last edited one.
        Me.btnSubmit.Text = "Submit"

    End Sub

    ''' <summary>
    ''' Copies the selected grid row into the entry fields. Index is set to that row's Idx and the
    ''' caption becomes "Update", so INS_Detail_Temp rewrites this row. A non-zero Debet cell marks
    ''' a debit line; otherwise the Kredit cell supplies the amount.
    ''' </summary>
    Sub DG_To_Text()
        Index = Me.DGJurnal.Item(2, Me.DGJurnal.CurrentRow.Index).Value
        Me.txtNokun.Text = Me.DGJurnal.Item(3, Me.DGJurnal.CurrentRow.Index).Value
        Me.txtNakun.Text = Me.DGJurnal.Item(4, Me.DGJurnal.CurrentRow.Index).Value
        If Me.DGJurnal.Item(5, Me.DGJurnal.CurrentRow.Index).Value <> 0 Then
            Me.cmbPosisi.Text = "Debet"
            Me.txtNominal.Text = Me.DGJurnal.Item(5, Me.DGJurnal.CurrentRow.Index).Value
        Else
            Me.cmbPosisi.Text = "Kredit"
            Me.txtNominal.Text = Me.DGJurnal.Item(6, Me.DGJurnal.CurrentRow.Index).Value
        End If
        Me.txtKet.Text = Me.DGJurnal.Item(7, Me.DGJurnal.CurrentRow.Index).Value
        Me.cmbPosisi.Enabled = True
        Me.cmbPosisi.Select()
        Me.btnSubmit.Text = "Update"


    End Sub

    ''' <summary>
    ''' Deletes the saved detail lines of the current number, either before re-inserting them on
    ''' save or when the transaction is deleted.
    ''' </summary>
    Sub DEL_Detail()
        Dim iSQL As String
        Dim mySQLCommand As SqlClient.SqlCommand

        cmdTemp = New SqlClient.SqlCommand()
        mySQLCommand = cmdTemp
        mySQLCommand.Connection = CONN.Open
        iSQL = "DELETE FROM Jurnal_Detail WHERE No_Trx=@No_Trx"

        mySQLCommand.Parameters.Clear()
        mySQLCommand.Parameters.AddWithValue("@No_Trx", Me.txtNo.Text)


        With mySQLCommand
            .CommandText = iSQL
            Try

                .ExecuteNonQuery()
                CONN.Close()

            Catch oException As Exception
                MessageBox.Show(oException.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Checks whether the number already has saved detail lines. Close and Cancel use the result to
    ''' tell a never-saved transaction, whose reserved head should go, from a saved one being
    ''' edited.
    ''' </summary>
    Sub CEK_Detail()
        Dim iSQL As String
        Dim mySQLCommand As SqlClient.SqlCommand
        cmdDetail = New SqlClient.SqlCommand
        mySQLCommand = cmdDetail
        mySQLCommand.Connection = CONN.Open
        iSQL = "Select (No_Trx) From Jurnal_Detail WHERE No_Trx=@No_Trx"
        With mySQLCommand
            .CommandText = iSQL
            .Parameters.AddWithValue("@No_Trx", Me.txtNo.Text)
        End With
        Try
            Reader = cmdDetail.ExecuteReader()
            If Reader.Read() Then
                ' Status_Trx is cleared if the query throws.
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
    ''' Removes the Jurnal_Head row of the current number, including one reserved by INS_NUM.
    ''' </summary>
    Sub DEL_Head()
        Dim iSQL As String
        Dim mySQLCommand As SqlClient.SqlCommand
        mySQLCommand = New SqlClient.SqlCommand
        mySQLCommand.Connection = CONN.Open
        iSQL = "DELETE FROM Jurnal_Head WHERE No_Trx=@No_Trx"

        With mySQLCommand
            .CommandText = iSQL
            .Parameters.AddWithValue("@No_Trx", Me.txtNo.Text)
            Try

                .ExecuteNonQuery()


            Catch oException As Exception
                MessageBox.Show(oException.Message)

            End Try
        End With
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Returns the form to the new-transaction state. Fields are cleared and locked, the grid is
    ''' reloaded, Status becomes "New", and the date is reset to today and unlocked so pressing
    ''' Enter starts a fresh number.
    ''' </summary>
    Sub UNDO()
        CLEAR_Text()
        DISABLE_Control()
        DG()
        Me.dtTanggal.Select()
        Status = "New"
        Me.dtTanggal.Value = Date.Today
        Me.cmbPosisi.Text = "Debet"
        Me.dtTanggal.Enabled = True
        Me.dtTanggal.Select()


    End Sub

    ''' <summary>
    ''' Fills five report parameters: company name, address and phone read by GET_System, then the
    ''' transaction number and date. Each one follows the same steps: get the field, take its
    ''' current values, add a discrete value and apply it. It reads cryRpt.DataDefinition, so the
    ''' report must already be loaded.
    ''' </summary>
    Sub GET_PARAMETER()

        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        GET_System()

        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = _
          New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = _
            New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = _
            New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jurnal_ID")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = _
            New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Me.txtNo.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = _
          New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Me.dtTanggal.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub

    ''' <summary>
    ''' Reads the company details from the System table. The While loop keeps the values of the last
    ''' row read. If reading fails, all three values become "-".
    ''' </summary>
    Sub GET_System()
        Dim mySQLCommand As System.Data.SqlClient.SqlCommand
        cmdSystem = New System.Data.SqlClient.SqlCommand()
        mySQLCommand = cmdSystem
        mySQLCommand.Connection = CONN.Open
        mySQLCommand.CommandText = "SELECT (NamaPerusahaan),(Alamat),(Tlp),(Promo) FROM System"

        Reader = cmdSystem.ExecuteReader()
        Try
            While Reader.Read()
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
    ''' If the number has no saved lines, the user is asked whether to abandon it. Yes runs Cancel,
    ''' which removes staged lines and the reserved head, and closes the form; No keeps it open. An
    ''' empty number closes the form directly. When saved lines exist, or the check failed, only the
    ''' staged lines are discarded before closing. The transaction list is refreshed in every case.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        CEK_Detail()
        If Status_Trx = "Not OK" Then
            If Me.txtNo.Text <> "" Then
                Msg = MsgBox("Transaksi No. " & Me.txtNo.Text & " Belum Tersimpan. Apakah Akan Dibatalkan?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                If Msg = vbYes Then
                    Me.btnCancel.PerformClick()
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
    ''' Enter confirms the date. For a new transaction it first builds and reserves the number.
    ''' </summary>
    Private Sub dtTanggal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtTanggal.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Status = "New" Then
                GET_NUM()
                INS_NUM()

            End If

            ' The date is locked after confirmation, so the date prefix of the reserved number and
            ' the date saved with the lines stay the same.
            dtTanggal.Enabled = False
            CBO_POSISI()
            cmbPosisi.Enabled = True
            cmbPosisi.Select()

        End If
    End Sub

    ''' <summary>
    ''' Applies the background theme from the user settings. It resets the date only for a new
    ''' transaction, so a transaction opened for editing keeps its own date.
    ''' </summary>
    Private Sub Kas_Keluar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
            Me.cmbPosisi.Text = "Debet"
        End If
        Me.dtTanggal.Select()
        ' Cancel stays disabled until txtNo holds a number.
        Me.btnCancel.Enabled = False
    End Sub

    ''' <summary>
    ''' Enter with an empty code, or F5 at any time, opens the account search with StatusAkun set to
    ''' "BKK". The search opens as an MDI child unless Mode is "Basic". Enter with a typed code
    ''' validates it through CEK_Akun.
    ''' </summary>
    Private Sub txtNokun_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNokun.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.txtNokun.Text = "" Then
                StatusAkun = "BKK"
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
            StatusAkun = "BKK"
            With Find_Account

                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If

                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub txtKet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKet.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty description is replaced with "-", so the non-empty check in btnSubmit_Click
            ' still passes.
            If Me.txtKet.Text <> "" Then
                Me.txtNominal.Select()
            Else
                Me.txtKet.Text = "-"
                Me.txtNominal.Select()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter on the side box unlocks the account code box, the next step of entry.
    ''' </summary>
    Private Sub cmbPosisi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPosisi.KeyDown
        If e.KeyCode = Keys.Enter Then

            Me.txtNokun.Enabled = True
            Me.txtNokun.Select()
        End If
    End Sub

    ''' <summary>
    ''' Suggests the amount that would bring the journal back to balance, which is the absolute
    ''' value of Balance. For example, a Balance of -250.5 prefills 250.5. A zero balance leaves the
    ''' text unchanged.
    ''' </summary>
    Private Sub txtNominal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNominal.GotFocus
        If Balance < 0 Then
            Me.txtNominal.Text = -Balance
        End If

        If Balance > 0 Then
            Me.txtNominal.Text = Balance
        End If
    End Sub

    ''' <summary>
    ''' The amount is reformatted with group separators before Submit is enabled. Later parsing by
    ''' Convert.ToDecimal accepts these separators.
    ''' </summary>
    Private Sub txtNominal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNominal.KeyDown
        If e.KeyCode = Keys.Enter And Me.txtNominal.Text <> "" Then
            Me.txtNominal.Text = Format(CDec(Me.txtNominal.Text), "###,##0.##")
            Me.btnSubmit.Enabled = True
            Me.btnSubmit.Focus()

        End If
    End Sub

    Private Sub txtNominal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNominal.KeyPress

        ' Allows only digits, the point, the minus sign and Backspace (code 8). Any other key
        ' becomes Chr(0), which cancels the keystroke. Typed commas are blocked; only the
        ' formatting adds them.
        If (InStr("0123456789.-", e.KeyChar) = 0) And (Asc(e.KeyChar) <> 8) Then
            e.KeyChar = Chr(0)

        End If
    End Sub

    ''' <summary>
    ''' A line is accepted only when the side is one of the two known values and the code, name,
    ''' description and amount are all filled.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        If (Me.cmbPosisi.Text = "Debet" Or Me.cmbPosisi.Text = "Kredit") And Me.txtNokun.Text <> "" And Me.txtNakun.Text <> "" And Me.txtKet.Text <> "" And Me.txtNominal.Text <> "" Then
            ' A new Idx is taken only when inserting. When editing, Index keeps the value set by
            ' DG_To_Text.
            If Me.btnSubmit.Text = "Submit" Then
                GET_INDEX()
            End If
            INS_Detail_Temp()
            After_Submit()
        Else
            MsgBox("Data Belum Lengkap", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Aqua is set by Test_Balance only when debits equal credits, so an unbalanced journal
        ' cannot be saved.
        If Me.txtBalance.BackColor = Color.Aqua Then
            Msg = MsgBox("Cetak Bukti Transaksi?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If Msg = vbYes Then

                ' Any previously loaded report is closed before the report file is loaded again.
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\ACC_Kas_Keluar.rpt")
                If My.Settings.Authentication = "SQL Server Authentication" Then
                    cryRpt.SetDatabaseLogon(My.Settings.UserID, My.Settings.Password)

                End If

                ' Parameters are set after Load, because GET_PARAMETER reads the loaded report's
                ' definition.
                GET_PARAMETER()
                CrDBLogin()
                Me.CR.ReportSource = cryRpt
                cryRpt.PrintToPrinter(1, False, 1, 0)
            End If
            ' Staging must be cleared only after INSERT_Detail has copied it; otherwise nothing
            ' would be saved. Deleting the old details first lets an edited transaction be saved
            ' again without duplicating lines.
            UPDATE_Head()
            DEL_Detail()
            INSERT_Detail()
            DEL_ALL_Temp()
            If Status = "New" Then
                ' The debit total is logged while the box still holds it; CLEAR_Text below resets
                ' it to 0.
                LOG("Insert", "Jurnal Umum", Me.txtNo.Text, CDbl(Me.txtSumDebet.Text), "")
            Else
                LOG("Edit", "Jurnal Umum", Me.txtNo.Text, CDbl(Me.txtSumDebet.Text), "")
            End If
            DISABLE_Control()
            CLEAR_Text()
            DG()
            Me.dtTanggal.Enabled = True
            Me.dtTanggal.Select()

            Status = "New"
        Else
            MsgBox("Tidak Bisa Menyimpan. Jurnal Belum Balance", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub DGJurnal_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGJurnal.CellDoubleClick

        DG_To_Text()
    End Sub

    ''' <summary>
    ''' After the user confirms, Delete removes the current staged line. GET_INDEX then recomputes
    ''' Index, and After_Submit refreshes the grid, totals and balance.
    ''' </summary>
    Private Sub DGJurnal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGJurnal.KeyDown
        If e.KeyCode = Keys.Delete AndAlso Me.DGJurnal.CurrentRow IsNot Nothing Then
            Msg = MsgBox("Yakin Akan Dihapus.?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If Msg = vbYes Then
                DELL_Temp()
                GET_INDEX()
                After_Submit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Staged lines are always discarded. The head row is deleted only when the number has no saved
    ''' lines, so cancelling an edit of a saved transaction leaves its head and details in place.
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
    ''' Removes the transaction from staging, the detail table and the head. The debit total is
    ''' logged before UNDO resets the totals.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Msg = MsgBox("Yakin Akan Menghapus Transaksi No. " & Me.txtNo.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = vbYes Then


            DEL_ALL_Temp()
            DEL_Detail()
            DEL_Head()
            Call LOG("Delete", "Jurnal Umum", Me.txtNo.Text, CDbl(Me.txtSumDebet.Text), "")
            UNDO()

        End If
    End Sub

    ''' <summary>
    ''' Cancel only applies once a number exists, so its state follows whether txtNo is empty.
    ''' </summary>
    Private Sub txtNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNo.TextChanged
        If Me.txtNo.Text <> "" Then
            Me.btnCancel.Enabled = True
        Else
            Me.btnCancel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The account search is allowed only after a date has been confirmed and a number assigned.
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click

        If Me.txtNo.Text = "" Then
            MsgBox("Mohon Tekan Enter Pada Tanggal Transaksi Untuk Menentukan Nomor Transaksi", MsgBoxStyle.Critical)
        Else

            StatusAkun = "BKK"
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

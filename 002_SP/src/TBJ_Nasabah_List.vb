' Lists time-deposit customers from TBJ_Nasabah_Q in a grid, filtered by name and optionally by a
' positive Sisa, and serves as a picker for other forms, a launcher for the deposit editor and the
' place where a customer is deleted. Each database step opens the shared CONN, runs one command
' and closes it again. Results move between methods through form-level fields rather than
' parameters, so the order of calls matters. The batch path starts at btnTarikBunga:
' PROCESS_Perpanjang extends matured accounts and then PROCESS_Bunga books interest account by
' account, generating two transaction numbers, reserving the savings one, reading the savings
' balance, inserting the interest row and filling the reserved savings row. The filter controls
' only rebuild the query text in strSQLTBJ_Nasabah; btnRefresh runs it.
Imports System.Data.SqlClient

Public Class TBJ_Nasabah_List

    ''' <summary>
    ''' Chooses in DG_Click which calling form receives the selected account number; any value not
    ''' matched there opens the deposit editor instead.
    ''' </summary>
    Public Status_Form As String
    ''' <summary>
    ''' Set by CEK_TRX and CEK_BUNGA and read together by the Delete key handler to decide whether a
    ''' customer may be removed.
    ''' </summary>
    Dim TRX, BUNGA As Boolean
    ''' <summary>
    ''' Extension amount added to TBJ_Perpanjang for the current account: 1 when column 18 is 1,
    ''' otherwise the value of column 21.
    ''' </summary>
    Dim JW_Plus As Integer
    ''' <summary>
    ''' Not read by any shown method.
    ''' </summary>
    Dim JID As String
    ''' <summary>
    ''' Interest transaction number built by GET_NUM_TBJ_Auto and written by INSERT_Bunga.
    ''' </summary>
    Dim TBJ_NoTrx As String
    ''' <summary>
    ''' Account of the row being processed in either batch loop; read by Perpanjang, INSERT_Bunga
    ''' and UPDATE_TBS_Transaksi.
    ''' </summary>
    Dim strNoRek As String
    ''' <summary>
    ''' Net interest of the current batch row: column 15 minus Pajak.
    ''' </summary>
    Dim Jumlah As Double
    ''' <summary>
    ''' Savings transaction number from GET_NUM_TBS. INS_NUM_TBS inserts it as a bare row and
    ''' UPDATE_TBS_Transaksi fills that same row later.
    ''' </summary>
    Dim TBS_NoTrx As String
    ''' <summary>
    ''' Savings account that receives the interest, taken from column 16 of the batch row.
    ''' </summary>
    Dim strTBS_Rek As String
    ''' <summary>
    ''' Balance of the savings account before the credit, read by GET_Saldo_Lalu.
    ''' </summary>
    Dim Saldo_Lalu As Double
    Dim Saldo As Double
    ''' <summary>
    ''' When this is "From Menu", the form closes itself at the end of PROCESS_Bunga.
    ''' </summary>
    Public Status_Transaksi As String
    ''' <summary>
    ''' Tax withheld from the current row's interest; 0 when the amount is below
    ''' My.Settings.TBJ_Pajak_Min.
    ''' </summary>
    Dim Pajak As Double
    Dim Deposito As Double
    Dim Tahunan As Boolean
    Dim SBunga As Double
    ''' <summary>
    ''' Percentage from column 20, or 0 when that column is null.
    ''' </summary>
    Dim Splited As Decimal
    ''' <summary>
    ''' Number of rate periods the net interest covers. It is an Integer, so the computed Double is
    ''' rounded on assignment.
    ''' </summary>
    Dim Count_Splited As Integer
    ''' <summary>
    ''' Amount held back from the savings credit: Splited percent of the deposit times
    ''' Count_Splited.
    ''' </summary>
    Dim Jumlah_Splited As Double
    ''' <summary>
    ''' Fills table MDT_TBJ_Nasabah in dsTBJ_Nasabah from whatever query strSQLTBJ_Nasabah holds.
    ''' The Clear makes a rerun replace the rows instead of appending to them. A failure shows the
    ''' method name with the message.
    ''' </summary>
    Sub SELECT_Nasabah()
        Try
            cmdTBJ_Nasabah = New SqlClient.SqlCommand
            cmdTBJ_Nasabah.Connection = CONN.Open
            cmdTBJ_Nasabah.CommandType = CommandType.Text
            cmdTBJ_Nasabah.CommandText = strSQLTBJ_Nasabah
            daTBJ_Nasabah = New SqlClient.SqlDataAdapter(cmdTBJ_Nasabah)
            dsTBJ_Nasabah.Clear()
            daTBJ_Nasabah.Fill(dsTBJ_Nasabah, "MDT_TBJ_Nasabah")
            CONN.Close()
            dtTBJ_Nasabah = dsTBJ_Nasabah.Tables("MDT_TBJ_Nasabah")
        Catch ex As Exception
            MsgBox(Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Binding through DefaultViewManager plus DataMember lets the grid follow later refills of the
    ''' same dataset.
    ''' </summary>
    Sub DG_NASABAH()
        With DG
            .DataSource = dsTBJ_Nasabah.DefaultViewManager
            .DataMember = "MDT_TBJ_Nasabah"
        End With
    End Sub
    ''' <summary>
    ''' Columns are addressed by position, so this depends on the column order of TBJ_Nasabah_Q and
    ''' must run after DG_NASABAH has generated the columns. Columns 9 and 17 stay hidden but are
    ''' still read by index in CEK_Posted and the delete handler.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            With .Columns(0)
                .Width = 70
            End With
            With .Columns(1)
                .Width = 200
            End With
            With .Columns(2)
                .Width = 200
            End With
            With .Columns(3)
                ' Column 3 is shown under the header "Int" with two decimals, unlike the
                ' whole-number money columns.
                .HeaderText = "Int"
                .Width = 30
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(4)
                .Width = 60
            End With
            .Columns(6).Width = 30
            With .Columns(7)
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            .Columns(8).Width = 70
            .Columns(9).Visible = False
            With .Columns(10)
                .Visible = False
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            .Columns(12).Visible = False
            .Columns(13).Visible = False
            .Columns(14).Visible = False
            With .Columns(15)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            .Columns(16).Width = 70
            .Columns(17).Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Shows the total Sisa and the number of accounts with Sisa above zero. When no account
    ''' qualifies, SUM returns NULL, CDec throws, and the Catch puts 0 in both boxes.
    ''' </summary>
    Sub SUM_DG()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Select SUM(Sisa),COUNT(No_Rek) FROM TBJ_Nasabah_Q WHERE Sisa>0"
        End With
        Reader = CMD.ExecuteReader
        Try
            While Reader.Read
                txtJumlah.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
                txtCount.Text = Format(CDec(Reader.GetValue(1)), "###,##0")
            End While
            CONN.Close()
        Catch ex As Exception
            txtJumlah.Text = Format(CDec(0.0), "###,##0")
            txtCount.Text = Format(CDec(0.0), "###,##0")
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Copies the current row's account number into the TBJ_Nasabah editor. On Error Resume Next
    ''' makes any failure here silent.
    ''' </summary>
    Sub DG_to_Text()
        If DG.RowCount < 1 Then
            Exit Sub
        End If
        On Error Resume Next
        With TBJ_Nasabah
            .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
        End With
    End Sub
    ''' <summary>
    ''' Routes the selected row by Status_Form. Picker callers get column 0 in their txtNo_Rek and
    ''' rerun their own checks before this list closes. Any other value opens the editor in Edit
    ''' mode.
    ''' </summary>
    Sub DG_Click()
        If DG.RowCount < 1 Then
            Exit Sub
        End If


        If Status_Form = "From Transaksi" Then
            With TBJ_Transaksi
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Rekening()
                .CEK_Nasabah()
            End With
            Me.Close()
        ElseIf Status_Form = "From Transaksi Bunga" Then
            ' For this caller, Enter or a double-click does nothing and the list stays open.
            Exit Sub
        ElseIf Status_Form = "From Perpanjang" Then
            With TBJ_Perpanjang
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Rekening()
                .CEK_Nasabah()
            End With
            Me.Close()
        ElseIf Status_Form = "From Perubahan Bunga" Then
            With TBJ_Perubahan_Bunga
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Rekening()
                .CEK_Nasabah()
            End With
            Me.Close()
        ElseIf Status_Form = "TBJ Bunga Auto" Then
            With TBJ_Auto_Bunga_List
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Rekening()
            End With
            Me.Close()
        Else
            ' In the edit path, the posted check runs first. A posted record still opens in the
            ' editor, but with btnSimpan disabled.
            CEK_Posted()
            If Posted Then
                MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
                TBJ_Nasabah.btnSimpan.Enabled = False
            End If
            DG_to_Text()
            With TBJ_Nasabah
                .Status = "Edit"
                ' The editor becomes an MDI child only outside "Basic" mode.
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Removes only the TBJ_Nasabah row of the current grid account. The journal rows are removed
    ''' separately by the Delete key handler.
    ''' </summary>
    Sub DEL_TBJ_Nasabah()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "DELETE FROM TBJ_Nasabah WHERE No_Rek=@No_Rek"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            CMD.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' If column 17 is 0, the "Auto" value in column 9 means not posted. Any other column 9 value
    ''' is looked up as a No_Trx in Jurnal_Head. If column 17 is nonzero, the Data_Awal setting
    ''' decides. When Jurnal_Head has no row, Posted is False.
    ''' </summary>
    Sub CEK_Posted()

        If DG.Item(17, DG.CurrentRow.Index).Value = 0 Then
            If DG.Item(9, DG.CurrentRow.Index).Value = "Auto" Then
                Posted = False
            Else
                cmdJurnal_Head = New SqlClient.SqlCommand
                With cmdJurnal_Head
                    .Connection = CONN.Open
                    .CommandText = "Select (Posted) From Jurnal_Head Where No_Trx=@No_Trx"
                    .Parameters.AddWithValue("@No_Trx", DG.Item(9, DG.CurrentRow.Index).Value)
                    Try
                        Posted = False
                        Reader = cmdJurnal_Head.ExecuteReader
                        While Reader.Read
                            Posted = Reader.GetBoolean(0)
                        End While
                        CONN.Close()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        CONN.Close()
                    End Try
                End With
            End If
        Else
            If My.Settings.Data_Awal = "Locked" Then
                Posted = True
            Else
                Posted = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' TRX becomes True when at least one TBJ_Transaksi row exists for the current account. A query
    ''' error is treated as no rows.
    ''' </summary>
    Sub CEK_TRX()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Select * From TBJ_Transaksi Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
            Try
                Reader = CMD.ExecuteReader
                If Reader.Read Then
                    TRX = True
                Else
                    TRX = False
                End If
            Catch ex As Exception
                TRX = False
            End Try
            CONN.Close()
        End With
    End Sub
    ''' <summary>
    ''' Same test as CEK_TRX against TBJ_Transaksi_Bunga, with the result in BUNGA.
    ''' </summary>
    Sub CEK_BUNGA()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Select * From TBJ_Transaksi_Bunga Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
            Try
                Reader = CMD.ExecuteReader
                If Reader.Read Then
                    BUNGA = True
                Else
                    BUNGA = False
                End If
            Catch ex As Exception
                BUNGA = False
            End Try
            CONN.Close()
        End With
    End Sub
    ''' <summary>
    ''' Adds JW_Plus to an existing TBJ_Perpanjang row for strNoRek or inserts a new one. For
    ''' example, a stored 3 plus a JW_Plus of 1 becomes 4. The connection opened here is left for
    ''' later steps to close.
    ''' </summary>
    Sub Perpanjang()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "IF EXISTS (SELECT * FROM TBJ_Perpanjang WHERE No_Rek=@No_Rek) " & _
                           "BEGIN " & _
                           "UPDATE TBJ_Perpanjang " & _
                           "SET JW_Plus=JW_Plus+@JW_Plus " & _
                           "WHERE No_Rek=@No_Rek " & _
                           "End Else " & _
                           "INSERT INTO TBJ_Perpanjang " & _
                           "VALUES(@No_Rek,@JW_Plus)"
            .Parameters.AddWithValue("@No_Rek", strNoRek)
            .Parameters.AddWithValue("@JW_Plus", JW_Plus)
        End With
        Try
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Books interest for every account that has Saldo_Bunga above 0, Sisa above 0 and a non-empty
    ''' TBS_Rek. Each account gets a TBJ_Bunga_Auto row and a matching TBS_Transaksi credit, while
    ''' TBJ_Bunga_Progress shows progress.
    ''' </summary>
    Sub PROCESS_Bunga()
        Dim i As Integer
        Try
            cmdTBJ_Nasabah_ = New SqlClient.SqlCommand
            cmdTBJ_Nasabah_.Connection = CONN.Open
            cmdTBJ_Nasabah_.CommandType = CommandType.Text
            cmdTBJ_Nasabah_.CommandText = "Select * From TBJ_Nasabah_Q " & _
            "Where Saldo_Bunga>0 And Sisa >0 And TBS_Rek <> '""' And TBS_Rek <> ''"
            daTBJ_Nasabah_ = New SqlClient.SqlDataAdapter(cmdTBJ_Nasabah_)
            dsTBJ_Nasabah_.Clear()
            daTBJ_Nasabah_.Fill(dsTBJ_Nasabah_, "MDT_TBJ_Nasabah_")
            CONN.Close()
            dtTBJ_Nasabah_ = dsTBJ_Nasabah_.Tables("MDT_TBJ_Nasabah_")
            ' With no qualifying accounts, only a message is shown and the progress form never
            ' opens.
            If dtTBJ_Nasabah_.Rows.Count = 0 Then
                MsgBox("No Data", MsgBoxStyle.Exclamation)
            Else
                With TBJ_Bunga_Progress
                    If Mode <> "Basic" Then .MdiParent = MDI_Parent
                    .Show()
                    .lblStatus.Text = "Mohon Tunggu....."
                    .OK_Button.Visible = False
                    i = dtTBJ_Nasabah_.Rows.Count
                    .PB.Maximum = i
                End With

                For Each RowTBJ_Nsbh_ As DataRow In dtTBJ_Nasabah_.Rows
                    ' DoEvents lets the progress form repaint between accounts while the loop runs
                    ' on the UI thread.
                    Application.DoEvents()
                    strNoRek = RowTBJ_Nsbh_(0)
                    Deposito = RowTBJ_Nsbh_(7)
                    SBunga = RowTBJ_Nsbh_(3)
                    ' Example: an interest amount of 100,000 at or above the minimum, with
                    ' Pajak_Bunga_Deposito at 20, gives Pajak 20,000 and Jumlah 80,000. Below the
                    ' minimum, Pajak is 0 and Jumlah is 100,000.
                    If RowTBJ_Nsbh_(15) >= My.Settings.TBJ_Pajak_Min Then
                        Pajak = RowTBJ_Nsbh_(15) * (MDI_Parent.Pajak_Bunga_Deposito / 100)
                    Else
                        Pajak = 0
                    End If
                    Jumlah = RowTBJ_Nsbh_(15) - Pajak
                    strTBS_Rek = RowTBJ_Nsbh_(16)
                    If Not IsDBNull(RowTBJ_Nsbh_(20)) Then
                        Splited = RowTBJ_Nsbh_(20)
                    Else
                        Splited = 0
                    End If
                    ' Example with a "/Tahun" rate: Jumlah 90,000, Deposito 10,000,000 and SBunga
                    ' 6 give 0.9 / 6 = 0.15, times 12 = 1.8, stored as 2. Other rate labels skip
                    ' the factor of 12.
                    If RowTBJ_Nsbh_(4) = "/Tahun" Then
                        Count_Splited = ((Jumlah / Deposito) * 100 / SBunga) * 12
                    Else
                        Count_Splited = ((Jumlah / Deposito) * 100 / SBunga)
                    End If
                    ' Continuing the example with Splited 0.1: 0.001 × 10,000,000 × 2 = 20,000 is
                    ' held back, so the savings credit becomes 70,000.
                    Jumlah_Splited = (Splited / 100) * Deposito * Count_Splited

                    ' The order is required. Each number generator takes MAX of rows already
                    ' inserted, so INS_NUM_TBS and INSERT_Bunga must run before the next account
                    ' asks for a number. The balance must be read before UPDATE_TBS_Transaksi
                    ' writes the new one.
                    GET_NUM_TBJ_Auto()
                    GET_NUM_TBS()
                    INS_NUM_TBS()
                    GET_Saldo_Lalu()
                    INSERT_Bunga()

                    UPDATE_TBS_Transaksi()

                    TBJ_Bunga_Progress.PB.Value += 1
                Next
                With TBJ_Bunga_Progress
                    .Show()
                    .lblStatus.Text = "Sukses"
                    .OK_Button.Visible = True
                End With
                ' Reloads the grid so that the new sums appear.
                btnRefresh.PerformClick()

            End If
        Catch ex As Exception
            MsgBox("Error " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try

        ' This runs whether or not the batch succeeded.
        If Status_Transaksi = "From Menu" Then
            Close()
        End If
    End Sub
    ''' <summary>
    ''' Extends every account with Sisa above 0, a JT on or before today and Auto_Perpanjang 1 or 2,
    ''' then always continues into PROCESS_Bunga.
    ''' </summary>
    Sub PROCESS_Perpanjang()
        Try
            cmdTBJ_Nasabah_ = New SqlClient.SqlCommand

            cmdTBJ_Nasabah_.Connection = CONN.Open
            cmdTBJ_Nasabah_.CommandType = CommandType.Text
            cmdTBJ_Nasabah_.CommandText = "Select * From TBJ_Nasabah_Q " & _
            "Where Sisa >0 And JT<=@JT " & _
                        "AND (Auto_Perpanjang=1 Or Auto_Perpanjang=2) "
            cmdTBJ_Nasabah_.Parameters.AddWithValue("@JT", Date.Today.Date)
            daTBJ_Nasabah_ = New SqlClient.SqlDataAdapter(cmdTBJ_Nasabah_)
            dsTBJ_Nasabah_.Clear()
            daTBJ_Nasabah_.Fill(dsTBJ_Nasabah_, "MDT_TBJ_Nasabah_")
            CONN.Close()
            dtTBJ_Nasabah_ = dsTBJ_Nasabah_.Tables("MDT_TBJ_Nasabah_")
            ' No matured accounts means no extension, and control falls through to PROCESS_Bunga.
            If dtTBJ_Nasabah_.Rows.Count = 0 Then

            Else
                PB.Value = 0
                Dim i As Integer
                i = dtTBJ_Nasabah_.Rows.Count
                PB.Maximum = i

                For Each RowTBJ_Nasabah As DataRow In dtTBJ_Nasabah_.Rows
                    Application.DoEvents()
                    strNoRek = RowTBJ_Nasabah(0)
                    ' Column 18 of 1 extends by exactly 1. Any other value uses column 21
                    ' converted to Integer.
                    If RowTBJ_Nasabah(18) = 1 Then JW_Plus = 1 Else JW_Plus = CInt(RowTBJ_Nasabah(21))

                    PB.Value += 1
                    Perpanjang()
                Next
            End If

        Catch exp As System.Exception
            MsgBox("Program Error" & vbCrLf & Err.Description)
            CONN.Close()
        End Try
        ' Reached even after an error in the extension loop, so interest is still booked.
        PROCESS_Bunga()
    End Sub
    ''' <summary>
    ''' Builds the next TBJ_Bunga_Auto number as KodeCabang, IDKomputer and today's yyMMdd followed
    ''' by a four-digit sequence. With no number yet for that prefix, the sequence starts at 1.
    ''' </summary>
    Sub GET_NUM_TBJ_Auto()
        'Membuat Nomor Transaksi
        Dim CMD As SqlCommand = New SqlCommand( _
        "SELECT MAX([No_Trx]) AS MaxID FROM TBJ_Bunga_Auto WHERE No_Trx LIKE '" _
        & My.Settings.KodeCabang & My.Settings.IDKomputer & _
        Format(Today, "yyMMdd") & "%'", _
        CONN.Open)
        Dim dr As Object = CMD.ExecuteScalar
        Dim DC As Integer
        Dim temp As String
        Dim panjang As Integer
        Dim kodeobat As String

        If dr Is DBNull.Value Then
            DC = 1
            temp = 1
        Else
            ' The first eight characters are dropped and the rest is taken as the sequence.
            ' Example: a maximum ending in "0007" gives DC 8, which is padded with "000" into an
            ' ending of "0008".
            DC = dr.Remove(0, 8)
            DC += 1
            temp = DC.ToString
        End If

        panjang = temp.Length
        ' Left-pads the sequence to four digits.
        If panjang = 1 Then
            kodeobat = "000"
        ElseIf panjang = 2 Then
            kodeobat = "00"
        ElseIf panjang = 3 Then
            kodeobat = "0"
        ElseIf panjang = 4 Then
            kodeobat = ""
        End If

        temp = My.Settings.KodeCabang + My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & kodeobat & DC.ToString
        TBJ_NoTrx = temp
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Same scheme as GET_NUM_TBJ_Auto against TBS_Transaksi, but with a five-digit sequence.
    ''' Example: a maximum ending in "00041" becomes an ending of "00042".
    ''' </summary>
    Sub GET_NUM_TBS()
        'Membuat Nomor Transaksi
        Dim CMD As SqlCommand = New SqlCommand( _
        "SELECT MAX([No_Trx]) AS MaxID FROM TBS_Transaksi WHERE No_Trx LIKE '" _
        & My.Settings.KodeCabang & My.Settings.IDKomputer & _
        Format(Today, "yyMMdd") & "%'", _
        CONN.Open)
        Dim dr As Object = CMD.ExecuteScalar
        Dim DC As Integer
        Dim temp As String
        Dim panjang As Integer
        Dim kodeobat As String

        If dr Is DBNull.Value Then
            DC = 1
            temp = 1
        Else
            DC = dr.Remove(0, 8)
            DC += 1
            temp = DC.ToString
        End If

        panjang = temp.Length
        If panjang = 1 Then
            kodeobat = "0000"
        ElseIf panjang = 2 Then
            kodeobat = "000"
        ElseIf panjang = 3 Then
            kodeobat = "00"
        ElseIf panjang = 4 Then
            kodeobat = "0"
        ElseIf panjang = 5 Then
            kodeobat = ""
        End If

        temp = My.Settings.KodeCabang + My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & kodeobat & DC.ToString
        TBS_NoTrx = temp
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Reserves TBS_NoTrx by inserting a row that holds only the number. The next MAX in
    ''' GET_NUM_TBS then moves past it, and UPDATE_TBS_Transaksi completes the row.
    ''' </summary>
    Sub INS_NUM_TBS()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Insert Into TBS_Transaksi (No_Trx) VALUES(@No_Trx)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", TBS_NoTrx)
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Reads column 7 of TBS_Nasabah_Q for strTBS_Rek as the previous balance. A missing account or
    ''' a query error gives 0.
    ''' </summary>
    Sub GET_Saldo_Lalu()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Select * From TBS_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", strTBS_Rek)
            Try
                Reader = CMD.ExecuteReader
                If Reader.Read Then
                    Saldo_Lalu = Reader.GetValue(7)
                Else
                    Saldo_Lalu = 0.0
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Saldo_Lalu = 0.0
            End Try
        End With
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Records the net interest, the tax and the held-back amount under TBJ_NoTrx. Jurnal_ID is
    ''' "Auto" and TBS_ID links the row to the savings transaction.
    ''' </summary>
    Sub INSERT_Bunga()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", TBJ_NoTrx)
            .Parameters.AddWithValue("@No_Rek", strNoRek)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Jumlah", Jumlah)
            .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            .Parameters.AddWithValue("@TBS_ID", TBS_NoTrx)
            .Parameters.AddWithValue("@Pajak", Pajak)
            .Parameters.AddWithValue("@Splited", Jumlah_Splited)
            .CommandText = "Insert Into TBJ_Bunga_Auto (No_Trx, No_Rek, Tgl_Trx,Jumlah, Jurnal_ID,TBS_ID,Pajak,Splited) Values " & _
            "(@No_Trx, @No_Rek, @Tgl_Trx,@Jumlah, @Jurnal_ID,@TBS_ID,@Pajak,@Splited)"
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Fills the reserved TBS_Transaksi row with code 3001 as a credit. Example: Saldo_Lalu
    ''' 500,000, Jumlah 80,000 and Jumlah_Splited 20,000 give a Kredit of 60,000 and a Saldo of
    ''' 560,000.
    ''' </summary>
    Sub UPDATE_TBS_Transaksi()
        'KREDIT
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", TBS_NoTrx)
            .Parameters.AddWithValue("@No_Rek", strTBS_Rek)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", 3001)
            .Parameters.AddWithValue("@Debet", 0)
            .Parameters.AddWithValue("@Kredit", Jumlah - Jumlah_Splited)
            .Parameters.AddWithValue("@Saldo", Saldo_Lalu + Jumlah - Jumlah_Splited)
            .Parameters.AddWithValue("@Keterangan", "Bunga Deposito Rek. Nomor " & strNoRek & "")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto_Dep")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            .CommandText = "UPDATE TBS_Transaksi SET " & _
            "No_Trx=@No_Trx," & _
            "No_Rek=@No_Rek," & _
            "Tgl_Trx=@Tgl_Trx," & _
            "Kode_Trx=@Kode_trx," & _
            "Debet=@Debet," & _
            "Kredit=@Kredit," & _
            "Saldo=@Saldo," & _
            "Keterangan=@Keterangan," & _
            "Jurnal_ID=@Jurnal_ID," & _
            "User_ID=@User_ID," & _
            "Kas_ID=@Kas_ID" & _
            " WHERE No_Trx=@No_Trx"
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Removes the journal header whose No_Trx is in hidden column 9 of the current row.
    ''' </summary>
    Sub DELETE_HEAD_JURNAL()
        cmdJurnal_Head = New SqlClient.SqlCommand
        With cmdJurnal_Head
            .Connection = CONN.Open
            .CommandText = "Delete From Jurnal_Head Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DG.Item(9, DG.CurrentRow.Index).Value)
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
    ''' Removes the journal detail lines for the same column 9 number.
    ''' </summary>
    Sub DELETE_DETAIL_JURNAL()
        cmdJurnal_Detail = New SqlClient.SqlCommand
        With cmdJurnal_Detail
            .Connection = CONN.Open
            .CommandText = "Delete From Jurnal_Detail Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DG.Item(9, DG.CurrentRow.Index).Value)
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
    ''' Applies the form colour and prepares the list query. Nothing is loaded until btnRefresh
    ''' runs.
    ''' </summary>
    Private Sub TBJ_Nasabah_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        If chkLunas.CheckState = CheckState.Unchecked Then
            ' Doubling each single quote keeps a name such as O'Brien inside the SQL string
            ' literal. With the checkbox unchecked, only rows with Sisa above 0 are listed.
            strSQLTBJ_Nasabah = "SELECT * FROM TBJ_Nasabah_Q Where Nama_Nasabah Like '%" & txtCariNama.Text.Replace("'", "''") & "%' And Sisa>0 Order By No_Rek"

        Else
            strSQLTBJ_Nasabah = "SELECT * FROM TBJ_Nasabah_Q Where Nama_Nasabah Like '%" & txtCariNama.Text.Replace("'", "''") & "%' Order By No_Rek"
        End If

        txtCariNama.Select()
    End Sub
    ''' <summary>
    ''' Bind and format must follow the fill, because FORMAT_DG indexes the columns that the binding
    ''' creates.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        SELECT_Nasabah()
        DG_NASABAH()
        FORMAT_DG()
        SUM_DG()
    End Sub
    ''' <summary>
    ''' Enter runs the search and moves focus to the grid when rows exist. The Down arrow moves to
    ''' the grid without searching.
    ''' </summary>
    Private Sub txtCariNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariNama.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnRefresh.PerformClick()
            If DG.RowCount > 0 Then DG.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            DG.Focus()
        End If
    End Sub
    Private Sub txtCariNama_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCariNama.TextChanged
        If chkLunas.CheckState = CheckState.Unchecked Then
            strSQLTBJ_Nasabah = "SELECT * FROM TBJ_Nasabah_Q Where Nama_Nasabah Like '%" & txtCariNama.Text.Replace("'", "''") & "%' And Sisa>0 Order By No_Rek"
        Else
            strSQLTBJ_Nasabah = "SELECT * FROM TBJ_Nasabah_Q Where Nama_Nasabah Like '%" & txtCariNama.Text.Replace("'", "''") & "%' Order By No_Rek"
        End If
    End Sub
    ''' <summary>
    ''' Opens the editor in New mode under this form's MDI parent.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With TBJ_Nasabah
            .Status = "New"
            .MdiParent = Me.MdiParent
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        DG_Click()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter acts like a double-click. Delete goes through three gates: no linked deposit or
    ''' interest transactions, not posted, and Editing allowed. After confirmation, the customer,
    ''' its non-"Auto" journal and a log entry are removed or written.
    ''' </summary>
    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If DG.RowCount > 0 Then
            If e.KeyCode = Keys.Enter Then DG_Click()
            If e.KeyCode = Keys.Delete Then

                CEK_TRX()
                CEK_BUNGA()

                ' CInt(True) is -1, so the sum is 0 only when both checks found nothing.
                If CInt(TRX) + CInt(BUNGA) = 0 Then
                    CEK_Posted()
                    If Posted Then
                        MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
                    Else
                        If Editing = True Then
                            Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Nasabah Nomor " & DG.Item(0, DG.CurrentRow.Index).Value & "?", _
                                         MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirm")
                            If Msg = vbYes Then
                                DEL_TBJ_Nasabah()
                                ' A column 9 value of "Auto" means there is no journal to remove.
                                If DG.Item(9, DG.CurrentRow.Index).Value <> "Auto" Then
                                    DELETE_HEAD_JURNAL()
                                    DELETE_DETAIL_JURNAL()
                                End If
                                ' LOG still reads No_Rek and Sisa from the grid row, which holds
                                ' the deleted values until btnRefresh reloads it.
                                LOG("Delete", "Nasabah Deposito", DG.Item("No_Rek", DG.CurrentRow.Index).Value _
                                                         , DG.Item("Sisa", DG.CurrentRow.Index).Value, "")
                                MsgBox("Transaksi Terhapus.", MsgBoxStyle.Information)
                                btnRefresh.PerformClick()
                            End If
                        Else
                            MsgBox("Anda Tidak Dapat Melakukan Perubahan Terhadap Data Ini. ", MsgBoxStyle.Exclamation)
                        End If
                    End If
                Else
                    MsgBox("Anda Tidak Dapat Menghapus Nasabah Ini. Terdapat Transaksi Tabungan Berjangka atau Transaksi Bunga yang Terhubung dengan Nasabah Ini.", MsgBoxStyle.Exclamation)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the same query as TextChanged so that toggling the checkbox takes effect on the
    ''' next refresh.
    ''' </summary>
    Private Sub chkLunas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLunas.CheckedChanged
        If chkLunas.CheckState = CheckState.Unchecked Then
            strSQLTBJ_Nasabah = "SELECT * FROM TBJ_Nasabah_Q Where Nama_Nasabah Like '%" & txtCariNama.Text.Replace("'", "''") & "%' And Sisa>0 Order By No_Rek"
        Else
            strSQLTBJ_Nasabah = "SELECT * FROM TBJ_Nasabah_Q Where Nama_Nasabah Like '%" & txtCariNama.Text.Replace("'", "''") & "%' Order By No_Rek"
        End If
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Reports_General reads ReportType to choose which report to show.
        ReportType = "TBJ Daftar Nasabah"

        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
    ''' <summary>
    ''' The batch interest run is allowed only when My.Settings.Pusat is True.
    ''' </summary>
    Private Sub btnTarikBunga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTarikBunga.Click
        If My.Settings.Pusat = False Then
            MsgBox("Transaksi Ini Hanya Dapat Dilakukan Di Server Pusat.", MsgBoxStyle.Critical)
        Else
            PROCESS_Perpanjang()
        End If
    End Sub
    Private Sub mnuInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert.Click
        btnNew.PerformClick()
    End Sub
    Private Sub mnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRefresh.Click
        btnRefresh.PerformClick()
    End Sub
    Private Sub EditDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDataToolStripMenuItem.Click
        DG_Click()
    End Sub
    ''' <summary>
    ''' Opens TBJ_Jaminan for the current account and lets it check the account's collateral status.
    ''' </summary>
    Private Sub JadikanJaminanKreditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JadikanJaminanKreditToolStripMenuItem.Click
        With TBJ_Jaminan
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .txtNo_Rek_Tab.Text = DG.Item(0, DG.CurrentRow.Index).Value
            .CEK_Jaminan()
        End With
    End Sub
    ''' <summary>
    ''' A right click shows the form's context menu at the pointer position in the grid.
    ''' </summary>
    Private Sub DG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DG.MouseDown
        If e.Button = MouseButtons.Right Then
            Me.ContextMenu.Show(DG, e.Location)
        End If
    End Sub
End Class

' Maintains rows keyed by Jenis, Premi and Bunga and shows those of the Jenis chosen in cboJenis
' in the grid DG. On load the Jenis list is read into dsJenis and bound to the combo. Picking a
' value runs Fill_DG and then FORMAT_DG, and adding or deleting a row refills the grid the same
' way. Recalculate reads each row of the chosen Jenis and, for years 1 to 10, computes a payout
' with GET_Penerimaan and writes it with UPDATE_Tabel. Those two talk only through class fields
' set by the loop, so they must run in that order for each year.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Public Class CALDATRO_Tabel
    ''' <summary>
    ''' Kept at class level because cboJenis stays bound to its MDT_Jenis table after the load
    ''' handler returns.
    ''' </summary>
    Private dsJenis As New DataSet

    Sub SELECT_Jenis()
        Try
            cmdJenis = New SqlCommand
            cmdJenis.Connection = CONN.Open
            cmdJenis.CommandType = CommandType.Text
            cmdJenis.CommandText = "Select * From CALDATRO_Jenis"
            daJenis = New SqlDataAdapter(cmdJenis)
            ' Clearing first makes a repeated call replace the rows in MDT_Jenis instead of
            ' appending to them.
            dsJenis.Clear()
            daJenis.Fill(dsJenis, "MDT_Jenis")
            CONN.Close()
            dtJenis = dsJenis.Tables("MDT_Jenis")
        Catch ex As Exception
            MsgBox("Error Getting Jenis" & ex.Message, MsgBoxStyle.Critical)
            ' The close at the end of the Try is skipped when Fill fails, so the connection is
            ' closed here as well.
            CONN.Close()
        End Try
    End Sub

    Sub Fill_DG()
        Dim ds As New DataSet
        Dim dt As New DataTable

        Try
            Dim cmd As New SqlCommand
            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            ' Rows are matched on the combo's current text and sorted by Premi in ascending order.
            cmd.CommandText = "SELECT * FROM CALDATRO_Tabel WHERE Jenis=@Jenis ORDER By Premi"
            cmd.Parameters.AddWithValue("@Jenis", cboJenis.Text)
            Dim da As New SqlDataAdapter(cmd)
            ds.Clear()
            da.Fill(ds, "MDT_CALDATRO_Tabel")
            CONN.Close()
            dt = ds.Tables("MDT_CALDATRO_Tabel")

            With DG
                ' Binding has to come before FORMAT_DG, because that method addresses columns that
                ' exist only once the table is bound.
                .DataSource = ds.DefaultViewManager
                .DataMember = "MDT_CALDATRO_Tabel"
            End With
            FORMAT_DG()
        Catch ex As Exception
            MsgBox("ERROR READING CALDATRO_Tabel " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Columns are addressed by position, so this needs at least thirteen columns, with Jenis at 0,
    ''' Premi at 1 and Bunga at 2, as DG_KeyDown also expects; fewer columns make the indexer throw.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            With .Columns.Item(0)
                ' A hidden column still holds its value, and DG_KeyDown reads Jenis from it.
                .Visible = False
            End With
            With .Columns.Item(1)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns.Item(2)
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The rightmost 0 fixes two decimals, so 2.5 shows as "2.50" and 1234.5 as
                ' "1,234.50".
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns.Item(3)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                ' Columns 3 to 12 get the same whole-number format and are made read-only.
                .ReadOnly = True
            End With
            With .Columns.Item(4)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
            End With
            With .Columns.Item(5)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
            End With
            With .Columns.Item(6)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
            End With
            With .Columns.Item(7)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
            End With
            With .Columns.Item(8)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
            End With
            With .Columns.Item(9)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
            End With
            With .Columns.Item(10)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
            End With
            With .Columns.Item(11)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
            End With
            With .Columns.Item(12)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
            End With
        End With
    End Sub

    Private Sub CALDATRO_Tabel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Makes the form 200 pixels narrower than the MDI parent.
        Me.Width = MDI_Parent.Width - 200

        'Jenis
        SELECT_Jenis()
        With cboJenis
            ' Relies on SELECT_Jenis having filled dsJenis on the line above.
            .DataSource = dsJenis.Tables("MDT_Jenis")
            .DisplayMember = "Jenis"
        End With

    End Sub

    ''' <summary>
    ''' Shared state between Proses_CALDATRO_Premi, GET_Penerimaan and UPDATE_Tabel. It is valid only
    ''' while that loop runs.
    ''' </summary>
    Dim Jenis As String
    ''' <summary>
    ''' Premi and Int hold the current row's premium and rate in percent, JW the month count, Tahun
    ''' the year used as a column name, and Diterima the payout GET_Penerimaan leaves for
    ''' UPDATE_Tabel.
    ''' </summary>
    Dim Premi As Double, Int As Double, JW As Integer, Diterima As Double, Tahun As String
    ''' <summary>
    ''' Set only by the catch in Proses_CALDATRO_Premi and read by btnRecalulate_Click to decide
    ''' whether to report success.
    ''' </summary>
    Private ProsesGagal As Boolean

    Sub Proses_CALDATRO_Premi()
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        ProsesGagal = False
        Try
            Dim cmd As New SqlCommand
            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Jenis,Premi,Bunga FROM CALDATRO_Tabel WHERE Jenis=@Jenis"
            cmd.Parameters.AddWithValue("@Jenis", cboJenis.Text)
            Dim da As New SqlDataAdapter(cmd)
            ds.Clear()
            da.Fill(ds, "MDT_CALDATROPremi")
            CONN.Close()
            dt = ds.Tables("MDT_CALDATROPremi")
            ' With no rows the method returns and ProsesGagal stays False, so the caller still
            ' shows its success message.
            If dt.Rows.Count <= 0 Then
                MsgBox("No Data", MsgBoxStyle.Information)
                Exit Sub
            End If

            For Each dr In dt.Rows
                ' Lets the form keep repainting, since each row issues ten UPDATE statements.
                Application.DoEvents()
                Jenis = dr(0)
                Premi = dr(1)
                Int = dr(2)
                ' For x = 3, JW is 36 months and Tahun is "3", so that payout goes into the column
                ' named 3.
                For x = 1 To 10
                    JW = x * 12
                    Tahun = x
                    GET_Penerimaan()
                    UPDATE_Tabel()
                Next
            Next
        Catch ex As Exception
            ' A failure in any UPDATE ends the whole run; rows and years already written keep
            ' their new values.
            ProsesGagal = True
            MsgBox("ERROR PROSES CALDATRO_Premi " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The payout is total deposits (Premi times JW) plus interest summed month by month. Each
    ''' month's interest is charged on the deposits so far plus the interest already earned, and it
    ''' is rounded down.
    ''' </summary>
    Sub GET_Penerimaan()
        Dim SetoranPremi As Double, Bunga As Double, ThisMonthPokok As Double: Bunga = 0
        SetoranPremi = Premi * JW

        If My.Settings.CALDATROPerhitunganBunga = "Tahunan" Then
            If My.Settings.CALDATROPembulatan = False Then
                Bunga = 0
                ' Starting at X = 2 means the first month earns no interest; for JW = 12 the loop
                ' runs 11 times.
                For X = 2 To JW
                    ' With Premi 100000 and Int 12: X = 2 gives 0.12*200000/12 = 2000, so the
                    ' total is 2000. X = 3 gives 0.12*(300000+2000)/12 = 3020, so the total is
                    ' 5020.
                    ThisMonthPokok = ThisMonthPokok + Math.Floor(((Int / 100) * ((Premi * X) + Bunga) / 12) / 1) * 1
                    ' Bunga always equals the running total, so later months also earn interest on
                    ' interest.
                    Bunga = ThisMonthPokok
                Next
                Diterima = SetoranPremi + ThisMonthPokok
            Else
                Bunga = 0
                For X = 2 To JW
                    ' Each month's interest is rounded down to a multiple of the Pembulatan
                    ' setting; with 100, a value of 3020 becomes 3000.
                    ThisMonthPokok = ThisMonthPokok + Math.Floor(((Int / 100) * ((Premi * X) + Bunga) / 12) / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    Bunga = ThisMonthPokok
                Next
                Diterima = SetoranPremi + ThisMonthPokok
            End If
        Else
            ' In this branch the rate is applied each month without dividing by 12.
            If My.Settings.CALDATROPembulatan = False Then
                Bunga = 0
                For X = 2 To JW
                    ThisMonthPokok = ThisMonthPokok + Math.Floor(((Int / 100) * ((Premi * X) + Bunga)) / 1) * 1
                    Bunga = ThisMonthPokok
                Next
                Diterima = SetoranPremi + ThisMonthPokok
            Else
                Bunga = 0
                For X = 2 To JW
                    ThisMonthPokok = ThisMonthPokok + Math.Floor((((Int / 100) * ((Premi * X) + Bunga))) / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    Bunga = ThisMonthPokok
                Next
                Diterima = SetoranPremi + ThisMonthPokok
            End If
        End If
    End Sub

    Sub UPDATE_Tabel()
        Dim cmd As New SqlCommand
        Try
            With cmd
                .Connection = CONN.Open
                ' Tahun is put into the SQL as a bracketed column name, [1] to [10]; the values
                ' themselves go in as parameters.
                .CommandText = "UPDATE CALDATRO_Tabel SET [" & Tahun & "]=@Diterima WHERE Premi=@Premi AND Bunga=@Bunga AND Jenis=@Jenis"
                .Parameters.AddWithValue("@Diterima", CDec(Diterima))
                .Parameters.AddWithValue("@Premi", CDec(Premi))
                ' Int is passed as Bunga because the loop filled it from the Bunga column.
                .Parameters.AddWithValue("@Bunga", CDec(Int))
                .Parameters.AddWithValue("@Jenis", Jenis)
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            ' Rethrown with its context so that the loop's single catch stops the whole run.
            Throw New Exception("ERROR UPDATE CALDATRO_Tabel " & ex.Message, ex)
        End Try
    End Sub

    Private Sub cboJenis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJenis.SelectedIndexChanged
        Fill_DG()
        ' Fill_DG already formats on success, so this second call only repeats the column
        ' settings.
        FORMAT_DG()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim cmd As New SqlCommand
        Dim cmdCheck As New SqlCommand
        Try
            cmdCheck.Connection = CONN.Open
            cmdCheck.CommandText = "SELECT * FROM CALDATRO_Tabel " & _
                                   "WHERE Jenis=@Jenis " & _
                                   "AND Premi=@Premi " & _
                                   "AND Bunga=@Bunga"
            cmdCheck.Parameters.AddWithValue("@Jenis", cboJenis.Text)
            ' Convert.ToDecimal parses using the current culture, so a value formatted with
            ' thousands separators by txtPremi_KeyDown still parses; empty text throws, and the
            ' catch below reports it.
            cmdCheck.Parameters.AddWithValue("@Premi", Convert.ToDecimal(txtPremi.Text))
            cmdCheck.Parameters.AddWithValue("@Bunga", Convert.ToDecimal(txtBunga.Text))
            Reader = cmdCheck.ExecuteReader

            ' A row with the same Jenis, Premi and Bunga already exists, so nothing is inserted.
            If Reader.Read Then
                MsgBox("Data Sudah Ada.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            With cmd
                .Connection = CONN.Open
                .CommandText = "INSERT INTO CALDATRO_Tabel (Jenis,Premi,Bunga) " & _
                               "VALUES (@Jenis,@Premi,@Bunga)"
                .Parameters.AddWithValue("@Jenis", cboJenis.Text)
                .Parameters.AddWithValue("@Premi", Convert.ToDecimal(txtPremi.Text))
                .Parameters.AddWithValue("@Bunga", Convert.ToDecimal(txtBunga.Text))
                .ExecuteNonQuery()
            End With

            MsgBox("Sukses", MsgBoxStyle.Information)
            Fill_DG()
            FORMAT_DG()
            ' Empties both inputs and returns focus to Premi for the next entry.
            txtPremi.Text = "" : txtBunga.Text = ""
            txtPremi.Select()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub txtPremi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPremi.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtPremi.Text = "" Then Exit Sub
            If Not IsNumeric(txtPremi.Text) Then Exit Sub
            ' Enter reformats a numeric entry with thousands separators and moves on to Bunga;
            ' empty or non-numeric text leaves focus where it is.
            txtPremi.Text = Format(CDec(txtPremi.Text), "###,##0")
            txtBunga.Select()
        End If
    End Sub

    Private Sub txtBunga_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBunga.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtBunga.Text = "" Then Exit Sub
            If Not IsNumeric(txtBunga.Text) Then Exit Sub
            ' Shows the rate with two decimals, so 5 becomes "5.00", then moves focus to Add.
            txtBunga.Text = Format(CDec(txtBunga.Text), "###,##0.#0")
            btnAdd.Focus()
        End If
    End Sub

    Private Sub btnRecalulate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecalulate.Click
        ' The grid is refilled whether or not the run failed, so rows written before an error are
        ' visible.
        Proses_CALDATRO_Premi()
        Fill_DG()
        FORMAT_DG()
        If Not ProsesGagal Then MsgBox("Sukses", MsgBoxStyle.Information)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ReportType = "CALDATRO Tabel"
        With Reports_General
            ' The report opens as an MDI child unless Mode is "Basic".
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Delete Then
            If DG.RowCount < 1 Then Exit Sub
            Msg = MsgBox("Hapus?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If Msg = MsgBoxResult.Yes Then
                Try
                    Dim cmdDel As New SqlCommand
                    With cmdDel
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        ' The key comes from the hidden column 0 and the Premi and Bunga columns
                        ' of the current row.
                        .Parameters.AddWithValue("@Jenis", DG.Item(0, DG.CurrentRow.Index).Value)
                        .Parameters.AddWithValue("@Premi", Convert.ToDecimal(DG.Item(1, DG.CurrentRow.Index).Value))
                        .Parameters.AddWithValue("@Bunga", Convert.ToDecimal(DG.Item(2, DG.CurrentRow.Index).Value))
                        .CommandText = "DELETE FROM CALDATRO_Tabel WHERE Jenis=@Jenis AND Premi=@Premi AND Bunga=@Bunga"
                        .ExecuteNonQuery()
                    End With
                Catch ex As Exception
                    MsgBox("ERROR DELETE CALDATRO_Tabel " & ex.Message, MsgBoxStyle.Critical)
                End Try
                ' Refilled even after a failed delete, so the grid matches the table.
                Fill_DG()
                FORMAT_DG()
            End If
        End If
    End Sub
End Class

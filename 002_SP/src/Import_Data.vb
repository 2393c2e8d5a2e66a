Imports System.Data.SqlClient

''' <summary>
''' Imports rows from a CSV file (first line = column names, separated by "," or ";") into one of
''' the master tables that DB_Upgrade keeps _Temp_ copies of. Column names are checked against the
''' table; values go in as parameters, an empty field as NULL.
''' </summary>
Public Class Import_Data
    ''' <summary>
    ''' One dialog is created with the form and reused by every Browse click.
    ''' </summary>
    Dim OpenFileDialog As New OpenFileDialog

    Private Sub Import_Data_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        cboTabel.Items.Clear()
        ' The chosen entry's text is used as the table name in both the column check and the
        ' INSERT below.
        cboTabel.Items.AddRange(New Object() {"TBLNasabah", "TBS_Nasabah", "PIUTANG_B_Nasabah", "PIUTANG_B_Header", "TBJ_Nasabah", "CALDATRO_Nasabah", "KRK_Nasabah"})
        cboTabel.SelectedIndex = 0
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenFileDialog.Filter = "CSV (*.csv)|*.csv|All Files (*.*)|*.*"
        If OpenFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtFile.Text = OpenFileDialog.FileName
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        If Not IO.File.Exists(txtFile.Text) Then
            MsgBox("File Tidak Ditemukan", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim Tabel As String = cboTabel.Text
        Dim dtCols As New DataTable
        ' WHERE 1=0 returns no rows, but the fill still gives dtCols the table's columns, which
        ' the header check below relies on.
        DTCreate("SELECT * FROM " & Tabel & " WHERE 1=0", dtCols)
        Dim Lines() As String = IO.File.ReadAllLines(txtFile.Text)
        ' A file needs a header line and at least one more line, so a file holding only the header
        ' counts as empty.
        If Lines.Length < 2 Then
            MsgBox("File Kosong", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The separator is chosen from the header alone. If it holds any ";", every line is split
        ' on ";", otherwise on ",". Split does not treat quotes specially, so each separator
        ' starts a new field.
        Dim Sep As Char = If(Lines(0).Contains(";"), ";"c, ","c)
        Dim Head() As String = Lines(0).Split(Sep)
        For Each Col As String In Head
            ' Each header name is trimmed and must be a column of the table. The first unknown
            ' name stops the import before any row is written.
            If Not dtCols.Columns.Contains(Col.Trim) Then
                MsgBox("Kolom " & Col & " Tidak Ada Pada Tabel " & Tabel, MsgBoxStyle.Critical)
                Exit Sub
            End If
        Next
        ' Parameters are numbered by header position. For the header "No_Rek;Nama" the text
        ' becomes INSERT INTO T ([No_Rek],[Nama]) VALUES (@P0,@P1), so field j of each line goes
        ' to @Pj.
        Dim SQL As String = "INSERT INTO " & Tabel & " ([" & String.Join("],[", Array.ConvertAll(Head, Function(c) c.Trim)) & "]) VALUES (@P" & String.Join(",@P", Enumerable.Range(0, Head.Length)) & ")"
        Dim Jumlah As Integer = 0
        ' Maximum is the number of lines after the header, so PB.Value = i reaches it on the last
        ' line.
        PB.Maximum = Lines.Length - 1
        PB.Value = 0
        Me.Cursor = Cursors.WaitCursor
        ' i starts at 1 to skip the header. Blank lines insert nothing but still move the bar.
        For i As Integer = 1 To Lines.Length - 1
            If Lines(i).Trim <> "" Then
                Dim Vals() As String = Lines(i).Split(Sep)
                ' A new command is built for each line, so one line's parameters never carry into
                ' the next.
                Dim cmd As New SqlCommand(SQL, CONN.Open)
                For j As Integer = 0 To Head.Length - 1
                    ' Fields missing at the end of a short line become "" and so NULL. Fields past
                    ' the header's count are ignored, and every value is sent as text.
                    Dim V As String = If(j < Vals.Length, Vals(j).Trim, "")
                    cmd.Parameters.AddWithValue("@P" & j, If(V = "", DBNull.Value, CObj(V)))
                Next
                ' Rows are inserted one at a time, so rows before a failing line stay in the
                ' table. The message counts lines from 1 including the header: the third data
                ' line, i = 3, is reported as "Baris 4".
                Try
                    cmd.ExecuteNonQuery()
                    Jumlah += 1
                Catch ex As Exception
                    CONN.Close()
                    Me.Cursor = Cursors.Default
                    MsgBox("Baris " & i + 1 & " : " & ex.Message & vbCrLf & Jumlah & " Baris Sudah Diimport.", MsgBoxStyle.Critical)
                    ' The log records the number of rows actually inserted, on the failure path as
                    ' well.
                    LOG("Insert", "Import Data", Tabel, Jumlah, txtFile.Text)
                    Exit Sub
                End Try
            End If
            PB.Value = i
        Next
        CONN.Close()
        Me.Cursor = Cursors.Default
        LOG("Insert", "Import Data", Tabel, Jumlah, txtFile.Text)
        MsgBox(Jumlah & " Baris Diimport Ke " & Tabel, MsgBoxStyle.Information)
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

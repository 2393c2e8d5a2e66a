Imports System.Data.SqlClient

Partial Public Class DB_Upgrade
    Inherits System.Windows.Forms.Form

#Region "drop view"

    Public Sub DROP_VIEW()

        Try
            Dim cmd = New SqlCommand
            With cmd

            End With

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Buttons"
    ''' <summary>
    ''' Runs every upgrade step in order (tables, columns, views), shows the progress and, at the
    ''' end, records the application's version as the database version. Errors of the steps go to
    ''' the FileName log.
    ''' </summary>
    Private Sub StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click
        StartButton.Enabled = False : OKButton.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ErrorCount = 0
        PB.Value = 0 : PB.Maximum = 5
        RT2.AppendText("Upgrade Database " & DBVer & " -> " & AppVer & vbNewLine)
        RT2.AppendText("Create Table..." & vbNewLine) : Application.DoEvents()
        CREATE_TABLE() : PB.Value += 1
        RT2.AppendText("Update Table..." & vbNewLine) : Application.DoEvents()
        UPDATE_TABLE() : PB.Value += 1
        RT2.AppendText("Drop View..." & vbNewLine) : Application.DoEvents()
        DROP_VIEW() : PB.Value += 1
        RT2.AppendText("Create View..." & vbNewLine) : Application.DoEvents()
        CREATE_VIEW() : PB.Value += 1
        Try
            Dim cm As New SqlCommand("UPDATE Ver SET DB_Ver=@DB_Ver", CONN.Open)
            cm.Parameters.AddWithValue("@DB_Ver", AppVer.ToString)
            cm.ExecuteNonQuery()
            DBVer = AppVer.ToString
        Catch ex As Exception
            System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End Try
        CONN.Close()
        PB.Value += 1
        RT2.AppendText("Selesai. Error: " & ErrorCount & vbNewLine)
        If System.IO.File.Exists(FileName) Then RT2.AppendText("Log: " & FileName & vbNewLine)
        Me.Cursor = Cursors.Default
        OKButton.Enabled = True
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
#End Region

#Region "Default Data"
    ''' <summary>
    ''' Fills Kesehatan_Manajemen from the defaults that Kesehatan_Manajemen_Default.sql provides,
    ''' only while it holds no rows, so answers already entered stay.
    ''' </summary>
    Sub CEK_Manajemen_Default()
        Dim DT As New DataTable
        DTCreate("SELECT * FROM Kesehatan_Manajemen", DT)
        If DT.Rows.Count > 0 Then Exit Sub
        Try
            Dim cm As New SqlCommand("INSERT INTO Kesehatan_Manajemen SELECT * FROM Kesehatan_Manajemen_Default", CONN.Open)
            cm.ExecuteNonQuery()
        Catch ex As Exception
            ErrorCount += 1
            System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Puts the six standard SMS templates (the files under "Default SMS Format", as F_SMS's
    ''' "Kembalikan Format Standard" does) into SMS_Format.
    ''' </summary>
    Sub IMPORT_SMS_Default()
        Dim Def_Format As String = Application.StartupPath & "\Default SMS Format\"
        Dim cm As New SqlCommand("DELETE FROM SMS_Format")
        Try
            cm.Connection = CONN.Open
            cm.Transaction = cm.Connection.BeginTransaction()
            cm.ExecuteNonQuery()
            cm.CommandText = "INSERT INTO SMS_Format VALUES(@Transaksi,@Format)"
            For Each Transaksi As String In {"TBS_Trx", "CALDATRO_Trx", "KRK_Trx", "PB_Trx", "TBS_Blast", "PB_Blast"}
                cm.Parameters.Clear()
                cm.Parameters.AddWithValue("@Transaksi", Transaksi)
                cm.Parameters.AddWithValue("@Format", System.IO.File.ReadAllText(Def_Format & Transaksi & ".txt"))
                cm.ExecuteNonQuery()
            Next
            cm.Transaction.Commit()
        Catch ex As Exception
            If cm.Transaction IsNot Nothing Then cm.Transaction.Rollback()
            ErrorCount += 1
            System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Refills the emptied Klasifikasi table with the four standard loan classes: months in arrears
    ''' from Min to Max, and months past maturity up to JTMax.
    ''' </summary>
    Sub UPDATE_Klasifikasi()
        Try
            Dim cm As New SqlCommand("DELETE FROM Klasifikasi", CONN.Open)
            cm.ExecuteNonQuery()
            cm.CommandText = "INSERT INTO Klasifikasi (Klasifikasi_ID, Klasifikasi, [Min], [Max], JTMax) VALUES(@ID, @Klasifikasi, @Min, @Max, @JTMax)"
            Dim Kelas() As String = {"Lancar", "Kurang Lancar", "Diragukan", "Macet"}
            Dim Batas() As Integer = {0, 3, 6, 12, 9999}
            For i As Integer = 0 To 3
                cm.Parameters.Clear()
                cm.Parameters.AddWithValue("@ID", CStr(i + 1))
                cm.Parameters.AddWithValue("@Klasifikasi", Kelas(i))
                cm.Parameters.AddWithValue("@Min", If(i = 0, 0, Batas(i) + 1))
                cm.Parameters.AddWithValue("@Max", Batas(i + 1))
                cm.Parameters.AddWithValue("@JTMax", Batas(i + 1))
                cm.ExecuteNonQuery()
            Next
        Catch ex As Exception
            ErrorCount += 1
            System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End Try
        CONN.Close()
    End Sub
#End Region
End Class

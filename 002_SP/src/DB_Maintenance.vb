' Backs up and restores the SQL Server database named in My.Settings.DBName, and opens other
' maintenance forms. The backup and restore buttons pick a file with a dialog, reset PB to 0 and
' call Process. Process turns the chosen path into T-SQL and hands it to Query, which runs it and
' reports success or the error in a message box. The timer steps PB while it is enabled. The other
' buttons show another form, as a child of MDI_Parent unless Mode is "Basic".
Imports System.Data.SqlClient

Public Class DB_Maintenance

    Dim con As SqlConnection
    Dim cmd As SqlCommand

    Sub Query(ByVal Text As String)
        Try
            ' The timeout is in seconds, so 900 allows a long backup or restore up to 15 minutes.
            cmd = New SqlCommand(Text, CONN.Open)
            cmd.CommandTimeout = 900
            cmd.ExecuteNonQuery()
            PB.Value = PB.Maximum
            MsgBox("All Process Successfully Done", MsgBoxStyle.Information)
        Catch ex As Exception
            PB.Value = PB.Maximum
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' Only an exact 100 stops the timer; any other value keeps adding one per tick.
        If PB.Value = 100 Then
            Timer.Enabled = False
            PB.Visible = False
        Else : PB.Value += 1
        End If
    End Sub

    Sub Process(ByVal str As String)

        If str = "Backup" Then
            Timer.Enabled = True
            PB.Visible = True
            ' WITH FORMAT overwrites any backup sets already in the target file. Doubling single
            ' quotes keeps a path such as O'Neil.bak inside the string literal.
            Query("BACKUP Database " & My.Settings.DBName & " TO DISK='" & Replace(SaveFileDialog.FileName, "'", "''") & "' WITH FORMAT")
        ElseIf str = "Restore" Then
            Timer.Enabled = True
            PB.Visible = True
            ' Switching to master and forcing SINGLE_USER with ROLLBACK IMMEDIATE cuts off other
            ' sessions, so RESTORE ... WITH REPLACE can overwrite the database.
            Query("USE Master Alter Database " & My.Settings.DBName & " SET SINGLE_USER With ROLLBACK IMMEDIATE RESTORE Database " & My.Settings.DBName & " FROM disk='" & Replace(OpenFileDialog.FileName, "'", "''") & "' WITH REPLACE")
            ' Query catches its own errors, so this always runs and returns the database to
            ' multi-user even after a failed restore. It reports only its own errors.
            Try
                cmd = New SqlCommand("USE Master Alter Database " & My.Settings.DBName & " SET MULTI_USER", CONN.Open)
                cmd.CommandTimeout = 900
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub cmbbackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbbackup.Click
        SaveFileDialog.InitialDirectory = My.Settings.Backup
        ' The suggested name is the database name, then the current day, month and two-digit year,
        ' then hours-minutes.
        SaveFileDialog.FileName = My.Settings.DBName & " " & Format(Now, "ddMMyy HH-mm") & ".Bak"

        If My.Computer.FileSystem.FileExists(SaveFileDialog.FileName) Then
            My.Computer.FileSystem.DeleteFile(SaveFileDialog.FileName)
        End If

        If (SaveFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
            PB.Value = 0
            Call Process("Backup")
        End If

    End Sub

    Private Sub cmdrestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdrestore.Click

        If (OpenFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
            PB.Value = 0
            Call Process("Restore")
        End If

    End Sub

    Private Sub btnQuery_Click(sender As System.Object, e As System.EventArgs) Handles btnQuery.Click
        With QueryRunner
            ' In "Basic" mode the form opens on its own, not as a child of MDI_Parent.
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
        Me.Close()
    End Sub

    Private Sub btnUpdate_Database_Click(sender As Object, e As EventArgs) Handles btnUpdate_Database.Click
        ' Unlike the other buttons, this one leaves the current form open.
        With DB_Upgrade
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        With Import_Data
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            Me.Close()
        End With
    End Sub

    Private Sub btnReset_Click(sender As System.Object, e As System.EventArgs) Handles btnReset.Click
        With Reset_Jurnal
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
        Me.Close()
    End Sub
End Class

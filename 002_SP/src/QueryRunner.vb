' Runs SQL typed by the user, either filling a grid with the result set or executing it as a
' non-query, depending on chkShowDG. Messages from each run are appended to Result, which is never
' cleared, so txtResult shows every message from this form's runs. DG and txtResult are toggled so
' that only one is visible at a time. Every execution is logged with its query text.
Imports System.Data.SqlClient

Public Class QueryRunner

    Dim cmdRun As SqlCommand
    Dim daRun As SqlDataAdapter
    Dim drRun As SqlDataReader
    Dim dsRun As New DataSet
    Dim dtRun As New DataTable
    Dim dvRun As DataView
    Dim SQLRun As String
    ''' <summary>
    ''' Collects success and error messages across runs, one new line per run.
    ''' </summary>
    Dim Result As String = ""

    Private Sub QueryRunner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        txtResult.Visible = False
        DG.Visible = False

        txtQuery.Select()
    End Sub

    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        SQLRun = txtQuery.Text
        If chkShowDG.Checked Then
            ShowData()
        Else
            ShowDataNone()
        End If

        ' Logged on both paths, whether the query succeeded or failed, because both paths catch
        ' their own errors.
        LOG("Query Exec", "Unknown", "", 0, txtQuery.Text)
    End Sub

    Private Sub ShowResult()
        txtResult.Text = Result
        txtResult.Visible = True
        DG.Visible = False
    End Sub

    Private Sub ShowData()
        Try
            ' Removes the table from the previous run, rows and columns, before "DGResult" is filled again.
            dsRun.Reset()
            DG.DataSource = dsRun.DefaultViewManager
            DG.Refresh()

            daRun = New SqlDataAdapter(SQLRun, CONN.Open)
            ' The query output lands in table "DGResult" and is shown through a new DataView.
            daRun.Fill(dsRun, "DGResult")

            Dim dv As DataView = New DataView(dsRun.Tables("DGResult"))
            DG.DataSource = dv

            DG.Visible = True
            txtResult.Visible = False

        Catch ex As Exception
            Result &= vbNewLine & ex.Message.ToString
            ShowResult()
        End Try
    End Sub
    Private Sub ShowDataNone()
        Try
            cmdRun = New SqlCommand
            With cmdRun
                .Connection = CONN.Open
                .CommandText = SQLRun
                .ExecuteNonQuery()
            End With
            ' SUKSES only means no exception was raised; the affected row count is not reported.
            Result &= vbNewLine & "SUKSES"
            ShowResult()
        Catch ex As Exception
            Result &= vbNewLine & ex.Message.ToString
            ShowResult()
        End Try
    End Sub
End Class

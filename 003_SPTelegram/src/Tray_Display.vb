' Small tray window that slides into the bottom-right corner of the primary screen and shows how
' many rows of the SMS table have a Phone value, refreshing that count on load and on every timer
' tick.
Imports System.Data.SqlClient
Imports Telegram.Bot.Types.Enums
Imports Telegram.Bot

Public Class Tray_Display
    Public SQL_Conn As New SQL_DB.SQL_Connection

    Dim strSQLSMS As String
    Dim cmdSMS As SqlCommand
    Dim daSMS As SqlDataAdapter
    Dim drSMS As SqlDataReader
    Dim dsSMS As New DataSet
    Dim dtSMS As New DataTable
    Dim dvSMS As DataView
    Dim Reader As SqlDataReader

    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.TrayIcon
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub CloseAppButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Each call opens its connection through SQL_Conn.Open, and Finally closes the shared reader
    ''' and that connection and disposes the command, so the connection is closed after every count.
    ''' </summary>
    Public Sub Count_SMS()
        Dim CMD As New SqlCommand
        Try
            With CMD
                .Connection = SQL_Conn.Open
                .CommandText = "SELECT COUNT (Phone) FROM SMS"
            End With
            Reader = CMD.ExecuteReader()
            If Reader.Read() Then
                ' COUNT returns a single row, shown with group separators, so 1234567 becomes
                ' 1,234,567 in an English culture and an empty table shows 0.
                txtCount.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
            Else
                txtCount.Text = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If Reader IsNot Nothing Then Reader.Close()
            If CMD.Connection IsNot Nothing Then CMD.Connection.Close()
            CMD.Dispose()
        End Try
    End Sub

    Private Sub PendingSMS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Visible = True
        Dim X As Integer = Screen.PrimaryScreen.WorkingArea.Width
        Dim Y As Integer = Screen.PrimaryScreen.WorkingArea.Height - Me.Height

        ' X starts at the right edge and moves one pixel per step, so with a 1920 wide area and a
        ' 300 wide form it stops at 1620.
        Do While X <> Screen.PrimaryScreen.WorkingArea.Width - Me.Width
            X = X - 1
            Me.Location = New Point(X, Y)
        Loop

        Count_SMS()
    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        Count_SMS()
    End Sub
End Class

Imports System.Data.SqlClient

''' <summary>
''' Shows a postpaid inquiry as saved in MoPulPostpaid. The caller sets CODE (product code) and
''' str_id (the provider's tr_id), then calls Read_MoPulPostpaid with the tr_id and its own ref_id.
''' </summary>
Public Class Postpaid_Result
    Public CODE As String
    Public str_id As String

    Public Sub Read_MoPulPostpaid(ByVal tr_id As String, ByVal ref_id As String)
        Dim Command As New SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM MoPulPostpaid WHERE tr_id=@tr_id OR ref_id=@ref_id"
            .Parameters.AddWithValue("@tr_id", tr_id)
            .Parameters.AddWithValue("@ref_id", ref_id)
        End With
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(Command)
            da.Fill(dt)
            CONN.Close()
            DG.DataSource = dt
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Private Sub Postpaid_Result_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class

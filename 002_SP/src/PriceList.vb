' Lets the user pick an entry from the MoPulPriceList table and copies it into fields on the MoPul
' form. On Shown, the table is loaded into a shared DataSet. If it has too few rows, a refresh is
' requested through MoPul.GetPriceList and the table is loaded again. The rows are shown through a
' sorted DataView that is rebuilt and rebound on every keystroke in txtFilter. Double-clicking a
' row writes its code, type, price and HPP to MoPul and closes the form.
Imports System.Data.SqlClient
Public Class PriceList
    Public strSQLMoPulPriceList, strSQLInsertMoPulPriceList, strSQLDeleteMoPulPriceList, strSQLUpdateMoPulPriceList As String
    Public cmdMoPulPriceList As SqlCommand
    Public daMoPulPriceList As SqlDataAdapter
    Public drMoPulPriceList As SqlDataReader
    Public dsMoPulPriceList As New DataSet
    Public dtMoPulPriceList As New DataTable
    Public dvMoPulPriceList As DataView
    Public cmdSumMoPulPriceList As SqlCommand
    ''' <summary>
    ''' Replaced, not modified, on each filter change, then rebound to DG by PopulateDG.
    ''' </summary>
    Dim DV As New DataView
    ''' <summary>
    ''' Filter is set to an empty string in Shown and is prepended to the search clause built in
    ''' txtFilter_TextChanged.
    ''' </summary>
    Dim Filter, FilterSearch As String

    Sub SELECT_MoPulPriceList()
        Dim strMsg As String
        Try

            cmdMoPulPriceList = New SqlCommand
            cmdMoPulPriceList.Connection = CONN.Open
            cmdMoPulPriceList.CommandType = CommandType.Text
            cmdMoPulPriceList.CommandText = "Select * From MoPulPriceList Order By Kode"
            daMoPulPriceList = New SqlDataAdapter(cmdMoPulPriceList)
            ' Clearing first makes the second load in Shown replace the rows instead of adding to
            ' them.
            dsMoPulPriceList.Clear()
            daMoPulPriceList.Fill(dsMoPulPriceList, "MDT_MoPulPriceList")
            dtMoPulPriceList = dsMoPulPriceList.Tables("MDT_MoPulPriceList")

        Catch ex As Exception
            ' Errors are reported, not rethrown, so dtMoPulPriceList keeps its earlier table,
            ' which is empty on the first call.
            strMsg = System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message
            MsgBox(strMsg, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub PriceList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True) : Me.BackColor = My.Settings.FormColour
        ' A theme name that matches none of these branches leaves the background image as it is.
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            ' Only this theme tiles its image; the others stretch.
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

        txtFilter.Select()
    End Sub

    Private Sub PriceList_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Cursor = Cursors.WaitCursor
        Try

            SELECT_MoPulPriceList()
            ' Zero, one or two rows trigger one fetch and one reload; if the reload is still
            ' short, nothing is retried.
            If dtMoPulPriceList.Rows.Count <= 2 Then
                Me.Cursor = Cursors.WaitCursor
                MoPul.GetPriceList()
                SELECT_MoPulPriceList()
                Me.Cursor = Cursors.Default
            End If


            ' The empty filter shows all current rows, sorted by Kode, then Operator, then Harga.
            Filter = "" : DV = New DataView(dtMoPulPriceList, Filter, "Kode ASC,Operator ASC,Harga ASC", DataViewRowState.CurrentRows) : PopulateDG()


        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        ' Reached even after an error, since the Catch above does not rethrow.
        Me.Cursor = Cursors.Default
    End Sub

    Sub PopulateDG()
        With DG
            .DataSource = DV
            ' Columns 2 and 3 are picked by position, so they follow the column order returned by
            ' Select *.
            .Columns(2).Width = 300
            With .Columns(3) : .Width = 70 : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : End With
            .Columns("HPP").Visible = False
            ' The format adds group separators and drops decimals, so 12500 displays as 12,500
            ' under a comma-grouping culture.
            With .Columns("Harga") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .DefaultCellStyle.Format = "###,##0" : End With
        End With
    End Sub


    Private Sub txtFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
        ' Wildcards are bracketed before quotes are doubled, so 5% becomes 5[%] and a'b becomes
        ' a''b inside the literal.
        Dim strSearch As String = EscapeLikeValue(txtFilter.Text).Replace("'", "''")
        FilterSearch = "Kode like '%" & strSearch & "%' OR Operator like '%" & strSearch & "%' OR Nominal like '%" & strSearch & "%'"
        DV = New DataView(dtMoPulPriceList, Filter & FilterSearch, "Kode ASC,Operator ASC,Harga ASC", DataViewRowState.CurrentRows) : PopulateDG()
    End Sub

    Private Function EscapeLikeValue(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In value
            Select Case c
                ' In DataView LIKE expressions, wrapping a character in brackets makes it match
                ' literally.
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(c).Append("]")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString
    End Function

    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        If DG.CurrentRow Is Nothing Then Exit Sub
        With MoPul
            .txtKodePulsa.Text = DG(0, DG.CurrentRow.Index).Value
            ' The comparison is case-sensitive; only lowercase pulsa or data map to the single
            ' combo entry Pulsa/Data.
            If DG(4, DG.CurrentRow.Index).Value.ToString = "pulsa" Or DG(4, DG.CurrentRow.Index).Value.ToString = "data" Then
                .cboTipe.Text = "Pulsa/Data"
            Else
                .cboTipe.Text = DG(4, DG.CurrentRow.Index).Value
            End If
            .txtHarga.Text = Format(DG.Item("Harga", DG.CurrentRow.Index).Value, "###,##0")
            ' HPP is hidden in the grid, but its value is still read from the bound row.
            .txtHPP.Text = DG.Item("HPP", DG.CurrentRow.Index).Value
        End With
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class

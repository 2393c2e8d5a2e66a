Imports System.Data.SqlClient

''' <summary>
''' The customer master list (TBLNasabah). Opened from a *_Nasabah form (Status_Form "BS", "KRK",
''' "Piutang", "TBS" or "Internet Banking") it hands the picked No_ID back to that form and closes;
''' otherwise it opens the customer in Nasabah for editing.
''' </summary>
Public Class Nasabah_List
    ''' <summary>
    ''' Set by the caller before the list is shown. DG_Click compares it with the five form names,
    ''' so any other value, including Nothing, takes the editing path.
    ''' </summary>
    Public Status_Form As String

    Public Sub SELECT_Nasabah()
        ' The search text is wrapped in wildcards, so an empty box lists every customer and "adi"
        ' matches any name that contains it.
        Dim cmd As New SqlCommand("SELECT No_ID, Nama_Nasabah, Alamat, Telephone FROM TBLNasabah WHERE Nama_Nasabah Like '%' + @Nama + '%' ORDER BY No_ID", CONN.Open)
        cmd.Parameters.AddWithValue("@Nama", txtCariNama.Text)
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
            DG.DataSource = dt
            ' Columns are set by position in the SELECT order: No_ID, name, then address.
            ' Telephone keeps its default width.
            DG.Columns(0).Width = 100
            DG.Columns(1).Width = 250
            DG.Columns(2).Width = 250
        Catch ex As Exception
            MsgBox("Program Error" & vbNewLine & ex.Message)
        End Try
        ' Runs after the Catch as well, so the connection is closed even when the fill fails.
        CONN.Close()
    End Sub

    Public Sub DG_Click()
        ' With no rows there is no current row to read, so nothing happens.
        If DG.RowCount < 1 Then Exit Sub
        Dim No_ID As String = DG.Item(0, DG.CurrentRow.Index).Value.ToString
        Select Case Status_Form
            Case "BS"
                BS_Nasabah.txtNo_ID.Text = No_ID
                ' The target form's CEK_Nasabah loads the customer from the txtNo_ID just set, so
                ' the assignment must come first.
                BS_Nasabah.CEK_Nasabah()
            Case "KRK"
                KRK_Nasabah.txtNo_ID.Text = No_ID
                KRK_Nasabah.CEK_Nasabah()
            Case "Piutang"
                PB_Nasabah.txtNo_ID.Text = No_ID
                PB_Nasabah.CEK_Nasabah()
            Case "TBS"
                TBS_Nasabah.txtNo_ID.Text = No_ID
                TBS_Nasabah.CEK_Nasabah()
            Case "Internet Banking"
                Internet_Banking.txtNo_ID.Text = No_ID
                Internet_Banking.CEK_Nasabah()
            Case Else
                With Nasabah
                    .Status = "Edit"
                    .Status_Form = "List"
                    .MdiParent = Me.MdiParent
                    .Show()
                    .Focus()
                    ' No_ID is set after Show and then loaded by CEK_Nasabah.
                    .txtNo_ID.Text = No_ID
                    .CEK_Nasabah()
                End With
                ' Skips Me.Close, so the list stays open after a customer is opened for editing.
                ' Picking for another form closes it.
                Exit Sub
        End Select
        Me.Close()
    End Sub

    Private Sub Nasabah_List_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        SELECT_Nasabah()
        txtCariNama.Select()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        SELECT_Nasabah()
    End Sub

    Private Sub txtCariNama_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCariNama.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnRefresh.PerformClick()
        ElseIf e.KeyCode = Keys.Down Then
            ' Down arrow moves focus into the grid, so a customer can be picked with the keyboard
            ' and Enter.
            DG.Focus()
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        With Nasabah
            .Status = "New"
            .Status_Form = "List"
            .MdiParent = Me.MdiParent
            .rdo1.Checked = True
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        DG_Click()
    End Sub

    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the grid from also moving to the next row, so DG_Click
            ' reads the row that was chosen.
            e.Handled = True
            DG_Click()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' A lookup dialog that lists rows of TBS_Kolektor sorted by Nama, narrows them as the user types,
''' and passes the chosen row's first column to another form. Load runs SELECT_Kolektor, then
''' DG_Kolektor, then FORMAT_DG; each text change refills and rebinds. SELECT_Kolektor reads the SQL
''' from strSQLKolektor, which is shared with the callers that set it just before calling. A
''' double-click or Enter on the grid runs DG_CLICK, which uses the public Status string to pick the
''' target. The target is either a form's txtKolektor plus its CEK_Kolektor, or the shared Kolektor
''' and ReportType values plus a shown Reports_General.
''' </summary>
Public Class Find_Kolektor
    Public Sub SELECT_Kolektor()
        Try
            ' A new command and adapter are made on every call, so each search rebuilds them from
            ' whatever strSQLKolektor holds at that moment.
            cmdKolektor = New SqlClient.SqlCommand
            cmdKolektor.Connection = CONN.Open
            cmdKolektor.CommandType = CommandType.Text
            cmdKolektor.CommandText = strSQLKolektor
            ' The typed text is wrapped in wildcards, so typing "an" sends "%an%" and matches any
            ' Nama containing "an". On Load the query has no @Nama, so the value goes unused.
            cmdKolektor.Parameters.AddWithValue("@Nama", "%" & txtCari.Text & "%")
            daKolektor = New SqlClient.SqlDataAdapter(cmdKolektor)
            ' Clearing first stops rows from earlier searches from piling up in the same table.
            dsKolektor.Clear()
            ' The table name "MDT_Kolektor" must match the DataMember set in DG_Kolektor and the
            ' name read back on the next line.
            daKolektor.Fill(dsKolektor, "MDT_Kolektor")
            CONN.Close()
            dtKolektor = dsKolektor.Tables("MDT_Kolektor")
        Catch ex As Exception
            ' On failure the message is shown, and the grid keeps whatever dsKolektor already held
            ' after the Clear.
            MsgBox("Program error" & ex.Message)
            CONN.Close()
        End Try
    End Sub
    Public Sub DG_Kolektor()
        'Set DataGrid Style dan Properti
        With DGKolektor
            ' Binding goes through the data set's view manager with a DataMember, so the grid
            ' follows the MDT_Kolektor table that each Fill repopulates.
            .DataSource = dsKolektor.DefaultViewManager
            .DataMember = "MDT_Kolektor"
        End With
    End Sub
    Public Sub FORMAT_DG()
        'Set DataGrid Column sizes
        With DGKolektor
            ' Needs at least three columns from the Select *. Only Load calls this, not the
            ' text-change refresh.
            .Columns(0).Width = 60
            .Columns(1).Width = 100
            .Columns(2).Width = 100
        End With
    End Sub
    Public Sub DG_CLICK()
        ' Guards against an empty result. CurrentRow is then used to take column 0 of the
        ' highlighted row as the collector value.
        If DGKolektor.Rows.Count > 0 Then
            ' Each branch matches an exact Status string, so a caller that sets a misspelled value
            ' falls through to the final Else.
            If Status = "TBS Transaksi Per Kolektor" Then
                With TBS_Transaksi_Per_Kolektor
                    .txtKolektor.Text = DGKolektor.Item(0, DGKolektor.CurrentRow.Index).Value
                    .CEK_Kolektor()
                End With
            ElseIf Status = "Daftar Nasabah" Then
                Kolektor = DGKolektor.Item(0, DGKolektor.CurrentRow.Index).Value
                ReportType = "TBS Daftar Nasabah Per Kolektor"
                With Reports_General
                    ' In "Basic" mode the report form opens as a standalone window. Otherwise it
                    ' becomes an MDI child of MDI_Parent.
                    If Mode <> "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            ElseIf Status = "Bunga" Then
                Kolektor = DGKolektor.Item(0, DGKolektor.CurrentRow.Index).Value
                ReportType = "TBS Bunga Per Kolektor"
                With Reports_General
                    If Mode <> "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            ElseIf Status = "Transaksi" Then
                Kolektor = DGKolektor.Item(0, DGKolektor.CurrentRow.Index).Value
                ReportType = "TBS Transaksi Per Kolektor2"
                With Reports_General
                    If Mode <> "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            ElseIf Status = "CALDATRO" Then
                With CALDATRO_Nasabah
                    .txtKolektor.Text = DGKolektor.Item(0, DGKolektor.CurrentRow.Index).Value
                    .CEK_Kolektor()
                End With
            ElseIf Status = "CALDATRO Nasabah" Then
                Kolektor = DGKolektor.Item(0, DGKolektor.CurrentRow.Index).Value
                ReportType = "CALDATRO Daftar Nasabah Per Kolektor"
                With Reports_General
                    If Mode <> "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            ElseIf Status = "CALDATRO Transaksi Per Kolektor" Then
                With CALDATRO_Transaksi_Per_Kolektor
                    .txtKolektor.Text = DGKolektor.Item(0, DGKolektor.CurrentRow.Index).Value
                    .CEK_Kolektor()
                End With
            ElseIf Status = "CALDATRO Bunga" Then
                Kolektor = DGKolektor.Item(0, DGKolektor.CurrentRow.Index).Value
                ReportType = "CALDATRO Bunga Per Kolektor"
                With Reports_General
                    If Mode <> "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            ElseIf Status = "CALDATRO Transaksi" Then
                Kolektor = DGKolektor.Item(0, DGKolektor.CurrentRow.Index).Value
                ReportType = "CALDATRO Transaksi Per Kolektor2"
                With Reports_General
                    If Mode <> "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            ElseIf Status = "Transaksi Kolektif" Then
                With TBS_Transaksi_Kolektif
                    .txtKolektor.Text = DGKolektor.Item(0, DGKolektor.CurrentRow.Index).Value
                    .CEK_Kolektor()
                End With
            ElseIf Status = "PB Nasabah" Then
                With PB_Nasabah
                    .txtKolektor.Text = DGKolektor.Item(0, DGKolektor.CurrentRow.Index).Value
                    .CEK_Kolektor()
                End With
            Else
                With TBS_Nasabah
                    .txtKolektor.Text = DGKolektor.Item(0, DGKolektor.CurrentRow.Index).Value
                    .CEK_Kolektor()
                    .CEK_Textbox()
                End With
            End If
            ' Closes the dialog after every branch, so each pick is a single selection.
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Set by the calling form before the dialog is shown. Only DG_CLICK reads it.
    ''' </summary>
    Public Status As String
    Private Sub Find_Account_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        txtCari.Select()
        ' Load starts with the unfiltered query, so the full list shows before anything is typed.
        strSQLKolektor = "Select * From TBS_Kolektor Order By Nama"
        SELECT_Kolektor()
        DG_Kolektor()
        FORMAT_DG()
    End Sub
    Private Sub DGKolektor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGKolektor.DoubleClick
        DG_CLICK()
    End Sub
    Private Sub DGKolektor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGKolektor.KeyDown
        If e.KeyCode = Keys.Enter Then
            DG_CLICK()
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub txtCari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        If e.KeyCode = Keys.Enter Then
            DGKolektor.Focus()
        End If
        ' Both Enter and Down move focus into the grid, so the user can go from typing to picking
        ' a row with Enter without the mouse.
        If e.KeyCode = Keys.Down Then
            DGKolektor.Focus()
        End If
    End Sub
    Private Sub txtCari_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCari.TextChanged
        ' Switches to the filtered query on every keystroke. Clearing the box sends "%%", which
        ' matches every non-null Nama.
        strSQLKolektor = "Select * From TBS_Kolektor Where Nama Like @Nama Order By Nama"
        SELECT_Kolektor()
        DG_Kolektor()
    End Sub
End Class

' Maintains the Wilayah table from a form: on load it fills a DataSet with every row and binds it
' to DG, and Simpan and Hapus write or delete one row keyed by Kode before reloading. Whenever the
' table changes, SELECT_Wilayah must run before DG_Wilayah, because the binding reads the table
' name that the fill creates. GET_CODE is shared by double-click and Enter on DG. If Source names
' a report, it stores the row's code in KodeWil, sets ReportType and opens Reports_General.
' Otherwise it copies the row into the four text boxes, which Simpan and Hapus then read.
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Public Class Wilayah
    ''' <summary>
    ''' Set by whoever opens the form. It becomes the window caption on load, and GET_CODE compares
    ''' it with fixed report names to decide between opening a report and filling the edit boxes.
    ''' </summary>
    Public Source As String
    ''' <summary>
    ''' Receives column 0 of the chosen row only on the report branches of GET_CODE; the edit branch
    ''' leaves it unchanged.
    ''' </summary>
    Public KodeWil As String
    Dim cmdWilayah As SqlCommand
    Dim daWilayah As SqlDataAdapter
    ''' <summary>
    ''' Kept for the form's lifetime, so each reload clears and refills the same DataSet that DG
    ''' stays bound to.
    ''' </summary>
    Dim dsWilayah As DataSet = New DataSet
    ''' <summary>
    ''' Points at the MDT_Wilayah table after a successful fill; it is not reset if the fill fails.
    ''' </summary>
    Dim dtWilayah As DataTable = New DataTable

    Public Sub SELECT_Wilayah()
        Try
            cmdWilayah = New SqlCommand
            cmdWilayah.Connection = CONN.Open()
            cmdWilayah.CommandType = CommandType.Text
            cmdWilayah.CommandText = "SELECT * FROM Wilayah"
            daWilayah = New SqlDataAdapter(cmdWilayah)
            ' Clearing first makes a reload replace the rows; without it, Fill would append a
            ' second copy of every row.
            dsWilayah.Clear()
            daWilayah.Fill(dsWilayah, "MDT_Wilayah")
            CONN.Close()
            ' The table name must match the DataMember set in DG_Wilayah.
            dtWilayah = dsWilayah.Tables.Item("MDT_Wilayah")
        Catch ex As Exception
            ' On failure the DataSet keeps whatever it held after Clear, so DG may show an empty
            ' table.
            MsgBox("Program error" & ex.Message)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds through the DefaultViewManager and selects MDT_Wilayah by name. The width settings
    ''' require at least four columns, or Columns(3) throws; this method has no Try, so in the Load
    ''' handler that error is not caught here.
    ''' </summary>
    Public Sub DG_Wilayah()
        With DG
            .DataSource = dsWilayah.DefaultViewManager
            .DataMember = "MDT_Wilayah"
            .Columns(0).Width = 50
            .Columns(1).Width = 150
            .Columns(2).Width = 150
            .Columns(3).Width = 200
        End With
    End Sub

    ''' <summary>
    ''' Every branch reads DG.CurrentRow, so with no current row the resulting exception is caught
    ''' below and reported with this method's name.
    ''' </summary>
    Public Sub GET_CODE()
        Try
            If Source = "Laporan Klasifikasi" Then
                KodeWil = DG.Item(0, DG.CurrentRow.Index).Value
                ReportType = "PB Kaslifikasi Detail Wilayah"
                With Reports_General
                    ' Outside Basic mode the report window becomes a child of MDI_Parent; in Basic
                    ' mode it opens as a standalone window.
                    If Not Mode = "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            ElseIf Source = "PB Angsuran Per Wilayah" Then
                KodeWil = DG.Item(0, DG.CurrentRow.Index).Value
                ReportType = "PB Angsuran Wilayah"
                With Reports_General
                    If Not Mode = "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            ElseIf Source = "KRK Transaksi Per Wilayah" Then
                KodeWil = DG.Item(0, DG.CurrentRow.Index).Value
                ReportType = "KRK Transaksi Wilayah"
                With Reports_General
                    If Not Mode = "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            ElseIf Source = "KRK Transaksi Bunga Per Wilayah" Then
                KodeWil = DG.Item(0, DG.CurrentRow.Index).Value
                ReportType = "KRK Transaksi Bunga Wilayah"
                With Reports_General
                    If Not Mode = "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            ElseIf Source = "TBS Transaksi Per Wilayah" Then
                KodeWil = DG.Item(0, DG.CurrentRow.Index).Value
                ReportType = "TBS Transaksi Per Wilayah"
                With Reports_General
                    If Not Mode = "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            ElseIf Source = "TBS Bunga Per Wilayah" Then
                KodeWil = DG.Item(0, DG.CurrentRow.Index).Value
                ReportType = "TBS Bunga Per Wilayah"
                With Reports_General
                    If Not Mode = "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            ElseIf Source = "CALDATRO Transaksi Per Wilayah" Then
                KodeWil = DG.Item(0, DG.CurrentRow.Index).Value
                ReportType = "CALDATRO Transaksi Per Wilayah"
                With Reports_General
                    If Not Mode = "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            ElseIf Source = "CALDATRO Bunga Per Wilayah" Then
                KodeWil = DG.Item(0, DG.CurrentRow.Index).Value
                ReportType = "CALDATRO Bunga Per Wilayah"
                With Reports_General
                    If Not Mode = "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            Else
                txtKode.Text = DG.Item(0, DG.CurrentRow.Index).Value
                txtWilayah.Text = DG.Item(1, DG.CurrentRow.Index).Value
                txtBanjar.Text = DG.Item(2, DG.CurrentRow.Index).Value
                txtKelihan.Text = DG.Item(3, DG.CurrentRow.Index).Value
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Wilayah_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Source
        txtKode.Select()
        SELECT_Wilayah()
        DG_Wilayah()
    End Sub

    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Close()
    End Sub

    Private Sub btnHapus_Click(sender As Object, e As EventArgs) Handles btnHapus.Click
        ' The button flags OkCancel and AbortRetryIgnore add up to 3, the value of YesNoCancel, so
        ' the dialog offers Yes, No and Cancel; only Yes continues to the delete.
        Msg = MsgBox("Hapus Wilayah " & txtWilayah.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore)
        If Msg = vbNo Then
            Exit Sub
        ElseIf Msg = vbCancel Then
            Exit Sub
        End If
        Dim CMD As New SqlCommand
        Try
            With CMD
                .Connection = CONN.Open()
                .CommandText = "DELETE FROM Wilayah WHERE Kode=@Kode"
                ' The row is chosen by the text in txtKode, so that box must already hold the
                ' code, as GET_CODE's edit branch or the user leaves it.
                .Parameters.AddWithValue("@Kode", txtKode.Text)
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox("Program error" & ex.Message)
            CONN.Close()
            Exit Sub
        End Try
        ' The reload and box clearing run only when the delete did not throw, because the Catch
        ' exits first.
        SELECT_Wilayah()
        DG_Wilayah()
        txtKode.Text = ""
        txtWilayah.Text = ""
    End Sub

    Private Sub btnBatal_Click(sender As Object, e As EventArgs) Handles btnBatal.Click
        txtKode.Text = ""
        txtWilayah.Text = ""
        txtBanjar.Text = ""
        txtKelihan.Text = ""
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        ' Decides between INSERT and UPDATE. It stays False if the lookup throws, because that
        ' exception is swallowed, so a failed check falls through to an insert.
        Dim Exist As Boolean = False
        Dim CMD_ADA As New SqlCommand
        With CMD_ADA
            .Connection = CONN.Open()
            .CommandText = "SELECT * FROM Wilayah WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            Try
                Reader = CMD_ADA.ExecuteReader()
                If Reader.Read Then Exist = True
            Catch ex As Exception
            End Try
        End With
        Dim CMD_SAVE As New SqlCommand
        Try
            With CMD_SAVE
                .Connection = CONN.Open()
                If Exist = False Then
                    ' VALUES without a column list depends on the table's column order being Kode,
                    ' Wilayah, Banjar, Kelihan.
                    .CommandText = "INSERT INTO Wilayah VALUES(@Kode,@Wilayah,@Banjar,@Kelihan)"
                Else
                    ' The WHERE clause and the SET both use the same @Kode, so an existing row
                    ' keeps its code and only the other three fields change.
                    .CommandText = "UPDATE Wilayah SET Kode=@Kode,Wilayah=@Wilayah,Banjar=@Banjar,Kelihan=@Kelihan WHERE Kode=@Kode"
                End If
                .Parameters.AddWithValue("@Kode", txtKode.Text)
                .Parameters.AddWithValue("@Wilayah", txtWilayah.Text)
                .Parameters.AddWithValue("@Banjar", txtBanjar.Text)
                .Parameters.AddWithValue("@Kelihan", txtKelihan.Text)
                .ExecuteNonQuery()
                ' The log call runs only after ExecuteNonQuery returns without an exception.
                Call LOG("Edit/Insert", "Wilayah", txtKode.Text, 0, txtWilayah.Text)
            End With
        Catch ex As Exception
            MsgBox("Program error" & ex.Message)
            CONN.Close()
            Exit Sub
        End Try
        SELECT_Wilayah()
        DG_Wilayah()
        txtKode.Text = ""
        txtWilayah.Text = ""
        txtBanjar.Text = ""
        txtKelihan.Text = ""
    End Sub

    Private Sub DG_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        GET_CODE()
    End Sub

    Private Sub DG_KeyDown(sender As Object, e As KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Enter Then
            GET_CODE()
        ElseIf e.KeyCode = Keys.Delete Then
            ' Blanking Source forces GET_CODE into its edit branch, so the selected row's code
            ' reaches txtKode for btnHapus to use without opening a report. Source is then
            ' restored for later Enter presses.
            Dim SavedSource As String = Source
            Source = ""
            GET_CODE()
            Source = SavedSource
            btnHapus.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus down the chain Kode, Wilayah, Banjar, Kelihan, then Simpan, but only from
    ''' a non-empty box, so an empty field keeps the cursor in place.
    ''' </summary>
    Private Sub txtSektor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtWilayah.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtWilayah.Text = "" Then
                Exit Sub
            End If
            txtBanjar.Select()
        End If
    End Sub

    Private Sub txtKode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKode.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKode.Text = "" Then
                Exit Sub
            End If
            txtWilayah.Select()
        End If
    End Sub

    Private Sub txtBanjar_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBanjar.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtBanjar.Text = "" Then
                Exit Sub
            End If
            txtKelihan.Select()
        End If
    End Sub

    Private Sub txtKelihan_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKelihan.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKelihan.Text = "" Then
                Exit Sub
            End If
            ' The last box hands focus to Simpan rather than saving, so a further Enter press or
            ' click performs the save.
            btnSimpan.Focus()
        End If
    End Sub
End Class

' The form keeps the Aktiva_Jenis table, where each row is a Jenis key with three account codes.
' Loading fills grid DG with every row. Double-clicking a row or pressing Enter copies its first
' four cells into the text boxes. Save either updates the row or inserts a new one, keyed on
' Jenis. Delete refuses while any Aktiva_Daftar row still uses the type. The three search buttons
' set Account_ID to the field being searched and StatusAkun to "Aktiva Jenis" before showing
' Find_Account.
Imports System.Data.SqlClient

Public Class Aktiva_Jenis
    ''' <summary>
    ''' Set by the search buttons to "HargaPerolehan", "Penyusutan" or "Biaya"; it is empty until
    ''' one of them is clicked.
    ''' </summary>
    Public Account_ID As String
    Public Sub Populate_Aktiva_Jenis()
        Try
            Dim dt As New DataTable
            ' Reloads the whole table, so the grid matches it after every save or delete.
            DTCreate("SELECT * FROM Aktiva_Jenis", dt)
            DG_Aktiva_Jenis(dt)
        Catch ex As Exception
            MsgBox(ex.Message, 16)
        End Try
    End Sub
    Public Sub DG_Aktiva_Jenis(ByVal dt As DataTable)
        With DG
            .DataSource = dt
            ' Columns are looked up by name, so a missing column throws here, and the Catch in
            ' Populate_Aktiva_Jenis shows that error.
            .Columns("Jenis").Width = 200
            .Columns("AkunHargaPerolehan").Width = 100
            .Columns("AkunPenyusutan").Width = 100
            .Columns("AkunBiaya").Width = 100
        End With
    End Sub
    Public Sub GET_CODE()
        Try
            ' Cells are read by position 0 to 3, so SELECT * must return Jenis,
            ' AkunHargaPerolehan, AkunPenyusutan and AkunBiaya in that order; any error, such as
            ' having no current row, is swallowed and the boxes keep what they had.
            txtJenis.Text = DG.Item(0, DG.CurrentRow.Index).Value
            txtAkunHargaPerolehan.Text = DG.Item(1, DG.CurrentRow.Index).Value
            txtAkunPenyusutan.Text = DG.Item(2, DG.CurrentRow.Index).Value
            txtAkunBiaya.Text = DG.Item(3, DG.CurrentRow.Index).Value
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Aktiva_Jenis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtJenis.Select()
        Call Populate_Aktiva_Jenis()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Close()
    End Sub

    Private Sub btnHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHapus.Click
        Dim dt As New DataTable
        ' Single quotes are doubled inside the literal, so a type written A'B is sent as 'A''B'.
        DTCreate("SELECT * FROM Aktiva_Daftar WHERE Jenis='" & Replace(txtJenis.Text, "'", "''") & "'", dt)
        If dt.Rows.Count > 0 Then
            MsgBox("Terdapat Aktiva dengan Jenis " & txtJenis.Text & ". Jenis Tidak bisa dihapus", 16)
        Else
            ' Style 35 is 32 (question icon) plus 3 (Yes/No/Cancel), so only Yes goes on to the
            ' delete.
            Msg = MsgBox("Hapus Jenis Aktiva " & txtJenis.Text & "?", 35)
            If Msg = vbNo Then Exit Sub
            If Msg = vbCancel Then Exit Sub

            With New SqlCommand
                .Connection = CONN.Open
                .Parameters.AddWithValue("@Jenis", txtJenis.Text)
                .CommandText = "DELETE FROM Aktiva_Jenis WHERE Jenis=@Jenis"
                .ExecuteNonQuery()
            End With
            Call Populate_Aktiva_Jenis()
            ' Only Jenis is cleared; the three account boxes still hold the deleted row's values.
            txtJenis.Text = ""
        End If
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        txtJenis.Text = ""
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' Only an empty Jenis blocks the save; empty account boxes are stored as empty strings.
        If txtJenis.Text = "" Then Exit Sub
        UPDATE_Jenis()
        Call Populate_Aktiva_Jenis()
        txtJenis.Text = ""
        txtAkunHargaPerolehan.Text = ""
        txtAkunPenyusutan.Text = ""
        txtAkunBiaya.Text = ""

    End Sub
    Public Sub UPDATE_Jenis()
        ' Lets pending window messages run before the wait cursor appears.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        With New SqlCommand
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@Jenis", txtJenis.Text)
            .Parameters.AddWithValue("@AkunHargaPerolehan", txtAkunHargaPerolehan.Text)
            .Parameters.AddWithValue("@AkunPenyusutan", txtAkunPenyusutan.Text)
            .Parameters.AddWithValue("@AkunBiaya", txtAkunBiaya.Text)
            ' The IF EXISTS check updates the existing row or inserts a new one in a single batch;
            ' the INSERT has no column list, so the table must have exactly these four columns in
            ' this order.
            .CommandText = "IF EXISTS (SELECT * FROM Aktiva_Jenis WHERE Jenis=@Jenis) BEGIN " & _
            "UPDATE Aktiva_Jenis SET AkunHargaPerolehan=@AkunHargaPerolehan,AkunPenyusutan=@AkunPenyusutan,AkunBiaya=@AkunBiaya " & _
            "WHERE Jenis=@Jenis End Else INSERT INTO Aktiva_Jenis VALUES(@Jenis,@AkunHargaPerolehan,@AkunPenyusutan,@AkunBiaya)"
            .ExecuteNonQuery()
            MsgBox("Simpan Sukses", 64)
            Call Populate_Aktiva_Jenis()
        End With
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        GET_CODE()
    End Sub

    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Enter Then
            GET_CODE()
        ElseIf e.KeyCode = Keys.Delete Then
            ' Loads the focused row first, so the delete acts on that row's Jenis rather than on
            ' whatever was typed in the box.
            GET_CODE()
            btnHapus.PerformClick()
        End If
    End Sub

    Private Sub txtJenis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJenis.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If txtJenis.Text = "" Then Exit Sub
        ' Needs a non-empty Jenis and passes it through TBS_BungaBertingkat's Jenis property
        ' before showing that form inside MDI_Parent.
        With TBS_BungaBertingkat
            .Jenis = txtJenis.Text
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnCariHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCariHP.Click
        Account_ID = "HargaPerolehan"
        StatusAkun = "Aktiva Jenis"
        With Find_Account
            ' In "Basic" mode Find_Account opens as a separate window instead of an MDI child.
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub btnCaruiPenyusutan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaruiPenyusutan.Click
        Account_ID = "Penyusutan"
        StatusAkun = "Aktiva Jenis"
        With Find_Account
            ' Same flow as the purchase-cost search; only the Account_ID value differs.
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub btnCariBiaya_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCariBiaya.Click
        Account_ID = "Biaya"
        StatusAkun = "Aktiva Jenis"
        With Find_Account
            ' Same as the other two searches, with Account_ID set to "Biaya".
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With

    End Sub
End Class

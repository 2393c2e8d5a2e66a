' A form for maintaining the tiered savings interest rows of the one type held in Jenis. Load sets
' the title, fills a shared DataSet with that type's rows sorted by Saldo_Min ascending, then
' binds and formats the grid DG. Editing a cell snapshots the row's old Saldo_Min and Suku_Bunga
' at begin-edit. At end-edit, the database row matching those old values is updated. The Delete
' key and btnSimpan delete or insert a row, then reload and rebind. Jenis must be set before Load,
' because every query filters on it.
Imports System.Data.SqlClient

Public Class TBS_BungaBertingkat
    ''' <summary>
    ''' Set by the caller before the form loads; the queries turn Nothing into an empty string.
    ''' </summary>
    Public Jenis As String
    Dim strSQLTBS_BungaBertingkat As String
    Dim cmdTBS_BungaBertingkat As SqlCommand
    Dim daTBS_BungaBertingkat As SqlDataAdapter
    Dim drTBS_BungaBertingkat As SqlDataReader
    ''' <summary>
    ''' Shared by the SELECT and the grid binding, so the grid always shows the last Fill.
    ''' </summary>
    Dim dsTBS_BungaBertingkat As New DataSet
    Dim dtTBS_BungaBertingkat As New DataTable
    Dim dvTBS_BungaBertingkat As DataView

    Sub SELECT_TBS_BungaBertingkat()
        Try
            cmdTBS_BungaBertingkat = New SqlCommand
            cmdTBS_BungaBertingkat.Connection = CONN.Open
            cmdTBS_BungaBertingkat.CommandType = CommandType.Text
            cmdTBS_BungaBertingkat.CommandText = _
            "SELECT * FROM TBS_BungaBertingkat WHERE Jenis=@Jenis Order By Saldo_Min ASC"
            cmdTBS_BungaBertingkat.Parameters.AddWithValue("@Jenis", If(Jenis, ""))
            daTBS_BungaBertingkat = New SqlDataAdapter(cmdTBS_BungaBertingkat)
            ' Cleared before Fill so repeated reloads replace the rows rather than append to them.
            dsTBS_BungaBertingkat.Clear()
            daTBS_BungaBertingkat.Fill(dsTBS_BungaBertingkat, "MDT_TBS_BungaBertingkat")
            CONN.Close()
            dtTBS_BungaBertingkat = dsTBS_BungaBertingkat.Tables("MDT_TBS_BungaBertingkat")
        Catch ex As Exception
            MsgBox("ERROR SELECT Bunga Bertingkat" & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Sub DG_TBS_BungaBertingkat()
        With DG
            ' Binds to the table name filled at SELECT, so this must run after a successful
            ' SELECT; otherwise the named columns below do not exist.
            .DataSource = dsTBS_BungaBertingkat.DefaultViewManager
            .DataMember = "MDT_TBS_BungaBertingkat"

            ' Hidden because every loaded row has the same Jenis.
            .Columns("Jenis").Visible = False

            With .Columns("Saldo_Min")
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Shows 1500000 as 1,500,000.
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("Suku_Bunga")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Forces two decimals when the second is zero, so 2.5 shows as 2.50.
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
        End With
    End Sub

    Private Sub TBS_BungaBertingkat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Jejang Bunga Tabungan " & Jenis & ""
        SELECT_TBS_BungaBertingkat()
        DG_TBS_BungaBertingkat()
    End Sub

    ''' <summary>
    ''' The pre-edit values act as the row key in the UPDATE, since the queries identify a row by
    ''' Jenis, Saldo_Min and Suku_Bunga.
    ''' </summary>
    Dim Saldo_Min_Edited As Double
    Dim Suku_Bunga_Edited As Double

    Private Sub DG_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DG.CellBeginEdit
        Try
            ' Indexes 1 and 2 follow the SELECT * column order Jenis, Saldo_Min, Suku_Bunga. A
            ' DBNull cell makes the Double conversion throw, and the Catch reports it.
            Saldo_Min_Edited = DG(1, DG.CurrentRow.Index).Value
            Suku_Bunga_Edited = DG(2, DG.CurrentRow.Index).Value

            DG.Columns(0).ReadOnly = True
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub DG_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellEndEdit
        Try
            Dim cmd As New SqlCommand
            With cmd
                .Connection = CONN.Open
                ' Example: editing row (Jenis, 100000, 2.0) to 200000 sets Saldo_Min=200000 where
                ' Saldo_Min=100000 and Suku_Bunga=2.0. No reload follows, because the grid already
                ' shows the edited value.
                .CommandText = _
                "UPDATE TBS_BungaBertingkat SET Saldo_Min=@Saldo_Min,Suku_Bunga=@Suku_Bunga" & _
                " WHERE Jenis=@Jenis AND Saldo_Min=@Saldo_Min_Edited AND Suku_Bunga=@Suku_Bunga_Edited"
                .Parameters.AddWithValue("@Saldo_Min", Convert.ToDecimal(DG(1, DG.CurrentRow.Index).Value))
                .Parameters.AddWithValue("@Suku_Bunga", Convert.ToDecimal(DG(2, DG.CurrentRow.Index).Value))
                .Parameters.AddWithValue("@Jenis", If(Jenis, ""))
                .Parameters.AddWithValue("@Saldo_Min_Edited", CDec(Saldo_Min_Edited))
                .Parameters.AddWithValue("@Suku_Bunga_Edited", CDec(Suku_Bunga_Edited))
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        ' The CurrentRow check stops an empty grid from raising an error.
        If e.KeyCode = Keys.Delete AndAlso DG.CurrentRow IsNot Nothing Then
            Msg = MsgBox("Hapus Bunga Bertingkat " & DG(0, DG.CurrentRow.Index).Value & "?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question)
            ' Only Yes reaches the delete; No and Cancel both leave.
            If Msg = vbNo Then
                Exit Sub
            ElseIf Msg = vbCancel Then
                Exit Sub
            Else
                Dim cmd As New SqlCommand
                With cmd
                    .Connection = CONN.Open
                    .CommandText = _
                    "DELETE FROM TBS_BungaBertingkat WHERE Jenis=@Jenis AND Saldo_Min=@Saldo_Min"
                    ' Takes Jenis from the row's hidden first cell rather than the field.
                    .Parameters.AddWithValue("@Jenis", DG(0, DG.CurrentRow.Index).Value)
                    .Parameters.AddWithValue("@Saldo_Min", DG(1, DG.CurrentRow.Index).Value)
                    .ExecuteNonQuery()
                End With
                ' Reloads so the deleted row leaves the grid.
                SELECT_TBS_BungaBertingkat()
                DG_TBS_BungaBertingkat()
            End If
        End If
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        Dim cmd As New SqlCommand
        Try
            With cmd
                .CommandText = _
                "INSERT INTO TBS_BungaBertingkat VALUES (@Jenis,@Saldo_Min,@Suku_Bunga)"
                .Parameters.AddWithValue("@Jenis", If(Jenis, ""))
                ' Non-numeric or empty text makes Convert.ToDecimal throw before any insert, and
                ' the Catch reports it.
                .Parameters.AddWithValue("@Saldo_Min", Convert.ToDecimal(txtSaldoMin.Text))
                .Parameters.AddWithValue("@Suku_Bunga", Convert.ToDecimal(txtSukuBunga.Text))
                .Connection = CONN.Open
            End With
            cmd.ExecuteNonQuery()
            ' Logged only after the insert has run without an exception.
            Fungsi.LOG("Insert", "TBS Bunga Bertingkat", "", 0, "Menambah atau merubah struktur bunga bertingkat Tabungan")
            SELECT_TBS_BungaBertingkat()
            DG_TBS_BungaBertingkat()
        Catch ex As Exception
            MsgBox("ERROR INSERT Bunga Bertingkat" & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

End Class

Imports System.Data.SqlClient

''' <summary>
''' Access rights per level: one Hak_Akses row per Level, one True/False column per right, read by
''' MDI_Parent.Hak_Akses at login. The list shows the table's own columns, so it follows the schema.
''' </summary>
Public Class Hak_AksesFrm

    ''' <summary>
    ''' btnSimpan later uses this list to decide between UPDATE and INSERT, so the list must be
    ''' reloaded after a new level is saved.
    ''' </summary>
    Sub GET_Level()
        Dim dt As New DataTable
        DTCreate("SELECT [Level] FROM Hak_Akses ORDER BY [Level]", dt)
        cboLevel.Items.Clear()
        For Each dr As DataRow In dt.Rows
            cboLevel.Items.Add(dr("Level").ToString)
        Next
    End Sub

    ''' <summary>
    ''' Lists every column but Level, ticked as the level's row holds it (all unticked for a new level).
    ''' </summary>
    Sub CEK_Level()
        Dim cmd As New SqlCommand("SELECT * FROM Hak_Akses WHERE [Level]=@Level", CONN.Open)
        cmd.Parameters.AddWithValue("@Level", cboLevel.Text)
        Try
            ' Reader.GetName works even when Read returns False. A level with no row still lists
            ' every right column, and Found keeps them all unticked.
            Reader = cmd.ExecuteReader
            Dim Found As Boolean = Reader.Read
            CLB.Items.Clear()
            For i As Integer = 0 To Reader.FieldCount - 1
                If Reader.GetName(i) <> "Level" Then
                    ' A DBNull value counts as unticked. Otherwise CBool turns the stored value
                    ' into the tick state.
                    CLB.Items.Add(Reader.GetName(i), Found AndAlso Not IsDBNull(Reader.GetValue(i)) AndAlso CBool(Reader.GetValue(i)))
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The connection is closed after the Try, so it is released whether the read succeeds or
        ' fails.
        CONN.Close()
    End Sub

    Private Sub Hak_AksesFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        GET_Level()
        ' CEK_Level runs before any level is picked, so the list of rights is filled from the
        ' table's columns at once.
        CEK_Level()
    End Sub

    Private Sub cboLevel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLevel.SelectedIndexChanged
        CEK_Level()
    End Sub

    Private Sub cboLevel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboLevel.KeyDown
        ' Enter loads the rights for a level name typed by hand, which SelectedIndexChanged would
        ' not catch.
        If e.KeyCode = Keys.Enter Then CEK_Level()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        If cboLevel.Text = "" Then Exit Sub
        Dim cmd As New SqlCommand
        Dim Cols As String = ""
        Dim Vals As String = ""
        Dim Sets As String = ""
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Level", cboLevel.Text)
            ' Column names come from the table itself (CEK_Level); the values go in as parameters.
            For i As Integer = 0 To CLB.Items.Count - 1
                Dim Col As String = CLB.Items(i).ToString
                ' Parameters are named by item index, so the third item becomes @P2. Each fragment
                ' starts with a comma: Substring(1) drops it for SET, while INSERT keeps it after
                ' [Level].
                .Parameters.AddWithValue("@P" & i, CLB.GetItemChecked(i))
                Cols &= ",[" & Col & "]"
                Vals &= ",@P" & i
                Sets &= ",[" & Col & "]=@P" & i
            Next
            ' Existence is judged from the combo list loaded by GET_Level, not by querying the
            ' table. A typed name that is not in the list is inserted.
            If cboLevel.Items.Contains(cboLevel.Text) Then
                .CommandText = "UPDATE Hak_Akses SET " & Sets.Substring(1) & " WHERE [Level]=@Level"
                Tindakan = "Edit"
            Else
                .CommandText = "INSERT INTO Hak_Akses ([Level]" & Cols & ") VALUES (@Level" & Vals & ")"
                Tindakan = "Insert"
            End If
        End With
        Try
            cmd.ExecuteNonQuery()
            CONN.Close()
            ' LOG opens its own connection through Koneksi_Baru, so it can run after CONN is
            ' closed.
            LOG(Tindakan, "Hak Akses", cboLevel.Text, 0, "")
            MsgBox("Hak Akses Tersimpan", MsgBoxStyle.Information)
            ' GET_Level clears the items, so the text is kept and put back. The saved level is now
            ' in the list, so the next save updates it.
            Dim Lvl As String = cboLevel.Text
            GET_Level()
            cboLevel.Text = Lvl
        Catch ex As Exception
            ' CONN is closed before the message box, so the connection is not held open while the
            ' message waits.
            CONN.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

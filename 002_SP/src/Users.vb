Imports System.Data.SqlClient

''' <summary>
''' Program users (table Users). Passwords are stored as typed; Login and Authorize compare them
''' as typed. Level names the Hak_Akses row that gives the user's rights.
''' </summary>
Public Class Users

    ''' <summary>
    ''' The grid lists ID, name and level only. Passwords are not selected.
    ''' </summary>
    Sub SELECT_Users()
        Dim dt As New DataTable
        DTCreate("SELECT User_ID, UserName, [Level] FROM Users ORDER BY User_ID", dt)
        DG.DataSource = dt
    End Sub

    ''' <summary>
    ''' The list is cleared before refilling, so loading it again does not duplicate levels.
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
    ''' On a match it fills the fields and switches to update. With no match the fields are left as
    ''' they were (btnBatal_Click has emptied them) and it switches to insert. Either way Save
    ''' becomes enabled.
    ''' </summary>
    Sub CEK_User()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM Users WHERE User_ID=@User_ID"
            .Parameters.AddWithValue("@User_ID", txtUser_ID.Text)
        End With
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtUserName.Text = Reader.Item("UserName").ToString
                ' The stored password is shown as-is, so saving without changing it writes the
                ' same value back.
                txtPassword.Text = Reader.Item("Password").ToString
                cboLevel.Text = Reader.Item("Level").ToString
                btnSave.Text = "Update"
            Else
                btnSave.Text = "Simpan"
            End If
            ' The ID stays fixed once looked up, so an update never changes the key.
            txtUser_ID.Enabled = False
            btnSave.Enabled = True
            txtUserName.Select()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Closed after both the success and the failure paths.
        CONN.Close()
    End Sub

    Private Sub Users_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' Levels are loaded first. btnBatal then resets the fields and fills the grid.
        GET_Level()
        btnBatal.PerformClick()
    End Sub

    Private Sub txtUser_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUser_ID.KeyDown
        ' Enter on an empty ID does nothing, so the insert-or-update lookup never runs without a
        ' key.
        If e.KeyCode = Keys.Enter And txtUser_ID.Text <> "" Then CEK_User()
    End Sub

    Private Sub DG_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        If DG.RowCount < 1 Then Exit Sub
        ' Column 0 is User_ID, the first column selected by SELECT_Users.
        txtUser_ID.Text = DG.Item(0, DG.CurrentRow.Index).Value
        CEK_User()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The ID is not checked here. Save is enabled only by CEK_User, which is reached with a
        ' non-empty ID typed in or taken from a grid row.
        If txtUserName.Text = "" Or txtPassword.Text = "" Or cboLevel.Text = "" Then
            MsgBox("User Name, Password dan Level Harus Diisi", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@User_ID", txtUser_ID.Text)
            .Parameters.AddWithValue("@UserName", txtUserName.Text)
            .Parameters.AddWithValue("@Password", txtPassword.Text)
            .Parameters.AddWithValue("@Level", cboLevel.Text)
            ' The caption set by CEK_User or btnBatal_Click decides between insert and update.
            ' "Simpan" appears only when the lookup found no row.
            If btnSave.Text = "Simpan" Then
                .CommandText = "INSERT INTO Users (User_ID, UserName, Password, [Level]) VALUES (@User_ID, @UserName, @Password, @Level)"
                Tindakan = "Insert"
            Else
                ' User_ID appears only in the WHERE, so the key is never rewritten.
                .CommandText = "UPDATE Users SET UserName=@UserName, Password=@Password, [Level]=@Level WHERE User_ID=@User_ID"
                Tindakan = "Edit"
            End If
        End With
        Try
            cmd.ExecuteNonQuery()
            CONN.Close()
            LOG(Tindakan, "Users", txtUser_ID.Text, 0, "")
            ' Clicking Batal resets the form and reloads the grid, so the new or changed user
            ' shows up.
            btnBatal.PerformClick()
        Catch ex As Exception
            CONN.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Delete And DG.RowCount > 0 Then
            ' The logged-in user cannot delete his own account.
            If DG.Item(0, DG.CurrentRow.Index).Value = User_ID Then
                MsgBox("User Yang Sedang Login Tidak Bisa Dihapus", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Msg = MsgBox("Hapus User " & DG.Item(0, DG.CurrentRow.Index).Value & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If Msg = vbYes Then
                Dim cmd As New SqlCommand("DELETE FROM Users WHERE User_ID=@User_ID", CONN.Open)
                cmd.Parameters.AddWithValue("@User_ID", DG.Item(0, DG.CurrentRow.Index).Value)
                Try
                    cmd.ExecuteNonQuery()
                    CONN.Close()
                    ' The grid is read again before it reloads, so the log records the ID that was
                    ' deleted.
                    LOG("Delete", "Users", DG.Item(0, DG.CurrentRow.Index).Value, 0, "")
                    btnBatal.PerformClick()
                Catch ex As Exception
                    CONN.Close()
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to its starting state: ID editable, fields empty, insert mode, and Save
    ''' disabled until a lookup. The grid is reloaded.
    ''' </summary>
    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        txtUser_ID.Enabled = True
        txtUser_ID.Text = ""
        txtUserName.Text = ""
        txtPassword.Text = ""
        cboLevel.Text = ""
        btnSave.Text = "Simpan"
        btnSave.Enabled = False
        SELECT_Users()
        txtUser_ID.Select()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

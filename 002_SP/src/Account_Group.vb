' Provides a dialog that adds, edits or deletes one row of the Akun_Group table belonging to the
' parent code held in ID. On load it applies the theme background. In "Add New" mode it generates
' the next group code with GET_ID. In "Edit" mode it fills the boxes from the row whose GID
' matches the GID field. Save and delete run parameterized commands on the shared CONN and record
' the outcome in Berhasil, and only on success do the handlers refresh the Account form, clear the
' boxes and close.
Imports System.Data.SqlClient

Public Class Account_Group

    Public Status As String
    Dim cmdGroup As SqlCommand
    ''' <summary>
    ''' Set by INS_Group and DELETE_Group; the button handlers read it to decide whether to close
    ''' the form or leave it open for another try.
    ''' </summary>
    Dim Berhasil As Boolean
    Public ID, GID As Integer

    Sub GET_ID()
        Dim Nama As String
        Dim MaxID As Integer
        Dim cmd As New SqlCommand("SELECT MAX([GID]) AS MaxID FROM Akun_Group Where CID=@CID", CONN.Open)
        cmd.Parameters.AddWithValue("@CID", ID)
        Dim hasil As Object = cmd.ExecuteScalar
        ' With no groups yet for this CID the scalar is DBNull, so numbering starts at 1.
        If hasil Is DBNull.Value Then
            MaxID = 1
        Else
            Nama = CStr(hasil)
            ' Drops the first character of the highest existing code and parses the rest. For
            ' example, a maximum of 512 leaves 12, so MaxID becomes 13.
            MaxID = CInt(Nama.Remove(0, 1))
            MaxID += 1
        End If
        ' The new code is the parent ID followed by the number, so ID 5 with MaxID 13 gives 513,
        ' and ID 5 with no existing groups gives 51.
        Nama = CStr(ID) & MaxID.ToString
        txtGID.Text = Nama
        CONN.Close()
    End Sub

    Sub INS_Group()
        cmdGroup = New SqlCommand
        With cmdGroup
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@ID", txtID.Text)
            .Parameters.AddWithValue("@GID", txtGID.Text)
            .Parameters.AddWithValue("@Name", txtGroupName.Text)
            ' Load renames this button to "Update" in Edit mode, so the caption alone chooses
            ' between insert and update.
            If btnSave.Text = "Save" Then
                .CommandText = "Insert Into Akun_Group (CID,GID,GroupName) VALUES(@ID,@GID,@Name)"
            Else
                .CommandText = "UPDATE Akun_Group SET CID=@ID,GID=@GID,GroupName=@Name Where GID=@GID"
            End If
            Try
                .ExecuteNonQuery()
                ' The log entry is written only after the command succeeds, because a failure
                ' jumps to the Catch block first.
                LOG("Edit/Insert", "Account Group", txtGID.Text, 0, txtGroupName.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
                ' Leaves Berhasil false so btnSave_Click returns early and the form stays open.
                Berhasil = False
                Exit Sub
            End Try
        End With
        MsgBox("Data Tersimpan.", MsgBoxStyle.Information)
        Berhasil = True
    End Sub

    Sub CLEAR_TEXT()
        txtID.Text = ""
        txtGID.Text = ""
        txtGroupName.Text = ""
    End Sub


    Sub CLEAR_Binding()
        txtID.DataBindings.Clear()
        txtGID.DataBindings.Clear()
        txtGroupName.DataBindings.Clear()
    End Sub

    Sub Bind_Text()
        cmdGroup = New SqlCommand
        With cmdGroup
            .Connection = CONN.Open
            .CommandText = "Select (CID),(GID),(GroupName) From Akun_Group Where GID=@GID"
            .Parameters.AddWithValue("@GID", GID)
            ' Reader is a shared field, not a local variable. If several rows matched, the boxes
            ' would end up holding the last one.
            Reader = cmdGroup.ExecuteReader
            Try
                Do While Reader.Read
                    txtID.Text = Reader.GetValue(0)
                    txtGID.Text = Reader.GetValue(1)
                    txtGroupName.Text = Reader.GetValue(2)
                Loop
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            CONN.Close()
        End With
    End Sub

    Sub DELETE_Group()
        cmdGroup = New SqlCommand
        With cmdGroup
            .Connection = CONN.Open
            .CommandText = "Delete FROM Akun_Group Where GID=@GID"
            ' Deletes by the code shown in txtGID, not by the GID field that Edit mode loaded
            ' from.
            .Parameters.AddWithValue("@GID", txtGID.Text)
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
                Berhasil = False
                Exit Sub
            End Try
        End With
        MsgBox("Data Terhapus.", MsgBoxStyle.Information)
        Berhasil = True
    End Sub

    Private Sub Account_Group_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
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

        txtID.Text = ID
        txtGroupName.Select()

        If Status = "Add New" Then
            Call GET_ID()
            txtGroupName.Select()
            ' Any generated code longer than two characters aborts the add and closes the form.
            ' For ID 5, the number 1 gives 51 and is allowed, while 10 gives 510 and is rejected.
            If txtGID.TextLength > 2 Then
                MsgBox("Tidak Bisa Dilanjutkan. Jumlah Maksimal Yang Bisa Ditambah Pada Level Ini Adalah 99.", MsgBoxStyle.Information)
                Me.Close()
            End If
            ' Save stays disabled until txtGroupName_TextChanged sees a non-empty name. Delete is
            ' disabled because the new group does not exist yet.
            btnSave.Enabled = False
            btnDelete.Enabled = False
        End If
        If Status = "Edit" Then
            Call CLEAR_Binding()
            ' The bindings are cleared first so that the values read from the database are not
            ' overwritten by earlier data bindings.
            Call Bind_Text()
            btnSave.Text = "Update"
            btnSave.Enabled = True
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Call INS_Group()
        If Not Berhasil Then Exit Sub
        ' The Account form is refreshed only after a successful save, since a failure has already
        ' exited above.
        Account.EXPAND_Selection()
        Call CLEAR_TEXT()
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Msg = MsgBox("Yakin Akan Menghapus Group " & txtGID.Text & "  " & txtGroupName.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        ' Msg is a shared variable holding the answer to the Yes/No prompt, and only Yes proceeds
        ' to the delete.
        If Msg = vbYes Then
            Call DELETE_Group()
            If Not Berhasil Then Exit Sub
            Account.EXPAND_Selection()
            Call CLEAR_TEXT()
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Call CLEAR_TEXT()
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub txtGroupName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGroupName.KeyDown
        ' Enter moves focus to Save only when a name has been typed, so an empty name cannot be
        ' submitted from the keyboard this way.
        If e.KeyCode = Keys.Enter And txtGroupName.Text <> "" Then
            btnSave.Focus()
        End If
    End Sub

    Private Sub txtGroupName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGroupName.TextChanged
        ' Keeps Save enabled only while the name is non-empty, including in Edit mode after the
        ' boxes are filled.
        If txtGroupName.Text = "" Then
            btnSave.Enabled = False
        Else
            btnSave.Enabled = True
        End If
    End Sub

End Class

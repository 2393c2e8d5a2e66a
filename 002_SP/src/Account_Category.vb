' Backs a form that adds, edits and deletes rows of the Akun_Category table, with an ID field and
' a CategoryName field. The caller sets Status, and ID when editing, before the form loads. Load
' then either proposes the next free ID or fills the text boxes from the stored row, and it
' relabels the Save button in edit mode. The Save and Delete handlers run a database routine that
' sets the shared Berhasil flag. They continue only when that flag is True, then call
' Account.TREE_Category, clear the text boxes and close the form.
Imports System.Data.SqlClient

Public Class Account_Category

    ''' <summary>
    ''' Proposes MAX(ID)+1 as the new ID; for example, a highest stored ID of 4 gives 5.
    ''' </summary>
    Public Sub GET_ID()
        Dim ID As Integer
        Dim cmdID As New SqlCommand("SELECT MAX([ID]) AS MaxID FROM Akun_Category", CONN.Open)
        Dim ReaderID = cmdID.ExecuteScalar
        ' MAX over an empty table returns NULL, which arrives as DBNull, so numbering starts at 1.
        If ReaderID Is DBNull.Value Then
            ID = 1
        Else
            ID = ReaderID + 1
        End If
        txtID.Text = ID
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Saves the text boxes as a row; the outcome is reported to the click handler only through
    ''' Berhasil.
    ''' </summary>
    Public Sub INS_Category()
        cmdCategory = New SqlCommand
        With cmdCategory
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@ID", txtID.Text)
            .Parameters.AddWithValue("@Name", txtCategoryName.Text)
            ' Insert or update is chosen by the button caption, which Load sets to "Update" in
            ' Edit mode.
            If btnSave.Text = "Save" Then
                .CommandText = "Insert Into Akun_Category (ID,CategoryName) VALUES(@ID,@Name)"
            Else
                .CommandText = "UPDATE Akun_Category SET ID=@ID,CategoryName=@Name Where ID=@ID"
            End If
            Try
                .ExecuteNonQuery()
                Call LOG("Edit/Insert", "Account Category", txtID.Text, 0, txtCategoryName.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ' Returning before the success message and flag keeps btnSave_Click from closing
                ' the form, so the user can correct the input.
                Berhasil = False
                Exit Sub
            End Try
        End With
        MsgBox("Data Tersimpan.", MsgBoxStyle.Information)
        Berhasil = True
    End Sub

    Public Sub CLEAR_TEXT()
        txtCategoryName.Text = ""
        txtID.Text = ""
    End Sub

    Public Sub CLEAR_Binding()
        txtID.DataBindings.Clear()
        txtCategoryName.DataBindings.Clear()
    End Sub

    ''' <summary>
    ''' Loads the row whose ID matches the public ID field into the text boxes; if several rows
    ''' match, the last one read stays.
    ''' </summary>
    Public Sub Bind_Text()
        cmdCategory = New SqlCommand
        With cmdCategory
            .Connection = CONN.Open
            .CommandText = "Select (ID),(CategoryName) From Akun_Category Where ID=" & ID
            Reader = cmdCategory.ExecuteReader
            Try
                While Reader.Read
                    txtID.Text = Reader.GetValue(0)
                    txtCategoryName.Text = Reader.GetValue(1)
                End While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            CONN.Close()
        End With
    End Sub

    ''' <summary>
    ''' Deletes the row whose ID is in txtID and sets Berhasil for btnDelete_Click.
    ''' </summary>
    Public Sub DELETE_Category()
        cmdCategory = New SqlCommand
        With cmdCategory
            .Connection = CONN.Open
            .Parameters.AddWithValue("@ID", txtID.Text)
            .CommandText = "Delete FROM Akun_Category Where ID=@ID"
            Try
                .ExecuteNonQuery()
                ' The connection is closed on both the success and the failure path before the
                ' message box.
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

    ''' <summary>
    ''' Expected to be "Add New" or "Edit"; any other value leaves the form with default buttons and
    ''' empty boxes.
    ''' </summary>
    Public Status As String
    Private cmdCategory As SqlCommand
    ''' <summary>
    ''' Set by INS_Category and DELETE_Category and read right after them by the click handlers.
    ''' </summary>
    Private Berhasil As Boolean

    Private Sub Account_Category_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' A theme name outside this list leaves the background image unchanged.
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

        If Status = "Add New" Then
            Call GET_ID()
            txtCategoryName.Select()
            ' IDs are capped at one digit. A stored maximum of 9 yields 10, which has a TextLength
            ' of 2, so the form closes.
            If txtID.TextLength > 1 Then
                MsgBox("Tidak Bisa Dilanjutkan. Jumlah Maksimal Yang Bisa Ditambah Pada Level Ini Adalah 9.", MsgBoxStyle.Information)
                Me.Close()
            End If
            ' Save stays disabled until a name is typed; txtCategoryName_TextChanged enables it
            ' again.
            btnSave.Enabled = False
            btnDelete.Enabled = False
        End If
        If Status = "Edit" Then
            ' Bindings are removed first so that Bind_Text's direct Text assignments are not tied
            ' to any earlier data source.
            Call CLEAR_Binding()
            Call Bind_Text()
            txtCategoryName.Select()
            btnSave.Text = "Update"
            btnSave.Enabled = True
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Call INS_Category()
        ' Berhasil stays False after a failed save, so the form stays open with the user's input.
        If Not Berhasil Then Exit Sub
        Call Account.TREE_Category()
        Call CLEAR_TEXT()
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Deletion runs only after the user answers Yes; No leaves the form as it is.
        Msg = MsgBox("Yakin Akan Menghapus Kategori " & txtID.Text & "  " & txtCategoryName.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        Select Case Msg
            Case MsgBoxResult.Yes
                Call DELETE_Category()
                If Not Berhasil Then Exit Sub
                Call Account.TREE_Category()
                Call CLEAR_TEXT()
                Me.Close()
        End Select
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Call CLEAR_TEXT()
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub txtCategoryName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCategoryName.KeyDown
        ' Enter moves focus to Save only when a name exists, matching the rule that enables the
        ' button.
        If e.KeyCode = Keys.Enter And txtCategoryName.Text <> "" Then
            btnSave.Focus()
        End If

    End Sub

    Private Sub txtCategoryName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCategoryName.TextChanged
        If txtCategoryName.Text = "" Then
            btnSave.Enabled = False
        Else
            btnSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The key of the row to edit, read by Bind_Text; it must be set before the form loads in Edit
    ''' mode.
    ''' </summary>
    Public ID As Integer
End Class

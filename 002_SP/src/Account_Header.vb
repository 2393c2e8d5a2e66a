' Edits one Akun_Header row through a form. The opener sets Status, ID, GID and HID. Load then
' either builds a new HID for "Add New" or fills the text boxes from the stored row for "Edit".
' The save and delete handlers run parameterised commands on CONN and set DbFailed, which decides
' whether the click handler refreshes Account and closes the form or leaves it open. The Save
' button's caption doubles as the mode switch between INSERT and UPDATE.
Imports System.Data.SqlClient

Public Class Account_Header

    Public Status As String
    ''' <summary>
    ''' Load copies ID and GID into the text boxes, and they prefix every generated HID. HID is the
    ''' key used to load and update an existing row.
    ''' </summary>
    Public ID, GID, HID As Integer
    Dim cmdHeader As SqlCommand
    ''' <summary>
    ''' Set by INS_Header and DELETE_Header. True means the command threw, and the click handlers
    ''' then return early.
    ''' </summary>
    Private DbFailed As Boolean


    ''' <summary>
    ''' Builds the next HID under the current GID from the highest stored HID. With no rows the
    ''' counter starts at 101.
    ''' </summary>
    Sub GET_ID()
        Dim Counter As String
        Dim GetData As New SqlCommand("SELECT MAX([HID]) AS MaxID FROM Akun_Header Where GID=" & GID, CONN.Open)
        Dim MaxID As Object
        Dim ID1 As Integer
        MaxID = GetData.ExecuteScalar
        If MaxID Is DBNull.Value Then
            ID1 = 101
            GoTo NewRecord
        Else
            Counter = MaxID
            ' Drops the first three characters and keeps the rest as the running number. For
            ' example, 112101 leaves 101, and adding 1 gives 102.
            ID1 = Counter.Remove(0, 3)
            ID1 = ID1 + 1
        End If
NewRecord:
        ' The HID is ID, GID and the counter joined as text. For example, ID 1, GID 12 and counter
        ' 102 give 112102.
        Counter = ID & GID & ID1.ToString
        txtHID.Text = Counter
        CONN.Close()
    End Sub


    Sub INS_Header()
        cmdHeader = New SqlCommand
        With cmdHeader
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@ID", txtID.Text)
            .Parameters.AddWithValue("@GID", txtGID.Text)
            .Parameters.AddWithValue("@HID", txtHID.Text)
            .Parameters.AddWithValue("@Name", txtHeaderName.Text)
            ' Only Load in Edit mode sets the caption to "Update", so "Save" means a new row is
            ' inserted.
            If btnSave.Text = "Save" Then
                .CommandText = "Insert Into Akun_Header (CID,GID,HID,Header_Name) VALUES(@ID,@GID,@HID,@Name)"
            Else
                ' Matches the row by the HID it was loaded with.
                .Parameters.AddWithValue("@OldHID", HID)
                .CommandText = "UPDATE Akun_Header SET CID=@ID,GID=@GID,HID=@HID,Header_Name=@Name Where HID=@OldHID"
            End If
            ' Reset before each attempt so an earlier failure does not block the caller.
            DbFailed = False
            Try
                .ExecuteNonQuery()
                LOG("Edit/Insert", "Account Header", txtHID.Text, 0, txtHeaderName.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
                DbFailed = True
                Exit Sub
            End Try
        End With
        MsgBox("Data Tersimpan.", vbInformation)
    End Sub

    Sub CLEAR_TEXT()
        txtID.Text = ""
        txtGID.Text = ""
        txtHID.Text = ""
        txtHeaderName.Text = ""
    End Sub

    Sub CLEAR_Binding()
        txtID.DataBindings.Clear()
        txtGID.DataBindings.Clear()
        txtHID.DataBindings.Clear()
        txtHeaderName.DataBindings.Clear()
    End Sub

    Sub Bind_Text()
        cmdHeader = New SqlCommand
        With cmdHeader
            .Connection = CONN.Open()
            ' If several rows matched, the last one read is what fills the boxes.
            .CommandText = "Select (CID),(GID),(HID),(Header_Name) From Akun_Header Where HID=" & HID
            Reader = cmdHeader.ExecuteReader()
            Try
                While Reader.Read()
                    txtID.Text = Reader.GetValue(0)
                    txtGID.Text = Reader.GetValue(1)
                    txtHID.Text = Reader.GetValue(2)
                    txtHeaderName.Text = Reader.GetValue(3)
                End While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            CONN.Close()
        End With
    End Sub

    Sub DELETE_Header()
        cmdHeader = New SqlCommand
        With cmdHeader
            .Connection = CONN.Open
            .Parameters.Clear()
            ' Deletes by whatever the HID box shows, which in Edit mode is the value Bind_Text
            ' loaded.
            .Parameters.AddWithValue("@HID", txtHID.Text)
            .CommandText = "Delete FROM Akun_Header Where HID=@HID"
            DbFailed = False
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
                DbFailed = True
                Exit Sub
            End Try
        End With
        MsgBox("Data Terhapus.", vbInformation)
    End Sub

    Private Sub Account_Header_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        ' A theme name not listed here leaves the background as it was.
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
        txtGID.Text = GID

        txtHeaderName.Select()

        If Status = "Add New" Then
            GET_ID()
            txtHeaderName.Select()
            ' An HID longer than six characters is refused, and the form closes without adding a
            ' row.
            If txtHID.TextLength > 6 Then
                MsgBox("Tidak Bisa Dilanjutkan. Jumlah Maksimal Yang Bisa Ditambah Pada Level Ini Adalah 999999.", vbInformation)
                Me.Close()
            End If
            ' Save stays disabled until a header name is typed, because TextChanged enables it.
            ' Delete has nothing to remove yet.
            btnSave.Enabled = False
            btnDelete.Enabled = False
        End If

        If Status = "Edit" Then
            ' Bindings are cleared first so Bind_Text can write the boxes directly.
            CLEAR_Binding()
            Bind_Text()
            ' This caption makes INS_Header issue an UPDATE instead of an INSERT.
            btnSave.Text = "Update"
            btnSave.Enabled = True
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        INS_Header()
        ' On failure the form stays open with the entered values so the user can retry.
        If DbFailed Then Exit Sub
        ' The Account view is refreshed only after a successful write, before the form is cleared
        ' and closed.
        Account.EXPAND_Selection()
        CLEAR_TEXT()
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Msg = MsgBox("Yakin Akan Menghapus Header " & txtHID.Text & "  " & txtHeaderName.Text & "?", vbYesNo + vbQuestion)
        ' The row is deleted only after the user confirms with Yes.
        If Msg = vbYes Then
            DELETE_Header()
            If DbFailed Then Exit Sub
            Account.EXPAND_Selection()
            CLEAR_TEXT()
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CLEAR_TEXT()
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub txtHeaderName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHeaderName.KeyDown
        ' Enter with a non-empty name moves focus to Save instead of saving directly.
        If e.KeyCode = Keys.Enter And txtHeaderName.Text <> "" Then
            btnSave.Focus()
        End If
    End Sub

    Private Sub txtHeaderName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHeaderName.TextChanged
        ' Keeps Save usable only while a header name is present, in both Add New and Edit modes.
        If txtHeaderName.Text = "" Then
            btnSave.Enabled = False
        Else
            btnSave.Enabled = True
        End If
    End Sub
End Class

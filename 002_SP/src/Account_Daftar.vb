Imports System.Data.SqlClient
''' <summary>
''' Form for adding, editing or deleting one row of Akun_Daftar. The caller sets Status, ID, GID,
''' HID and, for edits, KodeAkun before the form loads; Load reads them to choose its mode.
''' </summary>
Public Class Account_Daftar
    ''' <summary>
    ''' Load compares this to "Add New" and "Edit". With any other value, neither branch runs and
    ''' the buttons keep their designer state.
    ''' </summary>
    Public Status As String
    Dim cmdDaftar As SqlCommand
    ''' <summary>
    ''' INS_Daftar and DELETE_Daftar set this flag. The Save and Delete handlers read it to decide
    ''' whether to close the form or stay open after an error.
    ''' </summary>
    Dim Berhasil As Boolean
    Public ID As Integer
    Public GID As Integer
    Public HID As Integer
    ''' <summary>
    ''' This is the code the account was loaded under. Bind_Text reads the row by it, and the UPDATE
    ''' matches on it, so the code can be retyped without losing the original row.
    ''' </summary>
    Public KodeAkun As String
    ''' <summary>
    ''' Proposes the next account code under HID by dropping the first six characters of the highest
    ''' existing code, adding one, and putting HID in front. For example, with HID 110101 and a
    ''' highest code of 1101011005, the suffix 1005 becomes 1006 and the result is 1101011006. The
    ''' increment is only correct when stored codes start with a six-character prefix.
    ''' </summary>
    Public Sub GET_ID()
        Dim Nomor As Integer
        Dim Mstr As String
        Dim cmd As New SqlCommand("SELECT MAX([KodeAkun]) AS MaxID FROM Akun_Daftar Where HID=" & HID, CONN.Open)
        Dim Obj As Object = cmd.ExecuteScalar
        ' MAX over no rows returns NULL, so the first account under an HID gets suffix 1001. For
        ' example, HID 110101 yields 1101011001.
        If Obj Is System.DBNull.Value Then
            Nomor = 1001
        Else
            Mstr = Obj
            Nomor = CLng(Mstr.Remove(0, 6))
            Nomor += 1
        End If
        ' This is string concatenation, not addition: the HID digits are followed by the suffix
        ' digits.
        Mstr = HID & Nomor.ToString()
        txtKodeAkun.Text = Mstr
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Fills every parameter once, then picks INSERT or UPDATE from the Save button's caption. Load
    ''' changes that caption to "Update" only in Edit mode.
    ''' </summary>
    Public Sub INS_Daftar()
        cmdDaftar = New SqlCommand
        With cmdDaftar
            .Connection = CONN.Open
            Try
            .Parameters.Clear()
            .Parameters.AddWithValue("@ID", txtID.Text)
            .Parameters.AddWithValue("@GID", txtGID.Text)
            .Parameters.AddWithValue("@HID", txtHID.Text)
            .Parameters.AddWithValue("@KodeAkun", txtKodeAkun.Text)
            .Parameters.AddWithValue("@Name", txtNamaAkun.Text)
            .Parameters.AddWithValue("@Post", cboPosisi.Text)
            ' This conversion runs inside the Try, so empty or non-numeric text reaches the
            ' message box.
            .Parameters.AddWithValue("@Awal", Convert.ToDecimal(txtAwal.Text))
            .Parameters.AddWithValue("@CF", CF.CheckState)
            .Parameters.AddWithValue("@MT", MT.CheckState)
            .Parameters.AddWithValue("@NR", NR.CheckState)
            .Parameters.AddWithValue("@LR", LR.CheckState)
            .Parameters.AddWithValue("@PM", PM.CheckState)
            .Parameters.AddWithValue("@Sandi", txtSandi.Text)
            If btnSave.Text = "Save" Then
                .CommandText = "Insert Into Akun_Daftar (CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM,Sandi)VALUES(@ID,@GID,@HID,@KodeAkun,@Name,@Post,@Awal,@CF,@MT,@NR,@LR,@PM,@Sandi)"
            Else
                ' Rows are matched by the code the account was loaded with.
                .Parameters.AddWithValue("@OldKodeAkun", KodeAkun)
                .CommandText = "UPDATE Akun_Daftar SET CID=@ID,GID=@GID,HID=@HID,KodeAkun=@KodeAkun,NamaAkun=@Name,Normal_Post=@Post,Saldo_Awal=@Awal,CF=@CF,MT=@MT,NR=@NR,LR=@LR,PM=@PM,Sandi=@Sandi Where KodeAkun=@OldKodeAkun"
            End If
                .ExecuteNonQuery()
                ' The log entry is written only after the statement succeeds, because a failure
                ' jumps straight to the Catch.
                LOG("Edit/Insert", "Account Daftar", txtKodeAkun.Text, 0, txtNamaAkun.Text)
                Berhasil = True
            Catch ex As Exception
                ' Clearing the flag and leaving early skips the confirmation box, so the caller
                ' keeps the form open for correction.
                MessageBox.Show(ex.Message)
                CONN.Close()
                Berhasil = False
                Exit Sub
            End Try
        End With
        ' This line is reached only when the save succeeded.
        MsgBox("Data Tersimpan.", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Resets the inputs to empty or unchecked. txtSandi is not touched here.
    ''' </summary>
    Public Sub CLEAR_TEXT()
        txtID.Text = ""
        txtGID.Text = ""
        txtHID.Text = ""
        txtKodeAkun.Text = ""
        txtNamaAkun.Text = ""
        cboPosisi.Text = ""
        txtAwal.Text = ""
        CF.CheckState = CheckState.Unchecked
        MT.CheckState = CheckState.Unchecked
        NR.CheckState = CheckState.Unchecked
        LR.CheckState = CheckState.Unchecked
        PM.CheckState = CheckState.Unchecked
    End Sub
    ''' <summary>
    ''' Called before Bind_Text in Edit mode, so the controls show only the values Bind_Text writes
    ''' into them.
    ''' </summary>
    Public Sub CLEAR_Binding()
        txtID.DataBindings.Clear()
        txtGID.DataBindings.Clear()
        txtHID.DataBindings.Clear()
        txtKodeAkun.DataBindings.Clear()
        txtNamaAkun.DataBindings.Clear()
        cboPosisi.DataBindings.Clear()
        txtAwal.DataBindings.Clear()
        CF.DataBindings.Clear()
        MT.DataBindings.Clear()
        NR.DataBindings.Clear()
        LR.DataBindings.Clear()
        PM.DataBindings.Clear()
    End Sub
    ''' <summary>
    ''' Copies the columns of the row matching KodeAkun into the controls, in SELECT order.
    ''' </summary>
    Public Sub Bind_Text()
        cmdDaftar = New SqlCommand
        With cmdDaftar
            .Connection = CONN.Open
            .CommandText = "Select (CID),(GID),(HID),(KodeAkun),(NamaAkun),(Normal_Post),(Saldo_Awal),(CF),(MT),(NR),(LR),(PM),(Sandi) From Akun_Daftar Where KodeAkun=@KodeAkun"
            ' A Nothing code is sent as an empty string because a parameter whose value is Nothing
            ' would not be supplied to the query.
            .Parameters.AddWithValue("@KodeAkun", If(KodeAkun, ""))
            Reader = cmdDaftar.ExecuteReader
            Try
                ' If no row matches, the controls keep their current values. If several rows
                ' match, the last row read wins.
                While Reader.Read
                    txtID.Text = Reader.GetValue(0)
                    txtGID.Text = Reader.GetValue(1)
                    txtHID.Text = Reader.GetValue(2)
                    txtKodeAkun.Text = Reader.GetValue(3)
                    txtNamaAkun.Text = Reader.GetValue(4)
                    cboPosisi.Text = Reader.GetValue(5)
                    txtAwal.Text = Reader.GetValue(6)
                    ' The column value is converted to Boolean to set each check box.
                    CF.Checked = Reader.GetValue(7)
                    MT.Checked = Reader.GetValue(8)
                    NR.Checked = Reader.GetValue(9)
                    LR.Checked = Reader.GetValue(10)
                    PM.Checked = Reader.GetValue(11)
                    txtSandi.Text = Reader.GetValue(12)
                End While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            CONN.Close()
        End With
    End Sub
    ''' <summary>
    ''' Deletes by the code currently in txtKodeAkun, not by the KodeAkun field, and reports the
    ''' result through Berhasil the same way INS_Daftar does.
    ''' </summary>
    Public Sub DELETE_Daftar()
        cmdDaftar = New SqlCommand
        With cmdDaftar
            .Connection = CONN.Open
            .CommandText = "Delete FROM Akun_Daftar Where KodeAkun=@KodeAkun"
            .Parameters.AddWithValue("@KodeAkun", txtKodeAkun.Text)
            Try
                .ExecuteNonQuery()
                CONN.Close()
                Berhasil = True
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
                Berhasil = False
                Exit Sub
            End Try
        End With
        MsgBox("Data Terhapus.", MsgBoxStyle.Information)
    End Sub
    Private Sub Account_Daftar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        ' Defaults come from the public fields. The opening balance is set to 0 so that
        ' INS_Daftar's decimal conversion succeeds unless the user clears it.
        txtID.Text = ID
        txtGID.Text = GID
        txtHID.Text = HID
        txtAwal.Text = 0
        txtNamaAkun.Select()
        With cboPosisi
            .Items.Clear()
            .Items.Add("Debet")
            .Items.Add("Kredit")
        End With
        If Status = "Add New" Then
            GET_ID()
            txtNamaAkun.Select()
            ' A proposed code longer than 10 characters ends the dialog immediately.
            If txtKodeAkun.TextLength > 10 Then
                MsgBox("Tidak Bisa Dilanjutkan. Maximum Lenght Reached.", MsgBoxStyle.Information)
                Me.Close()
            End If
            ' Save stays off until a name is typed, which the TextChanged handler watches for.
            ' Delete is off because no row exists yet.
            btnSave.Enabled = False
            btnDelete.Enabled = False
        End If
        If Status = "Edit" Then
            CLEAR_Binding()
            ' This order clears any bindings first and then loads the row. The caption change
            ' below switches INS_Daftar to UPDATE.
            Bind_Text()
            btnSave.Text = "Update"
            btnSave.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' On success, refreshes the selection on the Account form, clears the inputs and closes. On
    ''' failure, the form stays open with the entered values.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        INS_Daftar()
        If Not Berhasil Then Exit Sub
        Account.EXPAND_Selection()
        CLEAR_TEXT()
        Me.Close()
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The account is deleted only after the user answers Yes.
        Msg = MsgBox("Yakin Akan Menghapus Daftar " & txtHID.Text & "  " & txtNamaAkun.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Msg = MsgBoxResult.Yes Then
            DELETE_Daftar()
            If Not Berhasil Then Exit Sub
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
    Private Sub txtDaftarName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNamaAkun.KeyDown
        ' Enter moves focus to Save only when a name has been typed, which matches when Save is
        ' enabled.
        If e.KeyCode = Keys.Enter And txtNamaAkun.Text <> "" Then
            btnSave.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Keeps Save disabled whenever the account name is empty. This applies in both Add and Edit
    ''' mode, after Load's initial settings.
    ''' </summary>
    Private Sub txtDaftarName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNamaAkun.TextChanged
        If txtNamaAkun.Text = "" Then
            btnSave.Enabled = False
        Else
            btnSave.Enabled = True
        End If
    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
End Class

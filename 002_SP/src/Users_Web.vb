Imports System.Data.SqlClient

''' <summary>
''' Web (Android/Telegram) users, table Users_Web: the user's cash account (Kas_ID) and the flags
''' for what the user may do online. Find_User_Web ("Input User") and Find_Account ("Users_Web")
''' fill txtUserID and txtKas_ID.
''' </summary>
Public Class Users_Web
    ''' <summary>
    ''' Set to "Kas" by btnKas_Click just before the account picker opens.
    ''' </summary>
    Public Account_ID As String

    ''' <summary>
    ''' The eight permission boxes. CEK_User, btnSave_Click and btnBatal_Click all walk this array,
    ''' so adding a permission needs a box here, named chk plus a Users_Web column.
    ''' </summary>
    Function Flags() As CheckBox()
        Return New CheckBox() {chkTBS_Register, chkTBS_Transaksi, chkPB_Register, chkPB_Transaksi, chkCALDATRO_Register, chkCALDATRO_Transaksi, chkKRK_Transaksi, chkJurnal_Trx}
    End Function

    Public Sub CEK_User()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM Users_Web WHERE User_ID=@User_ID"
            .Parameters.AddWithValue("@User_ID", txtUserID.Text)
        End With
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtUsername.Text = Reader.Item("UserName").ToString
                txtPassword.Text = Reader.Item("Password").ToString
                txtKas_ID.Text = Reader.Item("Kas_ID").ToString
                ' Each check box is named chk + its column.
                For Each chk As CheckBox In Flags()
                    ' Substring(3) drops "chk", so chkKRK_Transaksi reads column KRK_Transaksi.
                    ' The column value is assigned straight to Checked.
                    chk.Checked = Reader.Item(chk.Name.Substring(3))
                Next
                btnSave.Text = "Update"
            Else
                btnSave.Text = "Simpan"
            End If
            ' The ID is locked after lookup, so an update keeps the same key.
            txtUserID.Enabled = False
            btnSave.Enabled = True
            txtUsername.Select()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        CONN.Close()
    End Sub

    Private Sub Users_Web_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        btnBatal.PerformClick()
    End Sub

    Private Sub txtUserID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserID.KeyDown
        ' Enter with an ID looks it up. F5 opens the user search, even when the box is empty.
        If e.KeyCode = Keys.Enter And txtUserID.Text <> "" Then
            CEK_User()
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With Find_User_Web
            ' The "Input User" status is how Find_User_Web knows to fill this form's txtUserID.
            .Status = "Input User"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnKas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKas.Click
        Account_ID = "Kas"
        ' StatusAkun "Users_Web" tells Find_Account to return its choice to txtKas_ID.
        StatusAkun = "Users_Web"
        With Find_Account
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Only name and password are required. Kas_ID and every flag may be empty or unchecked.
        If txtUsername.Text = "" Or txtPassword.Text = "" Then
            MsgBox("User Name dan Password Harus Diisi", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim cmd As New SqlCommand
        Dim Cols As String = ""
        Dim Vals As String = ""
        Dim Sets As String = ""
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@User_ID", txtUserID.Text)
            .Parameters.AddWithValue("@UserName", txtUsername.Text)
            .Parameters.AddWithValue("@Password", txtPassword.Text)
            .Parameters.AddWithValue("@Kas_ID", txtKas_ID.Text)
            For Each chk As CheckBox In Flags()
                ' Column names come from the control names and the values stay parameters. With
                ' the first two flags, Cols is ",TBS_Register,TBS_Transaksi" and Sets is
                ' ",TBS_Register=@TBS_Register,TBS_Transaksi=@TBS_Transaksi".
                Dim Col As String = chk.Name.Substring(3)
                .Parameters.AddWithValue("@" & Col, chk.Checked)
                Cols &= "," & Col
                Vals &= ",@" & Col
                Sets &= "," & Col & "=@" & Col
            Next
            ' "Simpan" appears only when CEK_User found no row, so this inserts. "Update" updates
            ' the existing row.
            If btnSave.Text = "Simpan" Then
                .CommandText = "INSERT INTO Users_Web (User_ID,UserName,Password,Kas_ID" & Cols & ") VALUES (@User_ID,@UserName,@Password,@Kas_ID" & Vals & ")"
                Tindakan = "Insert"
            Else
                .CommandText = "UPDATE Users_Web SET UserName=@UserName,Password=@Password,Kas_ID=@Kas_ID" & Sets & " WHERE User_ID=@User_ID"
                Tindakan = "Edit"
            End If
        End With
        Try
            cmd.ExecuteNonQuery()
            CONN.Close()
            LOG(Tindakan, "Web Users", txtUserID.Text, 0, "")
            ' Resets the form so the next user starts from an empty ID.
            btnBatal.PerformClick()
        Catch ex As Exception
            CONN.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        txtUserID.Enabled = True
        txtUserID.Text = ""
        txtUsername.Text = ""
        txtPassword.Text = ""
        txtKas_ID.Text = ""
        ' Every flag is unchecked, so a new user starts with no online rights.
        For Each chk As CheckBox In Flags()
            chk.Checked = False
        Next
        btnSave.Text = "Simpan"
        btnSave.Enabled = False
        txtUserID.Select()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

' Adds one row of a code and a name to Sandi_Dalsatro, then refreshes SandiDalsatro and closes.
' Save calls UPDATE_Akun, which sets akunSaved only if the insert succeeds; btnSave_Click reads
' that flag to decide whether to go on. Loading applies the saved theme, and Enter in the code box
' moves focus to the name box.
Imports System.Data.SqlClient
Public Class SandiDalsatroAdd
    ''' <summary>
    ''' True only when the latest UPDATE_Akun call finished its insert without an exception.
    ''' </summary>
    Private akunSaved As Boolean
    Public Sub UPDATE_Akun()
        cmdAkun = New SqlCommand
        ' Reset before the Try so that any failure leaves it False, whatever an earlier call set.
        akunSaved = False
        Try
            With cmdAkun
                .Connection = CONN.Open
                .Parameters.Clear()
                .Parameters.AddWithValue("@KodeAkun", txtKodeAkun.Text)
                .Parameters.AddWithValue("@Nama", txtNamaAkun.Text)
                ' With no column list, the values go in by position: Sandi_Dalsatro must have exactly
                ' two columns, code first, then name.
                .CommandText = "INSERT INTO Sandi_Dalsatro VALUES (@KodeAkun,@Nama)"
                .ExecuteNonQuery()
                ' Reached only if ExecuteNonQuery did not throw.
                akunSaved = True
            End With
        Catch ex As Exception
            ' The message shows the method name, then the exception text. Nothing is rethrown, so
            ' the caller learns of the failure only through akunSaved.
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' UPDATE_Akun reports its own errors and returns nothing; the refresh and close below
        ' run only when the row was inserted.
        UPDATE_Akun()
        If Not akunSaved Then Exit Sub
        ' Get_Akun runs before Get_Dalsatro, and both finish before this form closes.
        With SandiDalsatro
            .Get_Akun()
            .Get_Dalsatro()
        End With

        Me.Close()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub Saldo_Update_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' Themes match as exact strings. An unlisted value leaves the background image unchanged.
        ' "Green Doted" tiles its image, and the others stretch theirs.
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
        txtKodeAkun.Select()
    End Sub


    Private Sub txtKodeAkun_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeAkun.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty code ignores Enter, so focus stays put until something is typed.
            If txtKodeAkun.Text = "" Then : Exit Sub : End If
            txtNamaAkun.Select()
        End If
    End Sub
End Class

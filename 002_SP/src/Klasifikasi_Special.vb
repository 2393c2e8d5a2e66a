''' <summary>
''' Lets the user assign a special classification to the account number in txtNo_Rek, or remove it.
''' On load the form applies the saved colour and theme background, then binds cboKlasifikasi to all
''' rows of the Klasifikasi table. CEK_Klasifikasi, which the form's own Load does not call, then
''' selects the classification stored for that account. Save replaces the account's row with a
''' delete followed by an insert, and Delete removes it. Both log the action, but only Delete closes
''' the form.
''' </summary>
Public Class Klasifikasi_Special

    Public strSQLKlas As String

    Public cmdKlas As SqlClient.SqlCommand
    Public daKlas As SqlClient.SqlDataAdapter
    Public drKlas As SqlClient.SqlDataReader
    Public dsKlas As New DataSet
    Public dtKlas As New DataTable
    Public dvKlas As DataView

    Private Sub Update_Klasifikasi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' Any other theme name leaves the designer background as it is.
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            ' Only this theme tiles its image, so the pattern repeats instead of being stretched
            ' across the form.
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
            ' Unlike an unrecognised theme name, "None" removes any background image already set.
            Me.BackgroundImage = Nothing
        End If
        ' The list is bound after the theme is applied, each time the form loads.
        Call Fill_cboKlasifikasi()

    End Sub

    Sub Fill_cboKlasifikasi()
        Try
            cmdKlas = New SqlClient.SqlCommand
            ' The open connection is used both to build the adapter and to fill the data set, and
            ' is closed straight after the fill.
            cmdKlas.Connection = CONN.Open()
            cmdKlas.CommandType = CommandType.Text
            cmdKlas.CommandText = "Select * From Klasifikasi"
            daKlas = New SqlClient.SqlDataAdapter(cmdKlas)

            ' Clearing first stops a reload from adding duplicate rows.
            dsKlas.Clear()
            ' The table name "MDT_Klas" must match the name used to set DataSource below.
            daKlas.Fill(dsKlas, "MDT_Klas")
            CONN.Close()

            With cboKlasifikasi
                .DataSource = dsKlas.Tables("MDT_Klas")
                ' Klasifikasi_ID is the value that gets saved and matched. The name is only shown.
                .ValueMember = "Klasifikasi_ID"
                .DisplayMember = "Klasifikasi"
            End With
        Catch ex As Exception
            MsgBox("ERROR Fill Klasifikasi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the stored classification only when a row exists. Otherwise the combo keeps its
    ''' current item. The list must already be bound, or SelectedValue has nothing to match.
    ''' </summary>
    Sub CEK_Klasifikasi()
        Try
            Dim C As New SqlClient.SqlCommand
            With C
                .Connection = CONN.Open()
                .CommandText = "SELECT * FROM Klasifikasi_Special WHERE No_Rek=@No_Rek"
                ' The account number is passed as a text parameter rather than joined into the
                ' SQL.
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            End With
            Reader = C.ExecuteReader
            ' Only the first matching row is read, so if an account has several rows, the first
            ' one returned wins.
            If Reader.Read Then
                ' The stored value is matched against the Klasifikasi_ID values bound as
                ' ValueMember, not against the displayed names.
                cboKlasifikasi.SelectedValue = Reader("Klasifikasi")
            End If
            Reader.Close()
            CONN.Close()
        Catch ex As Exception
            MsgBox("ERROR Ceking Klasifikasi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            Dim C As New SqlClient.SqlCommand
            With C
                .Connection = CONN.Open()
                ' This removes every row for the account, not just one.
                .CommandText = "DELETE FROM Klasifikasi_Special WHERE No_Rek=@No_Rek"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .ExecuteNonQuery()
            End With
            ' Logging happens only after the delete succeeds. It passes the combo's display text,
            ' not its ID.
            LOG("Delete", "Klasifikasi Spesial", txtNo_Rek.Text, 0, cboKlasifikasi.Text)
            MsgBox("Berhasil.", MsgBoxStyle.Information)
            ' The Finally block below still closes the connection after the form is closed.
            Me.Close()
        Catch ex As Exception
            MsgBox("ERROR Deleting Klasifikasi " & ex.Message, MsgBoxStyle.Critical)
        Finally
            CONN.Close()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Dim C As New SqlClient.SqlCommand
            With C
                .Connection = CONN.Open()
                ' Deleting first means saving twice for the same account still leaves one row.
                ' This makes the save act as insert-or-replace.
                .CommandText = "DELETE FROM Klasifikasi_Special WHERE No_Rek=@No_Rek"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .ExecuteNonQuery()
                ' VALUES has no column list, so the table's columns must be account number first,
                ' then classification.
                .CommandText = "INSERT INTO Klasifikasi_Special VALUES (@No_Rek, @Klasifikasi)"
                ' With no selection, an empty string is stored instead of a null value.
                .Parameters.AddWithValue("@Klasifikasi", If(cboKlasifikasi.SelectedValue, ""))
                .ExecuteNonQuery()
            End With
            ' The action is logged as "Edit/Insert" whether or not the account already had a row.
            LOG("Edit/Insert", "Klasifikasi Spesial", txtNo_Rek.Text, 0, cboKlasifikasi.Text)
            ' Unlike Delete, a successful save leaves the form open.
            MsgBox("Berhasil.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("ERROR Saving Klasifikasi " & ex.Message, MsgBoxStyle.Critical)
        Finally
            CONN.Close()
        End Try
    End Sub
End Class

' A form for viewing, editing and resetting the SMS text templates held in the SMS_Format table,
' where each row pairs a Transaksi key with its Format text. On load every row is read into a
' DataSet and bound to cboTransaksi; picking an entry runs a second query that puts that row's
' Format into txtFormat. Saving updates the selected row, and the default button replaces the
' whole table with six templates read from text files. Both writes then call
' MDI_Parent.Read_F_SMS. The handlers share _Module.CONN and _Module.Reader.
Imports System.Data
Imports System.Data.SqlClient
Imports SP._Module
Imports System.Reflection
Imports System.IO

Public Class F_SMS

    Public Source As String
    Public KodeWil As String

    Dim cmdF_SMS As SqlCommand
    Dim daF_SMS As SqlDataAdapter
    Dim dsF_SMS As DataSet = New DataSet
    Dim dtF_SMS As DataTable = New DataTable
    ''' <summary>
    ''' The folder ends in a backslash, so a file name can be appended directly, as in Def_Format
    ''' &amp; "TBS_Trx.txt".
    ''' </summary>
    Dim Def_Format As String = Application.StartupPath & "\Default SMS Format\"

    ''' <summary>
    ''' Fills the local table MDT_F_SMS with every template row and binds it to the combo box, which
    ''' shows and returns the Transaksi value.
    ''' </summary>
    Sub SELECT_F_SMS()
        Try
            cmdF_SMS = New SqlCommand
            cmdF_SMS.Connection = _Module.CONN.Open
            cmdF_SMS.CommandType = CommandType.Text
            cmdF_SMS.CommandText = "SELECT * FROM SMS_Format"

            daF_SMS = New SqlDataAdapter(cmdF_SMS)
            ' Clearing before the fill stops a repeated call from appending a second copy of every
            ' row to MDT_F_SMS.
            dsF_SMS.Clear()
            daF_SMS.Fill(dsF_SMS, "MDT_F_SMS")
            _Module.CONN.Close()

            dtF_SMS = dsF_SMS.Tables("MDT_F_SMS")

            ' Setting DataSource can select the first item and raise SelectedIndexChanged, which
            ' loads that row's format straight away.
            With cboTransaksi
                .DataSource = dsF_SMS.Tables("MDT_F_SMS")
                .DisplayMember = "Transaksi"
                .ValueMember = "Transaksi"
            End With
        Catch ex As Exception
            MsgBox(MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub F_SMS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SELECT_F_SMS()
    End Sub

    ''' <summary>
    ''' Looks up the row whose Transaksi equals the combo text. If no row matches, the format box is
    ''' emptied rather than keeping the previous text.
    ''' </summary>
    Private Sub cboTransaksi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTransaksi.SelectedIndexChanged
        Dim CMD As New SqlCommand
        Try
            With CMD
                .Connection = _Module.CONN.Open                 'Menginisialisasikan Koneksi 
                .CommandText = "SELECT * FROM SMS_Format WHERE Transaksi=@Transaksi"  'Script SQL Mencari Data Dengan Syarat
                .Parameters.AddWithValue("@Transaksi", cboTransaksi.Text)
            End With

            _Module.Reader = CMD.ExecuteReader                  'Menjalankan Perintah SQL 
            If _Module.Reader.Read Then                         'Jika Data Ditemukan 
                txtFormat.Text = _Module.Reader("Format")       'Mengambil Data Dari Database
            Else
                txtFormat.Text = ""
            End If

            _Module.Reader.Close()                                'Menutup Pembaca Data 

        Catch ex As Exception
            MsgBox(MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            _Module.Reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the edited text to the row whose key equals the combo text. If no key matches, zero
    ''' rows change and the success message still appears.
    ''' </summary>
    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        Dim CMD As New SqlCommand
        Try
            With CMD
                .Connection = _Module.CONN.Open                 'Menginisialisasikan Koneksi 
                .CommandText = "UPDATE SMS_Format SET Format=@Format WHERE Transaksi=@Transaksi"
                .Parameters.AddWithValue("@Format", txtFormat.Text)
                .Parameters.AddWithValue("@Transaksi", cboTransaksi.Text)
                .ExecuteNonQuery()
            End With
            ' Runs only after ExecuteNonQuery succeeds, so the parent reads the table once the new
            ' format is stored.
            MDI_Parent.Read_F_SMS()
            MsgBox("Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' All six files are read before any database call. A missing file therefore throws before the
    ''' DELETE, and the table stays as it was.
    ''' </summary>
    Private Sub btnDefault_Click(sender As Object, e As EventArgs) Handles btnDefault.Click
        Dim CMD As New SqlCommand
        Try
            _Module.F_TBS_Trx = File.ReadAllText(Def_Format & "TBS_Trx.txt")
            _Module.F_CALDATRO_Trx = File.ReadAllText(Def_Format & "CALDATRO_Trx.txt")
            _Module.F_KRK_Trx = File.ReadAllText(Def_Format & "KRK_Trx.txt")
            _Module.F_PB_Trx = File.ReadAllText(Def_Format & "PB_Trx.txt")
            _Module.F_TBS_Blast = File.ReadAllText(Def_Format & "TBS_Blast.txt")
            _Module.F_PB_Blast = File.ReadAllText(Def_Format & "PB_Blast.txt")

            With CMD
                .Connection = _Module.CONN.Open                 'Menginisialisasikan Koneksi 
                ' Every existing row is removed, so after the six inserts the table holds exactly
                ' these six keys.
                .CommandText = "DELETE FROM SMS_Format"
                .ExecuteNonQuery()

                ' The VALUES list puts the key first and the format second, so it depends on the
                ' table's column order.
                .CommandText = "INSERT INTO SMS_Format VALUES('TBS_Trx',@Format)"
                ' The same command is reused for each insert. Clearing the parameters stops a
                ' second @Format from being added alongside the first.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Format", F_TBS_Trx)
                .ExecuteNonQuery()

                .CommandText = "INSERT INTO SMS_Format VALUES('CALDATRO_Trx',@Format)"
                .Parameters.Clear()
                .Parameters.AddWithValue("@Format", F_CALDATRO_Trx)
                .ExecuteNonQuery()

                .CommandText = "INSERT INTO SMS_Format VALUES('KRK_Trx',@Format)"
                .Parameters.Clear()
                .Parameters.AddWithValue("@Format", F_KRK_Trx)
                .ExecuteNonQuery()

                .CommandText = "INSERT INTO SMS_Format VALUES('PB_Trx',@Format)"
                .Parameters.Clear()
                .Parameters.AddWithValue("@Format", F_PB_Trx)
                .ExecuteNonQuery()

                .CommandText = "INSERT INTO SMS_Format VALUES('TBS_Blast',@Format)"
                .Parameters.Clear()
                .Parameters.AddWithValue("@Format", F_TBS_Blast)
                .ExecuteNonQuery()

                .CommandText = "INSERT INTO SMS_Format VALUES('PB_Blast',@Format)"
                .Parameters.Clear()
                .Parameters.AddWithValue("@Format", F_PB_Blast)
                .ExecuteNonQuery()
            End With
            MDI_Parent.Read_F_SMS()
            MsgBox("Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class

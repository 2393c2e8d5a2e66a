Imports System.Data.SqlClient

''' <summary>
''' The board and officers (one row of TBL_Pengurus), read into the report globals by
''' MDI_Parent.GET_Pengurus.
''' </summary>
Public Class Pengurus
    ''' <summary>
    ''' Ada is set on load from whether TBL_Pengurus has any row. It is set True after a successful
    ''' save, so later saves in the same session update the row rather than insert another.
    ''' </summary>
    Dim Ada As Boolean

    Private Sub Pengurus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        Dim dt As New DataTable
        DTCreate("SELECT * FROM TBL_Pengurus", dt)
        ' With no row, the boxes stay empty and the first save takes the INSERT branch.
        Ada = dt.Rows.Count > 0
        If Ada Then
            ' Only the first row read is shown. ToString turns a DBNull field into empty text.
            With dt.Rows(0)
                txtLokasi.Text = .Item("Lokasi").ToString
                txtKetua.Text = .Item("Ketua").ToString
                txtSekretaris.Text = .Item("Sekretaris").ToString
                txtBendahara.Text = .Item("Bendahara").ToString
                txtKredit.Text = .Item("Kredit").ToString
                txtSimpanan.Text = .Item("Simpanan").ToString
            End With
        End If
        txtLokasi.Select()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            ' The six parameters are the same for both statements, so they are added before the
            ' branch.
            .Parameters.AddWithValue("@Lokasi", txtLokasi.Text)
            .Parameters.AddWithValue("@Ketua", txtKetua.Text)
            .Parameters.AddWithValue("@Sekretaris", txtSekretaris.Text)
            .Parameters.AddWithValue("@Bendahara", txtBendahara.Text)
            .Parameters.AddWithValue("@Kredit", txtKredit.Text)
            .Parameters.AddWithValue("@Simpanan", txtSimpanan.Text)
            ' The table holds a single row, so the update has no WHERE.
            If Ada Then
                .CommandText = "UPDATE TBL_Pengurus SET Lokasi=@Lokasi,Ketua=@Ketua,Sekretaris=@Sekretaris,Bendahara=@Bendahara,Kredit=@Kredit,Simpanan=@Simpanan"
            Else
                .CommandText = "INSERT INTO TBL_Pengurus (Lokasi,Ketua,Sekretaris,Bendahara,Kredit,Simpanan) VALUES (@Lokasi,@Ketua,@Sekretaris,@Bendahara,@Kredit,@Simpanan)"
            End If
        End With
        Try
            cmd.ExecuteNonQuery()
            CONN.Close()
            ' The flag changes only after ExecuteNonQuery succeeds. A failed insert leaves it
            ' False, so a second try inserts again.
            Ada = True
            LOG("Edit", "Pengurus", "", 0, "")
            ' GET_Pengurus runs right after the save, so the report globals carry the new names
            ' without reopening the program.
            MDI_Parent.GET_Pengurus()
            MsgBox("Data Tersimpan", MsgBoxStyle.Information)
        Catch ex As Exception
            ' The connection is closed on failure as well, and the message shows the database
            ' error text.
            CONN.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

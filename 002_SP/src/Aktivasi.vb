''' <summary>
''' Opened only while Status_Aktivasi is "Uji Coba". No activation key is made in this program,
''' so the form can only show the trial state; Status_Aktivasi is left as it is.
''' </summary>
Public Class Aktivasi

    Private Sub Aktivasi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        lblStatus.Text = "Status : " & Status_Aktivasi & vbCrLf & _
                         "Program Ini Masih Dalam Masa Uji Coba. Aktivasi Tidak Tersedia."
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

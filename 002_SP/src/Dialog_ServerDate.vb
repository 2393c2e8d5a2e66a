''' <summary>
''' Shown modally by MDI_Parent on load when the PC date differs from the server date (SDate).
''' OK goes on with the server date kept in SDate; Keluar ends the program.
''' </summary>
Public Class Dialog_ServerDate

    Private Sub Dialog_ServerDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblPesan.Text = "Tanggal Komputer Tidak Sesuai Dengan Tanggal Server." & vbCrLf & _
                        "Tanggal Komputer : " & Format(Today, "dd-MM-yyyy") & vbCrLf & _
                        "Tanggal Server     : " & Format(SDate, "dd-MM-yyyy")
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        End
    End Sub
End Class

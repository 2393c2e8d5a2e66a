''' <summary>
''' Downloads the update at FileURL (set by MDI_Parent) next to the program. When it is done,
''' MDI_Parent.ClosetoUpdate makes closing the program start "SP-LPD Update.exe".
''' </summary>
Public Class Update_Downloader
    ''' <summary>
    ''' Must hold an absolute address. Otherwise New Uri throws and the Catch reports the failure.
    ''' </summary>
    Public FileURL As String
    ''' <summary>
    ''' WithEvents connects this client's progress and completion events to the handlers below. A
    ''' WebClient runs one operation at a time.
    ''' </summary>
    Dim WithEvents Client As New System.Net.WebClient

    Private Sub Update_Downloader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
    End Sub

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        ' The button stays disabled while the download runs. It is re-enabled by the completion
        ' handler or by the Catch.
        btnDownload.Enabled = False
        PB.Value = 0
        lblStatus.Text = "Downloading....."
        Try
            Client.Headers(Net.HttpRequestHeader.UserAgent) = "SP-LPD"
            ' DownloadFileAsync returns at once and writes Update.zip in the program folder. The
            ' outcome arrives in Client_DownloadFileCompleted.
            Client.DownloadFileAsync(New Uri(FileURL), Application.StartupPath & "\Update.zip")
        Catch ex As Exception
            lblStatus.Text = "Download Gagal"
            btnDownload.Enabled = True
            MsgBox("Download Gagal. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Client_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles Client.DownloadProgressChanged
        ' ProgressPercentage runs from 0 to 100.
        PB.Value = e.ProgressPercentage
        lblStatus.Text = "Downloading..... " & e.ProgressPercentage & " %"
    End Sub

    Private Sub Client_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles Client.DownloadFileCompleted
        btnDownload.Enabled = True
        If e.Error IsNot Nothing Then
            lblStatus.Text = "Download Gagal"
            MsgBox("Download Gagal. Please Check Your Internet Connection" & vbCrLf & e.Error.Message, MsgBoxStyle.Critical)
        Else
            ' The last progress event may stop short of full, so the bar is set to its maximum
            ' here.
            PB.Value = PB.Maximum
            lblStatus.Text = "Download Selesai"
            ' Set only after a download without error, so a failed download never triggers the
            ' install on close.
            MDI_Parent.ClosetoUpdate = True
            MsgBox("Download Selesai. Update Akan Dipasang Saat Program Ditutup.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

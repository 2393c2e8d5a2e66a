Imports System.Data.SqlClient

''' <summary>
''' Modal dialog that lets a user whose access level has Editing = 1 authorize an action, either by
''' password or by a Y/N reply over XMPP chat. Source selects which calling screen is resumed after
''' success, while Transaksi, Nasabah and Nominal only feed the chat request text.
''' </summary>
Public Class Authorize
    ''' <summary>
    ''' Source must equal one of the strings tested in btnOK_Click, or a successful authorization
    ''' closes the dialog without resuming any screen.
    ''' </summary>
    Public Source, Transaksi, Nasabah As String
    Public Nominal As Double

    Sub Populate_Users()
        Dim cmd As SqlCommand = New SqlCommand
        With cmd
            .Connection = CONN.Open
            ' Only users whose level grants Editing are offered, sorted by name, so the combo
            ' lists just those allowed to authorize.
            .CommandText = "SELECT Users.User_ID, Users.UserName, Users.Password, Hak_Akses.Editing " & _
            "FROM Users INNER JOIN Hak_Akses ON Users.[Level] = Hak_Akses.[Level] " & _
            "WHERE (Hak_Akses.Editing = 1) " & _
            "ORDER BY Users.Username ASC"
        End With

        Try
            Reader = cmd.ExecuteReader
            cboUsername.Items.Clear()
            cboUsername.Text = ""
            Do While Reader.Read
                cboUsername.Items.Add(Reader.Item("UserName"))
            Loop
            ' With no matching users there is no item 0, so this raises an exception that the
            ' Catch below reports in a message box.
            cboUsername.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        
    End Sub

    Private Sub Authorize_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Populate_Users()

        txtPassword.Text = ""
        txtPassword.Select()

        lblStatus.Text = ""
        ' Clearing Incoming stops a reply left from an earlier request from being read as approval
        ' by the timer.
        Incoming = ""
    End Sub

    Private Sub cboUsername_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUsername.SelectionChangeCommitted
        txtPassword.Select()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim cmd As SqlCommand = New SqlCommand
        With cmd
            .Connection = CONN.Open
            ' Any returned row counts as a match; the combo text is used, so a typed name works as
            ' well as a selected one.
            .CommandText = "SELECT * FROM Users " & _
                            "WHERE UserName=@UserName And Password=@Password"
            .Parameters.AddWithValue("@UserName", Me.cboUsername.Text)
            .Parameters.AddWithValue("@Password", Me.txtPassword.Text)
        End With

        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                Autorizhed = True
                ' The dialog closes before dispatch, then the chosen screen gets its Autorizhed
                ' flag set and its save button clicked, so its save path runs again with
                ' authorization.
                Me.Close()

                If Me.Source = "Reset Password" Then
                    Internet_Banking.Reset_Pass()
                ElseIf Me.Source = "Buka Blokir" Then
                    Internet_Banking.Buka_Blokir()
                ElseIf Me.Source = "KRK" Then
                    KRK_Transaksi.Autorizhed = True
                    KRK_Transaksi.btnSimpan.PerformClick()
                ElseIf Me.Source = "TBS" Then
                    TBS_Transaksi.Autorizhed = True
                    TBS_Transaksi.btnSimpan.PerformClick()
                ElseIf Me.Source = "TBS_Kolektif" Then
                    TBS_Transaksi_Kolektif.Autorizhed = True
                    TBS_Transaksi_Kolektif.btnSimpan.PerformClick()
                ElseIf Me.Source = "CALDATRO" Then
                    CALDATRO_Transaksi.Autorizhed = True
                    CALDATRO_Transaksi.btnSimpan.PerformClick()
                ElseIf Me.Source = "TBJ" Then
                    TBJ_Transaksi.Autorizhed = True
                    TBJ_Transaksi.btnSimpan.PerformClick()
                ElseIf Me.Source = "PB" Then
                    PB_Nasabah.Autorizhed = True
                    PB_Nasabah.btnSimpan.PerformClick()
                End If
            Else
                ' On failure the password is cleared and refocused so the user can retry at once.
                Autorizhed = False
                Me.txtPassword.Text = ""
                Me.txtPassword.Select()
                MsgBox("Otorisasi Gagal", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        ' Enter in the password box submits through the same handler as the OK button.
        If e.KeyCode = Keys.Enter Then
            btnOK.PerformClick()
        End If
    End Sub

    Private Sub btnXMPPReq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXMPPReq.Click
        If MDI_Parent.XMPP_Status Then
            ' Nominal is formatted with thousands grouping, e.g. 1234567 shows as 1,234,567 when
            ' the culture groups with commas.
            outMessage = "Otorisasi Transaksi" & vbCrLf & vbCrLf & _
                        "Transaksi : " & Me.Transaksi & vbCrLf & _
                        "Teller    : " & Username & vbCrLf & _
                        "Nasabah   : " & Me.Nasabah & vbCrLf & _
                        "Nominal   : " & Format(Me.Nominal, "###,##0") & vbCrLf & vbCrLf & _
                        "Balas Y Untuk Otorisasi " & vbCrLf & _
                        "Balas N Untuk Membatalkan"

            SEND_Message()

            ' The timer polls Incoming, which MessageCallBack fills when the reply arrives.
            TimerIncoming.Start()
        Else
            MsgBox("Koneksi Terputus. Mohon Klik Connect Terlebih Dahulu.", MsgBoxStyle.Critical)
        End If
        
       
    End Sub

    Public Sub SEND_Message()
        lblStatus.Text = "Mengirim Pesan...."

        Dim thread As String = My.Settings.JID_Reciever
        Dim isCMD As Boolean = False
        ' The literal q! is not sent as chat, but the reply grabber below is still registered.
        If outMessage = "q!" Then
            isCMD = True
        Else
            xmpp.Send(New agsXMPP.protocol.client.Message(New agsXMPP.Jid(thread), agsXMPP.protocol.client.MessageType.chat, outMessage))
        End If

        ' Replies are matched by bare JID, so a reply from any resource of the receiver account
        ' reaches MessageCallBack.
        xmpp.MesagageGrabber.Add(New agsXMPP.Jid(thread), New agsXMPP.Collections.BareJidComparer, New agsXMPP.MessageCB(AddressOf MessageCallBack), Nothing)
    End Sub

    Private Sub MessageCallBack(ByVal sender As Object, ByVal msg As agsXMPP.protocol.client.Message, ByVal data As Object)
        If Not msg.Body Is Nothing Then
            ' Upper-casing lets a reply of y or n count the same as Y or N.
            Incoming = msg.Body.ToUpper
        End If
    End Sub

    Private Sub TimerIncoming_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerIncoming.Tick
        ' An empty Incoming means no reply yet, so the tick does nothing.
        If Incoming <> "" Then
            If Incoming = "Y" Then
                ' Stopping first keeps later ticks from repeating the approval while it runs.
                TimerIncoming.Stop()
                Dim cmd As SqlCommand = New SqlCommand
                With cmd
                    .Connection = CONN.Open
                    .CommandText = "SELECT * FROM Users " & _
                                    "WHERE UserName=@UserName"
                    .Parameters.AddWithValue("@UserName", Me.cboUsername.Text)
                End With

                ' The selected user's stored password is loaded into the box and OK is clicked, so
                ' approval follows the same check and dispatch as a manual login.
                Reader = cmd.ExecuteReader
                If Reader.Read Then
                    txtPassword.Text = Reader.Item("Password")
                    btnOK.PerformClick()
                End If

            ElseIf Incoming = "N" Then
                ' The timer keeps running, so a later reply that overwrites Incoming with Y still
                ' leads to approval.
                lblStatus.Text = "Otorisasi Gagal"
            Else
                lblStatus.Text = "Menunggu Otorisasi"
            End If
        End If
    End Sub

    Private Sub mnuRequest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRequest.Click
        ' The menu item reuses the request button's handler, including its connection check.
        btnXMPPReq.PerformClick()
    End Sub
End Class

''' <summary>
''' Sends one message to every active savings customer or every loan customer with a balance:
''' each is queued through Fungsi.SMS, as the transaction forms do. The text starts from the
''' F_TBS_Blast / F_PB_Blast template; "#" becomes a line break and (Now), (NoRek), (Nama),
''' (Saldo) and (Sisa) are filled per customer.
''' </summary>
Public Class SMS_Blast
    ''' <summary>
    ''' Holds the Telegram ID of the row currently being sent in btnKirim_Click.
    ''' </summary>
    Dim TelegramID As String

    Private Sub SMS_Blast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' Checking rdoTBS raises rdo_CheckedChanged when it changes state, which loads the savings
        ' template.
        rdoTBS.Checked = True
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, so switching type replaces any edited text with that
    ''' type's template.
    ''' </summary>
    Private Sub rdo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoTBS.CheckedChanged, rdoPB.CheckedChanged
        If rdoTBS.Checked Then
            txtPesan.Text = F_TBS_Blast
        Else
            txtPesan.Text = F_PB_Blast
        End If
    End Sub

    Private Sub btnKirim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKirim.Click
        If txtPesan.Text = "" Then Exit Sub
        Dim dt As New DataTable
        If rdoTBS.Checked Then
            ' Both queries return the same column order: account, name, phone, Telegram ID and
            ' balance. The loop reads the columns by position, so this order must stay the same.
            DTCreate("SELECT TBS_Nasabah_Q.No_Rek, TBS_Nasabah_Q.Nama_Nasabah, TBLNasabah.Telephone, TBLNasabah.TelegramID, TBS_Nasabah_Q.Saldo " & _
                     "FROM TBS_Nasabah_Q INNER JOIN TBLNasabah ON TBS_Nasabah_Q.No_ID = TBLNasabah.No_ID WHERE TBS_Nasabah_Q.Aktif=1", dt)
        Else
            DTCreate("SELECT No_Rek, Nama_Nasabah, Telephone, TelegramID, Sisa FROM PIUTANG_B_Nasabah_Q WHERE Sisa>0", dt)
        End If
        ' The count includes customers with neither a phone nor a Telegram ID, so fewer messages
        ' may actually be queued.
        Msg = MsgBox("Kirim Pesan Ke " & dt.Rows.Count & " Nasabah?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg <> vbYes Then Exit Sub
        Dim Jumlah As Integer = 0
        For Each dr As DataRow In dt.Rows
            cmdNUM = dr(2).ToString
            TelegramID = dr(3).ToString
            If cmdNUM <> "" Or TelegramID <> "" Then
                ' A null balance is shown as 0. The culture's group separator is used, so 1234567
                ' gives 1,234,567 under en-US.
                Dim Nominal As String = Format(CDec(If(IsDBNull(dr(4)), 0, dr(4))), "###,##0")
                ' (Saldo) and (Sisa) both receive the same Nominal, so either placeholder works in
                ' either template.
                cmdSMS = txtPesan.Text.Replace("#", vbCr).Replace("(Now)", Now).Replace("(NoRek)", dr(0).ToString).Replace("(Nama)", dr(1).ToString).Replace("(Saldo)", Nominal).Replace("(Sisa)", Nominal)
                Fungsi.SMS(cmdNUM, cmdSMS, TelegramID)
                Jumlah += 1
                lblStatus.Text = Jumlah & " Pesan Diantrikan"
                ' Lets the status label repaint while the loop is running.
                Application.DoEvents()
            End If
        Next
        LOG("Insert", "SMS Blast", "Multi", Jumlah, "")
        MsgBox(Jumlah & " Pesan Diantrikan", MsgBoxStyle.Information)
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class

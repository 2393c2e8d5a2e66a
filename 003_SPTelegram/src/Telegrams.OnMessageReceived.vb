Imports Telegram.Bot
Imports Telegram.Bot.Args
Imports Telegram.Bot.Types
Imports Telegram.Bot.Types.ReplyMarkups

Partial Module Telegrams

    ''' <summary>
    ''' Takes each incoming bot message. It routes a known menu word to its handler, and routes any
    ''' other text into the step-based purchase flow kept for that user.
    ''' </summary>
    Private Async Sub OnMessageReceived(ByVal sender As Object, ByVal e As Telegram.Bot.Args.MessageEventArgs)
        Dim txt As String = ""

        Dim str As String = e.Message.From.Id.ToString & " " & e.Message.From.FirstName & " " & e.Message.From.Id & " " & e.Message.From.IsBot & " " & e.Message.From.LastName & " " & e.Message.From.Username

        ' Lets one message through at a time. The uid and msg fields live in the module and are
        ' read by the handlers called below, for example CEK_Mutasi_Tabungan uses uid. Two
        ' messages handled together would answer the wrong user.
        Await UpdateGate.WaitAsync()
        Try
            uid = e.Message.From.Id.ToString
            msg = e.Message.Text
            ' Members, savings and loans are read again for each message, so that the answers show the
            ' database as it stands.
            Load_TBLNasabah()
            Load_TBS_Nasabah()
            Load_PB_Nasabah()

            ' VB compares a String to Nothing as if it were "". Empty text, and messages whose
            ' Text is Nothing, get no reply.
            If uid <> Nothing And msg <> Nothing Then
                If e.Message.Type.Equals(Types.Enums.MessageType.Text) Then
                    ' While RegisteringID holds this user, every message goes to REGISTER, menu
                    ' words included. It holds a single id, so a DAFTAR from another user replaces
                    ' it.
                    If uid = RegisteringID Then
                        Await REGISTER()
                    Else
                        If msg = "/start" Or msg = "/restart" Or msg = "RESTART" Then
                            Await LOGIN()
                        ElseIf msg = "KEMBALI" Then
                            Await sendMessage(uid, "Silahkan pilih menu", RKM_Default)
                        ElseIf msg = "INFO SAYA" Then
                            ' Expired is the licence flag that the main window sets. While it is
                            ' True the member menus answer with Expired_Message. The start
                            ' commands, KEMBALI, DAFTAR, LOGIN and E-COMMERCE are not gated.
                            If Expired = True Then
                                Await sendMessage(uid, Expired_Message, RKM_Default)
                            Else
                                Await My_Info()
                            End If
                        ElseIf msg = "SIMPANAN" Then
                            If Expired = True Then
                                Await sendMessage(uid, Expired_Message, RKM_Default)
                            Else
                                Await sendMessage(uid, "Silahkan pilih menu", RKM_Simpanan)
                            End If
                        ElseIf msg = "SALDO TABUNGAN" Then
                            If Expired = True Then
                                Await sendMessage(uid, Expired_Message, RKM_Default)
                            Else
                                Await CEK_Saldo_Tabungan()
                            End If
                        ElseIf msg = "MUTASI TABUNGAN" Then
                            If Expired = True Then
                                Await sendMessage(uid, Expired_Message, RKM_Default)
                            Else
                                Await CEK_Mutasi_Tabungan()
                            End If
                        ElseIf msg = "MUTASI BULAN LALU" Then
                            If Expired = True Then
                                Await sendMessage(uid, Expired_Message, RKM_Default)
                            Else
                                Await CEK_Mutasi_Tabungan_LastMonth()
                            End If
                        ElseIf msg = "PINJAMAN" Then
                            If Expired = True Then
                                Await sendMessage(uid, Expired_Message, RKM_Default)
                            Else
                                Await sendMessage(uid, "Silahkan pilih menu", RKM_Pinjaman)
                            End If
                        ElseIf msg = "SALDO PINJAMAN" Then
                            If Expired = True Then
                                Await sendMessage(uid, Expired_Message, RKM_Default)
                            Else
                                Await CEK_Saldo_Pinjaman()
                            End If
                        ElseIf msg = "MUTASI PINJAMAN" Then
                            If Expired = True Then
                                Await sendMessage(uid, Expired_Message, RKM_Default)
                            Else
                                Await CEK_Mutasi_Pinjaman()
                            End If
                        ElseIf msg = "TAGIHAN" Then
                            If Expired = True Then
                                Await sendMessage(uid, Expired_Message, RKM_Default)
                            Else
                                Await CEK_Tunggakan_Pinjaman()
                            End If
                        ElseIf msg = "LAIN LAIN" Then
                            If Expired = True Then
                                Await sendMessage(uid, Expired_Message, RKM_Default)
                            Else
                                Await sendMessage(uid, "Oops menu belum tersedia", RKM_Default)
                            End If
                        ElseIf msg = "DAFTAR" Then
                            ' Only records who is registering. The phone number comes in the next
                            ' message and reaches REGISTER through the check above.
                            RegisteringID = uid
                            Await sendMessage(uid, "Masukan Nomor HP yang terdaftar", RKM_Register)
                        ElseIf msg = "LOGIN" Then
                            Await LOGIN()
                        ElseIf msg = "E-COMMERCE" Then
                            Await sendInlineMessage(uid, "Silahkan pilih menu", IRKM_ECommerce)
                        Else
                            ' Any other text is taken as input to a pending purchase and driven by
                            ' this user's step record.
                            Dim failed As Boolean = False
                            Try
                                ' The step record is split on "#". Fields 0 to 7 must exist, and
                                ' fields 4, 6 and 7 are converted implicitly. A record with fewer
                                ' fields, or with text that doesn't convert, throws, and the Catch
                                ' sends the error reply instead of "not understood".
                                Dim key As String() = CEK_Steps(uid, "All").Split("#")

                                Dim state As String = key(0)
                                Dim pxOP As String = key(1)
                                Dim pxNominal As String = key(2)
                                Dim pxIDPEL As String = key(3)
                                Dim pxHarga As Double = key(4)
                                Dim pxRekening As String = key(5)
                                Dim pxTime As Date = key(6)
                                Dim pxHPP As Double = key(7)
                                Dim pxSaldo As Double
                                ' The ninth field is optional, and a missing one gives a balance
                                ' of 0.
                                Try
                                    pxSaldo = key(8)
                                Catch ex As Exception
                                    pxSaldo = 0
                                End Try

                                ' Makes a 12-digit stamp, two digits each for year, month, day,
                                ' hour, minute and second, which is passed to Topup.
                                Dim xTime As String = Format(pxTime, "yyMMddHHmmss").ToString()
                                Dim pxKODE As String = ""

                                ' Finds the product code for this operator and nominal. If several
                                ' rows match, the last one wins. If none match, the code stays "".
                                For Each dr As DataRow In dtPrepaidOP.Select("Operator='" & pxOP & "' AND Nominal='" & pxNominal & "'")
                                    pxKODE = dr("Kode")
                                Next

                                If state = "" Then
                                    Await sendMessage(uid, "Oops saya tidak mengerti", RKM_Default)
                                ElseIf state = "Request IDPEL" Then
                                    'Save IDPEL
                                    Save_IDPel(uid, msg, "Request PIN", pxKODE)

                                    ' The text just received is the customer number, shown back
                                    ' for confirmation. The step is now Request PIN, so the next
                                    ' message reaches the PIN branch.
                                    Dim result As String = ""

                                    result &= vbCrLf & "Operator    : " & pxOP & vbCrLf
                                    result &= "IDPEL/No.Hp : " & msg & vbCrLf
                                    result &= "Nominal     : " & pxNominal & vbCrLf
                                    result &= "Harga       : " & Format(pxHarga, "###,##0") & vbCrLf
                                    result &= "Rekening    : " & pxRekening & vbCrLf & vbCrLf
                                    result &= "Masukan PIN Untuk melanjutkan"

                                    Await sendMessage(uid, "``` " + result + "```", RKM_Default)
                                ElseIf state = "Request PIN" Then
                                    ' Val reads the leading digits of the reply, and text with
                                    ' none gives 0. The number is multiplied by 123456 and its
                                    ' text is compared with Password. For example, 1234 gives
                                    ' 152344704. A very long number overflows Long and ends in the
                                    ' Catch.
                                    Dim i As Long = 123456
                                    Dim j As Long = Val(msg)
                                    Dim k As Long = j * i

                                    Dim cmd As New SqlClient.SqlCommand

                                    With cmd
                                        .Connection = SQL_Conn.Open

                                        .CommandText = "SELECT Password FROM TBLNasabah WHERE TelegramID=@TelegramID AND Password=@Password"
                                        .Parameters.AddWithValue("@TelegramID", uid)
                                        .Parameters.AddWithValue("@Password", k.ToString)
                                    End With

                                    ' Only whether any row matched matters. The reader and command
                                    ' are closed before Topup runs.
                                    Dim msdr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                                    Dim found As Boolean = msdr.Read
                                    msdr.Close()
                                    cmd.Dispose()

                                    If found Then
                                        ' Only the result "KONEKSI ERROR" counts as a failure
                                        ' here, and any other result is left to Topup.
                                        If Await Topup(xTime, pxIDPEL, pxKODE, pxOP, pxHarga, pxHPP, pxRekening, pxSaldo) = "KONEKSI ERROR" Then failed = True
                                    Else
                                        Await sendMessage(uid, "PIN Salah", RKM_Default)
                                    End If
                                End If
                            Catch ex As Exception
                                ' On any exception the user's pending transaction is passed to
                                ' DELETE_UsucessTrx and logged. A "KONEKSI ERROR" from Topup gets
                                ' the same reply without this call.
                                DELETE_UsucessTrx(uid)
                                Logging(Now.ToString & ": ERROR " & ex.Message)
                                failed = True
                            End Try
                            If failed Then
                                Await sendMessage(uid, "Oops terjadi kesalahan, silahkan coba lagi", RKM_Default)
                            End If
                        End If
                    End If

                End If
            End If
        Finally
            ' Released in Finally so that an exception cannot leave the gate shut and block every
            ' later message.
            UpdateGate.Release()
        End Try
    End Sub

End Module

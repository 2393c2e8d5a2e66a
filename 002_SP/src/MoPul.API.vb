Imports System.IO
Imports System.Net
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Text
Imports System.Data.SqlClient

Partial Public Class MoPul
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load first applies the form colour from settings and then calls Mopul_Load. Mopul_Load fills
    ''' both Ref_ID boxes, the account fields, the endpoints and the payment choices, so no request
    ''' in this form can be sent before the form has loaded.
    ''' </summary>
    Private Sub PPOB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' The form height follows the MDI parent's height.
        Me.Height = MDI_Parent.Height - 98
        Mopul_Load()
    End Sub
    ''' <summary>
    ''' Hashes the UTF-8 bytes of input with the MD5 instance it is given and returns the digest as
    ''' hex text. CheckBalance, Topup, CekStatusPrepaid, GetPriceList and Inquiry_Postpaid all build
    ''' their sign element through this function, so changing the encoding or the letter case
    ''' changes every signature sent.
    ''' </summary>
    Private Function GetMd5Hash(ByVal md5Hash As MD5, ByVal input As String) As String
        ' Convert the input string to a byte array and compute the hash.
        Dim data As Byte() = md5Hash.ComputeHash(Encoding.UTF8.GetBytes(input))

        ' Create a new Stringbuilder to collect the bytes
        ' and create a string.
        Dim sBuilder As New StringBuilder()

        ' Loop through each byte of the hashed data 
        ' and format each one as a hexadecimal string.
        Dim i As Integer
        For i = 0 To data.Length - 1
            ' "x2" gives two lowercase hex digits per byte, so the 16-byte MD5 becomes 32
            ' characters.
            sBuilder.Append(data(i).ToString("x2"))
        Next i

        ' Return the hexadecimal string.
        Return sBuilder.ToString()

    End Function
    ''' <summary>
    ''' Posts the balance command to URL and returns the balance as display text. The parsed reply
    ''' is kept in Me.doc and the signature in the shared signature field; the next Topup or inquiry
    ''' overwrites both. The function has no declared type, so callers receive an Object that holds
    ''' a String.
    ''' </summary>
    Private Function CheckBalance()
        Try
            Dim results As String

            'get signature

            Using md5Hash As MD5 = MD5.Create()
                ' The signature is the MD5 hex of username, password and a command suffix: "bl"
                ' for balance, "pl" for price list, and the Ref_ID for top-up and inquiry.
                signature = GetMd5Hash(md5Hash, username & pass & "bl")
            End Using

            'get doc
            Dim xmlstring As String = "<?xml version=""1.0""?>" & vbCrLf _
                    & "<mp>" & vbCrLf _
                    & "<commands>balance</commands>" & vbCrLf _
                    & "<username>" & username & "</username>" & vbCrLf _
                    & "<sign>" & signature & "</sign>" & vbCrLf _
                    & "</mp>"
            Dim req As HttpWebRequest
            Dim doc As String = xmlstring
            ' ASCII encoding turns any non-ASCII character into "?". ContentLength must equal this
            ' byte count.
            Dim data() As Byte = System.Text.Encoding.ASCII.GetBytes(doc)
            ' URL is set in Mopul_Load from the dev-mode setting. The WebRequest is assigned to an
            ' HttpWebRequest variable without an explicit cast, which relies on implicit
            ' narrowing.
            req = WebRequest.Create(URL)
            req.Method = "POST"
            req.ContentType = "application/xml"
            ' ContentLength has to be set before GetRequestStream is called, because the body
            ' length is fixed once writing starts.
            req.ContentLength = data.Length
            ' The timeout is 30 seconds, in milliseconds.
            req.Timeout = 30000
            ' Disposing the stream at the end of the Using block completes the request body, and
            ' only then does GetResponse send it and wait for the reply.
            Using stream As Stream = req.GetRequestStream()
                stream.Write(data, 0, data.Length)
            End Using

            Dim res As HttpWebResponse
            ' GetResponse throws for an HTTP error status or a timeout. The outer Catch turns that
            ' into the "ERROR" text.
            res = req.GetResponse

            ' A local variable named doc (the request text) hides the form's doc field, so Me. is
            ' needed here to reach the XmlDocument field.
            Me.doc = New XmlDocument
            Dim reader As XmlTextReader = Nothing
            reader = New XmlTextReader(res.GetResponseStream)
            ' With no resolver, the reader does not fetch external resources referenced by the
            ' response.
            reader.XmlResolver = Nothing
            Me.doc.Load(reader)
            reader.Close()
            res.Close()
            Try
                ' The balance reply is text with "SUCCESS00" in front of the amount. For example,
                ' "SUCCESS00150000" becomes "150,000". Text that is not a number is returned
                ' unchanged.
                results = Format(Convert.ToDecimal((Me.doc.InnerText.ToString.Replace("SUCCESS00", ""))), "###,##0")
            Catch ex As Exception
                ' When the reply is not a plain number after the prefix is removed, the provider's
                ' own text is shown as is, for example an error message.
                results = Me.doc.InnerText.ToString
            End Try

            Return results
        Catch ex As Exception
            ' Any failure returns text starting with "ERROR" instead of throwing.
            Return "ERROR " & vbCrLf & ex.Message.ToString & ""
        End Try

    End Function
    ''' <summary>
    ''' Sends a top-up for the number and product code on the form. It is signed with the Ref_ID
    ''' currently shown in txtReff_ID, and the same value goes into the ref_id element. The reply
    ''' goes to GET_Result, which records the sale, fills Result and clears the form; that Result is
    ''' what this function returns.
    ''' </summary>
    Private Function Topup()
        Dim Reff_ID As String = txtReff_ID.Text
        Me.doc = Nothing

        'get signature
        Using md5Hash As MD5 = MD5.Create()
            ' For a top-up the signature ends with the Ref_ID instead of a command word, so the
            ' signature changes with every transaction.
            signature = GetMd5Hash(md5Hash, username & pass & Reff_ID)
        End Using

        'get doc
        Dim xmlstring As String = "<?xml version=""1.0""?>" & vbCrLf _
                            & "<mp>" & vbCrLf _
                            & "<commands>topup</commands>" & vbCrLf _
                            & "<username>" & username & "</username>" & vbCrLf _
                            & "<ref_id>" & Reff_ID & "</ref_id>" & vbCrLf _
                            & "<hp>" & txtNumber.Text & "</hp>" & vbCrLf _
                            & "<pulsa_code>" & txtKodePulsa.Text & "</pulsa_code>" & vbCrLf _
                            & "<sign>" & signature & "</sign>" & vbCrLf _
                            & "</mp>"
        Dim req As HttpWebRequest
        Dim doc As String = xmlstring
        ' The body bytes are counted in ASCII, and ContentLength below is set from this same
        ' array.
        Dim data() As Byte = System.Text.Encoding.ASCII.GetBytes(doc)

        Try
            req = WebRequest.Create(URL)
            req.Method = "POST"
            req.ContentType = "application/xml"
            req.ContentLength = data.Length
            req.Timeout = 30000
            Using stream As Stream = req.GetRequestStream()
                stream.Write(data, 0, data.Length)
            End Using

            Dim res As HttpWebResponse
            res = req.GetResponse

            Me.doc = New XmlDocument
            Dim reader As XmlTextReader = Nothing
            reader = New XmlTextReader(res.GetResponseStream)
            reader.XmlResolver = Nothing
            Me.doc.Load(reader)
            reader.Close()
            res.Close()

            ' Passing "Topup" makes GET_Result insert new MoPulPrepaid rows and post the sale,
            ' instead of updating an existing row.
            GET_Result("Topup")
        Catch ex As Exception
            ' A missing element in the response makes GET_Result throw and land here as well.
            ' Me.doc is cleared at the start, so a failure before a response is read shows
            ' "KONEKSI ERROR" instead of an earlier transaction's reply.
            Try
                Result = Me.doc.InnerText.ToString
            Catch
                Result = "KONEKSI ERROR"
            End Try
        End Try

        ' Result is a form field that GET_Result fills. In a branch where GET_Result does not
        ' assign it, such as a pending prepaid electricity top-up that starts the timer, this
        ' returns the value left by the previous call.
        Return Result
    End Function
    ''' <summary>
    ''' Sends an inquiry for the Ref_ID in txtReff_ID, which is the same ID the pending top-up used.
    ''' Only the username, ref_id and sign elements are sent. Method is handed to GET_Result
    ''' unchanged, so it must be one of the Source values that GET_Result tests.
    ''' </summary>
    Private Function CekStatusPrepaid(ByVal Method As String)
        Dim Reff_ID As String = txtReff_ID.Text

        'get signature
        Using md5Hash As MD5 = MD5.Create()
            signature = GetMd5Hash(md5Hash, username & pass & Reff_ID)
        End Using

        'get doc
        Dim xmlstring As String = "<?xml version=""1.0""?>" & vbCrLf _
                            & "<mp>" & vbCrLf _
                            & "<commands>inquiry</commands>" & vbCrLf _
                            & "<username>" & username & "</username>" & vbCrLf _
                            & "<ref_id>" & Reff_ID & "</ref_id>" & vbCrLf _
                            & "<sign>" & signature & "</sign>" & vbCrLf _
                            & "</mp>"
        Dim req As HttpWebRequest
        Dim doc As String = xmlstring
        Dim data() As Byte = System.Text.Encoding.ASCII.GetBytes(doc)

        Try
            req = WebRequest.Create(URL)
            req.Method = "POST"
            req.ContentType = "application/xml"
            req.ContentLength = data.Length
            req.Timeout = 30000
            Using stream As Stream = req.GetRequestStream()
                stream.Write(data, 0, data.Length)
            End Using

            Dim res As HttpWebResponse
            res = req.GetResponse

            Me.doc = New XmlDocument
            Dim reader As XmlTextReader = Nothing
            reader = New XmlTextReader(res.GetResponseStream)
            reader.XmlResolver = Nothing
            Me.doc.Load(reader)
            reader.Close()
            res.Close()
            GET_Result(Method)
        Catch ex As Exception
            Try
                Result = Me.doc.InnerText.ToString
            Catch
                ' When no reply document is available, the exception text itself becomes the
                ' result, where Topup shows "KONEKSI ERROR" in the same case.
                Result = ex.Message
            End Try
        End Try

        Return Result
    End Function
    ''' <summary>
    ''' Source is "Topup" for a new sale, "Auto" for the timer inquiry and "Manual" for a user
    ''' inquiry.
    ''' </summary>
    Private Sub GET_Result(ByVal Source As String)
        ' The status text keeps a trailing line break and is stored that way by SAVE_Trx. The
        ' checks below compare it as a number: 1 carries serial and balance, 0 has a tr_id but no
        ' serial yet, anything else is handled as a failure.
        status = doc.DocumentElement.GetElementsByTagName("status")(0).InnerText.ToString & vbCrLf
        ' A status that is not numeric makes this comparison throw, so the caller's Catch handles
        ' the reply.
        If status = 1 Then
            ' Each field gets a trailing line break, so message, sn and balance each end a line in
            ' Result and are stored that way by SAVE_Trx.
            message = doc.DocumentElement.GetElementsByTagName("message")(0).InnerText.ToString & vbCrLf
            sn = doc.DocumentElement.GetElementsByTagName("sn")(0).InnerText.ToString & vbCrLf
            balance = doc.DocumentElement.GetElementsByTagName("balance")(0).InnerText.ToString & vbCrLf
            tr_id = doc.DocumentElement.GetElementsByTagName("tr_id")(0).InnerText.ToString & vbCrLf
            ' Tipe here is the form field, not the local of the same name in GetPriceList.
            ' Resetting CekCount ends any count left from earlier polling.
            If Tipe = "PLN Prepaid" Then
                CekCount = 0
                ' A prepaid electricity serial holds slash-separated fields: token, name, two
                ' tariff parts joined back with "/", then kWh. Fewer than five fields throws here.
                Dim sn_Split() As String = sn.Split("/")

                ' sn already ends with a line break when it is split. With sn "a/b/c/d/e", TOKEN
                ' gets "a", NAMA "b", TARIF "c/d", and KWH gets "e" plus the line break. Any
                ' fields after the fifth are ignored.
                With DP_Listrik
                    .IDPEL = txtNumber.Text
                    .TOKEN = sn_Split(0)
                    .NAMA = sn_Split(1)
                    .TARIF = (sn_Split(2) & "/" & sn_Split(3))
                    .KWH = sn_Split(4)

                    ' For a new sale the order is: print, insert the MoPulPrepaid row, then run
                    ' GET_NUM, INS_NUM and UPDATE_Transaksi in that order only when the payment is
                    ' not Kas, and finally INSERT_Transaksi.
                    If Source = "Topup" Then
                        .Print_To_Printer()
                        SAVE_Trx("SAVE")
                        If cboCaraBayar.Text <> "Kas" Then
                            GET_NUM()
                            INS_NUM()
                            UPDATE_Transaksi()
                        End If
                        ' The margin passed is Harga minus HPP taken from the text boxes; for
                        ' example, 12,000 and 10,500 give 1,500. Text that is not a number throws
                        ' here after the MoPulPrepaid row has been inserted, and the caller then
                        ' shows the raw reply.
                        INSERT_Transaksi(tr_id, cboTipe.Text, txtKodePulsa.Text, txtHPP.Text, txtHarga.Text, Convert.ToDecimal(txtHarga.Text) - Convert.ToDecimal(txtHPP.Text), txtNo_Rek.Text, txtNo_Trx.Text)
                    ElseIf Source = "Auto" Then
                        ' The "Auto" inquiry comes from the timer, so polling stops before the
                        ' receipt is printed. The sale was recorded when the top-up was pending.
                        TimerCekStatus.Stop()
                        .Print_To_Printer()
                        SAVE_Trx("UPDATE")
                    ElseIf Source = "Manual" Then
                        ' A manual inquiry asks before printing, but the row is updated whether or
                        ' not the user prints.
                        Msg = MsgBox("Cetak?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                        If Msg = MsgBoxResult.Yes Then
                            .Print_To_Printer()
                        End If
                        SAVE_Trx("UPDATE")
                    End If
                End With
            ElseIf Source = "Topup" Then
                SAVE_Trx("SAVE")
                If cboCaraBayar.Text <> "Kas" Then
                    GET_NUM()
                    INS_NUM()
                    UPDATE_Transaksi()
                End If
                INSERT_Transaksi(tr_id, cboTipe.Text, txtKodePulsa.Text, txtHPP.Text, txtHarga.Text, Convert.ToDecimal(txtHarga.Text) - Convert.ToDecimal(txtHPP.Text), txtNo_Rek.Text, txtNo_Trx.Text)
            Else
                ' A successful inquiry for a type other than prepaid electricity only updates the
                ' existing row.
                SAVE_Trx("UPDATE")
            End If

            ' message already ends with a line break.
            Result = message & "SN : " & sn & vbCrLf & "TR_ID : " & tr_id & "SALDO : " & balance
            ' After success the form is cleared and a fresh Ref_ID is issued. SAVE_Trx has already
            ' used the old ID, so the next sale cannot reuse it.
            Clear_MopulText()
            GET_Reff()
        ElseIf status = 0 Then
            message = doc.DocumentElement.GetElementsByTagName("message")(0).InnerText.ToString & vbCrLf
            ' A pending reply has no serial or balance yet, so both are blanked and stored empty.
            sn = ""
            balance = ""
            tr_id = doc.DocumentElement.GetElementsByTagName("tr_id")(0).InnerText.ToString & vbCrLf
            ' A pending top-up is recorded as a sale right away. Later inquiries only update the
            ' row.
            If Source = "Topup" Then
                SAVE_Trx("SAVE")

                If cboCaraBayar.Text <> "Kas" Then
                    GET_NUM()
                    INS_NUM()
                    UPDATE_Transaksi()
                End If
                INSERT_Transaksi(tr_id, cboTipe.Text, txtKodePulsa.Text, txtHPP.Text, txtHarga.Text, Convert.ToDecimal(txtHarga.Text) - Convert.ToDecimal(txtHPP.Text), txtNo_Rek.Text, txtNo_Trx.Text)

                ' Prepaid electricity sent with status 0 starts the timer. The form is not cleared
                ' and no new Ref_ID is made, so the polled inquiry reuses the same Ref_ID.
                If Tipe = "PLN Prepaid" Then
                    TimerCekStatus.Start()
                Else
                    Result = message & "SN : " & sn & vbCrLf & "TR_ID : " & tr_id & "SALDO : " & balance
                    Clear_MopulText()
                    GET_Reff()
                End If
            Else
                ' Only timer polling for prepaid electricity shows the countdown. A pending reply
                ' in any other case is shown and the form moves on to a new Ref_ID.
                If Tipe = "PLN Prepaid" And Source = "Auto" Then
                    ' Shows the tries left. For example, CekCount 3 shows "(7)". CekCount is only
                    ' read here; at 10 polling stops and the row keeps the pending status.
                    Result = "CEK TRANSAKSI OTOMATIS" & vbCrLf & "MOHON TUNGGU...(" & 10 - CekCount & ")"

                    If CekCount = 10 Then
                        TimerCekStatus.Stop()
                        SAVE_Trx("UPDATE")
                        Clear_MopulText()
                        GET_Reff()
                    End If
                Else
                    ' The pending message is shown with an empty SN and SALDO, and the row keeps
                    ' status 0 until a later inquiry updates it.
                    Result = message & "SN : " & sn & vbCrLf & "TR_ID : " & tr_id & "SALDO : " & balance
                    Clear_MopulText()
                    GET_Reff()
                End If
            End If
        Else
            ' Any status other than 0 or 1 ends polling and resets the counter. A top-up inserts
            ' its row, while inquiries update the existing one.
            TimerCekStatus.Stop()
            CekCount = 0

            ' Only the message is read on failure, so a reply without serial, balance or tr_id
            ' elements does not throw here.
            message = doc.DocumentElement.GetElementsByTagName("message")(0).InnerText.ToString & vbCrLf
            balance = ""
            tr_id = ""
            sn = ""
            Result = message & "SN : " & sn & vbCrLf & "TR_ID : " & tr_id & "SALDO : " & balance

            If Source = "Topup" Then
                SAVE_Trx("SAVE")
            Else
                SAVE_Trx("UPDATE")
            End If
            Clear_MopulText()
            GET_Reff()
        End If
    End Sub
    ''' <summary>
    ''' Downloads the active price list, removes the rows of the listed pulsa_type values, works out
    ''' a selling price for each remaining row and replaces the contents of MoPulPriceList. The
    ''' returned Object is Nothing or "ERROR".
    ''' </summary>
    Function GetPriceList()
        Try
            'get signature
            Using md5Hash As MD5 = MD5.Create()
                signature = GetMd5Hash(md5Hash, username & pass & "pl")
            End Using

            'get doc
            Dim xmlstring As String = "<?xml version=""1.0""?>" & vbCrLf _
                                     & "<mp>" & vbCrLf _
                                     & "<commands>pricelist</commands>" & vbCrLf _
                                     & "<username>" & username & "</username>" & vbCrLf _
                                     & "<sign>" & signature & "</sign>" & vbCrLf _
                                     & "<status>active</status>" & vbCrLf _
                                     & "</mp>"
            Dim req As HttpWebRequest
            Dim doc As String = xmlstring
            Dim data() As Byte = System.Text.Encoding.ASCII.GetBytes(doc)
            req = WebRequest.Create(URL)
            req.Method = "POST"
            req.ContentType = "application/xml"
            req.ContentLength = data.Length
            req.Timeout = 30000
            Using stream As Stream = req.GetRequestStream()
                stream.Write(data, 0, data.Length)
            End Using

            Dim res As HttpWebResponse
            res = req.GetResponse

            ' The reply is parsed into a local document, so the Me.doc that GET_Result and the
            ' inquiries use is left untouched.
            Dim xmlDoc As New XmlDocument
            Dim reader As XmlTextReader = Nothing
            reader = New XmlTextReader(res.GetResponseStream)
            reader.XmlResolver = Nothing
            xmlDoc.Load(reader)
            reader.Close()
            res.Close()
            Dim xmlReader As XmlNodeReader

            xmlReader = New XmlNodeReader(xmlDoc)
            Dim ds As New DataSet

            ' ReadXml builds the tables from the reply's element structure, so the column names
            ' used below (pulsa_code, pulsa_op, pulsa_nominal, pulsa_price, pulsa_type, masaaktif)
            ' must appear as elements in the response.
            ds.ReadXml(xmlReader)

            ' The first inferred table is taken to hold one row per product.
            Dim dt As DataTable = ds.Tables(0)
            Dim res1 As DataRow()

            'Malaysia
            res1 = dt.Select("pulsa_type='malaysia'")
            For Each row As DataRow In res1
                row.Delete()
            Next
            'Bangladesh
            res1 = dt.Select("pulsa_type='bangladesh'")
            For Each row As DataRow In res1
                row.Delete()
            Next
            'Srilanka
            res1 = dt.Select("pulsa_type='srilanka'")
            For Each row As DataRow In res1
                row.Delete()
            Next
            'Nepal
            res1 = dt.Select("pulsa_type='nepal'")
            For Each row As DataRow In res1
                row.Delete()
            Next
            'Taiwan
            res1 = dt.Select("pulsa_type='taiwan'")
            For Each row As DataRow In res1
                row.Delete()
            Next
            'China
            res1 = dt.Select("pulsa_type='china'")
            For Each row As DataRow In res1
                row.Delete()
            Next
            'philipines
            res1 = dt.Select("pulsa_type='philipines'")
            For Each row As DataRow In res1
                row.Delete()
            Next
            'Singapore
            res1 = dt.Select("pulsa_type='singapore'")
            For Each row As DataRow In res1
                row.Delete()
            Next
            'Thailand
            res1 = dt.Select("pulsa_type='thailand'")
            For Each row As DataRow In res1
                row.Delete()
            Next
            'Vietnam
            res1 = dt.Select("pulsa_type='vietnam'")
            For Each row As DataRow In res1
                row.Delete()
            Next
            'Voucher
            res1 = dt.Select("pulsa_type='voucher'")
            For Each row As DataRow In res1
                row.Delete()
            Next
            'Game
            res1 = dt.Select("pulsa_type='game'")
            For Each row As DataRow In res1
                row.Delete()
            Next

            Dim cmd As New SqlCommand
            With cmd
                ' MoPulPriceList is emptied before any row is inserted. If an insert fails later,
                ' the table holds only the rows written up to that point.
                .Connection = CONN.Open
                ' The whole stored list is replaced by this response.
                .CommandText = "DELETE FROM MoPulPriceList"
                .ExecuteNonQuery()
            End With

            For Each dr As DataRow In dt.Rows
                With cmd
                    ' The command is reused for every row, so its parameters are cleared first.
                    ' Otherwise a second @Kode would be added and the insert would fail.
                    .Parameters.Clear()
                    ' Assigning the items to String throws for a DBNull value, which sends the
                    ' whole refresh to the Catch.
                    Dim Kode As String = dr("pulsa_op")
                    Dim Nominal As String = dr("pulsa_nominal")
                    ' These locals hide the form's Nominal and Tipe fields, so the form's Tipe is
                    ' not changed here.
                    Dim Tipe As String = dr("pulsa_type")
                    Dim HPP As Double = Convert.ToDecimal(dr("pulsa_price"))
                    Dim Harga As Double
                    Dim Nominal_CalResult As Double

                    If Kode.ToUpper = "PLN" Then
                        ' A numeric PLN nominal is priced at cost plus 2500. Otherwise the 5% rule
                        ' applies.
                        Harga = HPP + 2500
                        Try
                            Nominal_CalResult = Convert.ToDecimal(Nominal)
                            ' A numeric nominal is reformatted with group separators, for example
                            ' "20000" becomes "20,000", and that text is what gets stored.
                            Nominal = Format(Nominal_CalResult, "###,##0")
                        Catch ex As Exception
                            ' Adds 5% to cost and rounds up to the next thousand. For example, HPP
                            ' 20,150 gives 21,157.5, which becomes 22,000.
                            Harga = Math.Ceiling((HPP + (HPP * 5 / 100)) / 1000) * 1000
                            Nominal = dr("pulsa_nominal")
                        End Try
                    Else
                        ' For operators other than PLN, only the PULSA type is priced from its
                        ' face value.
                        If Tipe.ToUpper = "PULSA" Then
                            Try
                                Nominal_CalResult = Convert.ToDecimal(Nominal)
                                ' Numeric pulsa is priced from the face value, not the cost. For
                                ' example, nominal 10,000 sells at 12,000.
                                Harga = Nominal_CalResult + 2000
                                Nominal = Format(Nominal_CalResult, "###,##0")
                            Catch ex As Exception
                                Harga = Math.Ceiling((HPP + (HPP * 5 / 100)) / 1000) * 1000
                                Nominal = dr("pulsa_nominal")
                            End Try
                        Else
                            ' Every other type, such as DATA, uses the 5% rule on cost, and its
                            ' nominal is stored unformatted.
                            Harga = Math.Ceiling((HPP + (HPP * 5 / 100)) / 1000) * 1000
                        End If
                    End If
                    .Parameters.AddWithValue("@Kode", dr("pulsa_code"))
                    .Parameters.AddWithValue("@Operator", dr("pulsa_op"))
                    ' Nominal holds the formatted text only where the numeric conversion succeeded
                    ' above; otherwise it holds the raw nominal from the reply.
                    .Parameters.AddWithValue("@Nominal", Nominal)
                    .Parameters.AddWithValue("@HPP", Convert.ToDecimal(dr("pulsa_price")))
                    .Parameters.AddWithValue("@Harga", Harga)
                    .Parameters.AddWithValue("@Tipe", dr("pulsa_type"))
                    .Parameters.AddWithValue("@MasaAktif", dr("masaaktif"))
                    If Tipe.ToUpper = "PULSA" Or Tipe.ToUpper = "DATA" Or Tipe.ToUpper = "PLN" Then
                        .Parameters.AddWithValue("@NamaBrg", (dr("pulsa_op") & " " & Nominal))
                    Else
                        .Parameters.AddWithValue("@NamaBrg", dr("pulsa_nominal"))
                    End If
                    ' No column list is given, so the values must follow the table's column order.
                    .CommandText = "INSERT INTO MoPulPriceList VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
                    .ExecuteNonQuery()
                End With
            Next

            ' Returns Nothing on success and "ERROR" after showing the message.
            Return Nothing
        Catch ex As Exception
            ' The error is shown to the user before "ERROR" is returned, so callers need not show
            ' it again.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return "ERROR"
        End Try
    End Function
    ''' <summary>
    ''' Builds the next prepaid Ref_ID as branch code, computer ID, yyMMdd date and a four-digit
    ''' counter. The counter continues from the highest ID already stored in MoPulPrepaid with the
    ''' same prefix.
    ''' </summary>
    Public Sub GET_Reff()
        Dim Query As New SqlCommand("SELECT MAX([Ref_ID]) AS MaxID FROM MoPulPrepaid WHERE Ref_ID LIKE @Prefix", CONN.Open)
        ' The prefix includes today's date, so the counter restarts at 0001 each day and for each
        ' computer.
        Query.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        ' MAX over no matching rows still returns one row holding NULL, so ExecuteScalar gives
        ' DBNull and the counter starts at 1.
        Dim Data = Query.ExecuteScalar
        Dim Num As Int32
        Dim Nilai As String
        If Data Is System.DBNull.Value Then
            Num = 1
            Nilai = 1
        Else
            ' Dropping 8 characters leaves only the counter. This requires KodeCabang and
            ' IDKomputer together to be two characters, since the date adds six.
            Num = Data.Remove(0, 8)
            Num += 1
            Nilai = Num.ToString
        End If
        ' Zero-padding keeps string order the same as numeric order, which lets MAX on the text
        ' column find the highest counter up to 9999.
        Dim Temp As Int32 = Nilai.Length
        Dim Kode As String
        If Temp = 1 Then
            Kode = "000"
        ElseIf Temp = 2 Then
            Kode = "00"
        ElseIf Temp = 3 Then
            Kode = "0"
        ElseIf Temp = 4 Then
            Kode = ""
        End If
        ' The counter is padded to four digits. For example, a last ID ending in 0042 gives one
        ' ending in 0043.
        Nilai = (My.Settings.KodeCabang & "") & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & Kode & Num.ToString
        ' Topup, CekStatusPrepaid and SAVE_Trx all read the Ref_ID from this box, so it is the
        ' single place that holds the current ID.
        txtReff_ID.Text = Nilai
    End Sub
    ''' <summary>
    ''' Writes the shared status, message, sn, balance and tr_id fields, together with the current
    ''' form values, to MoPulPrepaid under the Ref_ID in txtReff_ID.
    ''' </summary>
    Private Sub SAVE_Trx(ByVal SaveTipe As String)
        Dim Query As New SqlCommand
        With Query
            .Connection = CONN.Open
            ' The key comes from the text box. In GET_Result every SAVE_Trx call comes before
            ' GET_Reff replaces that box, so the row is stored under the ID that was actually
            ' sent.
            .Parameters.AddWithValue("@Ref_ID", txtReff_ID.Text)
            .Parameters.AddWithValue("@Tujuan", txtNumber.Text)
            .Parameters.AddWithValue("@Code", txtKodePulsa.Text)
            .Parameters.AddWithValue("@Status", status)
            .Parameters.AddWithValue("@Message", message)
            .Parameters.AddWithValue("@SN", sn)
            .Parameters.AddWithValue("@Balance", balance)
            .Parameters.AddWithValue("@tr_id", tr_id)
            ' Only the date is stored, with no time of day.
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            ' Pay_Tipe is taken from cboTipe, not from the payment-method box cboCaraBayar.
            .Parameters.AddWithValue("@Pay_Tipe", cboTipe.Text)
            ' "SAVE" inserts a new row. Any other value updates by Ref_ID and leaves Tgl_Trx and
            ' Pay_Tipe as first saved.
            If SaveTipe = "SAVE" Then
                .CommandText = "INSERT INTO MoPulPrepaid (Ref_ID,Tujuan,Code,Status,Message,SN,Balance,tr_id,Tgl_Trx,Pay_Tipe) Values (@Ref_ID,@Tujuan,@Code,@Status,@Message,@SN,@Balance,@tr_id,@Tgl_Trx,@Pay_Tipe)"
            Else
                .CommandText = "UPDATE MoPulPrepaid SET Tujuan=@Tujuan,Code=@Code,Status=@Status,Message=@Message,SN=@SN,Balance=@Balance,tr_id=@tr_id WHERE Ref_ID=@Ref_ID"
            End If
            .ExecuteNonQuery()
        End With
    End Sub

    Private Sub btnNewReff_ID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewReff_ID.Click
        ' The "FIX Auto" message and the empty status mark this row as a Ref_ID that was skipped
        ' by hand, not as a provider reply.
        message = "FIX Auto"
        status = ""
        balance = ""
        tr_id = ""
        sn = ""
        ' The current Ref_ID is recorded with empty result fields so it is used up before the next
        ' one is made.
        SAVE_Trx("SAVE")
        GET_Reff()
    End Sub

    ''' <summary>
    ''' Upserts each row of the inquiry table into MoPulPostpaid, keyed by ref_id. PostpaidUpselling
    ''' times the bill-sheet count is added to admin, price and selling_price; for example, an
    ''' upselling of 1,000 with 2 sheets turns admin 2,500 into 4,500.
    ''' </summary>
    Private Sub Save_Postpaid(ByVal dt As DataTable)
        Dim Cmd As New SqlClient.SqlCommand
        With Cmd
            .Connection = CONN.Open()

            For Each row As DataRow In dt.Rows
                Dim LembarTagihan As Integer
                Try
                    ' When lembar_tagihan is missing or not numeric, one sheet is assumed, so the
                    ' upselling is still added once.
                    LembarTagihan = Convert.ToInt16(row("lembar_tagihan"))
                Catch ex As Exception
                    LembarTagihan = 1
                End Try
                ' The same command serves every row, so the parameters from the previous row are
                ' removed first.
                .Parameters.Clear()
                .Parameters.AddWithValue("@ref_id", row("ref_id"))
                .Parameters.AddWithValue("@tr_id", row("tr_id"))
                .Parameters.AddWithValue("@code", row("code"))
                .Parameters.AddWithValue("@hp", row("hp"))
                .Parameters.AddWithValue("@tr_name", row("tr_name"))
                .Parameters.AddWithValue("@period", row("period"))
                .Parameters.AddWithValue("@nominal", row("nominal"))
                .Parameters.AddWithValue("@admin", row("admin") + (My.Settings.PostpaidUpselling * LembarTagihan))
                Try
                    ' Reading a column that the reply did not contain throws, so a missing denda
                    ' is stored as 0.
                    .Parameters.AddWithValue("@denda", row("denda"))
                Catch ex As Exception
                    .Parameters.AddWithValue("@denda", 0)
                End Try
                .Parameters.AddWithValue("@response_code", row("response_code"))
                .Parameters.AddWithValue("@message", row("message"))
                .Parameters.AddWithValue("@price", row("price") + (My.Settings.PostpaidUpselling * LembarTagihan))
                .Parameters.AddWithValue("@selling_price", row("selling_price") + (My.Settings.PostpaidUpselling * LembarTagihan))
                .Parameters.AddWithValue("@lembar_tagihan", LembarTagihan)
                Dim bayar As String
                Try
                    ' datetime is read only to test whether it exists. The date stored is today's
                    ' date as yyyy-MM-dd text, or an empty string when the column is absent.
                    bayar = row("datetime")
                    .Parameters.AddWithValue("@tgl_bayar", Today.Date.ToString("yyyy-MM-dd"))
                Catch ex As Exception
                    .Parameters.AddWithValue("@tgl_bayar", "")
                End Try
                Try
                    .Parameters.AddWithValue("@noref", row("noref"))
                Catch ex As Exception
                    .Parameters.AddWithValue("@noref", "")
                End Try
                ' tgl_inquiry is used only by the INSERT branch, so a later upsert for the same
                ' ref_id keeps the first inquiry date.
                .Parameters.AddWithValue("@tgl_inquiry", Today.Date)
                ' The INSERT lists no columns, so its values must follow the table's column order,
                ' with an empty string for the last column. The UPDATE branch leaves tgl_inquiry
                ' and that last column unchanged.
                .CommandText = "IF EXISTS (SELECT * FROM MoPulPostpaid WHERE ref_id=@ref_id) BEGIN UPDATE MoPulPostpaid SET tr_id=@tr_id,code=@code,hp=@hp," &
                                "tr_name=@tr_name,period=@period,nominal=@nominal,admin=@admin,denda=@denda,response_code=@response_code,message=@message," &
                                "price=@price,selling_price=@selling_price,lembar_tagihan=@lembar_tagihan,tgl_bayar=@tgl_bayar,noref=@noref " &
                                "WHERE ref_id=@ref_id End Else INSERT INTO MoPulPostpaid VALUES(@tr_id,@code,@hp,@tr_name,@period,@nominal,@admin,@denda,@ref_id," &
                                "@response_code,@message,@price,@selling_price,@lembar_tagihan,@tgl_bayar,@noref,@tgl_inquiry,'')"
                .ExecuteNonQuery()
            Next
        End With

    End Sub

    ''' <summary>
    ''' Stores a placeholder row with code 11 and "DUPLICATE REFF_ID" under the current postpaid
    ''' Ref_ID. This uses up the ID so that GET_Reff_Inquiry, run next, finds it as the maximum and
    ''' moves past it.
    ''' </summary>
    Private Sub Save_Empty_Postpaid()
        Dim Cmd As New SqlClient.SqlCommand
        With Cmd
            .Connection = CONN.Open()
            .Parameters.Clear()
            .Parameters.AddWithValue("@ref_id", txtReff_ID_Postpaid.Text)
            .Parameters.AddWithValue("@tr_id", "")
            .Parameters.AddWithValue("@code", cboTipe.Text)
            .Parameters.AddWithValue("@hp", txtNumber.Text)
            .Parameters.AddWithValue("@tr_name", "")
            .Parameters.AddWithValue("@period", "")
            .Parameters.AddWithValue("@nominal", 0)
            .Parameters.AddWithValue("@admin", 0)
            .Parameters.AddWithValue("@denda", 0)
            .Parameters.AddWithValue("@response_code", "11")
            .Parameters.AddWithValue("@message", "DUPLICATE REFF_ID")
            .Parameters.AddWithValue("@price", 0)
            .Parameters.AddWithValue("@selling_price", 0)
            .Parameters.AddWithValue("@lembar_tagihan", 0)
            .Parameters.AddWithValue("@tgl_bayar", "")
            .Parameters.AddWithValue("@noref", "")
            .Parameters.AddWithValue("@tgl_inquiry", Date.Today.Date)

            .CommandText = "IF EXISTS (SELECT * FROM MoPulPostpaid WHERE ref_id=@ref_id) BEGIN UPDATE MoPulPostpaid SET tr_id=@tr_id,code=@code,hp=@hp," &
                            "tr_name=@tr_name,period=@period,nominal=@nominal,admin=@admin,denda=@denda,response_code=@response_code,message=@message," &
                            "price=@price,selling_price=@selling_price,lembar_tagihan=@lembar_tagihan,tgl_bayar=@tgl_bayar,noref=@noref " &
                            "WHERE ref_id=@ref_id End Else INSERT INTO MoPulPostpaid VALUES(@tr_id,@code,@hp,@tr_name,@period,@nominal,@admin,@denda,@ref_id," &
                            "@response_code,@message,@price,@selling_price,@lembar_tagihan,@tgl_bayar,@noref,@tgl_inquiry,'')"
            .ExecuteNonQuery()

        End With

    End Sub
    ''' <summary>
    ''' Uses the same ID scheme as GET_Reff but reads MoPulPostpaid. The prepaid and postpaid
    ''' counters are therefore independent, and both can produce the same ID text.
    ''' </summary>
    Sub GET_Reff_Inquiry()
        Dim Numbering As String
        Dim C_Num As Integer
        Dim CmdMaxNum As New SqlClient.SqlCommand("SELECT MAX([Ref_ID]) AS MaxID FROM MoPulPostpaid " & "WHERE Ref_ID LIKE @Prefix + '%'", CONN.Open)
        CmdMaxNum.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd"))
        Dim lastdigit
        lastdigit = CmdMaxNum.ExecuteScalar
        If lastdigit Is DBNull.Value Then
            C_Num = 1
            Numbering = 1
        Else
            ' As in GET_Reff, removing 8 characters assumes the branch code and computer ID
            ' together take two characters.
            C_Num = lastdigit.Remove(0, 8)
            C_Num = C_Num + 1
            Numbering = C_Num.ToString
        End If
        Dim Nol As String
        Dim ID As Integer = Numbering.Length
        If ID = 1 Then
            Nol = "000"
        ElseIf ID = 2 Then
            Nol = "00"
        ElseIf ID = 3 Then
            Nol = "0"
        ElseIf ID = 4 Then
            Nol = ""
        End If
        Dim Hasil As String = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & Nol & C_Num.ToString
        txtReff_ID_Postpaid.Text = Hasil
    End Sub

    ''' <summary>
    ''' Builds an inq-pasca request for CODE and the number on the form, signed with the postpaid
    ''' Ref_ID. It posts the request to URL_Bill and passes the reply to GET_Inquiry_Result. It
    ''' returns the inquiry table, or Nothing when no table was produced.
    ''' </summary>
    Private Function Inquiry_Postpaid(ByVal CODE As String)
        Dim Reff_ID As String = txtReff_ID_Postpaid.Text
        Using md5Hash As MD5 = MD5.Create()

            Dim sourceString As String
            sourceString = username & pass & Reff_ID
            signature = GetMd5Hash(md5Hash, sourceString)
        End Using

        Dim xml_header As String
        xml_header = "<?xml version=""1.0""?>" & vbNewLine
        xml_header = xml_header & "<mp>" & vbNewLine

        Dim xml_value_commands As String
        xml_value_commands = "<commands>inq-pasca</commands>" & vbNewLine

        Dim xml_value_username As String
        xml_value_username = "<username>" & username & "</username>" & vbNewLine

        Dim xml_value_code As String
        xml_value_code = "<code>" & CODE & "</code>" & vbNewLine

        Dim xml_value_hp As String
        xml_value_hp = "<hp>" & txtNumber.Text & "</hp>" & vbNewLine

        Dim xml_value_ref_id As String
        xml_value_ref_id = "<ref_id>" & Reff_ID & "</ref_id>" & vbNewLine

        Dim xml_value_sign As String
        xml_value_sign = "<sign>" & signature & "</sign>" & vbNewLine

        Dim xml_value_month As String
        ' Every inquiry asks for one month.
        xml_value_month = "<month>1</month>" & vbNewLine

        Dim xml_footer As String
        xml_footer = "</mp>"
        Dim xml_submit As String
        xml_submit = xml_header & xml_value_commands & xml_value_username & xml_value_code & xml_value_hp & xml_value_ref_id & xml_value_sign & xml_value_month & xml_footer

        Try
            'Create a new request
            Dim request As HttpWebRequest = HttpWebRequest.Create(URL_Bill)

            'Send the data via post method
            Dim postString As String = xml_submit
            Dim postData As Byte() = Encoding.ASCII.GetBytes(postString)

            request.Method = "POST"
            request.ContentType = "application/xml"
            request.ContentLength = postData.Length

            'your request timeout
            'default : 100 seconds (100000 milliseconds)
            request.Timeout = 30000

            Using requestStream As Stream = request.GetRequestStream()
                requestStream.Write(postData, 0, postData.Length)
            End Using

            ' Get Response
            Dim response As HttpWebResponse = request.GetResponse()

            'Get result
            doc = New XmlDocument()

            Dim xmlReader As XmlTextReader = Nothing

            xmlReader = New XmlTextReader(response.GetResponseStream())
            doc.Load(xmlReader)
            response.Close()

            ' Any exception inside GET_Inquiry_Result, such as a missing response_code element,
            ' also lands in the Catch below.
            GET_Inquiry_Result(CODE)

        Catch ex As Exception
            ' A failure clears the returned table and shows a connection message in place of the
            ' provider's reply.
            InquiryResult = Nothing
            RTBResponse.Text = "KONEKSI ERROR"
        End Try
        
        Return InquiryResult
    End Function
    Private Sub GET_Inquiry_Result(ByVal CODE As String)
        ' response_code is compared as a number, so "00" also counts as success, while "11" goes
        ' to the else branch.
        response_code = doc.DocumentElement.GetElementsByTagName("response_code")(0).InnerText.ToString
        If response_code = 0 Then
            tr_id = doc.DocumentElement.GetElementsByTagName("tr_id")(0).InnerText.ToString

            Dim myReader As New XmlNodeReader(doc)
            Dim myXML As New DataSet()
            myXML.ReadXml(myReader)
            ' The first table built from the reply is returned to the caller and is also the one
            ' saved by Save_Postpaid.
            InquiryResult = myXML.Tables(0)

            ' The row must be saved before Read_MoPulPostpaid runs below, since that call reads
            ' MoPulPostpaid by tr_id and Ref_ID.
            Save_Postpaid(myXML.Tables(0))


            ' Postpaid_Result opens as a child of MDI_Parent. Its CODE comes from the reply, not
            ' from the code that was sent.
            With Postpaid_Result
                .MdiParent = MDI_Parent
                .CODE = doc.DocumentElement.GetElementsByTagName("code")(0).InnerText.ToString
                .Text = "INQUIRY " & cboTipe.Text
                .str_id = tr_id
                .Show()
                .BringToFront()
                .Read_MoPulPostpaid(tr_id, txtReff_ID_Postpaid.Text)
            End With

        Else
            Try
                ' A failed inquiry may have no tr_id, so its absence is turned into an empty
                ' string.
                tr_id = doc.DocumentElement.GetElementsByTagName("tr_id")(0).InnerText.ToString
            Catch ex As Exception
                tr_id = ""
            End Try
            Dim CekRowes() As DataRow
            ' dtResponse comes from Create_Response_Dataset. If several rows share a code, the
            ' last one wins; if none matches, Result keeps its previous text.
            CekRowes = dtResponse.Select("Code='" & response_code & "'")
            For Each r As DataRow In CekRowes
                Result = r("Description") & vbNewLine & "Status : " & r("Status")
            Next
            RTBResponse.Text = Result
            'REff_ID Duplicate, maka generate yang baru
            If response_code = "11" Then
                ' The placeholder row takes the rejected ID before a new one is generated from the
                ' table.
                Save_Empty_Postpaid()
                GET_Reff_Inquiry()
            End If

        End If

    End Sub

    Private Sub btnNewReff_ID_Postpaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewReff_ID_Postpaid.Click
        ' Records the current postpaid Ref_ID as used and moves on to the next one.
        Save_Empty_Postpaid()
        GET_Reff_Inquiry()

    End Sub

    ''' <summary>
    ''' Sets up the form in a fixed order: Ref_IDs from the database first, then the account and
    ''' endpoints, then the product type, the response codes and the payment methods.
    ''' </summary>
    Private Sub Mopul_Load()
        Me.Cursor = Cursors.Default

        GET_Reff()
        GET_Reff_Inquiry()
        txtNumber.Select()

        ' PPOB_DevMode chooses between the account from settings with the production endpoints and
        ' a fixed test account with the test endpoints.
        If My.Settings.PPOB_DevMode = False Then
            username = My.Settings.MoPulUser
            pass = My.Settings.MoPulKey
            URL = "http://203.0.113.10:8003/v1/legacy/index"
            URL_Bill = "http://203.0.113.10:8999/api/v1/bill/check"
        Else
            username = "YOUR_DEV_USERNAME"
            pass = "YOUR_DEV_API_KEY"

            URL = "https://testprepaid.mobilepulsa.net/v1/legacy/index"
            URL_Bill = "https://testpostpaid.mobilepulsa.net/api/v1/bill/check"
        End If

        ' cboTipe must already contain at least one item, or setting index 0 throws.
        cboTipe.SelectedIndex = 0
        ' dtResponse has to be loaded here because GET_Inquiry_Result filters it whenever an
        ' inquiry fails.
        Create_Response_Dataset()

        ' "Kas" is added first and selected, and GET_Result skips the GET_NUM, INS_NUM and
        ' UPDATE_Transaksi calls only for that value.
        With cboCaraBayar
            .Items.Clear()
            .Items.Add("Kas")
            .Items.Add("Tabungan")
            .SelectedItem = cboCaraBayar.Items.Item(0)
        End With

    End Sub

    ''' <summary>
    ''' Loads all of MoPulPostpaidResponse into dtResponse, whose Code, Description and Status
    ''' columns GET_Inquiry_Result reads.
    ''' </summary>
    Sub Create_Response_Dataset()
        Dim strSelect As String = "SELECT * FROM MoPulPostpaidResponse"
        Dim adapter As New SqlClient.SqlDataAdapter(strSelect, CONN.Open)
        Dim ds As New DataSet
        adapter.Fill(ds, "ResponseCode")
        dtResponse = ds.Tables(0)

    End Sub
End Class

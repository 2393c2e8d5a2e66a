Imports System.IO
Imports System.Xml
Imports System.Net

Imports System.Security.Cryptography
Imports System.Text
Imports System.Security


''' <summary>
''' A Windows form that buys prepaid top-ups and handles postpaid bill inquiry and payment through
''' an XML-over-HTTP provider API, and records the outcomes in local SQL Server tables. Each request
''' is built as an &lt;mp&gt; XML string and signed with the lowercase MD5 hex of username, key and
''' a per-command suffix. It is posted with a 30-second timeout, and the reply is loaded into the
''' shared doc field, which the GET_*_Result handlers then read. Prepaid replies go through
''' GET_Result into MoPulPrepaid, MoPul_Transaksi and, when paid from savings, a TBS_Transaksi row,
''' while pending PLN Prepaid replies are polled by TimerCekStatus. Postpaid bills need an inquiry
''' that stores a tr_id before Pay_Postpaid can pay them, and new reference numbers are derived from
''' the day's MAX stored reference.
''' </summary>
Public Class MoPul_Bacup

    Private Saldo_Lalu As Double
    Private Nominal As Double
    Private Saldo As Double
    Private Normal_Post As String
    Private Locked_Saldo As Double
    Private Pengendapan As Double
    ''' <summary>
    ''' Set only by Cek_Harga and HITUNG_Saldo and reset by Clear_MopulText; btnTopup_Click calls
    ''' Topup only while this is True.
    ''' </summary>
    Public isSaldoCukup As Boolean = False
    ''' <summary>
    ''' Filled from TBLNasabah by CEK_Nasabah, or set to empty text when that column cannot be read.
    ''' </summary>
    Private TelegramID As String


    Dim username As String
    Dim pass As String
    ''' <summary>
    ''' Shared by every request builder: each one overwrites it with a fresh hash just before it
    ''' builds its XML, so its value is only meaningful for the request being built.
    ''' </summary>
    Dim signature As String
    Dim URL As String
    Dim URL_Bill As String
    ''' <summary>
    ''' Text shown in RTBResponse after a prepaid request or a postpaid inquiry error; GET_Result
    ''' and GET_Inquiry_Result write it and Topup and CekStatusPrepaid return it.
    ''' </summary>
    Dim Result As String
    ''' <summary>
    ''' Table 0 of the last successful postpaid inquiry reply, or Nothing after a connection
    ''' failure; Inquiry_Postpaid returns it.
    ''' </summary>
    Dim InquiryResult As DataTable
    ''' <summary>
    ''' Outcome text of the last postpaid payment or status check: "SUKSES", "PENDING", a
    ''' description looked up in dtResponse, "ERROR " plus the code, or "KONEKSI ERROR".
    ''' </summary>
    Dim PaymentResponse As String

    ''' <summary>
    ''' Copy of cboTipe.Text taken before a request; GET_Result uses it to decide whether the SN is
    ''' split into PLN Prepaid token fields and whether a pending reply starts polling.
    ''' </summary>
    Public Tipe As String
    ''' <summary>
    ''' Last parsed provider reply. It is written by every request except GetPriceList, which uses a
    ''' local document, and it is read afterwards by GET_Result, GET_Inquiry_Result and
    ''' GET_Payment_Result, so a reply must be loaded here before those handlers run.
    ''' </summary>
    Private doc As XmlDocument
    ''' <summary>
    ''' status, message, tr_id, balance and sn carry the latest prepaid reply into SAVE_Trx and
    ''' INSERT_Transaksi; values read by GET_Result keep a trailing newline.
    ''' </summary>
    Private status As String = ""
    Private message As String = ""
    Private tr_id As String = ""
    Private balance As String = ""
    Private sn As String = ""
    Private sn2 As String = ""
    Private response_code As String = ""
    ''' <summary>
    ''' Response-code lookup loaded from MoPulPostpaidResponse by Create_Response_Dataset during
    ''' load; postpaid error handling selects its Description and Status by Code.
    ''' </summary>
    Private dtResponse As DataTable
    Private dtResponsePrepaid As DataTable

    ''' <summary>
    ''' Counts TimerCekStatus ticks since it was last reset to 0; GET_Result shows 10 - CekCount as
    ''' a countdown and stops polling when it reaches 10.
    ''' </summary>
    Dim CekCount As Integer

    ''' <summary>
    ''' Applies the saved form colour, sizes the form to the MDI parent's height minus 98 pixels,
    ''' then runs Mopul_Load to set up references, endpoints and lookups.
    ''' </summary>
    Private Sub PPOB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        Me.Height = MDI_Parent.Height - 98
        Mopul_Load()
    End Sub

    ''' <summary>
    ''' Produces the request signature: the UTF-8 bytes of input are hashed to 16 bytes and written
    ''' as 32 lowercase hex characters, two per byte.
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
            sBuilder.Append(data(i).ToString("x2"))
        Next i

        ' Return the hexadecimal string. 
        Return sBuilder.ToString()

    End Function 'GetMd5Hash

    ''' <summary>
    ''' Queries the provider's deposit balance, signing with username &amp; key &amp; "bl", and
    ''' returns display text instead of throwing.
    ''' </summary>
    Private Function CheckBalance()
        Try
            Using md5Hash As MD5 = MD5.Create()

                Dim sourceString As String
                sourceString = username & pass & "bl"
                signature = GetMd5Hash(md5Hash, sourceString)

            End Using

            'XML Header
            Dim xml_header As String
            ' The XML is assembled by plain concatenation with no escaping, so every value placed
            ' between tags goes out exactly as typed.
            xml_header = "<?xml version=""1.0""?>" & vbNewLine
            xml_header = xml_header & "<mp>" & vbNewLine

            Dim xml_value_commands As String
            xml_value_commands = "<commands>balance</commands>" & vbNewLine

            Dim xml_value_username As String
            xml_value_username = "<username>" & username & "</username>" & vbNewLine

            Dim xml_value_sign As String
            xml_value_sign = "<sign>" & signature & "</sign>" & vbNewLine

            Dim xml_footer As String
            xml_footer = "</mp>"

            Dim xml_submit As String
            xml_submit = xml_header & xml_value_commands & xml_value_username & xml_value_sign & xml_footer

            'Create a new request
            Dim request As HttpWebRequest = HttpWebRequest.Create(URL)

            'Send the data via post method
            Dim postString As String = xml_submit
            ' The ContentLength is taken from these ASCII bytes, so it matches what is written to
            ' the request stream.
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
            Try
                ' All text nodes of the reply are joined by InnerText; with the marker "SUCCESS00"
                ' removed the rest must be a number, e.g. "SUCCESS00" followed by "150000" gives
                ' "150,000", formatted with no decimals.
                Return Format(Convert.ToDecimal(doc.InnerText.ToString.Replace("SUCCESS00", "")), "###,##0")

            Catch ex As Exception
                ' When the remaining text is not numeric, the raw reply text is shown as it is.
                Return doc.InnerText.ToString
            End Try

        Catch ex As Exception
            ' Connection, timeout and XML parse errors all become "ERROR" plus the exception
            ' message, so the caller always gets text.
            Return ("ERROR " & vbNewLine & ex.Message.ToString) & ""
        End Try
    End Function

    ''' <summary>
    ''' Sends a top-up for txtNumber using the product code in txtKodePulsa under the reference in
    ''' txtReff_ID, and returns the text for RTBResponse that GET_Result builds.
    ''' </summary>
    Private Function Topup()
        Dim reff_id As String = txtReff_ID.Text

        Using md5Hash As MD5 = MD5.Create()

            Dim sourceString As String
            ' The top-up signature uses the reference number as suffix, so the hash changes with
            ' each new txtReff_ID.
            sourceString = username & pass & reff_id
            signature = GetMd5Hash(md5Hash, sourceString)

        End Using


        'XML Header
        Dim xml_header As String
        xml_header = "<?xml version=""1.0""?>" & vbNewLine
        xml_header = xml_header & "<mp>" & vbNewLine

        Dim xml_value_commands As String
        xml_value_commands = "<commands>topup</commands>" & vbNewLine

        Dim xml_value_username As String
        xml_value_username = "<username>" & username & "</username>" & vbNewLine

        Dim xml_value_ref_id As String
        xml_value_ref_id = "<ref_id>" & reff_id & "</ref_id>" & vbNewLine

        Dim xml_value_hp As String
        xml_value_hp = "<hp>" & txtNumber.Text & "</hp>" & vbNewLine

        Dim xml_value_pulsa_code As String
        xml_value_pulsa_code = "<pulsa_code>" & txtKodePulsa.Text & "</pulsa_code>" & vbNewLine

        Dim xml_value_sign As String
        xml_value_sign = "<sign>" & signature & "</sign>" & vbNewLine

        Dim xml_footer As String
        xml_footer = "</mp>"

        Dim xml_submit As String
        xml_submit = xml_header & xml_value_commands & xml_value_username & xml_value_ref_id & xml_value_hp & xml_value_pulsa_code & xml_value_sign & xml_footer

        Try
            'Create a new request
            Dim request As HttpWebRequest = HttpWebRequest.Create(URL)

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

            ' GET_Result stores the transaction, prints, posts the accounts and moves to a new
            ' reference, and it runs inside this Try.
            GET_Result("Topup")

        Catch ex As Exception
            Try
                ' Any exception, including one raised while GET_Result processes a reply, is
                ' reported as a connection error with its message.
                Result = "KONEKSI ERROR" & vbNewLine & ex.Message.ToString
            Catch exx As Exception
                Result = "KONEKSI ERROR"
            End Try
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Asks the provider about the transaction under the current txtReff_ID with the inquiry
    ''' command; Method ("Auto" from the timer or "Manual" from CEK_Status) is handed to GET_Result
    ''' so it saves with UPDATE instead of inserting.
    ''' </summary>
    Private Function CekStatusPrepaid(ByVal Method As String)
        Dim reff_id As String = txtReff_ID.Text

        Using md5Hash As MD5 = MD5.Create()

            Dim sourceString As String
            sourceString = username & pass & reff_id
            signature = GetMd5Hash(md5Hash, sourceString)

        End Using


        'XML Header
        Dim xml_header As String
        xml_header = "<?xml version=""1.0""?>" & vbNewLine
        xml_header = xml_header & "<mp>" & vbNewLine

        Dim xml_value_commands As String
        xml_value_commands = "<commands>inquiry</commands>" & vbNewLine

        Dim xml_value_username As String
        xml_value_username = "<username>" & username & "</username>" & vbNewLine

        Dim xml_value_ref_id As String
        xml_value_ref_id = "<ref_id>" & reff_id & "</ref_id>" & vbNewLine

        Dim xml_value_sign As String
        xml_value_sign = "<sign>" & signature & "</sign>" & vbNewLine

        Dim xml_footer As String
        xml_footer = "</mp>"

        Dim xml_submit As String
        xml_submit = xml_header & xml_value_commands & xml_value_username & xml_value_ref_id & xml_value_sign & xml_footer

        Try
            'Create a new request
            Dim request As HttpWebRequest = HttpWebRequest.Create(URL)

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


            GET_Result(Method)


        Catch ex As Exception

            ' doc is the shared field, so if the failure happens after a reply was loaded (for
            ' example inside GET_Result) that reply's text is shown; if no reply was ever loaded
            ' the fixed connection-error text is used.
            If doc IsNot Nothing Then
                Result = doc.InnerText.ToString
            Else
                Result = "KONEKSI ERROR"
            End If
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Interprets a prepaid reply in doc. Status 1 means success, 0 means pending, and any other
    ''' value means failed. Source "Topup" inserts a new MoPulPrepaid row and posts the sale, while
    ''' "Auto" and "Manual" update the existing row. Each finished case clears the form and issues a
    ''' new reference.
    ''' </summary>
    Private Sub GET_Result(ByVal Source As String)
        ' The newline is kept in status, which is also what SAVE_Trx stores. The comparisons below
        ' rely on VB converting this string to a number.
        status = doc.DocumentElement.GetElementsByTagName("status")(0).InnerText.ToString & vbNewLine
        If status = 1 Then
            message = doc.DocumentElement.GetElementsByTagName("message")(0).InnerText.ToString & vbNewLine
            sn = doc.DocumentElement.GetElementsByTagName("sn")(0).InnerText.ToString & vbNewLine
            balance = doc.DocumentElement.GetElementsByTagName("balance")(0).InnerText.ToString & vbNewLine
            tr_id = doc.DocumentElement.GetElementsByTagName("tr_id")(0).InnerText.ToString & vbNewLine

            If Tipe = "PLN Prepaid" Then
                CekCount = 0
                Dim SNData() As String
                ' PLN Prepaid serial numbers are expected to hold at least five "/"-separated
                ' parts: for "A/B/C/D/E" the token is A, the name B, the tariff "C/D" and the kWh
                ' E. Fewer parts raise an index error.
                SNData = sn.Split("/")
                With DP_Listrik
                    .IDPEL = txtNumber.Text
                    .TOKEN = SNData(0)
                    .NAMA = SNData(1)
                    .TARIF = SNData(2) & "/" & SNData(3)
                    .KWH = SNData(4)
                    If Source = "Topup" Then
                        'Print
                        .Print_To_Printer()
                        'Save_Transaksi


                        SAVE_Trx("SAVE")
                        If cboCaraBayar.Text <> "Kas" Then
                            GET_NUM()
                            INS_NUM()
                            UPDATE_Transaksi()
                        End If
                        ' The sale ledger gets cost, price and profit, where profit is computed in
                        ' Decimal: a price of 52500 against a cost of 50000 records 2500.
                        INSERT_Transaksi(CDbl(txtHPP.Text), CDbl(txtHarga.Text), Convert.ToDouble(Convert.ToDecimal(txtHarga.Text) - Convert.ToDecimal(txtHPP.Text)))

                    ElseIf Source = "Auto" Then
                        ' A successful polled result ends the automatic checks before printing, so
                        ' the timer cannot save the same transaction again.
                        TimerCekStatus.Stop()
                        'print
                        .Print_To_Printer()
                        SAVE_Trx("UPDATE")
                    ElseIf Source = "Manual" Then
                        ' A manual status check asks whether to print instead of printing at once,
                        ' and the row is updated either way.
                        Msg = MsgBox("Cetak?", vbQuestion + vbYesNo)
                        If Msg = vbYes Then
                            .Print_To_Printer()
                        End If
                        SAVE_Trx("UPDATE")
                    End If
                End With
            Else
                ' Non-PLN successes skip the token split and printing but post exactly as a PLN
                ' top-up would.
                If Source = "Topup" Then
                    SAVE_Trx("SAVE")
                    If cboCaraBayar.Text <> "Kas" Then
                        GET_NUM()
                        INS_NUM()
                        UPDATE_Transaksi()
                    End If
                    INSERT_Transaksi(CDbl(txtHPP.Text), CDbl(txtHarga.Text), Convert.ToDouble(Convert.ToDecimal(txtHarga.Text) - Convert.ToDecimal(txtHPP.Text)))
                Else
                    SAVE_Trx("UPDATE")
                End If
            End If
            ' The success text joins message, serial number, transaction id and remaining deposit
            ' balance. Clearing the form and calling GET_Reff afterwards means the next purchase
            ' cannot reuse this reference.
            Result = message & "SN : " & sn & vbNewLine & "TR_ID : " & tr_id & "SALDO : " & balance
            Clear_MopulText()
            GET_Reff()
        ElseIf status = 0 Then
            message = doc.DocumentElement.GetElementsByTagName("message")(0).InnerText.ToString & vbNewLine
            sn = ""
            balance = ""
            ' No serial number or balance exists yet, so only the provider's tr_id is kept for
            ' INSERT_Transaksi and the stored row.
            tr_id = doc.DocumentElement.GetElementsByTagName("tr_id")(0).InnerText.ToString & vbNewLine

            If Source = "Topup" Then
                SAVE_Trx("SAVE")

                If cboCaraBayar.Text <> "Kas" Then
                    GET_NUM()
                    INS_NUM()
                    UPDATE_Transaksi()
                End If
                INSERT_Transaksi(CDbl(txtHPP.Text), CDbl(txtHarga.Text), Convert.ToDouble(Convert.ToDecimal(txtHarga.Text) - Convert.ToDecimal(txtHPP.Text)))
                'save Transaksi

                If Tipe = "PLN Prepaid" Then
                    ' Pending PLN Prepaid top-ups keep the form and reference in place while
                    ' TimerCekStatus re-queries the same txtReff_ID with "Auto".
                    TimerCekStatus.Start()
                Else
                    Result = message & "SN : " & sn & vbNewLine & "TR_ID : " & tr_id & "SALDO : " & balance
                    Clear_MopulText()
                    GET_Reff()
                End If

            Else
                If Tipe = "PLN Prepaid" And Source = "Auto" Then
                    ' Shows how many polls remain; for example the tick that runs with CekCount =
                    ' 3 shows 7. On the call where CekCount has reached 10 polling stops, the row
                    ' is updated as still pending, and a new reference is issued.
                    Result = "CEK TRANSAKSI OTOMATIS" & vbNewLine & "MOHON TUNGGU...(" & 10 - CekCount & ")"
                    If CekCount = 10 Then
                        TimerCekStatus.Stop()
                        SAVE_Trx("UPDATE")
                        Clear_MopulText()
                        GET_Reff()

                    End If
                Else
                    ' A pending reply to a manual check, or a pending non-PLN reply outside the
                    ' top-up path, is shown and the form moves on to a new reference.
                    Result = message & "SN : " & sn & vbNewLine & "TR_ID : " & tr_id & "SALDO : " & balance
                    Clear_MopulText()
                    GET_Reff()
                End If
            End If


        Else
            ' Failed or unknown status: polling and the counter are reset, and the serial number,
            ' balance and tr_id are blanked before saving, so no sale is posted to the ledgers for
            ' this reference.
            TimerCekStatus.Stop()
            CekCount = 0
            message = doc.DocumentElement.GetElementsByTagName("message")(0).InnerText.ToString & vbNewLine
            balance = ""
            tr_id = ""
            sn = ""
            Result = message & "SN : " & sn & vbNewLine & "TR_ID : " & tr_id & "SALDO : " & balance

            ' A failed first top-up reply still inserts a row, which keeps the reference used so
            ' GET_Reff advances past it.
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
    ''' Rebuilds MoPulPriceList from the provider's active price list (signed with "pl"). Some
    ''' product types are dropped and a selling price is computed for each item. Returns Nothing on
    ''' success, or "ERROR" after showing the exception.
    ''' </summary>
    Public Function GetPriceList()
        Try
            Using md5Hash As MD5 = MD5.Create()

                Dim sourceString As String
                sourceString = username & pass & "pl"
                signature = GetMd5Hash(md5Hash, sourceString)

            End Using


            'XML Header
            Dim xml_header As String
            xml_header = "<?xml version=""1.0""?>" & vbNewLine
            xml_header = xml_header & "<mp>" & vbNewLine

            Dim xml_value_commands As String
            xml_value_commands = "<commands>pricelist</commands>" & vbNewLine

            Dim xml_value_username As String
            xml_value_username = "<username>" & username & "</username>" & vbNewLine

            Dim xml_value_sign As String
            xml_value_sign = "<sign>" & signature & "</sign>" & vbNewLine

            Dim xml_value_status As String
            xml_value_status = "<status>active</status>" & vbNewLine

            Dim xml_footer As String
            xml_footer = "</mp>"

            Dim xml_submit As String
            xml_submit = xml_header & xml_value_commands & xml_value_username & xml_value_sign & xml_value_status & xml_footer

            'create new request
            Dim request As HttpWebRequest = HttpWebRequest.Create(URL)

            'send the data via post method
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
            Dim doc As New XmlDocument()
            Dim xmlReader As XmlTextReader = Nothing

            xmlReader = New XmlTextReader(response.GetResponseStream())
            doc.Load(xmlReader)
            response.Close()

            ' The reply XML is read into a DataSet, and the first table inferred from it is taken
            ' as the price rows, with columns such as pulsa_code, pulsa_op, pulsa_nominal,
            ' pulsa_type, pulsa_price and masaaktif.
            Dim myReader As New XmlNodeReader(doc)
            Dim myXML As New DataSet()
            myXML.ReadXml(myReader)
            Dim myDatatable As DataTable
            myDatatable = myXML.Tables(0)
            Dim CekBaris() As DataRow
            ' Rows of each listed pulsa_type are only marked deleted here; AcceptChanges below
            ' removes them, so the insert loop never reaches them.
            CekBaris = myDatatable.Select("pulsa_type='malaysia'")
            For Each r As DataRow In CekBaris
                r.Delete()
            Next

            CekBaris = myDatatable.Select("pulsa_type='bangladesh'")
            For Each r As DataRow In CekBaris
                r.Delete()
            Next

            CekBaris = myDatatable.Select("pulsa_type='srilanka'")
            For Each r As DataRow In CekBaris
                r.Delete()
            Next

            CekBaris = myDatatable.Select("pulsa_type='nepal'")
            For Each r As DataRow In CekBaris
                r.Delete()
            Next

            CekBaris = myDatatable.Select("pulsa_type='taiwan'")
            For Each r As DataRow In CekBaris
                r.Delete()
            Next

            CekBaris = myDatatable.Select("pulsa_type='china'")
            For Each r As DataRow In CekBaris
                r.Delete()
            Next

            CekBaris = myDatatable.Select("pulsa_type='philipines'")
            For Each r As DataRow In CekBaris
                r.Delete()
            Next

            CekBaris = myDatatable.Select("pulsa_type='singapore'")
            For Each r As DataRow In CekBaris
                r.Delete()
            Next

            CekBaris = myDatatable.Select("pulsa_type='thailand'")
            For Each r As DataRow In CekBaris
                r.Delete()
            Next

            CekBaris = myDatatable.Select("pulsa_type='vietnam'")
            For Each r As DataRow In CekBaris
                r.Delete()
            Next

            CekBaris = myDatatable.Select("pulsa_type='voucher'")
            For Each r As DataRow In CekBaris
                r.Delete()
            Next

            CekBaris = myDatatable.Select("pulsa_type='game'")
            For Each r As DataRow In CekBaris
                r.Delete()
            Next
            ' After AcceptChanges the deleted rows are gone from Rows, and iterating them no
            ' longer throws for deleted-row access.
            myDatatable.AcceptChanges()

            Dim cmd As New SqlClient.SqlCommand
            With cmd
                .Connection = CONN.Open
                ' The whole table is emptied before the first insert, so an exception during the
                ' loop leaves only the rows inserted up to that point.
                .CommandText = "DELETE FROM MoPulPriceList"
                .ExecuteNonQuery()
            End With


            For Each row As DataRow In myDatatable.Rows
                With cmd
                    .Parameters.Clear()
                    Dim Kode As String = row("pulsa_op")
                    Dim SebutNama As String = row("pulsa_nominal")
                    ' This local Tipe shadows the class field, so loading the price list does not
                    ' change the type used by GET_Result.
                    Dim Tipe As String = row("pulsa_type")
                    Dim HPP As Double = Convert.ToDecimal(row("pulsa_price"))
                    Dim Hrg As Double
                    Dim ValNominal As Double
                    If Kode.ToUpper = "PLN" Then
                        ' For the PLN operator the price is cost plus 2500 when the nominal is
                        ' numeric, and the nominal label becomes e.g. "100,000".
                        Hrg = HPP + 2500
                        Try
                            ValNominal = Convert.ToDecimal(SebutNama)
                            SebutNama = Format(ValNominal, "###,##0")
                        Catch ex As Exception
                            ' Fallback markup: cost plus 5%, rounded up to the next thousand; a
                            ' cost of 20300 gives 21315, so 21.315 thousand rounds up to 22000.
                            Hrg = Math.Ceiling(((HPP + ((HPP * 5) / 100)) / 1000)) * 1000
                            SebutNama = row("pulsa_nominal")
                        End Try
                    Else
                        If Tipe.ToUpper = "PULSA" Then
                            Try
                                ValNominal = Convert.ToDecimal(SebutNama)
                                ' Pulsa prices come from the face value rather than the cost:
                                ' nominal 10000 sells for 12000 and is labelled "10,000".
                                Hrg = ValNominal + 2000
                                SebutNama = Format(ValNominal, "###,##0")
                            Catch ex As Exception
                                Hrg = Math.Ceiling(((HPP + ((HPP * 5) / 100)) / 1000)) * 1000
                                SebutNama = row("pulsa_nominal")
                            End Try
                        Else
                            Hrg = Math.Ceiling(((HPP + ((HPP * 5) / 100)) / 1000)) * 1000
                        End If
                    End If

                    .Parameters.AddWithValue("@Kode", row("pulsa_code"))
                    .Parameters.AddWithValue("@Operator", row("pulsa_op"))
                    .Parameters.AddWithValue("@Nominal", SebutNama)
                    .Parameters.AddWithValue("@HPP", Convert.ToDecimal(row("pulsa_price")))
                    .Parameters.AddWithValue("@Harga", Hrg)
                    .Parameters.AddWithValue("@Tipe", row("pulsa_type"))

                    .Parameters.AddWithValue("@MasaAktif", row("masaaktif"))
                    ' Pulsa, data and PLN items get an item name of operator plus nominal, and
                    ' other types use the raw nominal text.
                    If Tipe.ToUpper = "PULSA" Or Tipe.ToUpper = "DATA" Or Tipe.ToUpper = "PLN" Then
                        .Parameters.AddWithValue("@NamaBrg", row("pulsa_op") & " " & SebutNama)
                    Else
                        .Parameters.AddWithValue("@NamaBrg", row("pulsa_nominal"))

                    End If


                    ' The positional INSERT relies on MoPulPriceList having exactly these seven
                    ' columns in this order.
                    .CommandText = "INSERT INTO MoPulPriceList VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
                    .ExecuteNonQuery()
                End With
            Next

            Return Nothing
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return "ERROR"
        End Try
    End Function

    ''' <summary>
    ''' Puts the next prepaid reference into txtReff_ID, built from KodeCabang, IDKomputer, the date
    ''' as yyMMdd and a counter that restarts each day, taken from the largest matching Ref_ID in
    ''' MoPulPrepaid. A reference only counts as used once a row with it is stored.
    ''' </summary>
    Public Sub GET_Reff()
        Dim Numbering As String
        Dim C_Num As Integer
        Dim CmdMaxNum As New SqlClient.SqlCommand("SELECT MAX([Ref_ID]) AS MaxID FROM MoPulPrepaid " & "WHERE Ref_ID LIKE @Prefix + '%'", CONN.Open)
        CmdMaxNum.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd"))
        Dim lastdigit
        lastdigit = CmdMaxNum.ExecuteScalar
        ' No reference today yet, so counting starts at 1.
        If lastdigit Is DBNull.Value Then
            C_Num = 1
            Numbering = 1
        Else
            ' The first eight characters are stripped and the rest is read as the counter. This
            ' yields the counter only when KodeCabang and IDKomputer together are two characters:
            ' a two-character prefix, then six date digits, then "0007" gives 7, and the next is
            ' 8.
            C_Num = lastdigit.Remove(0, 8)
            C_Num = C_Num + 1
            Numbering = C_Num.ToString
        End If
        Dim Nol As String
        Dim ID As Integer = Numbering.Length
        ' The counter is left-padded to four digits, so 8 becomes "0008". From five digits on no
        ' branch matches, Nol stays Nothing and concatenates as empty, so 12345 is appended
        ' unpadded.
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
        txtReff_ID.Text = Hasil
    End Sub

    ''' <summary>
    ''' Writes the current prepaid fields to MoPulPrepaid under txtReff_ID. "SAVE" inserts a new row
    ''' and any other value updates the existing one. The update leaves Tgl_Trx and Pay_Tipe as they
    ''' were first stored.
    ''' </summary>
    Private Sub SAVE_Trx(ByVal SaveTipe As String)
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Ref_ID", txtReff_ID.Text)
            .Parameters.AddWithValue("@Tujuan", txtNumber.Text)
            .Parameters.AddWithValue("@Code", txtKodePulsa.Text)
            .Parameters.AddWithValue("@Status", status)
            .Parameters.AddWithValue("@Message", message)
            .Parameters.AddWithValue("@SN", sn)
            .Parameters.AddWithValue("@Balance", balance)
            .Parameters.AddWithValue("@tr_id", tr_id)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Pay_Tipe", cboTipe.Text)
            If SaveTipe = "SAVE" Then
                .CommandText = "INSERT INTO MoPulPrepaid (Ref_ID,Tujuan,Code,Status,Message,SN,Balance,tr_id,Tgl_Trx,Pay_Tipe) Values (@Ref_ID,@Tujuan,@Code,@Status,@Message,@SN,@Balance,@tr_id,@Tgl_Trx,@Pay_Tipe)"
            Else
                .CommandText = "UPDATE MoPulPrepaid SET Tujuan=@Tujuan,Code=@Code,Status=@Status,Message=@Message,SN=@SN,Balance=@Balance,tr_id=@tr_id WHERE Ref_ID=@Ref_ID"
            End If
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Stores a placeholder row with message "FIX Auto" under the current reference before
    ''' generating a new one, because GET_Reff only moves past references that exist in
    ''' MoPulPrepaid.
    ''' </summary>
    Private Sub btnNewReff_ID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewReff_ID.Click
        message = "FIX Auto"
        status = ""
        balance = ""
        tr_id = ""
        sn = ""
        SAVE_Trx("SAVE")
        GET_Reff()

    End Sub

    ''' <summary>
    ''' Upserts each postpaid reply row into MoPulPostpaid by ref_id. The PostpaidUpselling setting
    ''' is multiplied by the number of bill sheets and added to admin, price and selling price.
    ''' </summary>
    Private Sub Save_Postpaid(ByVal dt As DataTable)
        Dim Cmd As New SqlClient.SqlCommand
        With Cmd
            .Connection = CONN.Open()

            For Each row As DataRow In dt.Rows
                Dim LembarTagihan As Integer
                Try
                    ' Replies without a readable lembar_tagihan count as one sheet, so the markup
                    ' is added once.
                    LembarTagihan = Convert.ToInt16(row("lembar_tagihan"))
                Catch ex As Exception
                    LembarTagihan = 1
                End Try
                .Parameters.Clear()
                .Parameters.AddWithValue("@ref_id", row("ref_id"))
                .Parameters.AddWithValue("@tr_id", row("tr_id"))
                .Parameters.AddWithValue("@code", row("code"))
                .Parameters.AddWithValue("@hp", row("hp"))
                .Parameters.AddWithValue("@tr_name", row("tr_name"))
                .Parameters.AddWithValue("@period", row("period"))
                .Parameters.AddWithValue("@nominal", row("nominal"))
                ' With PostpaidUpselling 1000 and 3 sheets, an admin fee of 2500 is stored as
                ' 5500, and price and selling price are raised by the same 3000.
                .Parameters.AddWithValue("@admin", row("admin") + (My.Settings.PostpaidUpselling * LembarTagihan))
                Try
                    ' Reading a column the reply lacks throws, so a missing denda is stored as 0
                    ' and a missing noref as empty text.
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
                    ' The datetime value itself is not stored; its presence only decides whether
                    ' tgl_bayar becomes today's date as yyyy-MM-dd or stays empty.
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
                .Parameters.AddWithValue("@tgl_inquiry", Today.Date)
                ' The insert branch lists values by position and ends with an empty last column,
                ' so it depends on MoPulPostpaid's column order.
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
    ''' Changes only the message of an existing postpaid row; a ref_id with no row updates nothing.
    ''' </summary>
    Private Sub Save_Pending_Postpaid(ByVal ref_id As String, ByVal message As String)
        Dim Cmd As New SqlClient.SqlCommand
        With Cmd
            .Connection = CONN.Open()
            .Parameters.Clear()
            .Parameters.AddWithValue("@ref_id", ref_id)
            .Parameters.AddWithValue("@message", message)
            .CommandText = "UPDATE MoPulPostpaid SET message=@message WHERE ref_id=@ref_id "


            .ExecuteNonQuery()

        End With

    End Sub

    ''' <summary>
    ''' Records the current postpaid reference as a blank bill with response code "11" and message
    ''' "DUPLICATE REFF_ID", which makes GET_Reff_Inquiry advance past it.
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
    ''' Same scheme as GET_Reff (four-digit padded daily counter after the branch, computer and date
    ''' prefix, eight leading characters stripped), but it counts from MoPulPostpaid and fills
    ''' txtReff_ID_Postpaid.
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
    ''' Sends a one-month bill inquiry for txtNumber under product CODE and the postpaid reference,
    ''' signed with the reference. GET_Inquiry_Result saves the bill and opens the result form.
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

            ' Parsing and saving happen inside this Try, so a failure there is also reported as a
            ' connection error with InquiryResult set to Nothing.
            GET_Inquiry_Result(CODE)

        Catch ex As Exception
            InquiryResult = Nothing
            RTBResponse.Text = "KONEKSI ERROR"
        End Try
        
        Return InquiryResult
    End Function
    ''' <summary>
    ''' Handles an inquiry reply. Response code 0 stores the bill and opens Postpaid_Result for it,
    ''' and other codes show the matching text from dtResponse.
    ''' </summary>
    Private Sub GET_Inquiry_Result(ByVal CODE As String)
        response_code = doc.DocumentElement.GetElementsByTagName("response_code")(0).InnerText.ToString
        If response_code = 0 Then
            tr_id = doc.DocumentElement.GetElementsByTagName("tr_id")(0).InnerText.ToString

            Dim myReader As New XmlNodeReader(doc)
            Dim myXML As New DataSet()
            myXML.ReadXml(myReader)
            InquiryResult = myXML.Tables(0)

            ' The bill must be saved before Read_MoPulPostpaid below, since the result form loads
            ' the bill by tr_id and reference.
            Save_Postpaid(myXML.Tables(0))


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
                tr_id = doc.DocumentElement.GetElementsByTagName("tr_id")(0).InnerText.ToString
            Catch ex As Exception
                tr_id = ""
            End Try
            Dim CekRowes() As DataRow
            ' The code is placed inside a quoted filter, so lookup is by exact text; when several
            ' rows match, the last one's text wins.
            CekRowes = dtResponse.Select("Code='" & response_code & "'")
            For Each r As DataRow In CekRowes
                Result = r("Description") & vbNewLine & "Status : " & r("Status")
            Next
            RTBResponse.Text = Result
            'REff_ID Duplicate, maka generate yang baru
            If response_code = "11" Then
                Save_Empty_Postpaid()
                GET_Reff_Inquiry()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Pays a previously inquired bill by its provider tr_id, signing with that tr_id.
    ''' ref_id_pending names the MoPulPostpaid row to mark if the payment is pending. There is no
    ''' Try here, so network and XML errors reach the caller.
    ''' </summary>
    Public Function Pay_Postpaid(ByVal tr_id As String, ByVal ref_id_pending As String)
        If tr_id = "" Then
            MsgBox("Mohon Lakukan Cek Pembayaran Terlebih Dahulu")
            Return Nothing
        End If
        Using md5Hash As MD5 = MD5.Create()

            Dim sourceString As String
            sourceString = username & pass & tr_id
            signature = GetMd5Hash(md5Hash, sourceString)
        End Using
        
        'Data XML sebagai body
        Dim xml_header As String
        xml_header = "<?xml version=""1.0""?>" & vbNewLine
        xml_header = xml_header & "<mp>" & vbNewLine

        Dim xml_value_commands As String
        xml_value_commands = "<commands>pay-pasca</commands>" & vbNewLine

        Dim xml_value_username As String
        xml_value_username = "<username>" & username & "</username>" & vbNewLine

        Dim xml_value_tr_id As String
        xml_value_tr_id = "<tr_id>" & tr_id & "</tr_id>" & vbNewLine

        Dim xml_value_sign As String
        xml_value_sign = "<sign>" & signature & "</sign>" & vbNewLine

        Dim xml_footer As String
        xml_footer = "</mp>"
        Dim xml_submit As String
        xml_submit = xml_header & xml_value_commands & xml_value_username & xml_value_tr_id & xml_value_sign & xml_footer

        'Create a new request
        Dim request As HttpWebRequest = HttpWebRequest.Create(URL_Bill)

        'send the data via post method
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

        GET_Payment_Result(ref_id_pending)

        'Xml Response
        Return PaymentResponse
    End Function

    ''' <summary>
    ''' Interprets a payment or status reply in doc. Code 0 saves the paid bill, and 5, 39 or 201
    ''' are treated as pending with only the message updated. Other codes blank tr_id and build an
    ''' error text.
    ''' </summary>
    Private Sub GET_Payment_Result(ByVal ref_id_pending As String)
        response_code = doc.DocumentElement.GetElementsByTagName("response_code")(0).InnerText.ToString
        If response_code = 0 Then
            tr_id = doc.DocumentElement.GetElementsByTagName("tr_id")(0).InnerText.ToString
            Dim myReader As New XmlNodeReader(doc)
            Dim myXML As New DataSet()
            myXML.ReadXml(myReader)
            PaymentResponse = "SUKSES"
            Save_Postpaid(myXML.Tables(0))

        ElseIf response_code = 5 Or response_code = 39 Or response_code = 201 Then
            PaymentResponse = "PENDING"
            Save_Pending_Postpaid(ref_id_pending, "PENDING")
        Else
            tr_id = ""
            PaymentResponse = "ERROR " & response_code
            Dim CekRowes() As DataRow
            CekRowes = dtResponse.Select("Code='" & response_code & "'")
            For Each r As DataRow In CekRowes
                ' Without a matching row in dtResponse the text stays "ERROR " plus the raw code.
                PaymentResponse = r("Description") & vbNewLine & r("Status")
            Next
        End If

    End Sub

    ''' <summary>
    ''' Asks the provider for the status of a postpaid reference (signed with "cs") and reuses
    ''' GET_Payment_Result. The empty pending reference means a pending reply marks no row here.
    ''' </summary>
    Public Function Cek_StatusPostpaid(ByVal ref_id As String)

        If ref_id = "" Then
            MsgBox("Ref_ID NOT Found")
            Return Nothing
        End If
        Using md5Hash As MD5 = MD5.Create()

            Dim sourceString As String
            sourceString = username & pass & "cs"
            signature = GetMd5Hash(md5Hash, sourceString)

        End Using
        
        'Data XML sebagai body
        Dim xml_header As String
        xml_header = "<?xml version=""1.0""?>" & vbNewLine
        xml_header = xml_header & "<mp>" & vbNewLine

        Dim xml_value_commands As String
        xml_value_commands = "<commands>checkstatus</commands>" & vbNewLine

        Dim xml_value_username As String
        xml_value_username = "<username>" & username & "</username>" & vbNewLine

        Dim xml_value_tr_id As String
        xml_value_tr_id = "<ref_id>" & ref_id & "</ref_id>" & vbNewLine

        Dim xml_value_sign As String
        xml_value_sign = "<sign>" & signature & "</sign>" & vbNewLine

        Dim xml_footer As String
        xml_footer = "</mp>"
        Dim xml_submit As String
        xml_submit = xml_header & xml_value_commands & xml_value_username & xml_value_tr_id & xml_value_sign & xml_footer

        Try
            'Create a new request
            Dim request As HttpWebRequest = HttpWebRequest.Create(URL_Bill)

            'send the data via post method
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
            GET_Payment_Result("")

        Catch ex As Exception
            PaymentResponse = "KONEKSI ERROR"
        End Try
        'Xml Response
        Return PaymentResponse
    End Function

    ''' <summary>
    ''' Marks the current postpaid reference as used and issues a new one, so a stuck reference can
    ''' be abandoned.
    ''' </summary>
    Private Sub btnNewReff_ID_Postpaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewReff_ID_Postpaid.Click
        Save_Empty_Postpaid()
        GET_Reff_Inquiry()

    End Sub

    Private Sub Mopul_Load()
        Me.Cursor = Cursors.Default

        ' Both references come from database lookups only, so they are ready before the
        ' credentials and endpoints are chosen below.
        GET_Reff()
        GET_Reff_Inquiry()
        txtNumber.Select()

        ' PPOB_DevMode selects the account and the pair of endpoints: URL serves prepaid commands
        ' and URL_Bill serves postpaid commands.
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

        cboTipe.SelectedIndex = 0
        ' dtResponse must be loaded before any postpaid error reply is handled, since
        ' GET_Inquiry_Result and GET_Payment_Result select from it.
        Create_Response_Dataset()

        With cboCaraBayar
            .Items.Clear()
            .Items.Add("Kas")
            .Items.Add("Tabungan")
            ' Selecting "Kas" raises cboCaraBayar_SelectedIndexChanged, which clears the savings
            ' fields and hides the savings panel.
            .SelectedItem = cboCaraBayar.Items.Item(0)
        End With

    End Sub

    Sub Create_Response_Dataset()
        Dim strSelect As String = "SELECT * FROM MoPulPostpaidResponse"
        Dim adapter As New SqlClient.SqlDataAdapter(strSelect, CONN.Open)
        Dim ds As New DataSet
        adapter.Fill(ds, "ResponseCode")
        dtResponse = ds.Tables(0)

    End Sub


    ''' <summary>
    ''' Resets the purchase inputs, the cached reply fields and the savings panel, and sets
    ''' isSaldoCukup back to False, so each purchase must be priced and checked again.
    ''' </summary>
    Sub Clear_MopulText()
        cboTipe.SelectedIndex = 0
        txtNumber.Text = ""
        txtKodePulsa.Text = ""
        status = ""
        message = ""
        tr_id = ""
        balance = ""
        sn = ""
        sn2 = ""
        txtHarga.Text = ""
        RTBResponse.Text = ""
        CLEAR_Text()
        isSaldoCukup = False
        txtNumber.Select()
    End Sub

    Private Sub btnCheckBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckBalance.Click
        RTBResponse.Text = ""
        Me.Cursor = Cursors.WaitCursor
        Tipe = cboTipe.Text
        ' The response box shows the label above whatever CheckBalance returns, whether a
        ' formatted balance, raw reply text or an error.
        RTBResponse.Text = "SADLO" & vbNewLine & CheckBalance()
        RTBResponse.BringToFront()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnPriceList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPriceList.Click
        Try
            With PriceList
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Entry point for "Beli" and "Cek Tagihan". Postpaid types start an inquiry under a provider
    ''' product code. Pulsa/Data and PLN Prepaid short amounts are expanded into full product codes,
    ''' then priced and checked before Topup runs.
    ''' </summary>
    Private Sub btnTopup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopup.Click

        ' At least four characters are needed, because the Pulsa/Data path reads the first four as
        ' the operator prefix.
        If Len(txtNumber.Text) < 4 Then
            MsgBox("Nomor Salah")
            Exit Sub
        End If

        RTBResponse.Text = ""
        Me.Cursor = Cursors.WaitCursor
        If cboTipe.Text = "PLN Pasca Bayar" Then
            Inquiry_Postpaid("PLNPOSTPAID")
        ElseIf cboTipe.Text = "BPJS Kesehatan" Then
            Inquiry_Postpaid("BPJS")
        ElseIf cboTipe.Text = "Telkom Speedy dan Telkom PSTN" Then
            Inquiry_Postpaid("TELKOMPSTN")
        ElseIf cboTipe.Text = "Multi Finance (NON ADIRA)" Then
            Inquiry_Postpaid("FNMEGA")
        ElseIf cboTipe.Text = "TV Berlangganan (Non Telkom Vision)" Then
            Inquiry_Postpaid("TVBIG")
        ElseIf cboTipe.Text = "Telkom Vision" Then
            Inquiry_Postpaid("TVTLKMV")
        ElseIf cboTipe.Text = "Telepon Pascabayar" Then
            Inquiry_Postpaid("HPTHREE")
        ElseIf cboTipe.Text = "Internet (non Telkom Speedy and Telkom PSTN)" Then
            Inquiry_Postpaid("CBN")
        Else
            If cboTipe.Text = "Pulsa/Data" Then
                Dim ID1 As String = txtNumber.Text.Substring(0, 4)
                Dim CodeOpr As String = "pulsa"
                Dim hindosat() As String = {"0814", "0815", "0816", "0855", "0856", "0857", "0858"}
                Dim xld() As String = {"0817", "0818", "0819", "0859", "0877", "0878"}
                Dim haxis() As String = {"0838", "0837", "0831", "0832"}
                Dim htelkomsel() As String = {"0812", "0813", "0852", "0853", "0821", "0823", "0822", "0851"}
                Dim hsmart() As String = {"0881", "0882", "0883", "0884", "0885", "0886", "0887", "0888"}
                Dim hthree() As String = {"0896", "0897", "0898", "0899", "0895"}
                ' The operator is picked by the first four digits, with "pulsa" kept when none
                ' match; e.g. "0812..." becomes htelkomsel. The lists share no prefix, so at most
                ' one loop changes CodeOpr.
                For Each kode As String In hindosat
                    If kode = ID1 Then
                        CodeOpr = "hindosat"
                    End If
                Next
                For Each kode As String In xld
                    If kode = ID1 Then
                        CodeOpr = "xld"
                    End If
                Next
                For Each kode As String In haxis
                    If kode = ID1 Then
                        CodeOpr = "haxis"
                    End If
                Next
                For Each kode As String In htelkomsel
                    If kode = ID1 Then
                        CodeOpr = "htelkomsel"
                    End If
                Next
                For Each kode As String In hsmart
                    If kode = ID1 Then
                        CodeOpr = "hsmart"
                    End If
                Next
                For Each kode As String In hthree
                    If kode = ID1 Then
                        CodeOpr = "hthree"
                    End If
                Next

                ' A short amount becomes operator plus thousands, e.g. "10" becomes
                ' "htelkomsel10000". Any other text is taken as an already complete product code,
                ' and an empty code stops without buying.
                Select Case txtKodePulsa.Text
                    Case ""
                        Exit Sub
                    Case "5", "10", "10", "15", "20", "25", "30", "50", "100"
                        txtKodePulsa.Text = CodeOpr & txtKodePulsa.Text & "000"
                End Select
            ElseIf cboTipe.Text = "PLN Prepaid" Then

                ' PLN Prepaid amounts in thousands map to fixed hpln codes, e.g. "50" becomes
                ' "hpln50000"; other text is used as typed.
                Select Case txtKodePulsa.Text
                    Case ""
                        Exit Sub
                    Case "20"
                        txtKodePulsa.Text = "hpln20000"
                    Case "50"
                        txtKodePulsa.Text = "hpln50000"
                    Case "100"
                        txtKodePulsa.Text = "hpln100000"
                    Case "200"
                        txtKodePulsa.Text = "hpln200000"
                    Case "500"
                        txtKodePulsa.Text = "hpln500000"
                End Select
            End If
            Tipe = cboTipe.Text
            ' Cek_Harga sets isSaldoCukup, so Topup runs only when the code exists in
            ' MoPulPriceList and, for savings payments, the balance rules allow it.
            Cek_Harga()
            If isSaldoCukup Then
                RTBResponse.Text = Topup()
            End If
        End If
        RTBResponse.BringToFront()
        Me.Cursor = Cursors.Default

    End Sub

    Private Function GET_Provider_Array()
        Dim dummy As String() = {"0814", "0815", "0816", "0855", "0856", "0857", "0858"}
    End Function

    ''' <summary>
    ''' Loads the selling price (shown formatted) and cost for txtKodePulsa from MoPulPriceList,
    ''' then decides whether the purchase may go ahead for the chosen payment method.
    ''' </summary>
    Private Sub Cek_Harga()
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM MoPulPriceList WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodePulsa.Text)
        End With
        Reader = CMD.ExecuteReader
        Dim Ditemukan As Boolean = Reader.Read
        If Ditemukan Then
            txtHarga.Text = Format(Reader("Harga"), "###,##0")
            txtHPP.Text = Reader("HPP")

        End If
        ' The reader is closed before HITUNG_Saldo or any later command runs on the same
        ' connection.
        Reader.Close()
        If Not Ditemukan Then
            isSaldoCukup = False
            MsgBox("Kode Pulsa tidak ditemukan.", vbExclamation)
            Exit Sub
        End If
        If cboCaraBayar.Text = "Tabungan" Then
            ' Only savings payments are checked against a balance; cash is always allowed once the
            ' code is found.
            HITUNG_Saldo(Convert.ToDouble(txtHarga.Text))

        Else
            isSaldoCukup = True
        End If
    End Sub

    Private Sub btnCek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCek.Click
        With Prepaid_List
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Manual status check for the current prepaid reference. The later UPDATE runs after
    ''' GET_Result, so it writes whatever txtReff_ID and the reply fields hold at that point.
    ''' </summary>
    Public Sub CEK_Status()
        RTBResponse.Text = ""
        Me.Cursor = Cursors.WaitCursor
        Tipe = cboTipe.Text
        RTBResponse.Text = CekStatusPrepaid("Manual")
        RTBResponse.BringToFront()

        SAVE_Trx("UPDATE")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' CekCount is raised after the query, so GET_Result sees the count of earlier ticks: 0 on the
    ''' first tick, 10 on the eleventh.
    ''' </summary>
    Private Sub TimerCekStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCekStatus.Tick
        RTBResponse.Text = CekStatusPrepaid("Auto")
        CekCount += 1
    End Sub

    Private Sub cboTipe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboTipe.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNumber.Select()
        End If
    End Sub

    ''' <summary>
    ''' Adjusts labels and inputs to the chosen service. Postpaid types disable the product code and
    ''' relabel the button "Cek Tagihan". Entries whose text contains "=" disable input entirely,
    ''' and the remaining types buy with "Beli".
    ''' </summary>
    Private Sub cboTipe_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTipe.TextChanged
        txtNumber.Enabled = True
        If cboTipe.Text = "PLN Pasca Bayar" Then
            lblPhone.Text = "No.Meter/ID.PEL"
            btnTopup.Text = "Cek Tagihan"
            txtKodePulsa.Enabled = False
            lblKodePulsa.Text = ""
        ElseIf cboTipe.Text = "BPJS Kesehatan" Then
            lblPhone.Text = "No.VA"
            btnTopup.Text = "Cek Tagihan"
            txtKodePulsa.Enabled = False
            lblKodePulsa.Text = ""
        ElseIf cboTipe.Text = "Telkom Speedy dan Telkom PSTN" Then
            lblPhone.Text = "No.PSTN / No. Speedy"
            btnTopup.Text = "Cek Tagihan"
            txtKodePulsa.Enabled = False
            lblKodePulsa.Text = ""
        ElseIf cboTipe.Text = "Multi Finance (NON ADIRA)" Then
            lblPhone.Text = "No.Kontrak"
            btnTopup.Text = "Cek Tagihan"
            txtKodePulsa.Enabled = False
            lblKodePulsa.Text = ""
        ElseIf cboTipe.Text = "TV Berlangganan (Non Telkom Vision)" Then
            lblPhone.Text = "No.Pelanggan"
            btnTopup.Text = "Cek Tagihan"
            txtKodePulsa.Enabled = False
            lblKodePulsa.Text = ""
        ElseIf cboTipe.Text = "Telkom Vision" Then
            lblPhone.Text = "No.Pelanggan"
            btnTopup.Text = "Cek Tagihan"
            txtKodePulsa.Enabled = False
            lblKodePulsa.Text = ""
        ElseIf cboTipe.Text = "Telepon Pascabayar" Then
            lblPhone.Text = "No.Pelanggan"
            btnTopup.Text = "Cek Tagihan"
            txtKodePulsa.Enabled = False
            lblKodePulsa.Text = ""
        ElseIf cboTipe.Text = "Internet (non Telkom Speedy and Telkom PSTN)" Then
            lblPhone.Text = "No.Pelanggan"
            btnTopup.Text = "Cek Tagihan"
            txtKodePulsa.Enabled = False
            lblKodePulsa.Text = ""
        ElseIf cboTipe.Text.Contains("=") Then
            lblPhone.Text = ""
            btnTopup.Text = ""
            txtNumber.Enabled = False
            txtKodePulsa.Enabled = False
            lblKodePulsa.Text = ""
        Else
            btnTopup.Text = "Beli"
            txtKodePulsa.Enabled = True
            If cboTipe.Text = "Pulsa/Data" Then
                lblPhone.Text = "No. HP"
                lblKodePulsa.Text = "Kode Pulsa"
            ElseIf cboTipe.Text = "PLN Prepaid" Then
                lblPhone.Text = "No.Meter/ID.PEL"
                lblKodePulsa.Text = "Nominal"
            ElseIf cboTipe.Text = "PLN Pasca Bayar" Then
                lblPhone.Text = "ID PEL/No.Meter"
            ElseIf cboTipe.Text = "EToll" Then
                lblPhone.Text = "No.HP/No.Kartu E-Toll Mandiri"
                lblKodePulsa.Text = "Nominal"
            End If
        End If
    End Sub

    Private Sub txtPhoneNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumber.KeyDown
        If e.KeyCode = Keys.Enter And txtNumber.Text <> "" Then
            txtKodePulsa.Select()
        End If
    End Sub
    Private Sub txtKodePulsa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodePulsa.KeyDown
        If e.KeyCode = Keys.Enter And txtKodePulsa.Text <> "" Then
            btnTopup.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' A number starting with 08, 62 or +6 switches the type back to the first list entry.
    ''' </summary>
    Private Sub txtPhoneNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumber.TextChanged
        If Len(txtNumber.Text) > 1 Then
            Dim Digit2 As String = txtNumber.Text
            Digit2 = Digit2.Substring(0, 2)
            If Digit2 = "08" Or Digit2 = "62" Or Digit2 = "+6" Then
                cboTipe.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub btnOpenWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenWeb.Click
        System.Diagnostics.Process.Start("https://mobilepulsa.com/webapp/pulsa")
    End Sub

    Private Sub btnWebAPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWebAPI.Click
        System.Diagnostics.Process.Start("https://developer.mobilepulsa.net/home")

    End Sub

    Private Sub cboTipe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTipe.SelectedIndexChanged
        txtNumber.Select()
    End Sub

    Private Sub btnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay.Click
        With Postpaid_List
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .BringToFront()
        End With


    End Sub

    ''' <summary>
    ''' Stops any polling before clearing, then issues fresh postpaid and prepaid references.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TimerCekStatus.Stop()
        Clear_MopulText()
        GET_Reff_Inquiry()
        GET_Reff()
    End Sub

    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click
        Me.Cursor = Cursors.WaitCursor
        ' The price list reload returns "ERROR" on failure after showing the message; the result
        ' is not used here.
        GetPriceList()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cboCaraBayar_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboCaraBayar.SelectedIndexChanged
        CLEAR_Text()
        If cboCaraBayar.Text = "Tabungan" Then
            PanelTBS.Visible = True
        Else
            PanelTBS.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Adds one sale to MoPul_Transaksi using the provider tr_id from the last reply and the
    ''' savings account and transaction number when present; errors are shown, not thrown.
    ''' </summary>
    Sub INSERT_Transaksi(ByVal HPP As Double, ByVal Harga As Double, ByVal Laba As Double)
        Try
            Dim Cmd As New SqlClient.SqlCommand
            With Cmd
                .Connection = CONN.Open
                .Parameters.AddWithValue("@No_Trx", tr_id)
                .Parameters.AddWithValue("@Tgl", Date.Today.Date)
                .Parameters.AddWithValue("@Tipe", cboTipe.Text)
                .Parameters.AddWithValue("@Kode", txtKodePulsa.Text)
                .Parameters.AddWithValue("@HPP", HPP)
                .Parameters.AddWithValue("@Harga", Harga)
                .Parameters.AddWithValue("@Laba", Laba)
                .Parameters.AddWithValue("@CaraBayar", cboCaraBayar.Text)
                .Parameters.AddWithValue("@TBS_Rek", txtNo_Rek.Text)
                .Parameters.AddWithValue("@TBS_Trx", txtNo_Trx.Text)
                .CommandText = "INSERT INTO MoPul_Transaksi VALUES (@No_Trx,@Tgl,@Tipe,@Kode,@HPP,@Harga,@Laba,@CaraBayar,@TBS_Rek,@TBS_Trx)"

                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox("ERROR INSERT_Transaksi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Puts the next TBS_Transaksi number into txtNo_Trx with the same prefix and eight-character
    ''' strip as GET_Reff, but padded to five digits, so 8 becomes "00008".
    ''' </summary>
    Sub GET_NUM()
        Dim Numbering As String
        Dim C_Num As Integer
        Dim CmdMaxNum As New SqlClient.SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM TBS_Transaksi " & "WHERE No_Trx LIKE @Prefix + '%'", CONN.Open)
        CmdMaxNum.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd"))
        Dim lastdigit
        lastdigit = CmdMaxNum.ExecuteScalar
        If lastdigit Is DBNull.Value Then
            C_Num = 1
            Numbering = 1
        Else
            C_Num = lastdigit.Remove(0, 8)
            C_Num = C_Num + 1
            Numbering = C_Num.ToString
        End If
        Dim Nol As String
        Dim ID As Integer = Numbering.Length
        If ID = 1 Then
            Nol = "0000"
        ElseIf ID = 2 Then
            Nol = "000"
        ElseIf ID = 3 Then
            Nol = "00"
        ElseIf ID = 4 Then
            Nol = "0"
        ElseIf ID = 5 Then
            Nol = ""
        End If
        Dim Hasil As String = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & Nol & C_Num.ToString
        txtNo_Trx.Text = Hasil
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Reserves the number from GET_NUM with a row that only holds No_Trx and the default cash
    ''' account; UPDATE_Transaksi fills in the rest.
    ''' </summary>
    Sub INS_NUM()
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Insert Into TBS_Transaksi (No_Trx,Kas_ID) VALUES(@No_Trx,@Kas_ID)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Enter with an empty account opens the customer search, as does F5. Otherwise the account is
    ''' loaded. With AutoNum the number is zero-padded to eight characters, so "123" becomes
    ''' "00000123".
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                If My.Settings.AutoNum = True Then
                    txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0")
                End If
                ' CEK_Rekening must run first because it fills txtNo_ID, which CEK_Nasabah looks
                ' up.
                CEK_Rekening()
                CEK_Nasabah()
                CEK_Jaminan()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If

    End Sub

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With TBS_Nasabah_List
            .Status_Form = "From MoPul"
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If

            .Show()
            .Focus()
        End With

    End Sub
    ''' <summary>
    ''' Fills the customer details for txtNo_ID from TBLNasabah; any read error is swallowed after
    ''' closing the connection.
    ''' </summary>
    Sub CEK_Nasabah()
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBLNasabah WHERE No_ID=@No_ID"
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
        End With
        Try
            Reader = CMD.ExecuteReader
            If Reader.Read() Then
                txtNo_Identitas.Text = Reader("No_Identitas")
                txtNama.Text = Reader("Nama_Nasabah")
                txtAlamat.Text = Reader("Alamat")
                txtKota.Text = Reader("Kota")
                txtProv.Text = Reader("Provinsi")
                txtPekerjaan.Text = Reader("Pekerjaan")
                txtPhone.Text = Reader("Telephone")
                txtTempat_L.Text = Reader("TempatLahir")
                txtTanggal_L.Text = Reader("TanggalLahir")
                txtAgama.Text = Reader("Agama")
                txtSex.Text = Reader("Sex")
                Try
                    TelegramID = Reader("TelegramID")
                Catch ex As Exception
                    TelegramID = ""
                End Try

            End If
            CONN.Close()
        Catch ex As Exception
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the account from TBS_Nasabah_Q: column 1 is the customer ID, column 7 the balance
    ''' shown as previous balance, and Pengendapan the minimum balance. Column 8 False triggers the
    ''' Yes/No prompt, but both branches load the same values.
    ''' </summary>
    Sub CEK_Rekening()
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Select * From TBS_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        End With
        Try
            Reader = CMD.ExecuteReader
            If Reader.Read() Then
                If Reader.GetBoolean(8) = False Then
                    'msgbox berisi penjelasan Lanjutkan Transaksi atau Aktifkan Nasabah
                    Msg = MsgBox("Nasabah Nonaktif. Lanjutkan Transaksi dan Aktifkan Kembali Nasabah?" & vbNewLine & _
                                 "Yes : Aktifkan" & vbNewLine & _
                                 "No : Transaksi Tanpa Mengaktifkan", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Nothing)
                    txtNo_ID.Text = Reader.GetValue(1)
                    txtSaldo_Lalu.Text = Format(CDec(Reader.GetValue(7)), "###,##0")
                    Pengendapan = Reader("Pengendapan")
                Else
                    txtNo_ID.Text = Reader.GetValue(1)
                    txtSaldo_Lalu.Text = Format(CDec(Reader.GetValue(7)), "###,##0")
                    Pengendapan = Reader("Pengendapan")
                End If
            Else
                MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", vbExclamation)
            End If
            CONN.Close()
        Catch ex As Exception
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets Locked_Saldo to the Saldo_Kredit of a TBS_Jaminan row for this account, or 0 when there
    ''' is none, for HITUNG_Saldo to use.
    ''' </summary>
    Sub CEK_Jaminan()
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBS_Jaminan WHERE No_Rek_Tab=@No_Rek_Tab"
            .Parameters.AddWithValue("@No_Rek_Tab", txtNo_Rek.Text)
        End With
        Try
            Reader = CMD.ExecuteReader
            If Reader.Read Then
                Locked_Saldo = Reader("Saldo_Kredit")
            Else
                Locked_Saldo = 0
            End If
        Catch ex As Exception
            MsgBox(Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        txtKodePulsa.Select()
    End Sub
    Sub CLEAR_Text()
        txtNo_Trx.Text = ""
        txtNo_Rek.Text = ""
        txtSaldo_Lalu.Text = 0
        txtSaldo.Text = 0
        txtNo_ID.Text = ""
        txtNo_Identitas.Text = ""
        txtNama.Text = ""
        txtAlamat.Text = ""
        txtKota.Text = ""
        txtProv.Text = ""
        txtPekerjaan.Text = ""
        txtPhone.Text = ""
        txtTempat_L.Text = ""
        txtTempat_L.Text = ""
        txtAgama.Text = ""
        txtSex.Text = ""
    End Sub
    ''' <summary>
    ''' Computes the balance after paying Nominal and refuses it when it would fall below a positive
    ''' locked amount or below Pengendapan, checked in that order. With 100,000 before and a price
    ''' of 52,500, the result is 47,500: refused if 50,000 is locked, accepted if nothing is locked
    ''' and the minimum is 20,000.
    ''' </summary>
    Sub HITUNG_Saldo(ByVal Nominal As Double)
        If txtSaldo_Lalu.Text <> "" Then
            Saldo_Lalu = txtSaldo_Lalu.Text
        Else
            Saldo_Lalu = 0
        End If
        Saldo = Saldo_Lalu - Nominal
        If Saldo < Locked_Saldo And Locked_Saldo > 0 Then
            MsgBox("Pembelian melebihi saldo terkunci sebagai jaminan. Saldo terkecil yang terkunci adalah Rp. " & Format(CDec(Locked_Saldo), "###,##0") & "", MsgBoxStyle.Critical)
            isSaldoCukup = False
        ElseIf Saldo < Pengendapan Then
            MsgBox("Pembelian melebihi endapan terkecil yang diperbolehkan. Endapan terkecil adalah Rp. " & Format(CDec(Pengendapan), "###,##0") & "", MsgBoxStyle.Critical)
            isSaldoCukup = False
        Else
            txtSaldo.Text = Format(CDec(Saldo), "###,##0")
            isSaldoCukup = True
        End If
    End Sub
    ''' <summary>
    ''' Completes the TBS_Transaksi row reserved by INS_NUM as a debit of the selling price, with
    ''' the new balance from HITUNG_Saldo; it relies on txtSaldo having been set by that check.
    ''' </summary>
    Sub UPDATE_Transaksi()
        Dim Cmd As New SqlClient.SqlCommand
        With Cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", "5001")
            .Parameters.AddWithValue("@Debet", Convert.ToDecimal(txtHarga.Text))
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Saldo", Convert.ToDecimal(txtSaldo.Text))
            .Parameters.AddWithValue("@Keterangan", "E-Comerce " & cboTipe.Text & "")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .CommandText = "UPDATE TBS_Transaksi SET No_Trx=@No_Trx,No_Rek=@No_Rek,Tgl_Trx=@Tgl_Trx,Kode_Trx=@Kode_trx,Debet=@Debet,Kredit=@Kredit,Saldo=@Saldo,Keterangan=@Keterangan,Jurnal_ID=@Jurnal_ID,User_ID=@User_ID WHERE No_Trx=@No_Trx"
            Try
                .ExecuteNonQuery()
                Posted = False
            Catch ex As Exception
                MsgBox("ERROR Update Transaksi " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    Private Sub btnListTransaksi_Click(sender As System.Object, e As System.EventArgs) Handles btnListTransaksi.Click
        With MoPul_ListTransaksi
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .BringToFront()
        End With
    End Sub
End Class

' Stand-in for the PPOB (pulsa / postpaid bill) supplier's XML API, not the real service.
' Answers each request from its content: checks the MD5 sign (username + key + suffix), keeps a
' deposit balance, sells the products of pricelist.csv and the bills of bills.csv, and remembers
' every transaction so that inquiries by ref_id or tr_id answer what was done.
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml

Module Program
    Private User As String = "ppob"
    Private Key As String = "ppobkey"
    ''' <summary>
    ''' The deposit starts at this fixed figure, or at --balance, and is held only in memory, so it
    ''' resets at every start, unlike a real supplier account.
    ''' </summary>
    Private Balance As Decimal = 1000000D
    Private ReadOnly Products As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Bills As New List(Of Dictionary(Of String, String))
    Private ReadOnly Prepaid As New Dictionary(Of String, Dictionary(Of String, String))
    Private ReadOnly Inquiries As New Dictionary(Of String, Dictionary(Of String, String))
    Private NextTrId As Integer = 1000
    Private ReadOnly Gate As New Object

    Sub Main(args As String())
        Dim bind = "127.0.0.1", ports As New List(Of String) From {"8003", "8999"}
        For i = 0 To args.Length - 2
            Select Case args(i)
                Case "--bind" : bind = args(i + 1)
                Case "--ports" : ports = args(i + 1).Split(","c).ToList()
                Case "--user" : User = args(i + 1)
                Case "--key" : Key = args(i + 1)
                Case "--balance" : Balance = Decimal.Parse(args(i + 1))
            End Select
        Next
        For Each r In ReadCsv("pricelist.csv") : Products(r("pulsa_code")) = r : Next
        Bills.AddRange(ReadCsv("bills.csv"))
        Dim listener As New HttpListener
        For Each p In ports
            listener.Prefixes.Add("http://" & bind & ":" & p & "/")
        Next
        listener.Start()
        Console.WriteLine("listening on " & bind & " ports " & String.Join(",", ports))
        Do
            Dim ctx = listener.GetContext()
            Dim body = New StreamReader(ctx.Request.InputStream).ReadToEnd()
            Dim answer As String
            SyncLock Gate
                answer = Handle(body)
            End SyncLock
            Console.WriteLine(body.Replace(vbCr, "").Replace(vbLf, " ") & " => " & answer)
            Dim bytes = Encoding.UTF8.GetBytes(answer)
            ctx.Response.ContentType = "application/xml"
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        Loop
    End Sub

    Private Function ReadCsv(name As String) As List(Of Dictionary(Of String, String))
        Dim lines = File.ReadAllLines(Path.Combine(AppContext.BaseDirectory, name))
        Dim head = lines(0).Split(","c)
        Return lines.Skip(1).Where(Function(l) l.Trim() <> "").Select(Function(l)
                                                                          Dim v = l.Split(","c)
                                                                          Return Enumerable.Range(0, head.Length).ToDictionary(Function(i) head(i), Function(i) v(i))
                                                                      End Function).ToList()
    End Function

    Private Function Sign(suffix As String) As String
        Using md5 = System.Security.Cryptography.MD5.Create()
            Return String.Concat(md5.ComputeHash(Encoding.UTF8.GetBytes(User & Key & suffix)).Select(Function(b) b.ToString("x2")))
        End Using
    End Function

    Private Function Xml(fields As Dictionary(Of String, String)) As String
        Return "<?xml version=""1.0""?><mp>" & String.Concat(fields.Select(Function(f) "<" & f.Key & ">" & System.Security.SecurityElement.Escape(f.Value) & "</" & f.Key & ">")) & "</mp>"
    End Function

    Private Function Handle(body As String) As String
        Dim req As New Dictionary(Of String, String)
        Try
            Dim doc As New XmlDocument
            doc.LoadXml(body)
            For Each n As XmlNode In doc.DocumentElement.ChildNodes
                If n.NodeType = XmlNodeType.Element Then req(n.Name) = n.InnerText.Trim()
            Next
        Catch ex As Exception
            Return Xml(New Dictionary(Of String, String) From {{"status", "2"}, {"message", "INVALID REQUEST"}, {"response_code", "400"}})
        End Try
        Dim v = Function(k As String) If(req.ContainsKey(k), req(k), "")
        Dim suffix = SignSuffix(v("commands"), v("ref_id"), v("tr_id"))
        If v("username") <> User OrElse v("sign") <> Sign(suffix) Then
            Return Xml(New Dictionary(Of String, String) From {{"status", "2"}, {"message", "WRONG SIGNATURE"}, {"response_code", "14"}})
        End If
        Select Case v("commands")
            Case "balance"
                Return Xml(New Dictionary(Of String, String) From {{"message", "SUCCESS"}, {"rc", "00"}, {"balance", Balance.ToString("0")}})
            Case "pricelist"
                Return "<?xml version=""1.0""?><mp>" & String.Concat(Products.Values.Select(Function(p) "<pulsa>" & String.Concat(p.Select(Function(f) "<" & f.Key & ">" & f.Value & "</" & f.Key & ">")) & "<status>active</status></pulsa>")) & "</mp>"
            Case "topup"
                Return Xml(Topup(v("ref_id"), v("hp"), v("pulsa_code")))
            Case "inquiry"
                ' Here a pending top-up always becomes a success on its first inquiry, whereas a
                ' real supplier may still answer pending (status 0) or failed (status 2).
                If Prepaid.ContainsKey(v("ref_id")) Then
                    Dim r = Prepaid(v("ref_id"))
                    If r("status") = "0" Then
                        r("status") = "1"
                        r("message") = "SUCCESS"
                        r("sn") = "SN" & r("tr_id").PadLeft(12, "0"c)
                    End If
                    Return Xml(r)
                End If
                Return Xml(New Dictionary(Of String, String) From {{"ref_id", v("ref_id")}, {"status", "2"}, {"message", "TRANSACTION NOT FOUND"}})
            Case "inq-pasca"
                Return Xml(InquiryPostpaid(v("ref_id"), v("code"), v("hp")))
            Case "pay-pasca"
                Return Xml(PayPostpaid(v("tr_id")))
        End Select
        Return Xml(New Dictionary(Of String, String) From {{"status", "2"}, {"message", "UNKNOWN COMMAND"}, {"response_code", "400"}})
    End Function

    ' The sign's suffix per command: "bl" for balance, "pl" for the price list, the ref_id for a
    ' top-up, an inquiry or a bill inquiry, the tr_id for a bill payment.
    Private Function SignSuffix(command As String, refId As String, trId As String) As String
        Select Case command
            Case "balance" : Return "bl"
            Case "pricelist" : Return "pl"
            Case "pay-pasca" : Return trId
            Case Else : Return refId
        End Select
    End Function

    Private Function Topup(refId As String, hp As String, code As String) As Dictionary(Of String, String)
        Dim r As New Dictionary(Of String, String) From {{"ref_id", refId}, {"status", "2"}, {"code", code}, {"hp", hp}}
        If Prepaid.ContainsKey(refId) Then
            r("message") = "REF ID DUPLICATE"
            Return r
        End If
        If Not Products.ContainsKey(code) Then
            r("message") = "PRODUCT NOT FOUND"
        ElseIf hp.Length < 10 OrElse Not hp.All(AddressOf Char.IsDigit) Then
            r("message") = "INCORRECT DESTINATION NUMBER"
        ElseIf Balance < Decimal.Parse(Products(code)("pulsa_price")) Then
            r("message") = "INSUFFICIENT DEPOSIT"
        Else
            Dim p = Products(code)
            Balance -= Decimal.Parse(p("pulsa_price"))
            NextTrId += 1
            r("status") = "1"
            r("price") = p("pulsa_price")
            r("message") = "SUCCESS"
            r("balance") = Balance.ToString("0")
            r("tr_id") = NextTrId.ToString()
            ' An electricity token is issued at once: token/name/tariff/power/kWh. Other products are
            ' in process (status 0) until an inquiry by ref_id finds them done, with their serial.
            If p("pulsa_type") = "pln" Then
                ' The token is computed from tr_id and the number's length, not issued by the
                ' electricity provider, so the same numbers always give the same token.
                Dim token = (CLng(NextTrId) * 7919 + CLng(hp.Length) * 104729).ToString().PadLeft(20, "0"c)
                r("sn") = token & "/PELANGGAN " & hp & "/R1/1300VA/" & (Decimal.Parse(p("pulsa_nominal")) / 1444.7D).ToString("0.0")
            Else
                r("status") = "0"
                r("message") = "PROCESS"
            End If
            Prepaid(refId) = r
            Return r
        End If
        Prepaid(refId) = r
        Return r
    End Function

    Private Function InquiryPostpaid(refId As String, code As String, hp As String) As Dictionary(Of String, String)
        If Inquiries.Values.Any(Function(i) i("ref_id") = refId) Then
            Return New Dictionary(Of String, String) From {{"ref_id", refId}, {"response_code", "11"}, {"message", "REF ID DUPLICATE"}}
        End If
        ' Bills come only from bills.csv and are never marked settled, so a new inquiry for a paid
        ' bill gets a fresh tr_id and can be paid again; a real biller would report nothing
        ' outstanding.
        Dim bill = Bills.FirstOrDefault(Function(b) b("code").Equals(code, StringComparison.OrdinalIgnoreCase) AndAlso b("hp") = hp)
        If bill Is Nothing Then
            Return New Dictionary(Of String, String) From {{"ref_id", refId}, {"response_code", "14"}, {"message", "INCORRECT DESTINATION NUMBER"}}
        End If
        NextTrId += 1
        Dim price = Decimal.Parse(bill("nominal")) + Decimal.Parse(bill("admin")) + Decimal.Parse(bill("denda"))
        Dim r As New Dictionary(Of String, String) From {
            {"tr_id", NextTrId.ToString()}, {"code", bill("code")}, {"hp", hp}, {"tr_name", bill("tr_name")},
            {"period", bill("period")}, {"nominal", bill("nominal")}, {"admin", bill("admin")}, {"denda", bill("denda")},
            {"ref_id", refId}, {"response_code", "00"}, {"message", "INQUIRY SUCCESS"},
            {"price", price.ToString("0")}, {"selling_price", price.ToString("0")}, {"lembar_tagihan", "1"}}
        Inquiries(r("tr_id")) = r
        Return r
    End Function

    Private Function PayPostpaid(trId As String) As Dictionary(Of String, String)
        If Not Inquiries.ContainsKey(trId) Then
            Return New Dictionary(Of String, String) From {{"tr_id", trId}, {"response_code", "14"}, {"message", "TRANSACTION NOT FOUND"}}
        End If
        Dim r = New Dictionary(Of String, String)(Inquiries(trId))
        If r.ContainsKey("noref") Then
            r("response_code") = "34"
            r("message") = "BILL ALREADY PAID"
        ElseIf Balance < Decimal.Parse(r("price")) Then
            r("response_code") = "15"
            r("message") = "INSUFFICIENT DEPOSIT"
        Else
            Balance -= Decimal.Parse(r("price"))
            Inquiries(trId)("noref") = "NR" & trId.PadLeft(10, "0"c)
            r = New Dictionary(Of String, String)(Inquiries(trId))
            r("message") = "PAYMENT SUCCESS"
            r("datetime") = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
            r("balance") = Balance.ToString("0")
        End If
        Return r
    End Function
End Module

' Prints a prepaid electricity token receipt by sending raw text lines, with escape sequences in
' front of them, to the printer named in My.Settings.PrinterPPOB through one RawPrinterHelper.
' Callers fill the five public fields and call Print_To_Printer, which opens the printer, writes
' the header and then the token body, and closes the job. Nothing is written if the open fails.
' OpenDrawer uses the same helper for a short job of its own. Every line goes out through Print,
' which adds the line ending.
Imports System.Drawing.Printing

Public Class DP_Listrik

    ''' <summary>
    ''' Each constant starts with Chr(27) and is joined in front of a line's text, so every printed
    ''' line carries its own formatting.
    ''' </summary>
    Public Const eClear As String = Chr(27) & "@"
    Public Const eCentre As String = Chr(27) & "a1"
    Public Const eLeft As String = Chr(27) & "a0"
    Public Const eRight As String = Chr(27) & "a2"
    Public Const eDrawer2 As String = Chr(27) & "@" & Chr(27) & "p" & vbNullChar & ".}"
    Public Const eDrawer As String = Chr(27) & "p" & vbNullChar & "@"
    Public Const eCut As String = Chr(27) & "i" & vbCrLf
    Public Const eSmlText As String = Chr(27) & "!" & Chr(1)
    Public Const eNmlText As String = Chr(27) & "!" & vbNullChar
    Public Const eInit As String = Chr(27) & "!" & vbNullChar & vbCr & Chr(27) & _
              "c6" & Chr(1) & Chr(27) & "R3" & vbCr & vbLf
    Public Const eBigCharOn As String = Chr(27) & "!8"
    Public Const eBigCharOff As String = Chr(27) & "!" & vbNullChar
    Public Const eNormal As String = Chr(27) & "!" & vbNullChar
    Public Const e12cpi As String = Chr(27) & "!" & vbNullChar
    Public Const eBold As String = Chr(27) & "!" & vbBack
    Public Const eDblStrk As String = Chr(27) & "!" & Chr(16)
    Public Const eDblWdth As String = Chr(27) & "! "
    Public Const eItalic As String = Chr(27) & "!@"
    Public Const eUnderline As String = Chr(27) & "!" & Chr(28)
    Public Const eDraft As String = Chr(27) & "!" & Chr(4)

    ''' <summary>
    ''' The helper is shared by all methods: OpenPrint must come before any Print, and ClosePrint
    ''' ends the job.
    ''' </summary>
    Private prn As New RawPrinterHelper

    ''' <summary>
    ''' The fields are read only at print time; a field left as Nothing joins as an empty string, so
    ''' only its label prints.
    ''' </summary>
    Public IDPEL As String
    Public TOKEN As String
    Public KWH As String
    Public TARIF As String
    Public NAMA As String

    Public Sub StartPrint()
        prn.OpenPrint(My.Settings.PrinterPPOB)
    End Sub

    Public Sub PrintHeader()
        ' The alignment set here carries on, so the next two header lines stay centred until
        ' PrintDashesDouble switches back to left.
        Print(eDblStrk & eCentre & eNmlText & _Module.Dalsatro)
        Print(eDblStrk & eSmlText & _Module.Alamat)
        Print(eDblStrk & eSmlText & _Module.Telpon)
        PrintDashesDouble()
        Print(eSmlText & eCentre & "BUKTI PEMBELIAN PLN PRABAYAR")
        PrintDashes()
    End Sub

    Public Sub PrintToken()
        Print(eNmlText & "ID PEL: " & IDPEL)
        Print(eNmlText & "KWH   : " & KWH)
        Print(eNmlText & "TARIF : " & TARIF)
        Print(eNmlText & "NAMA  : " & NAMA)
        Print(eNmlText & "TOKEN : ")
        ' The token goes on its own line below its label, with eDblWdth in front of it.
        Print(eNmlText & eDblWdth & TOKEN)
        Print(eNmlText & eCentre & "Informasi : 123 atau PLN Terdekat")
        Print(eNmlText & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf)
        ' With auto-cut on, four line feeds move the paper before eCut; otherwise seven more CR LF
        ' pairs feed the receipt out for tearing.
        If My.Settings.PPOBAutoCut = True Then
            Print(vbLf & vbLf & vbLf & vbLf & eCut)
        Else
            Print(eNmlText & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' Each call is a separate send with vbLf added, so Print("A") sends "A" followed by one line
    ''' feed.
    ''' </summary>
    Public Sub Print(ByVal Line As String)
        prn.SendStringToPrinter(My.Settings.PrinterPPOB, Line & vbLf)
    End Sub

    Public Sub PrintDashes()
        ' The rule width comes from PrinterPPOB_CPL: a setting of 32 gives 32 dashes, and 1 or
        ' less leaves a single dash.
        Print(eDblStrk & eLeft & eNmlText & "-".PadRight(My.Settings.PrinterPPOB_CPL, "-"c))
    End Sub

    Public Sub PrintDashesDouble()
        Print(eDblStrk & eLeft & eNmlText & "=".PadRight(My.Settings.PrinterPPOB_CPL, "="c))
    End Sub

    Public Sub EndPrint()
        prn.ClosePrint()
    End Sub

    ''' <summary>
    ''' Opens and closes its own print session to send only the eDrawer sequence, and does nothing
    ''' if the printer did not open.
    ''' </summary>
    Public Sub OpenDrawer()
        prn.OpenPrint(My.Settings.PrinterPPOB)
        If prn.PrinterIsOpen = True Then
            Print(eDrawer)
            EndPrint()
        End If
    End Sub

    Private Sub bnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnPrint.Click
        Print_To_Printer()
    End Sub

    ''' <summary>
    ''' The header ends with PrintDashes, which sets left alignment, so the token body starts
    ''' left-aligned.
    ''' </summary>
    Public Sub Print_To_Printer()
        StartPrint()
        If prn.PrinterIsOpen = True Then
            PrintHeader()
            PrintToken()
            EndPrint()
        End If
    End Sub
End Class

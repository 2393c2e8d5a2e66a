' Prints a bill-payment receipt through a RawPrinterHelper to the printer in
' My.Settings.PrinterPPOB, in the same way as the prepaid receipt but with more fields. CODE
' chooses the wording: "PLNPOSTPAID" and "BPJS" each get their own ID label, statement and footer,
' and any other value gets a plain "ID" label and no statement or footer. Callers set the public
' fields and then call Print_To_Printer, which opens the printer, prints the header and the body,
' and closes it, writing nothing if the open fails.
Imports System.Drawing.Printing

Public Class DP_Postpaid

    ''' <summary>
    ''' These are escape sequences starting with Chr(27), joined in front of text so each line
    ''' carries its own formatting.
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
    ''' One helper is shared by every method; OpenPrint must run before Print, and ClosePrint ends
    ''' the job.
    ''' </summary>
    Private prn As New RawPrinterHelper

    ''' <summary>
    ''' Judul is printed centred as the receipt title between the two rules.
    ''' </summary>
    Public Judul As String
    ''' <summary>
    ''' CODE is compared with exact string equality against the two literals; Nothing or any other
    ''' value takes the generic branches.
    ''' </summary>
    Public CODE As String
    Public tr_id As String
    Public hp As String
    Public tr_name As String
    Public period As String
    Public ref_id As String
    Public message As String
    Public lembar_tagihan As String
    Public tgl_bayar As String
    Public noref As String
    Public nominal As String
    Public admin As String
    Public denda As String
    Public price As String

    Public Sub StartPrint()
        prn.OpenPrint(My.Settings.PrinterPPOB)
    End Sub

    Public Sub PrintHeader()
        Print(eDblStrk & eCentre & eNmlText & _Module.Dalsatro)
        Print(eDblStrk & eSmlText & _Module.Alamat)
        Print(eDblStrk & eSmlText & _Module.Telpon)
        PrintDashesDouble()
        Print(eSmlText & eCentre & Judul)
        PrintDashes()
    End Sub

    Public Sub PrintToken()
        ' The same hp field is printed under a label that depends on CODE.
        If CODE = "PLNPOSTPAID" Then
            Print(eNmlText & "ID.PEL  : " & hp)
        ElseIf CODE = "BPJS" Then
            Print(eNmlText & "NO.VA   : " & hp)
        Else
            Print(eNmlText & "ID      : " & hp)
        End If
        Print(eNmlText & "NAMA    : " & tr_name)
        Print(eNmlText & "PERIODE : " & period)
        Print(eNmlText & "TAGIHAN : " & nominal)
        Print(eNmlText & "DENDA   : " & denda)
        ' The vbCrLf added here plus Print's own vbLf leaves a gap line before the statement or
        ' date.
        Print(eNmlText & "NO.REF  : " & noref & vbCrLf)
        ' Only the two known codes get a centred statement; the two sentences are split across
        ' lines by the vbCrLf inside the string.
        If CODE = "PLNPOSTPAID" Then
            Print(eNmlText & eCentre & "PLN MENYATAKAN" & vbCrLf & "STRUK INI SEBAGAI BUKTI PEMBAYARAN YANG SAH" & vbCrLf)
        ElseIf CODE = "BPJS" Then
            Print(eNmlText & eCentre & "BPJS KESEHATAN MENYATAKAN" & vbCrLf & "STRUK INI SEBAGAI BUKTI PEMBAYARAN YANG SAH" & vbCrLf)
        End If
        ' eLeft is needed because the statement above switched to centre; for other codes the
        ' alignment is already left from PrintDashes.
        Print(eNmlText & eLeft & "TGL. BAYAR  : " & tgl_bayar)
        Print(eNmlText & "ADMIN       : " & admin)
        ' price is printed as given and is not computed from nominal, admin and denda.
        Print(eNmlText & "TOTAL BAYAR : " & price & vbCrLf)
        If CODE = "PLNPOSTPAID" Then
            Print(eNmlText & eCentre & "Informasi : 123 atau PLN Terdekat")
        ElseIf CODE = "BPJS" Then
            Print(eNmlText & eCentre & "Rincian tagihan : www.bpjs-kesehatan.go.id")
        End If
        ' With auto-cut on, four line feeds move the paper before eCut; otherwise seven CR LF
        ' pairs feed the paper out.
        If My.Settings.PPOBAutoCut = True Then
            Print(vbLf & vbLf & vbLf & vbLf & eCut)
        Else
            Print(eNmlText & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' Each call sends one string with vbLf added, so every call ends on a new line.
    ''' </summary>
    Public Sub Print(ByVal Line As String)
        prn.SendStringToPrinter(My.Settings.PrinterPPOB, Line & vbLf)
    End Sub

    ''' <summary>
    ''' PadRight repeats the dash up to PrinterPPOB_CPL characters; for example, 42 gives a
    ''' 42-character rule.
    ''' </summary>
    Public Sub PrintDashes()
        Print(eDblStrk & eLeft & eNmlText & "-".PadRight(My.Settings.PrinterPPOB_CPL, "-"c))
    End Sub

    Public Sub PrintDashesDouble()
        Print(eDblStrk & eLeft & eNmlText & "=".PadRight(My.Settings.PrinterPPOB_CPL, "="c))
    End Sub

    Public Sub EndPrint()
        prn.ClosePrint()
    End Sub

    ''' <summary>
    ''' Runs a separate open, send and close cycle that carries only the eDrawer sequence.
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
    ''' Header before body matters: PrintHeader leaves left alignment set for the first body lines.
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

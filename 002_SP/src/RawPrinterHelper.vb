''' <summary>
''' Sends raw text (with the printer's ESC codes) to a passbook/receipt printer, as a job opened with
''' OpenPrint, filled with SendStringToPrinter and ended with ClosePrint. The printer is a device that
''' is not had here: each printer is a spool file "&lt;printer&gt;.prn" in the output folder
''' (BACKEND_OUTPUT, else "Output" beside the program), and the bytes are appended to it.
''' </summary>
Public Class RawPrinterHelper
    Private _spool As IO.FileStream

    Public ReadOnly Property PrinterIsOpen As Boolean
        Get
            Return _spool IsNot Nothing
        End Get
    End Property

    ' No printer name, no printer: the job stays closed.
    Public Sub OpenPrint(ByVal printerName As String)
        ClosePrint()
        If String.IsNullOrEmpty(printerName) Then Exit Sub
        Dim dir As String = Environment.GetEnvironmentVariable("BACKEND_OUTPUT")
        If String.IsNullOrEmpty(dir) Then dir = IO.Path.Combine(Application.StartupPath, "Output")
        IO.Directory.CreateDirectory(dir)
        Dim name As String = printerName.Replace("\", "_").Replace(":", "_")
        For Each c As Char In IO.Path.GetInvalidFileNameChars()
            name = name.Replace(c, "_"c)
        Next
        _spool = New IO.FileStream(IO.Path.Combine(dir, name & ".prn"), IO.FileMode.Append, IO.FileAccess.Write, IO.FileShare.Read)
    End Sub

    ' One byte per character, as a raw printer job takes them.
    Public Sub SendStringToPrinter(ByVal printerName As String, ByVal text As String)
        If _spool Is Nothing Then Exit Sub
        Dim bytes As Byte() = System.Text.Encoding.GetEncoding(28591).GetBytes(text)
        _spool.Write(bytes, 0, bytes.Length)
        _spool.Flush()
    End Sub

    Public Sub ClosePrint()
        If _spool Is Nothing Then Exit Sub
        _spool.Close()
        _spool = Nothing
    End Sub
End Class

' Stands in for the Crystal Reports viewer control, CrystalDecisions.Windows.Forms.CrystalReportViewer.
' Shows the plain text rendering of the bound ReportDocument in a read-only TextBox filling it.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits Global.System.Windows.Forms.UserControl

        Private ReadOnly _text As New Global.System.Windows.Forms.TextBox
        Private _source As Object

        Public Sub New()
            _text.Multiline = True
            _text.ReadOnly = True
            _text.ScrollBars = Global.System.Windows.Forms.ScrollBars.Both
            _text.WordWrap = False
            _text.Dock = Global.System.Windows.Forms.DockStyle.Fill
            Controls.Add(_text)
        End Sub

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean = True
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""
        Public Property ShowRefreshButton As Boolean = True

        Public Property ReportSource As Object
            Get
                Return _source
            End Get
            Set(ByVal value As Object)
                _source = value
                Dim doc As ReportDocument = TryCast(value, ReportDocument)
                _text.Text = If(doc Is Nothing, "", doc.RenderText.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf))
            End Set
        End Property

        ' Zoom level 1 = page width; the text view has a single width, so nothing changes.
        Public Sub Zoom(ByVal zoomLevel As Integer)
        End Sub
    End Class

End Namespace

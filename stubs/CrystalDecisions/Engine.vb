' Stands in for the Crystal Reports runtime, namespace CrystalDecisions.CrystalReports.Engine.
' A renderer stand-in: the .rpt templates are not in the repository and are not read. The
' document records the template path, selection formula, printer and parameter values it is
' given; printing writes that as plain text to the output folder. No report content is made up.
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Private _fileName As String = ""
        Private _dataDefinition As New DataDefinition
        Private _database As New Database
        Private _printOptions As New PrintOptions

        Public Property RecordSelectionFormula As String = ""

        ' Records the template path; the file itself is not opened (and may be absent).
        Public Sub Load(ByVal filename As String)
            Close()
            _fileName = filename
        End Sub

        Public Sub Close()
            _fileName = ""
            RecordSelectionFormula = ""
            _dataDefinition = New DataDefinition
            _database = New Database
            _printOptions = New PrintOptions
        End Sub

        Public Sub Refresh()
        End Sub

        Public ReadOnly Property FileName As String
            Get
                Return _fileName
            End Get
        End Property

        Public ReadOnly Property DataDefinition As DataDefinition
            Get
                Return _dataDefinition
            End Get
        End Property

        Public ReadOnly Property Database As Database
            Get
                Return _database
            End Get
        End Property

        Public ReadOnly Property PrintOptions As PrintOptions
            Get
                Return _printOptions
            End Get
        End Property

        Public Sub SetDatabaseLogon(ByVal user As String, ByVal password As String)
            For Each t As Table In _database.Tables
                t.LogOnInfo.ConnectionInfo.UserID = user
                t.LogOnInfo.ConnectionInfo.Password = password
            Next
        End Sub

        ' Writes one text file per print: <report name>_<timestamp>.txt in the output folder.
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim name As String = IO.Path.GetFileNameWithoutExtension(_fileName.Replace("\", IO.Path.DirectorySeparatorChar))
            If name = "" Then name = "report"
            Dim dir As String = OutputFolder.Path()
            Dim stamp As String = Now.ToString("yyyyMMdd-HHmmss-fff")
            Dim file As String = IO.Path.Combine(dir, name & "_" & stamp & ".txt")
            Dim n As Integer = 1
            While IO.File.Exists(file)
                n += 1
                file = IO.Path.Combine(dir, name & "_" & stamp & "-" & n & ".txt")
            End While
            Dim text As String = RenderText()
            If _printOptions.PrinterName <> "" Then text = "Printer: " & _printOptions.PrinterName & vbCrLf & text
            IO.File.WriteAllText(file, text)
        End Sub

        ''' <summary>The plain text rendering shown by the viewer and written by PrintToPrinter.</summary>
        Public Function RenderText() As String
            Dim sb As New Text.StringBuilder
            sb.AppendLine("Report: " & _fileName)
            sb.AppendLine("Selection formula: " & RecordSelectionFormula)
            sb.AppendLine("Parameters:")
            For Each p As ParameterFieldDefinition In _dataDefinition.ParameterFields
                Dim vals As New List(Of String)
                For Each v As ParameterValue In p.CurrentValues
                    vals.Add(If(v.Value Is Nothing, "", Convert.ToString(v.Value)))
                Next
                sb.AppendLine("  " & p.Name & " = " & String.Join("; ", vals))
            Next
            Return sb.ToString
        End Function
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    ''' <summary>Parameters by name, in the order first used. A name not yet defined is created on
    ''' first use, since there is no template to define them.</summary>
    Public Class ParameterFieldDefinitions
        Implements IEnumerable(Of ParameterFieldDefinition)
        Private ReadOnly _list As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(ByVal name As String) As ParameterFieldDefinition
            Get
                For Each p As ParameterFieldDefinition In _list
                    If String.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase) Then Return p
                Next
                Dim np As New ParameterFieldDefinition(name)
                _list.Add(np)
                Return np
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of ParameterFieldDefinition) Implements IEnumerable(Of ParameterFieldDefinition).GetEnumerator
            Return _list.GetEnumerator
        End Function

        Private Function GetEnumerator1() As Collections.IEnumerator Implements Collections.IEnumerable.GetEnumerator
            Return _list.GetEnumerator
        End Function
    End Class

    Public Class ParameterFieldDefinition
        Private _values As New ParameterValues

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String

        ' A copy of the applied values: changes count once ApplyCurrentValues is called.
        Public ReadOnly Property CurrentValues As ParameterValues
            Get
                Dim c As New ParameterValues
                c.AddRange(_values)
                Return c
            End Get
        End Property

        Public Sub ApplyCurrentValues(ByVal values As ParameterValues)
            _values = New ParameterValues
            If values IsNot Nothing Then _values.AddRange(values)
        End Sub
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    ''' <summary>The template's tables; none are known without the template, so it stays empty.</summary>
    Public Class Tables
        Inherits List(Of Table)
    End Class

    Public Class Table
        Private _logOnInfo As New TableLogOnInfo

        Public ReadOnly Property LogOnInfo As TableLogOnInfo
            Get
                Return _logOnInfo
            End Get
        End Property

        Public Sub ApplyLogOnInfo(ByVal info As TableLogOnInfo)
            _logOnInfo = info
        End Sub
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
        Public Property PaperOrientation As PaperOrientation = PaperOrientation.DefaultPaperOrientation
    End Class

End Namespace

' Stands in for the Crystal Reports runtime, namespace CrystalDecisions.Shared (values, logon info, enums).
' Only the members 002_SP calls. The report engine itself is not rebuilt (see Engine.vb).
Namespace CrystalDecisions.Shared

    Public Enum ConnectionInfoType
        CRQE
        SQL
    End Enum

    Public Enum PaperOrientation
        DefaultPaperOrientation = 0
        Portrait = 1
        Landscape = 2
    End Enum

    Public MustInherit Class ParameterValue
        Public Overridable Property Value As Object
    End Class

    Public Class ParameterDiscreteValue
        Inherits ParameterValue
    End Class

    Public Class ParameterValues
        Inherits List(Of ParameterValue)
    End Class

    Public Class ConnectionInfo
        Public Property UserID As String = ""
        Public Property Password As String = ""
        Public Property Type As ConnectionInfoType
    End Class

    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
    End Class

    ''' <summary>Where the stand-in writes what would go to a printer or file.</summary>
    Friend Module OutputFolder
        ' BACKEND_OUTPUT when set, else "Output" beside the running program.
        Friend Function Path() As String
            Dim dir As String = Environment.GetEnvironmentVariable("BACKEND_OUTPUT")
            If String.IsNullOrEmpty(dir) Then dir = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Output")
            IO.Directory.CreateDirectory(dir)
            Return dir
        End Function
    End Module

End Namespace

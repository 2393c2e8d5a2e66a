''' <summary>
''' The report document shared by all report forms, and the objects used to fill its parameters
''' and log its tables on.
''' </summary>
Module Module_Report
    Public cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
    Public crParameterFieldDefinitions As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions
    Public crParameterFieldLocation As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition
    Public crParameterValues As CrystalDecisions.Shared.ParameterValues
    Public crParameterDiscreteValue As CrystalDecisions.Shared.ParameterDiscreteValue
    Public crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
    Public CrTables As CrystalDecisions.CrystalReports.Engine.Tables
    Public crtableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo
    ''' <summary>Which report Reports_General / Report_Adm / Reports_WithDate shows.</summary>
    Public ReportType As String
    ''' <summary>Amount in words for the report parameter, from Terbilang.</summary>
    Public Bilangan As String
End Module

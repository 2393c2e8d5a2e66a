' Holds application-wide state that module scope makes reachable from anywhere in the project. It
' keeps one instance each of the local and online connection helpers, plus session values such as
' credentials and URLs. Five parallel groups of ADO.NET members follow, and each group pairs SQL
' text with a command, adapter, reader, view, dataset and table for one query target.
Imports System
Imports SPTelegram.SQL_DB
Imports SPTelegram.Online_DB
Imports System.Data
Imports System.Windows
Imports MetroFramework
Imports System.Data.SqlClient


Module Public_Var
    Public Pesan As String
    Public DialogBox As Integer
    ''' <summary>
    ''' Both helpers are created once here, so every caller shares the same underlying SqlConnection
    ''' objects.
    ''' </summary>
    Public SQL_Conn As New SQL_Connection
    Public Online_Conn As New Online_Connection
    Public SDate As Date
    Public Kas As String
    Public AppVer As Double = "1.02"
    Public username As String
    Public pass As String
    Public URL As String
    Public URL_Bill As String
    ''' <summary>
    ''' Starts True, so any check of it treats the state as expired until it is set False.
    ''' </summary>
    Public Expired As Boolean = True


    '== [Public variable called by component] ==================================================================================================
    Public strSQLTBLNasabah As String
    ''' <summary>
    ''' In each group the DataSet and DataTable are created eagerly, while the command, adapter,
    ''' reader and view stay Nothing until assigned.
    ''' </summary>
    Public cmdTBLNasabah As SqlCommand
    Public daTBLNasabah As SqlDataAdapter
    Public drTBLNasabah As SqlDataReader
    Public dvTBLNasabah As DataView
    Public dsTBLNasabah As New DataSet
    Public dtTBLNasabah As New DataTable

    Public strSQLTBS_Nasabah As String
    Public cmdTBS_Nasabah As SqlCommand
    Public daTBS_Nasabah As SqlDataAdapter
    Public drTBS_Nasabah As SqlDataReader
    Public dvTBS_Nasabah As DataView
    Public dsTBS_Nasabah As New DataSet
    Public dtTBS_Nasabah As New DataTable

    Public strSQLPB_Nasabah As String
    Public cmdPB_Nasabah As SqlCommand
    Public daPB_Nasabah As SqlDataAdapter
    Public drPB_Nasabah As SqlDataReader
    Public dvPB_Nasabah As DataView
    Public dsPB_Nasabah As New DataSet
    Public dtPB_Nasabah As New DataTable

    Public strSQLMopul_Pricelist As String
    Public cmdMopul_Pricelist As SqlCommand
    Public daMopul_Pricelist As SqlDataAdapter
    Public drMopul_Pricelist As SqlDataReader
    Public dvMopul_Pricelist As DataView
    Public dsMopul_Pricelist As New DataSet
    Public dtMopul_Pricelist As New DataTable


    Public strSQLPrepaidOP As String
    Public cmdPrepaidOP As SqlCommand
    Public daPrepaidOP As SqlDataAdapter
    Public drPrepaidOP As SqlDataReader
    Public dvPrepaidOP As DataView
    Public dsPrepaidOP As New DataSet
    Public dtPrepaidOP As New DataTable
End Module

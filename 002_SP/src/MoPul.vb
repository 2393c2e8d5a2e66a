' Partial Windows Forms form class that holds the form's disposal logic, three buttons, and
' private state for balance figures, API credentials and URLs, and values read from XML responses
' and result tables. InitializeComponent, called from the constructor, builds the controls.
Imports System.Data.SqlClient
Imports agsXMPP

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MoPul
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure base-class disposal still runs even if disposing the
        ' component container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, not during finalization,
            ' and only when it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these buttons' events.
    ''' </summary>
    Friend WithEvents btnPBB As System.Windows.Forms.Button
    Friend WithEvents btnInternetTV As System.Windows.Forms.Button
    Friend WithEvents btnFinance As System.Windows.Forms.Button

    Dim Saldo_Lalu As Double
    Dim Nominal As Double
    Dim Saldo As Double
    Dim Normal_Post As String
    Dim Locked_Saldo As Double
    Dim Pengendapan As Double

    Public isSaldoCukup As Boolean = False
    Private TelegramID As String
    ''' <summary>
    ''' The dictionary is created with the form, so it is never Nothing on first use.
    ''' </summary>
    Dim cboTypeSource As Dictionary(Of String, String) = New Dictionary(Of String, String)

#Region " API "
    Dim username As String
    Dim pass As String
    Dim signature As String

    Dim URL As String
    Dim URL_Bill As String
    Dim Result As String
    Dim InquiryResult As DataTable
    Dim PaymentResponse As String

    Public Tipe As String
#End Region

#Region " Response "
    Dim doc As Xml.XmlDocument
    ''' <summary>
    ''' These fields start as empty strings rather than Nothing, so string operations before any
    ''' response is read do not hit a null.
    ''' </summary>
    Private status As String = ""
    Private message As String = ""
    Private tr_id As String = ""
    Private balance As String = ""
    Private sn As String = ""
    Private sn2 As String = ""
    Private response_code As String = ""
#End Region

    Private dtResponse As DataTable
    Private dtResponsePrepaid As DataTable
    Private CekCount As Integer

    ''' <summary>
    ''' InitializeComponent must run here so the controls exist before any other code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

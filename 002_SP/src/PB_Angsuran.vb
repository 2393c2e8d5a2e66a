' Declares a Windows Forms window that releases its component container when disposed, exposes its
' on-screen controls as event-capable fields, and keeps per-instance state in plain fields. The
' constructor runs InitializeComponent before anything else, and field initializers such as the
' settings read run as each instance is created.
Imports System
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class PB_Angsuran
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose always runs, even if disposing the
        ' component container throws.
        Try
            ' The container is released only on an explicit Dispose call with disposing True and
            ' only if one exists. On the finalizer path, other managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtKeterangan As System.Windows.Forms.TextBox
    Friend WithEvents txtAlamat As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dtLastPay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboAkun As System.Windows.Forms.ComboBox
    Friend WithEvents lblMinimum As System.Windows.Forms.LinkLabel
    Friend WithEvents lblTagihan As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPelunasan As System.Windows.Forms.LinkLabel

    Friend WithEvents txtBunga1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAngsuran1 As System.Windows.Forms.TextBox

    Public Status As String
    Public Count_Bunga, Count_Denda As String
    Dim Tanggal_Angsuran, Tanggal_Toleransi As Date
    Dim Toleransi, No_Angsuran, Keterlambatan, Sisa, Sisa2, Pinjaman As Double
    Dim Suku_Bunga As Decimal
    ''' <summary>
    ''' This is read from application settings once, when the instance is constructed. A later
    ''' change to the setting does not reach a form that is already open.
    ''' </summary>
    Dim Persen_Denda As Decimal = My.Settings.PB_Denda
    Dim Angsuran, Bunga, Denda, Minimum, Pokok, Jumlah, Sisa_Awal, Pokok_Awal As Double
    Dim Status_Bunga_Denda As Boolean
    Dim Realisasi As Date
    Dim Jumlah_Angsuran, Nomor_Angsuran, LastAngsuran As Integer
    Dim Tunggakan, TunggakanLalu As Double
    Dim TBS_NoTrx As String
    Dim strTBS_Rek As String
    Dim Saldo_Lalu, Saldo As Double
    Public Status_Transaksi As String
    Dim Max_Angsuran As Integer
    Dim Anuitas As Double
    ''' <summary>
    ''' This starts False for every new instance of the form.
    ''' </summary>
    Dim Ubah_Anuitas As Boolean = False
    Dim TelegramID As String

    ''' <summary>
    ''' Public parameterless constructor; the controls are built by InitializeComponent before the
    ''' form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

' Partial Windows Forms class holding a form's labels, text boxes, date picker and combo box, plus
' a block of numeric, date, string and flag fields kept as form-wide state. The constructor builds
' the controls, and Dispose releases the component container before the base form cleans up.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports SP.KoneksiSQL
Imports SP.Module_
Imports SP.FungsiTanggal
Imports agsXMPP

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PB_Angsuran_Backup
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtKeterangan As System.Windows.Forms.TextBox
    Friend WithEvents txtAlamat As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dtLastPay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboAkun As System.Windows.Forms.ComboBox

    Public Status As String
    Public Count_Bunga As String
    Public Count_Denda As String

    ''' <summary>
    ''' Fields without an initializer start at Visual Basic defaults: Double and Integer at 0, Date
    ''' at 1/1/0001, String at Nothing, Boolean at False.
    ''' </summary>
    Dim Tanggal_Angsuran As Date
    Dim Tanggal_Toleransi As Date
    Dim Toleransi As Double
    Dim No_Angsuran As Double
    Dim Keterlambatan As Double
    Dim Sisa As Double
    Dim Sisa2 As Double
    Dim Pinjaman As Double
    Dim Suku_Bunga As Decimal
    ''' <summary>
    ''' Read from application settings once, as each form instance is created, so a setting changed
    ''' later does not reach an already open form.
    ''' </summary>
    Dim Persen_Denda As Decimal = My.Settings.PB_Denda
    Dim Angsuran As Double
    Dim Bunga As Double
    Dim Denda As Double
    Dim Minimum As Double
    Dim Pokok As Double
    Dim Jumlah As Double
    Dim Sisa_Awal As Double
    Dim Pokok_Awal As Double
    Dim Status_Bunga_Denda As Boolean
    Dim Realisasi As Date
    Dim Jumlah_Angsuran As Integer
    Dim Nomor_Angsuran As Integer
    Dim LastAngsuran As Integer
    Dim Tunggakan As Double
    Dim TunggakanLalu As Double
    Dim TBS_NoTrx As String
    Dim strTBS_Rek As String
    Dim Saldo_Lalu As Double
    Dim Saldo As Double
    Public Status_Transaksi As String
    Dim Max_Angsuran As Integer
    Dim Anuitas As Double
    Dim Ubah_Anuitas As Boolean = False
    Dim TelegramID As String

    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent runs, so it must come
    ''' first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The disposing check keeps the finalizer path from touching managed objects.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

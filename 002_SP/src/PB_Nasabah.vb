' Declares part of a Windows Forms form: its controls, the public and private state it keeps, its
' constructor and its cleanup. The control fields are declared WithEvents, so any handler written
' with a Handles clause on one of them is attached when that field is assigned. Autorizhed and
' Status are public fields that other code can read or set directly. The private Boolean, Date and
' Double fields hold the form's working values. The constructor builds the controls, and Dispose
' releases the component container before the base form cleans up.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PB_Nasabah
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields moves its Handles-based
    ''' event handlers to the new control and detaches them from the old one.
    ''' </summary>
    Friend WithEvents txtPK As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cboAlokasi As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboSektor As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAsuransi As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtNotaris As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnCariAdm As System.Windows.Forms.Button
    Friend WithEvents SuratPerjanjianPinjamanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuratPerjanjianPenyerahanJaminanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextLayout As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnLayout As System.Windows.Forms.Button
    Friend WithEvents SuratPengakuanHutangToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuratKuasaMenjualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuratPersetujuanDanKuasaMenjualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuratJaminanKuasaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyaratSyaratFEOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuktiPenyerahanBarangJaminanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuratLainLainToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtAlamat As System.Windows.Forms.TextBox
    Friend WithEvents cboKelompok As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtNamaKolektor As System.Windows.Forms.TextBox
    Friend WithEvents btnCariKolektor As System.Windows.Forms.Button
    Friend WithEvents txtKolektor As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cboAkun As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' These are plain fields rather than properties, so nothing checks or reacts to values
    ''' assigned from outside the form.
    ''' </summary>
    Public Autorizhed As Boolean
    Public Status As String
    ''' <summary>
    ''' Until assigned, these hold their type defaults: False, the minimum Date value, and 0.0 for
    ''' each Double.
    ''' </summary>
    Private Saved As Boolean
    Private JT As Date
    Private Pinjaman As Double
    Private Angsuran As Double
    Private Administrasi As Double
    Private Materai As Double
    Private Tabungan_Wajib As Double
    Private Penerimaan As Double

    ''' <summary>
    ''' The control fields stay Nothing until InitializeComponent runs, so it must come before any
    ''' code that touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose runs even if disposing the components
        ' throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing True), and the
            ' null check covers forms that never created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

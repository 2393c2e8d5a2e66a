' Designer-generated half of a Windows Forms settings form, declaring its controls and a few
' form-level fields, with no logic of its own.
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.io
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in the rest of the partial class bind to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents txtPulsaUpselling As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoStart As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoCut As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtBPD_VA As System.Windows.Forms.TextBox
    Friend WithEvents txtBPD_HashKey As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txtBPD_TransferLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents txtBPD_ByAntarBank As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents txtBPD_ByAntarRek As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Until assigned, this holds the default Color, which equals Color.Empty.
    ''' </summary>
    Public FormColor As System.Drawing.Color
    ''' <summary>
    ''' Class-level Dim fields are Private; Nota starts as Nothing and CekDir as False.
    ''' </summary>
    Dim Nota As String
    Dim CekDir As Boolean
    ''' <summary>
    ''' Both are Double starting at 0; mixing them with the Decimal below gives Double results.
    ''' </summary>
    Dim TBS_Min_Bunga, TBS_Suku_Bunga As Double
    Dim TBS_Splited As Decimal
End Class

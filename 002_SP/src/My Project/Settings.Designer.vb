Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        'Mono writes a setting still at its default as an empty value, and the next start reads that
        'instead of the default: each setting gets its own value before a save, so that it is written.
        Private Sub MySettings_SettingsSaving(sender As Object, e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each p As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(p.Name) = Me(p.Name)
            Next
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                   If Not addedHandler Then
                        SyncLock addedHandlerLockObject
                            If Not addedHandler Then
                                AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                                addedHandler = True
                            End If
                        End SyncLock
                    End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1,14330")> _
        Public Property Server() As String
            Get
                Return CType(Me("Server"), String)
            End Get
            Set(ByVal value As String)
                Me("Server") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("14330")> _
        Public Property Port() As String
            Get
                Return CType(Me("Port"), String)
            End Get
            Set(ByVal value As String)
                Me("Port") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property TCP() As Boolean
            Get
                Return CType(Me("TCP"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TCP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("SQL Server Authentication")> _
        Public Property Authentication() As String
            Get
                Return CType(Me("Authentication"), String)
            End Get
            Set(ByVal value As String)
                Me("Authentication") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("sa")> _
        Public Property UserID() As String
            Get
                Return CType(Me("UserID"), String)
            End Get
            Set(ByVal value As String)
                Me("UserID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("backend")> _
        Public Property Password() As String
            Get
                Return CType(Me("Password"), String)
            End Get
            Set(ByVal value As String)
                Me("Password") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("SPKSP")> _
        Public Property DBName() As String
            Get
                Return CType(Me("DBName"), String)
            End Get
            Set(ByVal value As String)
                Me("DBName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Conn_Online() As String
            Get
                Return CType(Me("Conn_Online"), String)
            End Get
            Set(ByVal value As String)
                Me("Conn_Online") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FTP() As Boolean
            Get
                Return CType(Me("FTP"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FTP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,1;Initial Catalog=SPLite;User ID=sa;Password=;Connection Timeout=5;")> _
        Public Property Web_Conn() As String
            Get
                Return CType(Me("Web_Conn"), String)
            End Get
            Set(ByVal value As String)
                Me("Web_Conn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Basic")> _
        Public Property Mode() As String
            Get
                Return CType(Me("Mode"), String)
            End Get
            Set(ByVal value As String)
                Me("Mode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("None")> _
        Public Property Theme() As String
            Get
                Return CType(Me("Theme"), String)
            End Get
            Set(ByVal value As String)
                Me("Theme") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Control")> _
        Public Property FormColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("FormColour"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("FormColour") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Stretch")> _
        Public Property Layout() As String
            Get
                Return CType(Me("Layout"), String)
            End Get
            Set(ByVal value As String)
                Me("Layout") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property BckImage() As String
            Get
                Return CType(Me("BckImage"), String)
            End Get
            Set(ByVal value As String)
                Me("BckImage") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Backup")> _
        Public Property Backup() As String
            Get
                Return CType(Me("Backup"), String)
            End Get
            Set(ByVal value As String)
                Me("Backup") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:18080/")> _
        Public Property Web() As String
            Get
                Return CType(Me("Web"), String)
            End Get
            Set(ByVal value As String)
                Me("Web") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property AutoUpdate() As Boolean
            Get
                Return CType(Me("AutoUpdate"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoUpdate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property KodeCabang() As String
            Get
                Return CType(Me("KodeCabang"), String)
            End Get
            Set(ByVal value As String)
                Me("KodeCabang") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property IDKomputer() As String
            Get
                Return CType(Me("IDKomputer"), String)
            End Get
            Set(ByVal value As String)
                Me("IDKomputer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Pusat() As Boolean
            Get
                Return CType(Me("Pusat"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Pusat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("On Progress")> _
        Public Property Data_Awal() As String
            Get
                Return CType(Me("Data_Awal"), String)
            End Get
            Set(ByVal value As String)
                Me("Data_Awal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property AutoNum() As Boolean
            Get
                Return CType(Me("AutoNum"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoNum") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Auto_Print() As Boolean
            Get
                Return CType(Me("Auto_Print"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Auto_Print") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Bank_Sampah() As Boolean
            Get
                Return CType(Me("Bank_Sampah"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Bank_Sampah") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1111011001")> _
        Public Property DefaultKas() As String
            Get
                Return CType(Me("DefaultKas"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultKas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Auto_Journal() As Boolean
            Get
                Return CType(Me("Auto_Journal"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Auto_Journal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Alamat() As String
            Get
                Return CType(Me("Alamat"), String)
            End Get
            Set(ByVal value As String)
                Me("Alamat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Kota() As String
            Get
                Return CType(Me("Kota"), String)
            End Get
            Set(ByVal value As String)
                Me("Kota") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Provinsi() As String
            Get
                Return CType(Me("Provinsi"), String)
            End Get
            Set(ByVal value As String)
                Me("Provinsi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Pekerjaan() As String
            Get
                Return CType(Me("Pekerjaan"), String)
            End Get
            Set(ByVal value As String)
                Me("Pekerjaan") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Agama() As String
            Get
                Return CType(Me("Agama"), String)
            End Get
            Set(ByVal value As String)
                Me("Agama") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property Pembulatan() As Decimal
            Get
                Return CType(Me("Pembulatan"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Pembulatan") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Angsuran")> _
        Public Property PB_Perhitungan_Denda() As String
            Get
                Return CType(Me("PB_Perhitungan_Denda"), String)
            End Get
            Set(ByVal value As String)
                Me("PB_Perhitungan_Denda") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PB_Denda() As Decimal
            Get
                Return CType(Me("PB_Denda"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PB_Denda") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Toleransi() As Decimal
            Get
                Return CType(Me("Toleransi"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Toleransi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PB_BM() As Decimal
            Get
                Return CType(Me("PB_BM"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PB_BM") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PB_BT() As Decimal
            Get
                Return CType(Me("PB_BT"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PB_BT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PB_Otorisasi() As Decimal
            Get
                Return CType(Me("PB_Otorisasi"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PB_Otorisasi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property KRK_Bunga() As Decimal
            Get
                Return CType(Me("KRK_Bunga"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("KRK_Bunga") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property KRK_Bunga_Giro() As Decimal
            Get
                Return CType(Me("KRK_Bunga_Giro"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("KRK_Bunga_Giro") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property KRK_Pajak_Giro() As Decimal
            Get
                Return CType(Me("KRK_Pajak_Giro"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("KRK_Pajak_Giro") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property KRK_Adm() As Decimal
            Get
                Return CType(Me("KRK_Adm"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("KRK_Adm") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property KRK_Otorisasi() As Decimal
            Get
                Return CType(Me("KRK_Otorisasi"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("KRK_Otorisasi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TBS_Bunga() As Decimal
            Get
                Return CType(Me("TBS_Bunga"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("TBS_Bunga") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TBS_Administrasi() As Decimal
            Get
                Return CType(Me("TBS_Administrasi"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("TBS_Administrasi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TBS_Splited() As Decimal
            Get
                Return CType(Me("TBS_Splited"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("TBS_Splited") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TBS_Saldo_Minimum() As Decimal
            Get
                Return CType(Me("TBS_Saldo_Minimum"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("TBS_Saldo_Minimum") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TBS_Saldo_Minimum_Bunga() As Decimal
            Get
                Return CType(Me("TBS_Saldo_Minimum_Bunga"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("TBS_Saldo_Minimum_Bunga") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TBS_Potongan() As Decimal
            Get
                Return CType(Me("TBS_Potongan"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("TBS_Potongan") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TBS_Otorisasi() As Decimal
            Get
                Return CType(Me("TBS_Otorisasi"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("TBS_Otorisasi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TBS_SMS_Min() As Decimal
            Get
                Return CType(Me("TBS_SMS_Min"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("TBS_SMS_Min") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Send_SMS() As Boolean
            Get
                Return CType(Me("Send_SMS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Send_SMS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TBJ_Bunga() As Decimal
            Get
                Return CType(Me("TBJ_Bunga"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("TBJ_Bunga") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TBJ_Pajak_Min() As Decimal
            Get
                Return CType(Me("TBJ_Pajak_Min"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("TBJ_Pajak_Min") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TBJ_Otorisasi() As Decimal
            Get
                Return CType(Me("TBJ_Otorisasi"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("TBJ_Otorisasi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property CALDATROPembulatan() As Boolean
            Get
                Return CType(Me("CALDATROPembulatan"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CALDATROPembulatan") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Bulanan")> _
        Public Property CALDATROPerhitunganBunga() As String
            Get
                Return CType(Me("CALDATROPerhitunganBunga"), String)
            End Get
            Set(ByVal value As String)
                Me("CALDATROPerhitunganBunga") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Passbook")> _
        Public Property Printer_Passbook() As String
            Get
                Return CType(Me("Printer_Passbook"), String)
            End Get
            Set(ByVal value As String)
                Me("Printer_Passbook") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("EPSON")> _
        Public Property ESC_Command() As String
            Get
                Return CType(Me("ESC_Command"), String)
            End Get
            Set(ByVal value As String)
                Me("ESC_Command") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("20")> _
        Public Property TBS_Baris() As Integer
            Get
                Return CType(Me("TBS_Baris"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TBS_Baris") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("20")> _
        Public Property CALDATRO_Baris() As Integer
            Get
                Return CType(Me("CALDATRO_Baris"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CALDATRO_Baris") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("20")> _
        Public Property PB_Baris() As Integer
            Get
                Return CType(Me("PB_Baris"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PB_Baris") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("PPOB")> _
        Public Property PrinterPPOB() As String
            Get
                Return CType(Me("PrinterPPOB"), String)
            End Get
            Set(ByVal value As String)
                Me("PrinterPPOB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("32")> _
        Public Property PrinterPPOB_CPL() As Integer
            Get
                Return CType(Me("PrinterPPOB_CPL"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PrinterPPOB_CPL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PPOBAutoCut() As Boolean
            Get
                Return CType(Me("PPOBAutoCut"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PPOBAutoCut") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PPOBAutostart() As Boolean
            Get
                Return CType(Me("PPOBAutostart"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PPOBAutostart") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PPOB_DevMode() As Boolean
            Get
                Return CType(Me("PPOB_DevMode"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PPOB_DevMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MoPulUser() As String
            Get
                Return CType(Me("MoPulUser"), String)
            End Get
            Set(ByVal value As String)
                Me("MoPulUser") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MoPulKey() As String
            Get
                Return CType(Me("MoPulKey"), String)
            End Get
            Set(ByVal value As String)
                Me("MoPulKey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PostpaidUpselling() As Decimal
            Get
                Return CType(Me("PostpaidUpselling"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PostpaidUpselling") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PLNUpselling() As Decimal
            Get
                Return CType(Me("PLNUpselling"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PLNUpselling") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PulsaUpselling() As Decimal
            Get
                Return CType(Me("PulsaUpselling"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PulsaUpselling") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property BPD_VA() As String
            Get
                Return CType(Me("BPD_VA"), String)
            End Get
            Set(ByVal value As String)
                Me("BPD_VA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property BPD_HashKey() As String
            Get
                Return CType(Me("BPD_HashKey"), String)
            End Get
            Set(ByVal value As String)
                Me("BPD_HashKey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property BPD_ByAntarRek() As Decimal
            Get
                Return CType(Me("BPD_ByAntarRek"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("BPD_ByAntarRek") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property BPD_ByAntarBank() As Decimal
            Get
                Return CType(Me("BPD_ByAntarBank"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("BPD_ByAntarBank") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property BPD_TransferLimit() As Decimal
            Get
                Return CType(Me("BPD_TransferLimit"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("BPD_TransferLimit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property XMPP_Auth() As Boolean
            Get
                Return CType(Me("XMPP_Auth"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("XMPP_Auth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property JID_Sender() As String
            Get
                Return CType(Me("JID_Sender"), String)
            End Get
            Set(ByVal value As String)
                Me("JID_Sender") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property JID_Password() As String
            Get
                Return CType(Me("JID_Password"), String)
            End Get
            Set(ByVal value As String)
                Me("JID_Password") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property JID_Reciever() As String
            Get
                Return CType(Me("JID_Reciever"), String)
            End Get
            Set(ByVal value As String)
                Me("JID_Reciever") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.SP.My.MySettings
            Get
                Return Global.SP.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace

''' <summary>
''' Program-wide state shared by every form: the database connection and reader, the user and
''' session values, the company header read from System/TBL_Pengurus, and the SMS templates.
''' </summary>
Module _Module
    '== [Database] ==
    ''' <summary>The one connection object; CONN.Open hands back its (re)opened SqlConnection.</summary>
    Public CONN As New SQL_DB.SQL_Connection
    Public Reader As SqlClient.SqlDataReader
    Public CMD As SqlClient.SqlCommand
    ''' <summary>Folder of the upgrade scripts that DB_Upgrade reads as SQLFile &amp; "X.sql".</summary>
    Public SQLFile As String = Application.StartupPath & "\SQL\"
    ''' <summary>Log of the errors met during a database upgrade (DB_Upgrade appends to it).</summary>
    Public FileName As String = Application.StartupPath & "\DB_Upgrade.log"
    Public DBVer As String
    ''' <summary>Program version; equals the DB_Ver that the shipped schema script writes (SQL\Schema.sql).</summary>
    Public AppVer As Double = 20.18

    '== [User and session] ==
    ''' <summary>Set by Login.</summary>
    Public User_ID As String
    Public Username As String
    Public Level As String
    Public UserLevel As String
    ''' <summary>Rights read from the user's Hak_Akses row.</summary>
    Public Editing As Boolean
    Public EditBunga As Boolean
    ''' <summary>Licence state: "Uji Coba" (trial) until the program is activated.</summary>
    Public Status_Aktivasi As String = "Uji Coba"
    ''' <summary>"Basic" (menu tiles, forms on their own) or "Advance" (MDI children).</summary>
    Public Mode As String = My.Settings.Mode
    Public Msg As MsgBoxResult
    Public Posted As Boolean
    Public Tindakan As String
    Public StatusAkun As String
    Public List_Type As String
    Public Jurnal_Type As String
    Public Kolektor As String
    Public Autorizhed As Boolean

    '== [Company header: System and TBL_Pengurus] ==
    Public Dalsatro As String
    Public BH As String
    Public Alamat As String
    Public Telpon As String
    Public Lokasi As String
    Public Ketua As String
    Public Sekretaris As String
    Public Bendahara As String
    Public Kabag_Kredit As String
    Public Kabag_Simpanan As String

    '== [Messages] ==
    ''' <summary>Phone number and text of the next SMS(cmdNUM, cmdSMS, TelegramID).</summary>
    Public cmdNUM As String
    Public cmdSMS As String
    ''' <summary>SMS templates (SMS_Format.Format per Transaksi), loaded by MDI_Parent.Read_F_SMS.</summary>
    Public F_TBS_Trx As String
    Public F_CALDATRO_Trx As String
    Public F_KRK_Trx As String
    Public F_PB_Trx As String
    Public F_TBS_Blast As String
    Public F_PB_Blast As String

    '== [XMPP authorisation] ==
    Public xmpp As agsXMPP.XmppClientConnection
    Public jidSender As agsXMPP.Jid
    Public JID_Password As String
    Public _Wait As Integer
    Public outMessage As String
    Public Incoming As String

    ''' <summary>Cash accounts (KodeAkun, NamaAkun) for the Kas combos; filled by Fungsi.SELECT_Akun_Startup.</summary>
    Public dtAkunKas As New DataTable
End Module

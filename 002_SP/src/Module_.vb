''' <summary>
''' Shared query objects, one set per table or view (cmdX, daX, dsX with its table "MDT_X", dtX).
''' </summary>
Module Module_
    ''' <summary>
    ''' Members declared without New stay Nothing until something assigns them. Only the DataSet
    ''' members are created, once, when the module is first used.
    ''' </summary>
    Public cmdSystem As SqlClient.SqlCommand

    ''' <summary>
    ''' Each cmd/da/ds/dt member is a separate reference. dtTemp is not tied to a table in dsTemp
    ''' unless one is assigned to it.
    ''' </summary>
    Public cmdTemp As SqlClient.SqlCommand
    Public daTemp As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' There is a single DataSet for the whole run. Tables filled into it remain between uses
    ''' unless they are cleared or removed.
    ''' </summary>
    Public dsTemp As New DataSet
    Public dtTemp As DataTable

    Public cmdSumJurnal As SqlClient.SqlCommand

    Public cmdJurnal_Head As SqlClient.SqlCommand

    ''' <summary>
    ''' This set has no DataSet, so dtJenis must be created or assigned directly rather than taken
    ''' from a dsJenis.
    ''' </summary>
    Public cmdJenis As SqlClient.SqlCommand
    Public daJenis As SqlClient.SqlDataAdapter
    Public dtJenis As DataTable

    Public cmdTBS_Bunga As SqlClient.SqlCommand
    Public daTBS_Bunga As SqlClient.SqlDataAdapter
    Public dsTBS_Bunga As New DataSet
    Public dtTBS_Bunga As DataTable

    ''' <summary>
    ''' The strSQL string members start as Nothing, not as empty strings, until a value is set.
    ''' </summary>
    Public strSQLAkun As String
    Public cmdAkun As SqlClient.SqlCommand
    Public daAkun As SqlClient.SqlDataAdapter
    Public dsAkun As New DataSet
    Public dtAkun As DataTable

    Public cmdPiutang_B_Head As SqlClient.SqlCommand
    Public daPiutang_B_Head As SqlClient.SqlDataAdapter
    Public dsPiutang_B_Head As New DataSet
    Public dtPiutang_B_Head As DataTable

    Public strSQLKolektor As String
    Public cmdKolektor As SqlClient.SqlCommand
    Public daKolektor As SqlClient.SqlDataAdapter
    Public dsKolektor As New DataSet
    Public dtKolektor As DataTable

    Public cmdKRK_Bunga As SqlClient.SqlCommand
    Public daKRK_Bunga As SqlClient.SqlDataAdapter
    Public dsKRK_Bunga As New DataSet
    Public dtKRK_Bunga As DataTable

    Public strSQLKRK_Nasabah As String
    Public cmdKRK_Nasabah As SqlClient.SqlCommand
    Public daKRK_Nasabah As SqlClient.SqlDataAdapter
    Public dsKRK_Nasabah As New DataSet
    Public dtKRK_Nasabah As DataTable

    Public cmdBulan_Saham As SqlClient.SqlCommand
    Public daBulan_Saham As SqlClient.SqlDataAdapter
    Public dsBulan_Saham As New DataSet
    Public dtBulan_Saham As DataTable

    ''' <summary>
    ''' The sets whose names end in an underscore (TBJ_Nasabah_, CALDATRO_Nasabah_, TBS_Nasabah_,
    ''' KRK_Nasabah_) are independent of the sets with the same name minus the underscore and share
    ''' no objects with them.
    ''' </summary>
    Public cmdTBJ_Nasabah_ As SqlClient.SqlCommand
    Public daTBJ_Nasabah_ As SqlClient.SqlDataAdapter
    Public dsTBJ_Nasabah_ As New DataSet
    Public dtTBJ_Nasabah_ As DataTable

    ''' <summary>
    ''' cmdNasabah stands alone, with no adapter, DataSet or table beside it.
    ''' </summary>
    Public cmdNasabah As SqlClient.SqlCommand

    Public strSQLPiutang_Nasabah As String
    Public cmdPiutang_Nasabah As SqlClient.SqlCommand
    Public daPiutang_Nasabah As SqlClient.SqlDataAdapter
    Public dsPiutang_Nasabah As New DataSet
    Public dtPiutang_Nasabah As DataTable

    Public cmdJurnal As SqlClient.SqlCommand
    Public daJurnal As SqlClient.SqlDataAdapter
    Public dsJurnal As New DataSet
    Public dtJurnal As DataTable

    Public cmdVendor As SqlClient.SqlCommand
    Public daVendor As SqlClient.SqlDataAdapter
    Public dsVendor As New DataSet
    Public dtVendor As DataTable

    Public cmdTBS_Penutupan As SqlClient.SqlCommand
    Public daTBS_Penutupan As SqlClient.SqlDataAdapter
    Public dsTBS_Penutupan As New DataSet
    Public dtTBS_Penutupan As DataTable

    Public strSQLTBJ_Nasabah As String
    Public cmdTBJ_Nasabah As SqlClient.SqlCommand
    Public daTBJ_Nasabah As SqlClient.SqlDataAdapter
    Public dsTBJ_Nasabah As New DataSet
    Public dtTBJ_Nasabah As DataTable

    Public cmdCALDATRO_Bunga As SqlClient.SqlCommand
    Public daCALDATRO_Bunga As SqlClient.SqlDataAdapter
    Public dsCALDATRO_Bunga As New DataSet
    Public dtCALDATRO_Bunga As DataTable

    Public strSQLUser As String
    Public cmdUser As SqlClient.SqlCommand
    Public daUser As SqlClient.SqlDataAdapter
    Public dsUser As New DataSet
    Public dtUser As DataTable

    Public cmdCALDATRO_Nasabah_ As SqlClient.SqlCommand
    Public daCALDATRO_Nasabah_ As SqlClient.SqlDataAdapter
    Public dsCALDATRO_Nasabah_ As New DataSet
    Public dtCALDATRO_Nasabah_ As DataTable

    Public strSQLPB_Head As String
    Public cmdPB_Head As SqlClient.SqlCommand
    Public daPB_Head As SqlClient.SqlDataAdapter
    Public dsPB_Head As New DataSet
    Public dtPB_Head As DataTable

    Public strSQLTB_Head As String
    Public cmdTB_Head As SqlClient.SqlCommand
    Public daTB_Head As SqlClient.SqlDataAdapter
    Public dsTB_Head As New DataSet
    Public dtTB_Head As DataTable

    Public cmdTBS_Nasabah_ As SqlClient.SqlCommand
    Public daTBS_Nasabah_ As SqlClient.SqlDataAdapter
    Public dsTBS_Nasabah_ As New DataSet
    Public dtTBS_Nasabah_ As DataTable

    Public strSQLTBS_Nasabah As String
    Public cmdTBS_Nasabah As SqlClient.SqlCommand
    Public daTBS_Nasabah As SqlClient.SqlDataAdapter
    Public dsTBS_Nasabah As New DataSet
    Public dtTBS_Nasabah As DataTable

    Public cmdTBS_Administrasi As SqlClient.SqlCommand
    Public daTBS_Administrasi As SqlClient.SqlDataAdapter
    Public dsTBS_Administrasi As New DataSet
    Public dtTBS_Administrasi As DataTable

    ''' <summary>
    ''' cmdDetail, like cmdSystem, cmdSumJurnal, cmdJurnal_Head and cmdJurnal_Detail, is only a
    ''' command holder.
    ''' </summary>
    Public cmdDetail As SqlClient.SqlCommand

    Public cmdKRK_Nasabah_ As SqlClient.SqlCommand
    Public daKRK_Nasabah_ As SqlClient.SqlDataAdapter
    Public dsKRK_Nasabah_ As New DataSet
    Public dtKRK_Nasabah_ As DataTable

    Public cmdPB_Jenis As SqlClient.SqlCommand
    Public daPB_Jenis As SqlClient.SqlDataAdapter
    Public dsPB_Jenis As New DataSet
    Public dtPB_Jenis As DataTable

    Public cmdCALDATRO_Nasabah As SqlClient.SqlCommand
    Public daCALDATRO_Nasabah As SqlClient.SqlDataAdapter
    Public dsCALDATRO_Nasabah As New DataSet
    Public dtCALDATRO_Nasabah As DataTable

    Public cmdJurnal_Rekap As SqlClient.SqlCommand
    Public daJurnal_Rekap As SqlClient.SqlDataAdapter
    Public dsJurnal_Rekap As New DataSet
    Public dtJurnal_Rekap As DataTable

    Public cmdJurnal_Detail As SqlClient.SqlCommand

    ''' <summary>
    ''' strSQLTBB_Nasabah and strSQLAktiva exist only as query strings, with no command or table
    ''' objects beside them.
    ''' </summary>
    Public strSQLTBB_Nasabah As String

    Public strSQLAktiva As String
End Module

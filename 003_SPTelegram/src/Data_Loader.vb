Imports System.Data.SqlClient

''' <summary>
''' Loads the tables the bot answers from into the in-memory sets of Public_Var, and the settings
''' it needs (the top-up supplier's address and account, the cash account). Each load replaces the
''' rows loaded before.
''' </summary>
Module Data_Loader

    ''' <summary>Members, with No_ID in column 0.</summary>
    Public Sub Load_TBLNasabah()
        strSQLTBLNasabah = "SELECT No_ID, Nama_Nasabah, Alamat, No_Identitas, Telephone, Sex, TelegramID FROM TBLNasabah"
        cmdTBLNasabah = New SqlCommand(strSQLTBLNasabah, SQL_Conn.Open)
        daTBLNasabah = New SqlDataAdapter(cmdTBLNasabah)
        dsTBLNasabah.Clear()
        daTBLNasabah.Fill(dsTBLNasabah, "MDT_TBLNasabah")
        dtTBLNasabah = dsTBLNasabah.Tables("MDT_TBLNasabah")
    End Sub

    ''' <summary>Savings accounts with their balances.</summary>
    Public Sub Load_TBS_Nasabah()
        strSQLTBS_Nasabah = "SELECT No_ID, No_Rek, Nama_Nasabah, Jenis, Suku_Bunga, Saldo FROM TBS_Nasabah_Q"
        cmdTBS_Nasabah = New SqlCommand(strSQLTBS_Nasabah, SQL_Conn.Open)
        daTBS_Nasabah = New SqlDataAdapter(cmdTBS_Nasabah)
        dsTBS_Nasabah.Clear()
        daTBS_Nasabah.Fill(dsTBS_Nasabah, "MDT_TBS_Nasabah")
        dtTBS_Nasabah = dsTBS_Nasabah.Tables("MDT_TBS_Nasabah")
    End Sub

    ''' <summary>Loans with what is left to pay.</summary>
    Public Sub Load_PB_Nasabah()
        strSQLPB_Nasabah = "SELECT No_ID, No_Rek, Nama_Nasabah, Pinjaman, Bunga, Jenis, Sisa FROM PIUTANG_B_Nasabah_Q"
        cmdPB_Nasabah = New SqlCommand(strSQLPB_Nasabah, SQL_Conn.Open)
        daPB_Nasabah = New SqlDataAdapter(cmdPB_Nasabah)
        dsPB_Nasabah.Clear()
        daPB_Nasabah.Fill(dsPB_Nasabah, "MDT_PB_Nasabah")
        dtPB_Nasabah = dsPB_Nasabah.Tables("MDT_PB_Nasabah")
    End Sub

    ''' <summary>The operators of the price list, one a row, in column 0.</summary>
    Public Sub Load_Mopul_Pricelist()
        strSQLMopul_Pricelist = "SELECT DISTINCT Operator FROM MoPulPriceList ORDER BY Operator"
        cmdMopul_Pricelist = New SqlCommand(strSQLMopul_Pricelist, SQL_Conn.Open)
        daMopul_Pricelist = New SqlDataAdapter(cmdMopul_Pricelist)
        dsMopul_Pricelist.Clear()
        daMopul_Pricelist.Fill(dsMopul_Pricelist, "MDT_Mopul_Pricelist")
        dtMopul_Pricelist = dsMopul_Pricelist.Tables("MDT_Mopul_Pricelist")
    End Sub

    ''' <summary>The cash account the bot's savings transactions are booked to.</summary>
    Public Sub SELECT_Settings()
        Try
            Dim CMD As New SqlCommand("SELECT Kas FROM Settings", SQL_Conn.Open)
            Dim Reader As SqlDataReader = CMD.ExecuteReader
            While Reader.Read
                Kas = Reader("Kas")
            End While
            Reader.Close()
        Catch ex As Exception
            MsgBox("ERROR Read Settings : " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>The top-up supplier's address and the account the requests are signed with.</summary>
    Public Sub Read_Setting()
        Try
            Dim CMD As New SqlCommand("SELECT MoPulUser, MoPulKey, MoPulURL FROM My_Setting", SQL_Conn.Open)
            Dim Reader As SqlDataReader = CMD.ExecuteReader
            While Reader.Read
                username = Reader("MoPulUser")
                pass = Reader("MoPulKey")
                URL = Reader("MoPulURL")
            End While
            Reader.Close()
        Catch ex As Exception
            MsgBox("ERROR Read My_Setting : " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Module

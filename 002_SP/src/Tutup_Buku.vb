' Closes the books for the date range on the form: journal lines in that range are archived and
' marked posted, and a new set of opening balances is built in Akun_Awal_Closed. Tutup runs the
' steps in a fixed order on the shared connection CONN, and each step opens and closes that
' connection itself. The balance steps share form fields: SELECT_SHU_Awal fills SHU_Awal, SUM_SHU
' fills Debet, Kredit and SHU, and UPDATE_SHU writes SHU_Awal plus SHU. Each step commits on its
' own, so an exception stops the sequence with the earlier steps already applied.
Imports System.Data
Imports System.Data.SqlClient

Public Class Tutup_Buku

    ''' <summary>
    ''' Profit figure from SUM_SHU: the RL_Awal total minus posted debits plus posted credits on the
    ''' retained-earnings account.
    ''' </summary>
    Dim SHU As Double
    ''' <summary>
    ''' Opening balance of the MDI_Parent.Laba_Ditahan account, read from Akun_Daftar; UPDATE_SHU
    ''' adds it to SHU.
    ''' </summary>
    Dim SHU_Awal As Double
    ''' <summary>
    ''' Posted debit and credit totals for the retained-earnings account; they are reset to 0 when
    ''' their query fails.
    ''' </summary>
    Dim Debet As Double
    Dim Kredit As Double

    ''' <summary>
    ''' Marks the range's detail rows as posted. It has to run after COPY_Detail, which copies only
    ''' rows where Posted=0. BETWEEN includes both end dates.
    ''' </summary>
    Public Sub UPDATE_JURNAL_Detail()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            .CommandText = "UPDATE Jurnal_Detail Set Posted=1 WHERE Posted=0 And Tanggal BETWEEN @Dari AND @Sampai"
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try
            CONN.Close()
        End With
    End Sub

    Public Sub UPDATE_JURNAL_Head()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            .CommandText = "UPDATE Jurnal_Head Set Posted=1 WHERE Posted=0 and Tanggal BETWEEN @Dari AND @Sampai"
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try
            CONN.Close()
        End With
    End Sub

    ''' <summary>
    ''' Archives the range's unposted detail lines into Jurnal_Closed. Run again over the same
    ''' range, it copies nothing, because those rows are already marked posted.
    ''' </summary>
    Public Sub COPY_Detail()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            ' The two string parts join as "Kredit)SELECT" with no space; SQL Server accepts this
            ' after the closing parenthesis.
            .CommandText = "Insert Into Jurnal_Closed (No_Trx,Tanggal,Idx,KodeAkun,Debet,Kredit)" & _
                           "SELECT No_Trx,Tanggal,Idx, KodeAkun,Debet, Kredit FROM Jurnal_Detail" & _
                           " WHERE Posted=0 And Tanggal BETWEEN @Dari AND @Sampai"
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Empties the whole table, not just one period, so COPY_NR and COPY_LR rebuild it from scratch
    ''' on every run.
    ''' </summary>
    Public Sub DELETE_Akun_Awal_Closed()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "DELETE  FROM Akun_Awal_Closed"
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try
            CONN.Close()
        End With
    End Sub

    ''' <summary>
    ''' Accounts with LR=0 carry their Saldo_Awal forward unchanged.
    ''' </summary>
    Public Sub COPY_NR()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "INSERT INTO Akun_Awal_Closed (CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM)" & _
                           "SELECT CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM FROM Akun_Awal WHERE LR=0"
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try
            CONN.Close()
        End With
    End Sub

    ''' <summary>
    ''' Accounts with LR=1 are copied with Saldo_Awal forced to 0, so they open the new period
    ''' empty.
    ''' </summary>
    Public Sub COPY_LR()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "INSERT INTO Akun_Awal_Closed (CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM)" & _
                           "SELECT CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,0,CF,MT,NR,LR,PM FROM Akun_Awal WHERE LR=1"
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try
            CONN.Close()
        End With
    End Sub

    ''' <summary>
    ''' If no row matches, SHU_Awal keeps its earlier value, which starts at 0. If several rows
    ''' match, the last one read wins. A NULL becomes 0.
    ''' </summary>
    Public Sub SELECT_SHU_Awal()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            .CommandText = "SELECT (Saldo_Awal) FROM Akun_Daftar Where KodeAkun=@KodeAkun"
            Try
                Reader = .ExecuteReader
                While Reader.Read
                    SHU_Awal = If(Reader.IsDBNull(0), 0, CDbl(Reader.GetValue(0)))
                End While
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try
            CONN.Close()
        End With
    End Sub

    Public Sub Debet_SHU_Posted()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            ' This covers all posted rows on any date, not only the range. With no matching rows,
            ' SUM returns NULL, assigning it to a Double throws, and the Catch sets Debet to 0.
            .CommandText = "SELECT SUM(Debet) FROM Jurnal_Detail WHERE KodeAkun=@KodeAkun AND Posted=1"
            Try
                Reader = .ExecuteReader
                While Reader.Read
                    Debet = Reader.GetValue(0)
                End While
            Catch ex As Exception
                Debet = 0
            End Try
            CONN.Close()
        End With
    End Sub

    Public Sub Kredit_SHU_Posted()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            .CommandText = "SELECT SUM(Kredit) FROM Jurnal_Detail WHERE KodeAkun=@KodeAkun AND Posted=1"
            Try
                Reader = .ExecuteReader
                While Reader.Read
                    Kredit = Reader.GetValue(0)
                End While
            Catch ex As Exception
                Kredit = 0
            End Try
            CONN.Close()
        End With
    End Sub

    ''' <summary>
    ''' Worked example: an RL_Awal total of 5000, Debet 1200 and Kredit 300 give SHU = 5000 - 1200 +
    ''' 300 = 4100. Errors in the RL_Awal query are swallowed, leaving SHU unchanged.
    ''' </summary>
    Public Sub SUM_SHU()
        Debet_SHU_Posted()
        Kredit_SHU_Posted()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT SUM(Saldo_Awal) FROM RL_Awal"
            Try
                Reader = .ExecuteReader
                While Reader.Read
                    SHU = If(Reader.IsDBNull(0), 0, CDbl(Reader.GetValue(0))) - Debet + Kredit
                End While
            Catch ex As Exception
            End Try
            CONN.Close()
        End With
    End Sub

    ''' <summary>
    ''' Needs the Laba_Ditahan row to exist in Akun_Awal_Closed after COPY_NR or COPY_LR; otherwise
    ''' no row is updated and no error is raised. For example, SHU_Awal 10000 plus SHU 4100 stores
    ''' 14100.
    ''' </summary>
    Public Sub UPDATE_SHU()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@SHU", SHU_Awal + SHU)
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            .CommandText = "UPDATE Akun_Awal_Closed SET Saldo_Awal=@SHU Where KodeAkun=@KodeAkun"
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try
            CONN.Close()
        End With
    End Sub

    Private Sub Tutup_Buku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        ' Defaults the range to the whole previous calendar year: 1 January through 31 December of
        ' the year before today's.
        Tahun = Format(Date.Today, "yyyy")
        Bulan = 12
        dtDari.Value = New Date(Tahun - 1, 1, 1)
        dtSampai.Value = New Date(Tahun - 1, Bulan, 31)

    End Sub

    Private Sub btnProses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProses.Click
        Msg = MsgBox("Setelah Proses Tutup Buku dilakukan, maka transaksi-transaksi pada periode tersebut tidak dapat dirubah lagi. Apakah anda yakin akan Tutup Buku.?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        ' Only a Yes answer runs Tutup. An exception from any step restores the cursor and is
        ' shown as a message.
        If Msg = vbYes Then
            Try
                Tutup()
                MsgBox("Proses Tutup Buku Selesai", MsgBoxStyle.Information)
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The progress bar rises by 10 after each step, reaching 70 after UPDATE_SHU, and is then set
    ''' to 100.
    ''' </summary>
    Public Sub Tutup()
        Me.Cursor = Cursors.WaitCursor
        PB.Value = 0
        ' COPY_Detail must come before UPDATE_JURNAL_Detail. If they were swapped, the range's
        ' rows would already be posted and nothing would be archived.
        COPY_Detail()
        PB.Value += 10
        UPDATE_JURNAL_Head()
        PB.Value += 10
        UPDATE_JURNAL_Detail()
        PB.Value += 10
        DELETE_Akun_Awal_Closed()
        PB.Value += 10
        COPY_NR()
        PB.Value += 10
        COPY_LR()
        PB.Value += 10
        ' These two calls fill the fields that UPDATE_SHU reads. They run after the posting
        ' updates, so the posted totals include the range just closed.
        SELECT_SHU_Awal()
        SUM_SHU()
        UPDATE_SHU()
        PB.Value += 10
        PB.Value = 100
        Me.Cursor = Cursors.Default
    End Sub


End Class

' Reverses a period's book closing for the date range chosen on the form. Batal runs the steps in
' a fixed order: it unposts journal heads and details in the range, deletes the range's
' Jurnal_Closed rows, rebuilds Akun_Awal_Closed from Akun_Awal, and then recomputes the
' retained-earnings balance for the MDI_Parent.Laba_Ditahan account. The balance steps pass their
' results through the SHU, SHU_Awal, Debet and Kredit fields. Each step opens the shared CONN
' connection, runs its own command and closes the connection, including before it rethrows an
' error.
Imports System.Data.SqlClient

Public Class Tutup_Buku_Batal
    ''' <summary>
    ''' These fields carry intermediate amounts between the balance steps and keep their values
    ''' between runs of Batal.
    ''' </summary>
    Dim SHU As Double
    Dim SHU_Awal As Double
    Dim Debet As Double
    Dim Kredit As Double

    Sub UPDATE_JURNAL_Detail()
        Dim CMD As New SqlCommand

        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            .CommandText = "UPDATE Jurnal_Detail Set Posted=0" & _
                           " WHERE Posted=1 And Tanggal BETWEEN @Dari" & _
                           " AND @Sampai"

            Try
                CMD.ExecuteNonQuery()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try

            CONN.Close()
        End With
    End Sub

    Sub UPDATE_JURNAL_Head()
        Dim CMD As New SqlCommand

        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            .CommandText = "UPDATE Jurnal_Head Set Posted=0" & _
                            " WHERE Posted=1 and Tanggal BETWEEN @Dari AND @Sampai"

            Try
                CMD.ExecuteNonQuery()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try

            CONN.Close()
        End With
    End Sub

    Sub DEELE_Detail_Closed()
        Dim CMD As New SqlCommand

        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            ' Only rows in the date range are removed, while DELETE_Akun_Awal_Closed empties its
            ' whole table.
            .CommandText = "Delete From Jurnal_Closed WHERE Tanggal BETWEEN @Dari" & _
                                " AND @Sampai"

            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try
        End With
    End Sub

    Sub DELETE_Akun_Awal_Closed()
        Dim CMD As New SqlCommand

        With CMD
            .Connection = CONN.Open
            ' This must run before COPY_NR and COPY_LR, or the copies would add duplicate rows
            ' beside the old ones.
            .CommandText = "DELETE  FROM Akun_Awal_Closed"

            Try
                CMD.ExecuteNonQuery()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try

            CONN.Close()
        End With
    End Sub

    Sub COPY_NR()
        Dim cmd As New SqlCommand

        With cmd
            .Connection = CONN.Open
            ' Accounts with LR=0 keep their Saldo_Awal as their opening balance.
            .CommandText = "INSERT INTO Akun_Awal_Closed" & _
                        " (CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM)" & _
                        "SELECT CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM" & _
                        " FROM Akun_Awal WHERE LR=0"
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try

            CONN.Close()
        End With
    End Sub

    Sub COPY_LR()
        Dim cmd As New SqlCommand

        With cmd
            .Connection = CONN.Open
            ' Accounts with LR=1 are copied with Saldo_Awal forced to 0.
            .CommandText = "INSERT INTO Akun_Awal_Closed" & _
                        " (CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM)" & _
                        "SELECT CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,0,CF,MT,NR,LR,PM" & _
                        " FROM Akun_Awal WHERE LR=1"
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try

            CONN.Close()
        End With
    End Sub

    Sub SELECT_SHU_Awal()
        Dim cmd As New SqlCommand

        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            .CommandText = "SELECT (Saldo_Awal) FROM Akun_Daftar Where KodeAkun=@KodeAkun"

            Try
                Reader = cmd.ExecuteReader
                ' If several rows match, the last one wins; a NULL balance becomes 0; if no row
                ' matches, SHU_Awal keeps its previous value.
                Do While Reader.Read
                    SHU_Awal = If(Reader.IsDBNull(0), 0, CDbl(Reader.GetValue(0)))
                Loop
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try

            CONN.Close()
        End With
    End Sub

    Sub Debet_SHU_Posted()
        Dim cmd As New SqlCommand

        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            ' This runs after the unposting steps, so it sums only posted rows that fall outside
            ' the cancelled date range.
            .CommandText = "SELECT SUM(Debet) FROM Jurnal_Detail WHERE KodeAkun=@KodeAkun AND" & _
                            " Posted=1"

            Try
                Reader = cmd.ExecuteReader
                Do While Reader.Read
                    Debet = Reader.GetValue(0)
                Loop
            Catch ex As Exception
                ' SUM returns NULL when no rows match, and assigning that DBNull to a Double
                ' fails, so this catch also handles the empty case by using 0; unlike most steps,
                ' it does not rethrow.
                Debet = 0
            End Try

            CONN.Close()
        End With
    End Sub

    Sub Kredit_SHU_Posted()
        Dim cmd As New SqlCommand

        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            .CommandText = "SELECT SUM(Kredit) FROM Jurnal_Detail WHERE KodeAkun=@KodeAkun AND" & _
                            " Posted=1"

            Try
                Reader = cmd.ExecuteReader
                Do While Reader.Read
                    Kredit = Reader.GetValue(0)
                Loop
            Catch ex As Exception
                Kredit = 0
            End Try

            CONN.Close()
        End With
    End Sub

    Sub SUM_SHU()
        Debet_SHU_Posted()
        Kredit_SHU_Posted()

        Dim cmd As New SqlCommand

        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT SUM(Saldo_Awal) FROM RL_Awal"

            Try
                Reader = cmd.ExecuteReader
                Do While Reader.Read
                    ' Subtracting Debet and adding Kredit turns the account's posted movement into
                    ' the change in balance. For example, an RL_Awal total of 5,000,000 with Debet
                    ' 1,000,000 and Kredit 300,000 gives SHU = 4,300,000.
                    SHU = If(Reader.IsDBNull(0), 0, CDbl(Reader.GetValue(0))) - Debet + Kredit
                Loop
            Catch ex As Exception
            End Try

            CONN.Close()
        End With
    End Sub

    Sub UPDATE_SHU()
        Dim CMD As New SqlCommand

        With CMD
            .Connection = CONN.Open
            ' Continuing the example, an SHU_Awal of 2,000,000 writes 6,300,000. If COPY_NR and
            ' COPY_LR did not insert a row for this account code, nothing is updated.
            .Parameters.AddWithValue("@SHU", (SHU_Awal + SHU))
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            .CommandText = "UPDATE Akun_Awal_Closed SET Saldo_Awal=@SHU" & _
                           " Where KodeAkun=@KodeAkun"
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try

            CONN.Close()
        End With
    End Sub

    Private Sub Tutup_Buku_Load(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        ' The range defaults to the whole current calendar year, for example 1 January to 31
        ' December 2024 when today falls in 2024.
        Tahun = Format(Date.Today, "yyyy")
        Bulan = 12

        dtDari.Value = New Date(Tahun, 1, 1)
        dtSampai.Value = New Date(Tahun, Bulan, 31)
    End Sub

    Private Sub btnProses_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnProses.Click
        Msg = MsgBox("Apakah anda yakin akan membatalkan tutup buku pada periode tersebut.?", vbQuestion + vbYesNo)

        If Msg = vbYes Then
            Try
                ' Each step commits on its own, so a failure partway leaves the earlier steps
                ' applied; the error text is shown and the completion message is skipped.
                Batal()
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try

            MsgBox("Proses Batal Tutup Buku Selesai", MsgBoxStyle.Information)
        Else
            Exit Sub
        End If
    End Sub

    Sub Batal()
        PB.Value = 0
        Cursor = Cursors.WaitCursor

        ' Unposting must come before SUM_SHU, because its Debet and Kredit sums count only rows
        ' still marked Posted=1.
        UPDATE_JURNAL_Head()
        PB.Value += 10
        UPDATE_JURNAL_Detail()
        PB.Value += 10
        DEELE_Detail_Closed()
        PB.Value += 10
        DELETE_Akun_Awal_Closed()
        PB.Value += 10
        COPY_NR()
        PB.Value += 10
        COPY_LR()
        PB.Value += 10
        ' SELECT_SHU_Awal and SUM_SHU must both run before UPDATE_SHU, which adds their results.
        SELECT_SHU_Awal()
        SUM_SHU()
        UPDATE_SHU()
        PB.Value += 10

        ' The seven increments only reach 70, so the bar is set to 100 explicitly at the end.
        PB.Value = 100

        Me.Cursor = Cursors.Default
    End Sub
End Class

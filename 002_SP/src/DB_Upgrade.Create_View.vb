Imports System.Data.SqlClient

Partial Public Class DB_Upgrade
    Inherits Form

#Region "Views"

    ''' <summary>
    ''' Drops and recreates every reporting view from the script files under SQLFile, one step after
    ''' another. Each step has its own Try, so a failing view does not stop the rest, except for the
    ''' LOJ block at the end. Because every view is dropped before its script runs, a script that is
    ''' missing or fails leaves that view absent rather than outdated.
    ''' </summary>
    Public Sub CREATE_VIEW()

        ' One command object is reused for every statement. Only Connection and CommandText change
        ' between steps, and no parameters are ever added, so nothing carries over from one step
        ' to the next except those two properties.
        Dim SQL_Command As New SqlCommand

        ' Every statement in this method goes through the one SQL_Command, and each leading dot
        ' below refers to it. Steps run strictly in source order, nothing is returned, and no step
        ' checks how an earlier one ended, so the file named by FileName is the only trace this
        ' method leaves of which drops and creates failed.
        With SQL_Command

#Region "Drop & Create TBJ_Max"

            ' TBJ_Max opens the sequence. Most regions below have the same shape: a DROP in one
            ' Try, then the CREATE script in the next. Because the two are kept apart, a failed
            ' drop still lets the create run.
            Try
                ' The connection is assigned again before every statement. No step depends on the
                ' connection that an earlier step left on the command.
                .Connection = CONN.Open
                ' The name is a fixed literal with the dbo schema in brackets, so this statement
                ' can only remove dbo.TBJ_Max and never a view of the same name under another
                ' schema.
                .CommandText = "DROP VIEW [dbo].[TBJ_Max]"
                ' Errors from this DROP are swallowed without logging. On a database where the
                ' view does not exist yet, the DROP fails, and that failure is expected.
                .ExecuteNonQuery()
            Catch ex As Exception

            End Try

            ' The create runs whatever happened to the drop. If the drop failed for a reason other
            ' than the view being absent, the old view is still in place when the script runs, and
            ' the outcome then depends on how the script's own text treats an existing object.
            Try
                ' Connection is set before the file is read. If CONN.Open throws here, the script
                ' is never read, and that exception goes through the same "already" test in the
                ' Catch below as a script error would.
                .Connection = CONN.Open
                ' The whole file is sent as a single batch. SqlClient does not understand GO
                ' separators, and CREATE VIEW must be the only statement in its batch. Each script
                ' should therefore hold one CREATE and nothing that needs a batch break.
                .CommandText = IO.File.ReadAllText(SQLFile & "TBJ_Max.sql")
                ' The count returned by ExecuteNonQuery is discarded, so success means only that
                ' no exception came back. CommandTimeout is never set, so the SqlCommand default
                ' of 30 seconds applies to every statement, and a script that runs longer raises
                ' an exception that this Catch handles like any other.
                .ExecuteNonQuery()
            Catch ex As Exception
                ' Errors whose message contains "already" are not logged, so rerunning the upgrade
                ' on a database where the object exists stays quiet. The match is on the message
                ' text and is case-sensitive, so a message worded differently, for example by the
                ' server language, is logged instead.
                If ex.Message.ToString.Contains("already") Then
                Else
                    ' Appends a new line, then "  -" and the message. AppendAllText creates the
                    ' file when it does not exist. If writing the log throws, that exception is
                    ' raised from inside the Catch, leaves CREATE_VIEW, and skips every remaining
                    ' view.
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create TBS_Nasabah_Q"

            ' TBS_Nasabah_Q repeats the TBJ_Max pattern exactly: a silent drop, then a create
            ' whose failures are logged. Nothing here looks at whether the TBJ_Max steps worked.
            Try
                .Connection = CONN.Open
                ' As with every DROP in this method, the statement is a fixed string with no
                ' parameters. Between runs, the only thing that changes its effect is the database
                ' that the connection points at.
                .CommandText = "DROP VIEW [dbo].[TBS_Nasabah_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                .Connection = CONN.Open
                ' The path is SQLFile with the file name appended and no separator added between
                ' them. With SQLFile set to "Scripts\" the read goes to
                ' "Scripts\TBS_Nasabah_Q.sql". With "Scripts" it goes to
                ' "ScriptsTBS_Nasabah_Q.sql", the read throws, and no create is sent.
                .CommandText = IO.File.ReadAllText(SQLFile & "TBS_Nasabah_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                ' The Then branch has no statements, so a message containing "already" simply ends
                ' the Catch. Only the Else branch touches the log.
                If ex.Message.ToString.Contains("already") Then
                Else
                    ' The entry holds the exception message and nothing else, neither the view nor
                    ' the file name, so working out which step failed depends on what the message
                    ' itself says. Each failed step adds one entry, and nothing in this method
                    ' clears earlier entries.
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Kls1"

            ' Kls1 to Kls4 are rebuilt one at a time in numeric order. Each is dropped and
            ' recreated before the next is touched, and drop failures are swallowed as in the
            ' first two regions.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Kls1]"
                .ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                .Connection = CONN.Open
                ' The script file has the same base name as the view, Kls1.sql for Kls1. Renaming
                ' either one means changing both the DROP literal and this path.
                .CommandText = IO.File.ReadAllText(SQLFile & "Kls1.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Kls2"

            ' Kls2 is dropped only after Kls1 has been recreated, so at this point Kls1 already
            ' has its new definition while Kls2 still has its old one.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Kls2]"
                .ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                .Connection = CONN.Open
                ' If Kls2.sql cannot be read, Kls2 stays dropped, and Kls3 and Kls4 below are
                ' still processed.
                .CommandText = IO.File.ReadAllText(SQLFile & "Kls2.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Kls3"

            ' Kls3 goes through the same drop-then-create pair, independent of how the Kls1 and
            ' Kls2 steps ended.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Kls3]"
                .ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Kls3.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Kls4"

            ' Kls4 closes the Kls group. After this region each of the four views exists only if
            ' its own script ran without error.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Kls4]"
                .ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Kls4.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Piutang_B_Perpanjang_Q"

            ' Piutang_B_Perpanjang_Q is the last region in this early stretch whose drop errors go
            ' unlogged.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Piutang_B_Perpanjang_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                .Connection = CONN.Open
                ' The file name matches the view name here too. A later region reads a separate
                ' Periodic_Piutang_B_Perpanjang_Q.sql for the view with the Periodic_ prefix.
                .CommandText = IO.File.ReadAllText(SQLFile & "Piutang_B_Perpanjang_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Piutang_B_Anuitas"

            ' Both Catch blocks in this region can write. One run can therefore leave two entries
            ' for Piutang_B_Anuitas, first one from the DROP and then one from the script.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Piutang_B_Anuitas]"
                .ExecuteNonQuery()
            Catch ex As Exception
                ' From here on, most regions log a failed DROP unless its message contains
                ' "already". Unlike the earlier regions, where drop failures are silent, a view
                ' missing on this database leaves a line in the log here.
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                ' The create is sent even when the drop above ended in a logged failure.
                .CommandText = IO.File.ReadAllText(SQLFile & "Piutang_B_Anuitas.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Piutang_B_Nasabah_Q"

            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Piutang_B_Nasabah_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception
                ' A failed drop of Piutang_B_Nasabah_Q is logged, like Piutang_B_Anuitas above,
                ' unless the message contains "already".
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            ' Piutang_B_Nasabah_Q is a separate view from Piutang_B_Nasabah_InnerJoin and
            ' Periodic_Piutang_B_Nasabah_Q, which are rebuilt in their own regions much further
            ' down.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Piutang_B_Nasabah_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create QSektor_Kredit"

            ' QSektor_Kredit is rebuilt here, long before QSektorKRK and QSektor near the end of
            ' the method. Nothing in this method ties the three regions together.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[QSektor_Kredit]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "QSektor_Kredit.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create TBS_Bunga_Bulanan1"

            ' TBS_Bunga_Bulanan1 is dropped while TBS_Bunga_Bulanan still exists. That second view
            ' is dropped only in the next region.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[TBS_Bunga_Bulanan1]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            ' TBS_Bunga_Bulanan1 is created before TBS_Bunga_Bulanan. Keep this order if the
            ' second view reads from the first.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "TBS_Bunga_Bulanan1.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create TBS_Bunga_Bulanan"

            ' TBS_Bunga_Bulanan is dropped and recreated only after TBS_Bunga_Bulanan1 has had its
            ' create attempted above.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[TBS_Bunga_Bulanan]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "TBS_Bunga_Bulanan.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Akun_Daftar_Q"

            ' Akun_Daftar_Q stands alone in this method. No other region drops it, creates it or
            ' reads a script named after it.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Akun_Daftar_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Akun_Daftar_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create PIUTANG_B_Tunggakan_Bln"

            ' PIUTANG_B_Tunggakan_Bln and its _1 and _2 variants are handled as three separate
            ' pairs in that order. Each pair finishes before the next starts, so the base view is
            ' recreated while _1 and _2 still have their old definitions.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[PIUTANG_B_Tunggakan_Bln]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                ' The file name keeps the upper-case PIUTANG prefix of the view name, as do the _1
                ' and _2 files below.
                .CommandText = IO.File.ReadAllText(SQLFile & "PIUTANG_B_Tunggakan_Bln.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create PIUTANG_B_Tunggakan_Bln_1"

            ' PIUTANG_B_Tunggakan_Bln_1 is dropped only after the base view's create has been
            ' attempted.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[PIUTANG_B_Tunggakan_Bln_1]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "PIUTANG_B_Tunggakan_Bln_1.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create PIUTANG_B_Tunggakan_Bln_2"

            ' PIUTANG_B_Tunggakan_Bln_2 is the last of the three. All three are rebuilt well
            ' before the PIUTANG_B_Tunggakan_Android and Periodic_Piutang_B_Tunggakan regions near
            ' the end.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[PIUTANG_B_Tunggakan_Bln_2]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "PIUTANG_B_Tunggakan_Bln_2.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create KRK_Nasabah_Q"

            ' This region covers two views: KRK_Nasabah_Q, with a full drop-and-create pair, and
            ' then KRK_Sum_Transaksi, with a create only.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[KRK_Nasabah_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                ' The create for KRK_Nasabah_Q is attempted before KRK_Sum_Transaksi, so a failure
                ' here does not stop the second create below.
                .CommandText = IO.File.ReadAllText(SQLFile & "KRK_Nasabah_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            ' KRK_Sum_Transaksi is created without a DROP first. If it already exists, the create
            ' fails with an "already" message that is not logged, and the old definition stays in
            ' the database unless the script itself removes it.
            Try
                .Connection = CONN.Open
                ' KRK_Sum_Transaksi.sql is read from the root of SQLFile. It is a different file
                ' from Periodic_KRK_Sum_Transaksi.VIW, which runs further down.
                .CommandText = IO.File.ReadAllText(SQLFile & "KRK_Sum_Transaksi.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create CALDATRO_Nasabah_Q"

            ' The four CALDATRO regions run CALDATRO_Nasabah_Q, CALDATRO_Sum_Transaksi,
            ' CALDATRO_Transaksi_Bulanan and then CALDATRO_Bunga_Bulanan. Only the last one picks
            ' its script from the CALDATRO subfolder.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CALDATRO_Nasabah_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Nasabah_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create CALDATRO_Sum_Transaksi"

            ' CALDATRO_Sum_Transaksi is rebuilt here. Periodic_CALDATRO_Sum_Transaksi.VIW is a
            ' separate, create-only step later on.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CALDATRO_Sum_Transaksi]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Sum_Transaksi.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create CALDATRO_Transaksi_Bulanan"

            ' CALDATRO_Transaksi_Bulanan gets an ordinary drop-and-create pair from the root
            ' folder and reads no settings, unlike the next region.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CALDATRO_Transaksi_Bulanan]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Transaksi_Bulanan.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create CALDATRO_Bunga_Bulanan"

            ' This drop runs before any setting is read, so CALDATRO_Bunga_Bulanan is removed on
            ' every run, whichever branch follows.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CALDATRO_Bunga_Bulanan]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try


            ' Only one of the four interest scripts runs, chosen by the calculation period and the
            ' rounding flag. The comparison with "Bulanan" and "Tahunan" is exact and
            ' case-sensitive, and there is no Else branch. Any other value of CALDATROPerhitunganBunga
            ' therefore runs no script, and CALDATRO_Bunga_Bulanan stays dropped with nothing in the
            ' log.
            If My.Settings.CALDATROPerhitunganBunga = "Bulanan" And My.Settings.CALDATROPembulatan = True Then
                ' Worked case: with CALDATROPerhitunganBunga set to "Bulanan" and
                ' CALDATROPembulatan True, the first test matches and only
                ' CALDATRO_Bunga_Bulanan_Pembulatan.sql is read, so the three ElseIf tests are
                ' never evaluated. VB's And does not short-circuit, so both settings are read in
                ' every test that is reached.
                Try
                    .Connection = CONN.Open
                    ' The four interest scripts live in a CALDATRO subfolder under SQLFile. The Windows
                    ' file APIs accept the forward slashes in this path as separators.
                    .CommandText = IO.File.ReadAllText(SQLFile & "/CALDATRO/CALDATRO_Bunga_Bulanan_Pembulatan.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
            ElseIf My.Settings.CALDATROPerhitunganBunga = "Bulanan" And My.Settings.CALDATROPembulatan = False Then
                ' This branch is reached only when the setting is "Bulanan" and CALDATROPembulatan
                ' is False. The script read here has no _Pembulatan suffix.
                Try
                    .Connection = CONN.Open
                    ' This file has the same name as the root-level CALDATRO_Bunga_Bulanan view, but it
                    ' is read from the CALDATRO subfolder, not from SQLFile itself.
                    .CommandText = IO.File.ReadAllText(SQLFile & "/CALDATRO/CALDATRO_Bunga_Bulanan.sql")
                    ' A failure here is handled the same way as in the other three branches.
                    ' Because only one branch runs, at most one interest script can add an entry
                    ' to the log.
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

            ElseIf My.Settings.CALDATROPerhitunganBunga = "Tahunan" And My.Settings.CALDATROPembulatan = True Then
                ' The "Tahunan" pair follows the same split: True selects the _Pembulatan script
                ' and False selects the plain one.
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "/CALDATRO/CALDATRO_Bunga_Tahunan_Pembulatan.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
            ElseIf My.Settings.CALDATROPerhitunganBunga = "Tahunan" And My.Settings.CALDATROPembulatan = False Then
                ' This is the last of the four combinations. With "Tahunan" and the flag False,
                ' CALDATRO_Bunga_Tahunan.sql is the script run, and the If ends here without an
                ' Else.
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "/CALDATRO/CALDATRO_Bunga_Tahunan.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
            End If
#End Region

#Region "Drop & Create Periodic_KRK_Sum_Transaksi"
            ' The Periodic_* .VIW scripts in this stretch have no DROP before them. When the view
            ' already exists, the create fails with an unlogged "already" message, and the
            ' existing definition is kept unless the script itself replaces it.
            Try
                .Connection = CONN.Open
                ' These scripts use the .VIW extension, not .sql. ReadAllText does not care about
                ' the extension, but renaming a file to .sql would break this path.
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_KRK_Sum_Transaksi.VIW")
                ' Each .VIW file has its own Try, so a failure here does not stop the next
                ' Periodic_ step.
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try
#End Region

#Region "Drop & Create Periodic_KRK_Nasabah_Q"

            ' Periodic_KRK_Nasabah_Q.VIW runs after Periodic_KRK_Sum_Transaksi.VIW. Both run after
            ' the KRK_Nasabah_Q and KRK_Sum_Transaksi steps above have been attempted.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_KRK_Nasabah_Q.VIW")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Periodic_Piutang_B_Sisa"

            ' Periodic_Piutang_B_Sisa has a create step only, and no other region in this method
            ' mentions a Piutang_B_Sisa view.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_Piutang_B_Sisa.VIW")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Periodic_TB_Header_Sum"

            ' Periodic_TB_Header_Sum is another create-only step from a .VIW file, and its
            ' failures go through the usual "already" test.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_TB_Header_Sum.VIW")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Periodic_CALDATRO_Sum_Transaksi"

            ' Periodic_CALDATRO_Sum_Transaksi.VIW runs after CALDATRO_Sum_Transaksi has been
            ' rebuilt in its own region above.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_CALDATRO_Sum_Transaksi.VIW")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Periodic_CALDATRO_Nasabah_Q"

            ' Periodic_CALDATRO_Nasabah_Q.VIW likewise runs after CALDATRO_Nasabah_Q has been
            ' rebuilt above.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_CALDATRO_Nasabah_Q.VIW")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create  Periodic_TBJ_Bunga_Auto_Sum"

            ' Periodic_TBJ_Bunga_Auto_Sum.VIW runs before TBJ_Bunga_Auto_Q is dropped and
            ' recreated further down, so at this moment the database still holds the earlier
            ' TBJ_Bunga_Auto_Q.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_TBJ_Bunga_Auto_Sum.VIW")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Periodic_TBJ_Nasabah_QB"

            ' Periodic_TBJ_Nasabah_QB.VIW also runs before the TBJ_Nasabah_QB chain is dropped and
            ' rebuilt below. It meets whatever TBJ_Nasabah_QB the database already has.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_TBJ_Nasabah_QB.VIW")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Periodic_TBJ_Nasabah_Q"

            ' Periodic_TBJ_Nasabah_Q.VIW likewise comes before the TBJ_Nasabah_Q drop further
            ' down.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_TBJ_Nasabah_Q.VIW")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Periodic_TBS_Sum_Transaksi"

            ' Periodic_TBS_Sum_Transaksi.VIW runs after TBS_Nasabah_Q and both TBS_Bunga_Bulanan
            ' views have been attempted above.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_TBS_Sum_Transaksi.VIW")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Periodic_TBS_Nasabah_Q"

            ' Periodic_TBS_Nasabah_Q.VIW closes the .VIW stretch. Every later script in this
            ' method has a .sql extension.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_TBS_Nasabah_Q.VIW")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try


#End Region

#Region "Drop & Create Administrasi_Kredit_Q"

            ' A failed drop of Administrasi_Kredit_Q is logged unless its message contains
            ' "already", unlike the silent drops just after it.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Administrasi_Kredit_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            ' The create is sent regardless of how the logged drop above ended.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Administrasi_Kredit_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create TBS_Max_Transaksi"

            ' From TBS_Max_Transaksi onward, drop failures are swallowed silently again, as at the
            ' top of this method.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[TBS_Max_Transaksi]"
                .ExecuteNonQuery()
            Catch ex As Exception

            End Try

            ' TBS_Max_Transaksi is created before TBS_Max. Keep this order if TBS_Max selects from
            ' it, because a CREATE VIEW whose referenced view does not exist yet fails.
            Try
                .Connection = CONN.Open
                ' If TBS_Max_Transaksi.sql is missing, TBS_Max_Transaksi stays dropped and the
                ' TBS_Max region below still runs.
                .CommandText = IO.File.ReadAllText(SQLFile & "TBS_Max_Transaksi.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create TBS_Max"

            ' TBS_Max is dropped only after TBS_Max_Transaksi has had its create attempted, so
            ' TBS_Max keeps its old definition until its own script runs.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[TBS_Max]"
                .ExecuteNonQuery()
            Catch ex As Exception

            End Try

            ' TBS_Max follows TBS_Max_Transaksi.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "TBS_Max.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create TBJ_Bunga_Auto_Q"

            ' TBJ_Bunga_Auto_Q is dropped silently, like the two TBS_Max regions just before it.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[TBJ_Bunga_Auto_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                .Connection = CONN.Open
                ' TBJ_Bunga_Auto_Q is rebuilt well before LOJ_TBJ_Bunga_Auto is dropped and
                ' recreated in the LOJ block at the end.
                .CommandText = IO.File.ReadAllText(SQLFile & "TBJ_Bunga_Auto_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create TBJ_Nasabah_Q"

            ' This region only drops TBJ_Nasabah_Q. The view is created again after
            ' TBJ_Nasabah_QB2, so between this drop and that create, nothing can rely on
            ' TBJ_Nasabah_Q.
            Try
                .Connection = CONN.Open
                ' Unlike the three regions just above, a failed DROP here goes through the
                ' "already" test and is otherwise logged. The same holds for the three drops that
                ' follow.
                .CommandText = "DROP VIEW [dbo].[TBJ_Nasabah_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create TBJ_Nasabah_QB"

            ' Only the drop happens here. TBJ_Nasabah_QB is created after TBJ_Nasabah_QB2 and
            ' TBJ_Nasabah_QB1.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[TBJ_Nasabah_QB]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create TBJ_Nasabah_QB1"

            ' Only the drop happens here. TBJ_Nasabah_QB1 is created right after TBJ_Nasabah_QB2.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[TBJ_Nasabah_QB1]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create TBJ_Nasabah_QB2"

            ' TBJ_Nasabah_QB2 is the last of the four views to be dropped and the first to be
            ' recreated, directly below in this same region.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[TBJ_Nasabah_QB2]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            ' The creates run QB2, QB1, QB, Q, which is the reverse of the drops in the regions
            ' above. CREATE VIEW fails when a referenced object does not exist. So if these
            ' scripts refer to each other, this order has to be kept, and a new view in this chain
            ' goes before the views that use it.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "TBJ_Nasabah_QB2.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                ' TBJ_Nasabah_QB1 is created only after the QB2 create has been attempted, whether
                ' or not that create succeeded.
                .CommandText = IO.File.ReadAllText(SQLFile & "TBJ_Nasabah_QB1.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                ' TBJ_Nasabah_QB comes next. A failure in either earlier create does not stop this
                ' one from being sent.
                .CommandText = IO.File.ReadAllText(SQLFile & "TBJ_Nasabah_QB.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                ' With this create, each of the four views dropped across the last four regions
                ' has had its script run in its own Try.
                .CommandText = IO.File.ReadAllText(SQLFile & "TBJ_Nasabah_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create BB_Rekap_Q"

            ' BB_Rekap_Q is never dropped here. The same "already" rule means an existing
            ' BB_Rekap_Q keeps its old definition unless the script replaces it.
            Try
                .Connection = CONN.Open
                ' BB_Rekap_Q.sql is read from the root of SQLFile like most scripts, and its
                ' failures go through the usual "already" test.
                .CommandText = IO.File.ReadAllText(SQLFile & "BB_Rekap_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Klasifikasi_Detail"

            ' Klasifikasi_Detail's drop failures are logged, unlike TBJ_Bunga_Auto_Q's earlier.
            ' The Periodic_Klasifikasi_Detail region comes near the end of the method.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Klasifikasi_Detail]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Klasifikasi_Detail.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Piutang_B_Nasabah_InnerJoin"

            ' Piutang_B_Nasabah_InnerJoin is the last region whose drop errors are logged. From
            ' CEK_KRK onward every drop is silent.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Piutang_B_Nasabah_InnerJoin]"
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Piutang_B_Nasabah_InnerJoin.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create CEK_KRK"

            ' The CEK_* regions swallow drop errors without logging. Only create failures reach
            ' the log.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CEK_KRK]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' CEK_KRK is rebuilt first among the nine CEK_ views, which run as separate pairs from
            ' here to CEK_CALDATRO.
            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "CEK_KRK.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create CEK_KRK_Trx"

            ' CEK_KRK_Trx is rebuilt after CEK_KRK has had its create attempted.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CEK_KRK_Trx]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "CEK_KRK_Trx.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create CEK_PBH"

            ' CEK_PBH and CEK_PBR below are handled as two independent pairs, in that order.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CEK_PBH]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "CEK_PBH.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create CEK_PBR"

            ' CEK_PBR runs whether or not CEK_PBH succeeded.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CEK_PBR]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "CEK_PBR.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create CEK_TBS"

            ' CEK_TBS is rebuilt before CEK_TBS_Duplicate.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CEK_TBS]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "CEK_TBS.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create CEK_TBS_Duplicate"

            ' CEK_TBS_Duplicate has its own file and pair, separate from CEK_TBS above.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CEK_TBS_Duplicate]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "CEK_TBS_Duplicate.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create CEK_TBJ_Trx"

            ' CEK_TBJ_Trx is rebuilt before CEK_TBJ. This is the reverse of the KRK pair, where
            ' CEK_KRK came before CEK_KRK_Trx.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CEK_TBJ_Trx]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "CEK_TBJ_Trx.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create CEK_TBJ"

            ' CEK_TBJ follows CEK_TBJ_Trx.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CEK_TBJ]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "CEK_TBJ.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create CEK_CALDATRO"

            ' CEK_CALDATRO is the last of the nine CEK_ views.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CEK_CALDATRO]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "CEK_CALDATRO.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Piutang_B_Max"

            ' Piutang_B_Max and Piutang_B_Lunas below are dropped silently, like the CEK_ views
            ' before them.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Piutang_B_Max]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Piutang_B_Max.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Piutang_B_Lunas"

            ' Piutang_B_Lunas is rebuilt after Piutang_B_Max has had its create attempted.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Piutang_B_Lunas]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Piutang_B_Lunas.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create QSektorKRK"

            ' QSektorKRK is rebuilt before QSektor, and both come long after QSektor_Kredit.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[QSektorKRK]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "QSektorKRK.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create QSektor"

            ' QSektor is recreated here. If its script fails, QSektor stays dropped and the SMS
            ' regions below still run.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[QSektor]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "QSektor.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Piutang_B_SMS_All"

            ' Piutang_B_SMS_All comes before Piutang_B_SMS_NotSend, and TBS_SMS follows both.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Piutang_B_SMS_All]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Piutang_B_SMS_All.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create Piutang_B_SMS_NotSend"

            ' Piutang_B_SMS_NotSend is a separate pair and does not depend on the result of
            ' Piutang_B_SMS_All.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Piutang_B_SMS_NotSend]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Piutang_B_SMS_NotSend.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Drop & Create TBS_SMS"

            ' TBS_SMS is dropped silently and recreated from TBS_SMS.sql.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[TBS_SMS]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "TBS_SMS.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Periodic_TBS_Sum_Trx"

            ' Periodic_TBS_Sum_Trx is dropped and recreated from a .sql file. This differs from
            ' the earlier Periodic_*.VIW scripts, which are created without a drop.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Periodic_TBS_Sum_Trx]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_TBS_Sum_Trx.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Periodic_TBS_Sum_Bunga"

            ' The four Periodic_TBS_Sum_ views from .sql files are rebuilt in the order Trx,
            ' Bunga, Adm, Pajak.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Periodic_TBS_Sum_Bunga]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_TBS_Sum_Bunga.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Periodic_TBS_Sum_Adm"

            ' Periodic_TBS_Sum_Adm is rebuilt well before TBS_Nasabah_Adm near the end.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Periodic_TBS_Sum_Adm]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_TBS_Sum_Adm.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Periodic_TBS_Sum_Pajak"

            ' Periodic_TBS_Sum_Pajak is the last of the four Periodic_TBS_Sum_ .sql views.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Periodic_TBS_Sum_Pajak]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_TBS_Sum_Pajak.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Periodic_TBS_Sum_Transaksi2"

            ' Periodic_TBS_Sum_Transaksi2 has its own .sql file and is separate from the
            ' Periodic_TBS_Sum_Transaksi.VIW script run earlier.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Periodic_TBS_Sum_Transaksi2]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_TBS_Sum_Transaksi2.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Periodic_TBS_Nasabah_Q2"

            ' Periodic_TBS_Nasabah_Q2 has its own .sql file and is separate from the
            ' Periodic_TBS_Nasabah_Q.VIW script run earlier.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Periodic_TBS_Nasabah_Q2]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_TBS_Nasabah_Q2.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "BS_Nasabah_Q"

            ' BS_Nasabah_Q is dropped silently and recreated, independent of the Periodic_TBS
            ' steps before it.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[BS_Nasabah_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "BS_Nasabah_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "rpt_Neraca_Percobaan"

            ' rpt_Neraca_Percobaan is the first of four rpt_Neraca_ views. The CALDATRO_Update_JT
            ' region sits between it and the other three.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[rpt_Neraca_Percobaan]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "rpt_Neraca_Percobaan.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "View Update Jatuh Tempo Pencairan"

            ' This view is named CALDATRO_Update_JT, which is not the same as the region title.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CALDATRO_Update_JT]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Update_JT.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try
#End Region

#Region "rpt_Neraca_Lajur"

            ' rpt_Neraca_Lajur is rebuilt after CALDATRO_Update_JT.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[rpt_Neraca_Lajur]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "rpt_Neraca_Lajur.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "rpt_Neraca_Sandi"

            ' rpt_Neraca_Sandi follows rpt_Neraca_Lajur.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[rpt_Neraca_Sandi]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "rpt_Neraca_Sandi.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "rpt_Neraca_LR"

            ' rpt_Neraca_LR is the last rpt_Neraca_ view handled.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[rpt_Neraca_LR]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "rpt_Neraca_LR.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Periodic_Piutang_B_Perpanjang_Q"

            ' The Periodic_Piutang_B_* views are rebuilt after the Piutang_B_* views they share a
            ' name stem with. Keep them below those regions if they refer to them.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Periodic_Piutang_B_Perpanjang_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_Piutang_B_Perpanjang_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Periodic_Piutang_B_Nasabah_Q"

            ' Periodic_Piutang_B_Nasabah_Q is rebuilt after Periodic_Piutang_B_Perpanjang_Q.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Periodic_Piutang_B_Nasabah_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_Piutang_B_Nasabah_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Periodic_Piutang_B_Tunggakan"

            ' Periodic_Piutang_B_Tunggakan is rebuilt before
            ' Periodic_Piutang_B_Tunggakan_TglBayar.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Periodic_Piutang_B_Tunggakan]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_Piutang_B_Tunggakan.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Periodic_Piutang_B_Tunggakan_TglBayar"

            ' Periodic_Piutang_B_Tunggakan_TglBayar closes the Periodic_Piutang_B_ group.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Periodic_Piutang_B_Tunggakan_TglBayar]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_Piutang_B_Tunggakan_TglBayar.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Periodic_Klasifikasi_Detail"

            ' Periodic_Klasifikasi_Detail comes after Klasifikasi_Detail, and the two
            ' Periodic_Klasifikasi sums follow it. Keep this order if the sums read from the
            ' detail view.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Periodic_Klasifikasi_Detail]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_Klasifikasi_Detail.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Periodic_Klasifikasi_Sum"

            ' Periodic_Klasifikasi_Sum is rebuilt before Periodic_Klasifikasi_NPL_Sum.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Periodic_Klasifikasi_Sum]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_Klasifikasi_Sum.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Periodic_Klasifikasi_NPL_Sum"

            ' Periodic_Klasifikasi_NPL_Sum is the last of the three Periodic_Klasifikasi_ views.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Periodic_Klasifikasi_NPL_Sum]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_Klasifikasi_NPL_Sum.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "TBS_Pembukaan_Bulanan"

            ' TBS_Pembukaan_Bulanan is dropped silently and recreated from its own file.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[TBS_Pembukaan_Bulanan]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "TBS_Pembukaan_Bulanan.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "TBS_Nasabah_Adm"

            ' TBS_Nasabah_Adm is rebuilt after Periodic_TBS_Sum_Adm.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[TBS_Nasabah_Adm]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "TBS_Nasabah_Adm.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "CALDATRO_Transaksi_Periodic_SelectedPeriod_SUM"

            ' The view name and file name are the same long name,
            ' CALDATRO_Transaksi_Periodic_SelectedPeriod_SUM, and must stay matched.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[CALDATRO_Transaksi_Periodic_SelectedPeriod_SUM]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Transaksi_Periodic_SelectedPeriod_SUM.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "PIUTANG_B_Tunggakan_Android"

            ' PIUTANG_B_Tunggakan_Android is rebuilt long after the PIUTANG_B_Tunggakan_Bln group.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[PIUTANG_B_Tunggakan_Android]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "PIUTANG_B_Tunggakan_Android.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "System Settings"

            ' System_Settings.sql runs without any DROP. Running it again against a database where
            ' its objects exist depends on the "already" message being skipped, or on the script
            ' guarding itself.
            Try
                .Connection = CONN.Open
                ' System_Settings.sql is read from the root of SQLFile, and any failure goes
                ' through the usual "already" test.
                .CommandText = IO.File.ReadAllText(SQLFile & "System_Settings.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Nasabah_Ultah"

            ' Nasabah_Ultah is dropped and recreated, and only errors from the create reach the
            ' log.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Nasabah_Ultah]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                ' Nasabah_Ultah.sql is sent as one batch like every other script here.
                .CommandText = IO.File.ReadAllText(SQLFile & "Nasabah_Ultah.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "PIUTANG_B_Header_Q"

            ' PIUTANG_B_Header_Q is rebuilt before Piutang_B_Header_CurrentMonth. Keep this order
            ' if the second view reads from the first.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[PIUTANG_B_Header_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "PIUTANG_B_Header_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Piutang_B_Header_CurrentMonth"

            ' Piutang_B_Header_CurrentMonth follows PIUTANG_B_Header_Q.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Piutang_B_Header_CurrentMonth]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Piutang_B_Header_CurrentMonth.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Aktiva_Daftar_Q"

            ' Aktiva_Daftar_Q is rebuilt before Aktiva_Penyusutan_Q. Keep this order if the
            ' depreciation view reads from the list view.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Aktiva_Daftar_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Aktiva_Daftar_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Aktiva_Penyusutan_Q"

            ' Aktiva_Penyusutan_Q is the last view handled before the LOJ block. Its create is the
            ' last step to set Connection before the first LOJ drop.
            Try
                .Connection = CONN.Open
                .CommandText = "DROP VIEW [dbo].[Aktiva_Penyusutan_Q]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = IO.File.ReadAllText(SQLFile & "Aktiva_Penyusutan_Q.sql")
                .ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message.ToString.Contains("already") Then
                Else
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

#Region "Create View LOJ"

            ' Each LOJ drop has its own Try with an empty Catch, so a DROP that fails, for
            ' example because the view does not exist, is skipped with no log entry and the
            ' drops after it still run.
            Try
                'Delete Duplicate View Name
                .Connection = CONN.Open
                ' The LOJ views are dropped in the same order in which they are created below:
                ' KRK_Perpanjang, KRK_Transaksi, PIUTANG_B_Header, TB_Header, CALDATRO_Transaksi,
                ' TBJ_Bunga_Auto, TBJ_Transaksi, TBS_Transaksi.
                .CommandText = "DROP VIEW [dbo].[LOJ_KRK_Perpanjang]"
                ' Every DROP reuses the connection assigned here. No further assignment happens
                ' until the create block.
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' If CONN.Open in the Try above threw, Connection was never reassigned. This DROP and
            ' the six after it then run on whatever connection the Aktiva_Penyusutan_Q create left
            ' on the command.
            Try
                .CommandText = "DROP VIEW [dbo].[LOJ_KRK_Transaksi]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' LOJ_PIUTANG_B_Header is dropped after PIUTANG_B_Header_Q and
            ' Piutang_B_Header_CurrentMonth have been rebuilt.
            Try
                .CommandText = "DROP VIEW [dbo].[LOJ_PIUTANG_B_Header]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' LOJ_TB_Header is dropped silently, like every LOJ drop.
            Try
                .CommandText = "DROP VIEW [dbo].[LOJ_TB_Header]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' LOJ_CALDATRO_Transaksi is dropped after all the CALDATRO regions have run.
            Try
                .CommandText = "DROP VIEW [dbo].[LOJ_CALDATRO_Transaksi]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' LOJ_TBJ_Bunga_Auto is dropped long after TBJ_Bunga_Auto_Q was rebuilt.
            Try
                .CommandText = "DROP VIEW [dbo].[LOJ_TBJ_Bunga_Auto]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                .CommandText = "DROP VIEW [dbo].[LOJ_TBJ_Transaksi]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' LOJ_TBS_Transaksi is the last LOJ drop. After it, the command goes straight into the
            ' shared create Try.
            Try
                .CommandText = "DROP VIEW [dbo].[LOJ_TBS_Transaksi]"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' All eight LOJ creates also share one Try, and they stop at the first failure. A
            ' failure caused by an LOJ view that was never dropped above says "already", so it is
            ' not logged, and every LOJ script after it is silently skipped. To have each LOJ view
            ' handled on its own, give each CREATE its own Try, as the other regions do.
            Try
                'Make View LOJ
                .Connection = CONN.Open
                ' The LOJ scripts are read from an LOJ subfolder under SQLFile. Every other script
                ' is read from SQLFile itself, except the interest scripts in CALDATRO.
                .CommandText = IO.File.ReadAllText(SQLFile & "\LOJ\LOJ_KRK_Perpanjang.sql")
                ' Worked trace: if LOJ_TB_Header.sql is missing, the first three LOJ creates
                ' succeed, ReadAllText throws on the fourth, and the Catch handles that one
                ' exception. The last five LOJ views stay dropped, although all eight were dropped
                ' above.
                .ExecuteNonQuery()

                .CommandText = IO.File.ReadAllText(SQLFile & "\LOJ\LOJ_KRK_Transaksi.sql")
                ' This create is sent only if LOJ_KRK_Perpanjang.sql above ran without an
                ' exception.
                .ExecuteNonQuery()

                .CommandText = IO.File.ReadAllText(SQLFile & "\LOJ\LOJ_PIUTANG_B_Header.sql")
                ' This create and every one after it depend on all the earlier LOJ creates in this
                ' Try succeeding.
                .ExecuteNonQuery()

                .CommandText = IO.File.ReadAllText(SQLFile & "\LOJ\LOJ_TB_Header.sql")
                .ExecuteNonQuery()

                .CommandText = IO.File.ReadAllText(SQLFile & "\LOJ\LOJ_CALDATRO_Transaksi.sql")
                ' LOJ_CALDATRO_Transaksi is the fifth create in the chain. A failure here leaves
                ' the three TBJ and TBS LOJ views dropped.
                .ExecuteNonQuery()

                .CommandText = IO.File.ReadAllText(SQLFile & "\LOJ\LOJ_TBJ_Bunga_Auto.sql")
                .ExecuteNonQuery()

                .CommandText = IO.File.ReadAllText(SQLFile & "\LOJ\LOJ_TBJ_Transaksi.sql")
                .ExecuteNonQuery()

                .CommandText = IO.File.ReadAllText(SQLFile & "\LOJ\LOJ_TBS_Transaksi.sql")
                ' LOJ_TBS_Transaksi is reached only if all seven earlier LOJ scripts ran without
                ' an exception.
                .ExecuteNonQuery()
            Catch ex As Exception
                ' At most one exception is caught for the whole LOJ batch. Scripts after the
                ' failing one are never read or run.
                If ex.Message.ToString.Contains("already") Then
                Else
                    ' This is the last write the method can make. When CREATE_VIEW returns, the
                    ' log holds one entry for each logged failure, in the order the steps ran.
                    IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End If
            End Try

#End Region

        End With

    End Sub

#End Region

End Class

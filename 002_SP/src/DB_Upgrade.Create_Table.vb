Imports System.Data.SqlClient
Partial Public Class DB_Upgrade
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This method brings the schema up to date. It drops the _Temp tables, runs each creation
    ''' script under the SQLFile prefix, reseeds the transaction-type lists and loads code tables
    ''' from CSV files. Each step has its own Try, so a failure stops only that step. Step order
    ''' matters wherever a later step reads, alters or fills a table that an earlier script creates.
    ''' </summary>
    Public Sub CREATE_TABLE()
        ' This outer Try catches whatever the per-step handlers let through and logs its message.
        ' That covers an exception from the two helper calls, a failing log write, or a failing
        ' DBVer read. The method then ends there, and every later step is skipped.
        Try
            ' One SqlCommand is reused for nearly every step; only CommandText changes between
            ' steps. Only the clear-and-load steps and the Aktiva seed set a Transaction on it;
            ' every other statement commits on its own. A later failure never rolls back an
            ' earlier step.
            Dim CMD As New SqlCommand
            ' Inside this With block each leading-dot member refers to CMD, so every step changes
            ' the same shared command object rather than building its own. CommandTimeout is never
            ' set on it, so each step runs under the SqlCommand default of 30 seconds. That
            ' includes a whole script file sent as one batch and each BULK INSERT. A step that
            ' runs longer raises a timeout error, which is handled like any other failure of that
            ' step.
            With CMD
                ' This step must stay ahead of the _LOG.sql script near the end, because that
                ' script is what recreates the table dropped here. If this step ran after that
                ' script, it would drop the freshly created log table whenever the table was still
                ' empty.
                Try
                    ' DT_LOG exists only for this step and only its row count is read. Its
                    ' contents are discarded when the step ends.
                    Dim DT_LOG As New DataTable
                    ' The _LOG table is dropped only when this read returns no rows. A log that
                    ' holds data therefore survives the upgrade. If the read raises, the drop is
                    ' skipped, and the message goes to the log file unless it contains "already".
                    DTCreate("SELECT * FROM _LOG", DT_LOG)
                    ' The test reads as "row count is zero". For example, a _LOG holding one row
                    ' gives Rows.Count = 1, so the condition is False and the drop is skipped.
                    If Not DT_LOG.Rows.Count > 0 Then
                        ' The connection is set from CONN.Open before every step. Each Try block
                        ' then stands on its own and can be moved or removed without touching the
                        ' others.
                        .Connection = CONN.Open
                        ' OBJECT_ID with type 'U' returns NULL unless a user table of that name
                        ' exists. This drop therefore does nothing on a database without _LOG.
                        .CommandText = "IF OBJECT_ID('dbo._LOG', 'U') IS NOT NULL DROP TABLE dbo._LOG"
                        ' The count of affected rows that ExecuteNonQuery returns is ignored here
                        ' and in every step below. A step counts as done when SQL Server raised no
                        ' error, not when it changed a given number of rows.
                        .ExecuteNonQuery()
                    End If
                Catch ex As Exception
                    ' A message containing "already" in exactly that lowercase form produces no
                    ' log line, since Contains is case-sensitive. This lets the upgrade rerun over
                    ' a database whose objects already exist. It also hides any other error whose
                    ' text happens to include the word, including a failure inside a seed or load
                    ' block.
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        ' Each entry starts on a new line with two spaces, a dash, then the
                        ' message. AppendAllText creates FileName if it does not exist. An
                        ' exception from writing the log is not caught here. It reaches the outer
                        ' Catch and ends the method, skipping the remaining steps.
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                ' Each of the seven drops sits in its own Try, so an absent table stops only its
                ' own drop. On a database that has none of these tables, SQL Server answers each
                ' DROP with a message of the form "Cannot drop the table ..., because it does not
                ' exist or you do not have permission." That text lacks "already", so such a run
                ' adds seven log lines here.
                Try
                    .Connection = CONN.Open
                    ' The _Temp tables are dropped without an existence check. When one is absent,
                    ' the error is logged and the next step still runs. They must be dropped
                    ' before their create scripts below. If a drop fails on an existing table, the
                    ' matching create hits "already exists", which is swallowed, and the old
                    ' layout remains.
                    .CommandText = "DROP TABLE [dbo].[_Temp_PIUTANG_B_Header]"
                    ' A DROP TABLE also fails while a FOREIGN KEY in another table still
                    ' references this one. That error is logged, and the table survives with its
                    ' old layout until the reference is removed.
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                ' The drops run in the same order as the seven create scripts further down, with
                ' one drop for each create. A new _Temp table that must be rebuilt on every run
                ' needs both a drop in this run of drops and a create among the creates.
                Try
                    .Connection = CONN.Open
                    .CommandText = "DROP TABLE [dbo].[_Temp_PIUTANG_B_Nasabah]"
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = "DROP TABLE [dbo].[_Temp_TBLNasabah]"
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = "DROP TABLE [dbo].[_Temp_TBS_Nasabah]"
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = "DROP TABLE [dbo].[_Temp_TBJ_Nasabah]"
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = "DROP TABLE [dbo].[_Temp_CALDATRO_Nasabah]"
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = "DROP TABLE [dbo].[_Temp_KRK_Nasabah]"
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try


                ' These scripts recreate the _Temp tables dropped above, so they must stay after
                ' the drops. Each script file is sent as a single command text. A GO batch
                ' separator inside it is not understood by SqlClient and makes the whole script
                ' fail. A missing file makes ReadAllText throw, which is logged and skips only
                ' that step.
                Try
                    ' ReadAllText detects a UTF-8, UTF-16 or UTF-32 byte order mark and otherwise
                    ' decodes the file as UTF-8. A script saved in a legacy code page with
                    ' non-ASCII characters therefore reaches SQL Server with those characters
                    ' altered.
                    .Connection = CONN.Open
                    ' SQLFile is joined to the script name by plain concatenation. It must already
                    ' end where the file name begins: a prefix of C:\App\SQL\ gives
                    ' C:\App\SQL\_Temp_PIUTANG_B_Header.sql.
                    .CommandText = IO.File.ReadAllText(SQLFile & "_Temp_PIUTANG_B_Header.sql")
                    ' The file's text goes to the server as one batch and is not wrapped in a
                    ' transaction here. If a statement inside the script fails, one exception is
                    ' raised for the batch, and statements that ran before the failure may already
                    ' have taken effect.
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        ' The logged text names the script file only when the exception comes from
                        ' ReadAllText, whose message includes the path. A SQL error raised inside
                        ' a script logs only SQL Server's own text, so the failing script must be
                        ' found from that text.
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "_Temp_PIUTANG_B_Nasabah.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "_Temp_TBLNasabah.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "_Temp_TBS_Nasabah.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "_Temp_TBJ_Nasabah.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "_Temp_CALDATRO_Nasabah.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "_Temp_KRK_Nasabah.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    ' The table must exist before the reseed block below deletes from it. If it is
                    ' missing, the delete fails and none of the seed rows are inserted.
                    .CommandText = IO.File.ReadAllText(SQLFile & "KRK_Jenis_Trx.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                ' Deleting from an existing but empty table is not an error. The delete affects
                ' zero rows and the inserts still run, so a first run and a rerun both end with
                ' the same nine rows when nothing fails.
                Try
                    .Connection = CONN.Open
                    ' The table is cleared and then reseeded so a rerun does not add duplicate
                    ' rows. The delete and all inserts share one Try. If the third insert fails,
                    ' the first two rows stay and the rest are skipped, leaving the table partly
                    ' seeded. VALUES is positional, so KRK_Jenis_Trx.sql must keep the column
                    ' order: code, name, then Debet or Kredit. The codes are quoted strings, not
                    ' numbers.
                    .CommandText = "DELETE FROM KRK_Jenis_Trx"
                    ' The DELETE has no WHERE clause, so it removes every row, including any row
                    ' added by other means beyond the nine seeded here.
                    .ExecuteNonQuery()
                    ' Each INSERT names no columns. If the table's shape does not accept these
                    ' three values, this first insert fails. Because the delete has already taken
                    ' effect, the table is then left empty.
                    .CommandText = "INSERT INTO KRK_Jenis_Trx VALUES('1000','Pembukaan','Debet')"
                    .ExecuteNonQuery()
                    .CommandText = "INSERT INTO KRK_Jenis_Trx VALUES('1001','Setoran','Kredit')"
                    .ExecuteNonQuery()
                    .CommandText = "INSERT INTO KRK_Jenis_Trx VALUES('1002','Pemindahan Saldo','Debet')"
                    .ExecuteNonQuery()
                    ' The codes are not contiguous. After 1000, 1001 and 1002 the list moves to
                    ' 2001, then 4001 to 4003, then 5001 and 5002, nine rows in all.
                    .CommandText = "INSERT INTO KRK_Jenis_Trx VALUES('2001','Realisasi','Debet')"
                    .ExecuteNonQuery()
                    .CommandText = "INSERT INTO KRK_Jenis_Trx VALUES('4001','Bunga RC','Debet')"
                    .ExecuteNonQuery()
                    .CommandText = "INSERT INTO KRK_Jenis_Trx VALUES('4002','Administrasi RC','Debet')"
                    .ExecuteNonQuery()
                    .CommandText = "INSERT INTO KRK_Jenis_Trx VALUES('4003','Adm Perpanjangan','Debet')"
                    .ExecuteNonQuery()
                    .CommandText = "INSERT INTO KRK_Jenis_Trx VALUES('5001','Bunga Giro','Kredit')"
                    .ExecuteNonQuery()
                    .CommandText = "INSERT INTO KRK_Jenis_Trx VALUES('5002','Pajak Bunga Giro','Debet')"
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try


                ' KRK_Nasabah.sql, KRK_Perpanjang.sql and KRK_Transaksi.sql each run in their own
                ' Try after the reseed. A failure in one does not stop the other two.
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "KRK_Nasabah.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "KRK_Perpanjang.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "KRK_Transaksi.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                ' CALDATRO_Jenis.sql and CALDATRO_Jenis_Trx.sql are separate scripts. Only
                ' CALDATRO_Jenis_Trx is cleared and reseeded below; CALDATRO_Jenis gets only what
                ' its own script puts there.
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Jenis.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Jenis_Trx.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    ' This follows the KRK_Jenis_Trx pattern. CALDATRO_Jenis_Trx.sql must create the
                    ' table first, the delete makes a rerun end with exactly these six rows, and a
                    ' failed insert leaves the later rows out.
                    .CommandText = "DELETE FROM CALDATRO_Jenis_Trx"
                    .ExecuteNonQuery()
                    ' These codes overlap the KRK list but with different sides; for example, 1000
                    ' is Debet in KRK_Jenis_Trx and Kredit here. The two lists live in separate
                    ' tables, so the shared codes do not collide.
                    .CommandText = "INSERT INTO CALDATRO_Jenis_Trx VALUES('1000','Pembukaan','Kredit')"
                    .ExecuteNonQuery()
                    .CommandText = "INSERT INTO CALDATRO_Jenis_Trx VALUES('1001','Setoran','Kredit')"
                    .ExecuteNonQuery()
                    .CommandText = "INSERT INTO CALDATRO_Jenis_Trx VALUES('1002','Pemindahan Saldo','Kredit')"
                    .ExecuteNonQuery()
                    .CommandText = "INSERT INTO CALDATRO_Jenis_Trx VALUES('2001','Penutupan','Debet')"
                    .ExecuteNonQuery()
                    .CommandText = "INSERT INTO CALDATRO_Jenis_Trx VALUES('4001','Bunga','Kredit')"
                    .ExecuteNonQuery()
                    .CommandText = "INSERT INTO CALDATRO_Jenis_Trx VALUES('5001','Penalti','Debet')"
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Nasabah.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Transaksi.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                'Periodic
                Try
                    ' The ten scripts from CALDATRO_Ilustrasi.sql through TB_Header_Periodic.sql
                    ' each run in their own Try. A missing or failing file among them is logged
                    ' and the next one still runs.
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Ilustrasi.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Anggota_Simpanan_Periodic.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "KRK_Transaksi_Periodic.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "KRK_Perpanjang_Periodic.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "PIUTANG_B_Header_Periodic.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Transaksi_Periodic.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "TBJ_Transaksi_Periodic.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "TBJ_Bunga_Auto_Periodic.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    ' TBS_Transaksi_Periodic.sql is a different file from
                    ' TBS_Transaksi_Periodic2.sql, which runs later after the Basic Saving marker.
                    ' Both are read and sent in turn.
                    .CommandText = IO.File.ReadAllText(SQLFile & "TBS_Transaksi_Periodic.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "TB_Header_Periodic.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Administrasi_Kredit.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    ' If Sandi.sql fails for a reason other than an existing object, the next
                    ' step's DELETE meets a missing table and raises "Invalid object name
                    ' 'Sandi'.". That step is then rolled back and logged as well.
                    .CommandText = IO.File.ReadAllText(SQLFile & "Sandi.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    ' The delete and the bulk load share one Try and one transaction. If the
                    ' load fails, for example because the CSV is missing, the delete is rolled
                    ' back and Sandi keeps its rows. Only the error message is logged.
                    .Transaction = .Connection.BeginTransaction()
                    ' Inside the transaction, the locks taken by this delete are held until Commit
                    ' or Rollback. Sandi therefore stays locked for the whole bulk load that
                    ' follows.
                    .CommandText = "DELETE FROM Sandi"
                    .ExecuteNonQuery()
                    ' BULK INSERT runs on the SQL Server, so the server process opens this path,
                    ' and the file must be reachable from the server machine. Replace doubles any
                    ' single quote in the folder name so the path stays a valid T-SQL literal,
                    ' e.g. C:\A'B becomes C:\A''B. FIRSTROW = 2 skips the header line. Fields are
                    ' split on every comma with no quote handling, so a value containing a comma
                    ' shifts the columns after it. KEEPNULLS stores empty fields as NULL instead
                    ' of the column default.
                    .CommandText = "BULK INSERT Sandi FROM '" & Application.StartupPath.Replace("'", "''") & "\Import Data\Sandi.csv' WITH (FIRSTROW = 2, FIELDTERMINATOR = ',',  ROWTERMINATOR = '\n',KEEPNULLS)"
                    ' SQL Server treats a ROWTERMINATOR of '\n' as a carriage return plus line
                    ' feed, so each line of the CSV is expected to end in CR LF.
                    .ExecuteNonQuery()
                    ' Commit is reached only when both the delete and the load have succeeded, so
                    ' the removal of the old rows and the arrival of the new ones take effect
                    ' together.
                    .Transaction.Commit()
                Catch ex As Exception
                    ' This is the first step that sets a transaction. If CONN.Open or
                    ' BeginTransaction throws here, Transaction is still Nothing, and the check
                    ' prevents a second exception inside the Catch. Such an exception would
                    ' otherwise reach the outer Catch and end the whole upgrade.
                    If .Transaction IsNot Nothing Then .Transaction.Rollback()
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    ' This works like the Sandi load: a failed bulk load rolls the delete back, so
                    ' Sandi_Neraca keeps its rows.
                    .Transaction = .Connection.BeginTransaction()
                    .CommandText = "DELETE FROM Sandi_Neraca"
                    .ExecuteNonQuery()
                    ' StartupPath has no trailing backslash. With the program in C:\App, the
                    ' literal becomes 'C:\App\Import Data\Sandi_Neraca.csv'.
                    .CommandText = "BULK INSERT Sandi_Neraca FROM '" & Application.StartupPath.Replace("'", "''") & "\Import Data\Sandi_Neraca.csv' WITH (FIRSTROW = 2, FIELDTERMINATOR = ',',  ROWTERMINATOR = '\n',KEEPNULLS)"
                    .ExecuteNonQuery()
                    .Transaction.Commit()
                Catch ex As Exception
                    If .Transaction IsNot Nothing Then .Transaction.Rollback()
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                ' This Kesehatan script and the three after it are independent steps. The other
                ' Kesehatan scripts run much later, around the CEK_Manajemen_Default call, so
                ' their relative order there is fixed separately.
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Kesehatan_AssetLalu.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Kesehatan_Klasifikasi.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Kesehatan_LR.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Kesehatan_Neraca.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "SMS.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Wilayah.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Piutang_B_Sektor.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    ' COL_LENGTH returns NULL when the column is absent, so Kode is added once and
                    ' reruns do nothing. This step must follow Piutang_B_Sektor.sql. On a missing
                    ' table COL_LENGTH is also NULL, so the ALTER would run, fail, and be logged.
                    .CommandText = "IF COL_LENGTH('Piutang_B_Sektor', 'Kode') IS NULL ALTER TABLE Piutang_B_Sektor ADD [Kode] nvarchar(50)"
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Piutang_B_Alokasi.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "L_K.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Piutang_B_Perpanjang.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "BB_Rekap.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Sandi_Dalsatro.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try


                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "TBS_Print.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Print.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "PB_Header.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "PB_Print.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Kesehatan_Klasifikasi_Orang.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Kesehatan_BMPK.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Kesehatan_Lain.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Kesehatan_Manajemen.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    ' This script runs right after Kesehatan_Manajemen.sql. If that script failed,
                    ' the failure is only logged, and this one still runs against whatever objects
                    ' exist.
                    .CommandText = IO.File.ReadAllText(SQLFile & "Kesehatan_Manajemen_Default.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                ' This call sits outside any per-step Try. If it throws, the outer Catch receives
                ' the exception and logs it, but every remaining step is skipped,
                ' including the _LOG and Aktiva scripts. It comes after
                ' Kesehatan_Manajemen_Default.sql so that the objects that script creates exist
                ' first.
                CEK_Manajemen_Default()

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Diterima.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Tabel.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                ' If the Komparatif folder is absent, ReadAllText throws "Could not find a part of
                ' the path ...". That message lacks "already" unless the path itself contains the
                ' word, so each of the fourteen Komparatif steps then adds its own log line.
                Try
                    .Connection = CONN.Open
                    ' Unlike the other script names, these begin with a backslash. They are read
                    ' from a Komparatif folder under whatever path SQLFile gives.
                    .CommandText = IO.File.ReadAllText(SQLFile & "\Komparatif\R_LR.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "\Komparatif\R_LRB.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "\Komparatif\R_LRB1.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "\Komparatif\R_LRB2.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "\Komparatif\R_LRT.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "\Komparatif\R_LRT1.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "\Komparatif\R_LRT2.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "\Komparatif\R_NR.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "\Komparatif\R_NRB.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "\Komparatif\R_NRB1.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "\Komparatif\R_NRB2.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "\Komparatif\R_NRT.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "\Komparatif\R_NRT1.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "\Komparatif\R_NRT2.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Piutang_B_SMS_Send.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                'Basic Saving

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "TBS_Transaksi_Periodic2.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    ' BS_Jenis_Trx must exist after this step for the next step to work. If this
                    ' script fails with anything but an existing object, the DELETE below also
                    ' fails, nothing is seeded, and both errors are logged.
                    .CommandText = IO.File.ReadAllText(SQLFile & "BS_Jenis_Trx.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    ' This is the same clear-and-reseed pattern and leaves exactly two rows, 1001
                    ' and 2001.
                    .CommandText = "DELETE FROM BS_Jenis_Trx"
                    .ExecuteNonQuery()
                    ' No transaction is used here. If the second insert fails, only 1001 remains,
                    ' because the delete and the first insert have already taken effect.
                    .CommandText = "INSERT INTO BS_Jenis_Trx VALUES('1001','Setoran','Kredit')"
                    .ExecuteNonQuery()
                    .CommandText = "INSERT INTO BS_Jenis_Trx VALUES('2001','Penarikan','Debet')"
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "BS_Nasabah.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "BS_Print.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "BS_Sampah.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "BS_Transaksi.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "BS_Transaksi_Detail.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "SMS_Format.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                ' This behaves like CEK_Manajemen_Default above: an exception here is logged and ends
                ' the rest of the upgrade. It is placed after SMS_Format.sql so that table exists
                ' before this call.
                IMPORT_SMS_Default()

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Klasifikasi_Special.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Periodic_PB_Tanggal.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If

                End Try

                Try
                    .Connection = CONN.Open
                    ' This file and Piutang_B_Perpanjang.sql, run much earlier, are separate
                    ' scripts. Windows file names ignore case, so the differing capitalisation of
                    ' PIUTANG and Piutang does not affect which file is found.
                    .CommandText = IO.File.ReadAllText(SQLFile & "PIUTANG_B_Perpanjang_Periodic.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If

                End Try

                'Statistik

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "TBS_Splited.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If

                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "_Temp_TBS_Transaksi.sql")
                    ' Unlike the _Temp tables at the top, this one is not dropped first. An
                    ' existing _Temp_TBS_Transaksi keeps its current layout, and the "already
                    ' exists" error is swallowed.
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If

                End Try

                'Tabungan Berjangka
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "TBS_Jaminan.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If

                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "TBS_Jenis.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If

                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "TBS_BungaBertingkat.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If

                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_Transaksi_Periodic_SelectedPeriod.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If

                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "TBJ_Jaminan.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If

                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Piutang_B_Kelompok.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If

                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "TBJ_Perpanjang.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If

                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "CALDATRO_AutoDebet.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If

                End Try

                'MoPul
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "MoPulPostpaid.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        ' From here on, the log line also carries the full CommandText, which is
                        ' the whole script body. It is appended right after the message with no
                        ' separator, so one failure can add many lines to the log.
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message & .CommandText.ToString))
                    End If

                End Try

                Try
                    .Connection = CONN.Open
                    ' If this file cannot be read, ReadAllText throws before CommandText changes.
                    ' The body written to the log is then still MoPulPostpaid.sql from the step
                    ' before. The same holds for each later step that appends CommandText.
                    .CommandText = IO.File.ReadAllText(SQLFile & "MoPulPrepaid.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message & .CommandText.ToString))
                    End If

                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "MoPulPriceList.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message & .CommandText.ToString))
                    End If

                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "MoPulPriceListPostpaid.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message & .CommandText.ToString))
                    End If

                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "MoPulPostpaidResponse.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message & .CommandText.ToString))
                    End If

                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "MoPul_Transaksi.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message & .CommandText.ToString))
                    End If

                End Try

                'Telegram
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Telegram_Prepaid.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message & .CommandText.ToString))
                    End If

                End Try

                ' These two blocks work like the Sandi load: the delete and the load share one
                ' transaction, so a failed load rolls the delete back and the table keeps its rows.
                ' Any error is logged, whether or not its text contains "already". This CSV is read
                ' from the application folder itself, not from Import Data, and the SQL Server
                ' process opens it.
                Try
                    .Connection = CONN.Open
                    .Transaction = .Connection.BeginTransaction()
                    .CommandText = "DELETE FROM MoPulPostpaidResponse"
                    .ExecuteNonQuery()
                    ' With StartupPath C:\App, the literal becomes 'C:\App\MoPulResponse.csv'.
                    .CommandText = "BULK INSERT MoPulPostpaidResponse FROM '" & Application.StartupPath.Replace("'", "''") & "\MoPulResponse.csv' WITH (FIRSTROW = 2, FIELDTERMINATOR = ',',  ROWTERMINATOR = '\n',KEEPNULLS)"
                    .ExecuteNonQuery()
                    .Transaction.Commit()
                Catch ex As Exception
                    If .Transaction IsNot Nothing Then .Transaction.Rollback()
                    System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End Try

                ' This works like MoPulPostpaidResponse. The CSV sits directly in the application
                ' folder. These loads come after the scripts that create the two tables.
                Try
                    .Connection = CONN.Open
                    .Transaction = .Connection.BeginTransaction()
                    .CommandText = "DELETE FROM MoPulPricelistPostpaid"
                    .ExecuteNonQuery()
                    ' With StartupPath C:\App, the literal becomes
                    ' 'C:\App\MoPulPricelistPostpaid.csv'.
                    .CommandText = "BULK INSERT MoPulPricelistPostpaid FROM '" & Application.StartupPath.Replace("'", "''") & "\MoPulPricelistPostpaid.csv' WITH (FIRSTROW = 2, FIELDTERMINATOR = ',',  ROWTERMINATOR = '\n',KEEPNULLS)"
                    .ExecuteNonQuery()
                    .Transaction.Commit()
                Catch ex As Exception
                    If .Transaction IsNot Nothing Then .Transaction.Rollback()
                    System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                End Try


                Try
                    .Connection = CONN.Open
                    ' This step and the ibank_Inbox step log the script body with the message,
                    ' like the MoPul steps. The KodeBank steps below go back to logging the
                    ' message alone.
                    .CommandText = IO.File.ReadAllText(SQLFile & "TBLNasabah_SavedTrx.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message & .CommandText.ToString))
                    End If

                End Try


                'ibank
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "ibank_Inbox.sql")
                    .ExecuteNonQuery()

                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message & .CommandText.ToString))
                    End If

                End Try

                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "KodeBank.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                ' This follows the same clear-and-load pattern as Sandi. KodeBank.sql above must
                ' have created the table first, and a failed load rolls the delete back, so
                ' KodeBank keeps its rows.
                Try
                    .Connection = CONN.Open
                    .Transaction = .Connection.BeginTransaction()
                    .CommandText = "DELETE FROM KodeBank"
                    .ExecuteNonQuery()
                    ' With StartupPath C:\App, the literal becomes 'C:\App\Import
                    ' Data\KodeBank.csv', a path in the Import Data folder like the Sandi loads.
                    .CommandText = "BULK INSERT KodeBank FROM '" & Application.StartupPath.Replace("'", "''") & "\Import Data\KodeBank.csv' WITH (FIRSTROW = 2, FIELDTERMINATOR = ',',  ROWTERMINATOR = '\n',KEEPNULLS)"
                    .ExecuteNonQuery()
                    .Transaction.Commit()
                Catch ex As Exception
                    If .Transaction IsNot Nothing Then .Transaction.Rollback()
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                'Daily Store Log
                Try
                    .Connection = CONN.Open
                    ' This recreates _LOG. When the opening step kept a non-empty _LOG, this
                    ' script meets the existing table. The "already" error is swallowed and the
                    ' existing rows stay.
                    .CommandText = IO.File.ReadAllText(SQLFile & "_LOG.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try

                ' DBVer is converted to Decimal and compared with 20.17. A value of 20.17 or
                ' lower, such as 20.1, runs both the drop block and the seed block below. A value
                ' of 20.18 or higher skips both.
                Dim V As Decimal = DBVer
                ' The literal 20.17 is a Double, so V is converted to Double for the comparison. A
                ' DBVer of 20.17 converts to that same Double and compares equal, so that version
                ' still takes the drop-and-seed path.
                If V <= 20.17 Then
                    Try
                        .Connection = CONN.Open
                        ' All three drops share one Try. Each drop skips a table that does not
                        ' exist. If a drop still fails, the rest never run and the error is logged.
                        ' The create scripts below then meet an existing table, that error is
                        ' swallowed as "already", and the old structure stays.
                        .CommandText = "IF OBJECT_ID('dbo.Aktiva_Daftar', 'U') IS NOT NULL DROP TABLE [dbo].[Aktiva_Daftar]"
                        .ExecuteNonQuery()
                        .CommandText = "IF OBJECT_ID('dbo.Aktiva_Jenis', 'U') IS NOT NULL DROP TABLE [dbo].[Aktiva_Jenis]"
                        .ExecuteNonQuery()
                        .CommandText = "IF OBJECT_ID('dbo.Aktiva_Penyusutan', 'U') IS NOT NULL DROP TABLE [dbo].[Aktiva_Penyusutan]"
                        .ExecuteNonQuery()

                    Catch ex As Exception
                        ' This Catch has no "already" filter, so every failure in the drops is
                        ' logged.
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End Try
                End If

                Try
                    .Connection = CONN.Open
                    ' On the run where the drops above succeeded, these create the Aktiva tables
                    ' fresh. Otherwise they meet existing tables and the error is swallowed.
                    ' Aktiva_Jenis must exist before the seed block below.
                    .CommandText = IO.File.ReadAllText(SQLFile & "Aktiva_Daftar.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Aktiva_Jenis.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                Try
                    .Connection = CONN.Open
                    .CommandText = IO.File.ReadAllText(SQLFile & "Aktiva_Penyusutan.sql")
                    .ExecuteNonQuery()
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End If
                End Try
                ' This test reads the same V as the drop block above. Seeding therefore happens
                ' only on the run where the Aktiva tables were just dropped and recreated.
                If V <= 20.17 Then
                    Try
                        .Connection = CONN.Open
                        ' These rows are inserted without deleting first. They rely on the drop
                        ' above having emptied the table; if the drop did not happen, the five
                        ' rows are added next to whatever Aktiva_Jenis already holds. VALUES is
                        ' positional, so Aktiva_Jenis.sql must keep its column order: name first,
                        ' then the two account codes.
                        .Transaction = .Connection.BeginTransaction()
                        ' All five rows carry the same pair of account codes, 1121011001 and
                        ' 1121031001; only the first value differs from row to row.
                        .CommandText = "INSERT INTO Aktiva_Jenis VALUES('Tanah','1121011001','1121031001')"
                        .ExecuteNonQuery()
                        .CommandText = "INSERT INTO Aktiva_Jenis VALUES('Bangunan','1121011001','1121031001')"
                        .ExecuteNonQuery()
                        .CommandText = "INSERT INTO Aktiva_Jenis VALUES('Inventaris','1121011001','1121031001')"
                        .ExecuteNonQuery()
                        .CommandText = "INSERT INTO Aktiva_Jenis VALUES('Kendaraan','1121011001','1121031001')"
                        .ExecuteNonQuery()
                        .CommandText = "INSERT INTO Aktiva_Jenis VALUES('Lainnya','1121011001','1121031001')"
                        .ExecuteNonQuery()
                        .Transaction.Commit()

                    Catch ex As Exception
                        ' The rollback undoes only the inserts made in this block. The Aktiva
                        ' tables created by the scripts above stay in place, empty.
                        If .Transaction IsNot Nothing Then .Transaction.Rollback()
                        System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
                    End Try
                End If
            End With

        Catch ex As Exception
            ' This inner Try keeps a failure of the log write itself from escaping. No ordinary
            ' exception leaves CREATE_TABLE, so its caller learns of failures only through the
            ' lines in FileName.
            Try
                ' This line has the same form as the per-step lines. The log does not mark this
                ' entry as the one that ended the upgrade early.
                System.IO.File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
            Catch
            End Try
        End Try

    End Sub

End Class

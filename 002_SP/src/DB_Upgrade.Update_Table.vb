' Brings an existing SQL Server database up to the schema and reference data the program expects.
' It runs a fixed sequence of column additions, type changes, primary keys and lookup reseeds,
' each in its own Try block, so one failure never stops the blocks after it. Most column additions
' are guarded with COL_LENGTH(...) IS NULL. Most unguarded statements either repeat without effect
' or fail with a message containing "already", which the handlers drop; other errors are appended
' as lines to the file at FileName, and a few blocks show a message box or ignore the error. Later
' blocks depend on earlier ones, such as a column being added before it is filled, converted or
' copied, so the order of the blocks matters.
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class DB_Upgrade
    Inherits System.Windows.Forms.Form
''' <summary>
''' UPDATE_TABLE takes no input and returns nothing. Its only outputs are changes in the database,
''' lines appended to the file at FileName, a few message boxes and ErrorCount increments. The
''' blocks run strictly top to bottom. A new step that reads or converts something an earlier step
''' creates must be placed after that step. A step with no dependency can go anywhere, since every
''' block handles its own failure.
''' </summary>
Sub UPDATE_TABLE()
    'V.20.XX
    Try
        ' Each block builds its own command object, so CommandText from one block never carries
        ' over into the next. Blocks with several statements reuse one command and change only
        ' CommandText between executions.
        Dim cm As New SqlClient.SqlCommand
        With cm
            ' CONN.Open supplies the connection for this command. Obtaining it happens inside the
            ' Try, so if it throws, the Catch below handles that like any SQL error. A connection
            ' problem therefore produces one logged line per block instead of ending the routine.
            .Connection = CONN.Open
            ' COL_LENGTH returns NULL when the column is absent, and also when the whole table is
            ' absent, so the ALTER runs only when BS is missing. Because the new column is NOT
            ' NULL with a default, SQL Server writes the default into every existing Settings row.
            ' For example, a table with two rows ends up with BS = '2211011001' in both. On a
            ' rerun the IF is false, the statement succeeds without doing anything, and nothing is
            ' logged.
            .CommandText = "IF COL_LENGTH('Settings', 'BS') IS NULL ALTER TABLE Settings ADD [BS] nvarchar(10) NOT NULL Default('2211011001')"
            ' A server error surfaces here as an exception and moves control to the Catch. The
            ' returned row count is not used anywhere in this routine.
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        ' Messages containing "already" are treated as work already done and dropped without a
        ' trace. This is what lets the unguarded primary-key blocks further down be rerun quietly.
        ' The test is a case-sensitive substring match on the server's message text, so it depends
        ' on the wording and language of those messages.
        If ex.Message.ToString.Contains("already") Then
        Else
            ' Any other error becomes one new entry in the file at FileName: a newline, two
            ' spaces, a dash, then the message. For the message "Timeout expired." the file gains
            ' a new line reading "  -Timeout expired.". Nothing is shown to the user, and
            ' execution continues with the next Try block.
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    ' From here on, nearly every block repeats the shape of the first one: new command, connection
    ' from CONN.Open, one or more statements, and the same "already" filter. Only the SQL text
    ' changes, so reading a block means reading its CommandText and its handler.
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' BS_Debet is added the same way as BS but with its own ten-character default. Every
            ' Settings row present at the moment of the ALTER receives it. Rows inserted later get
            ' it only when the insert leaves the column out.
            .CommandText = "IF COL_LENGTH('Settings', 'BS_Debet') IS NULL ALTER TABLE Settings ADD [BS_Debet] nvarchar(10) NOT NULL Default('1111011001')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' CALDATRO reuses the BS default value, but the two are separate columns. Changing
            ' either default later, or either stored value, has no effect on the other.
            .CommandText = "IF COL_LENGTH('Settings', 'CALDATRO') IS NULL ALTER TABLE Settings ADD [CALDATRO] nvarchar(10) NOT NULL Default('2211011001')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Bunga_CALDATRO and Bunga_Giro further down are given the same default string. Each
            ' gets its own default constraint on Settings.
            .CommandText = "IF COL_LENGTH('Settings', 'Bunga_CALDATRO') IS NULL ALTER TABLE Settings ADD [Bunga_CALDATRO] nvarchar(10) NOT NULL Default('5511011001')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Settings', 'PRK') IS NULL ALTER TABLE Settings ADD [PRK] nvarchar(10) NOT NULL Default('1111031001')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Each Settings default in this run is exactly ten characters, which fills
            ' nvarchar(10) completely. A longer default string would not fit the column when SQL
            ' Server writes it into existing rows during the ADD.
            .CommandText = "IF COL_LENGTH('Settings', 'Bunga_PRK') IS NULL ALTER TABLE Settings ADD [Bunga_PRK] nvarchar(10) NOT NULL Default('4411011001')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Denda_PRK is added right after Bunga_PRK with a default that differs only in its
            ' last character. The two columns still have independent constraints.
            .CommandText = "IF COL_LENGTH('Settings', 'Denda_PRK') IS NULL ALTER TABLE Settings ADD [Denda_PRK] nvarchar(10) NOT NULL Default('4411011002')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Settings', 'Bunga_Giro') IS NULL ALTER TABLE Settings ADD [Bunga_Giro] nvarchar(10) NOT NULL Default('5511011001')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Pajak_Bunga is nullable and has no default, so existing Settings rows get NULL here.
            ' Code reading this column must handle NULL until a value is written.
            .CommandText = "IF COL_LENGTH('Settings', 'Pajak_Bunga') IS NULL ALTER TABLE Settings ADD [Pajak_Bunga] nvarchar(10) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This block and the ones after it target My_Setting, not Settings. Numeric(18,0)
            ' stores whole numbers only, and every existing My_Setting row receives 100 when the
            ' column is added.
            .CommandText = "IF COL_LENGTH('My_Setting', 'Pembulatan') IS NULL ALTER TABLE My_Setting ADD [Pembulatan] Numeric(18,0) NOT NULL Default(100)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' The text default 'Bulanan' is stored in each existing My_Setting row. nvarchar(50)
            ' leaves room for longer values written later.
            .CommandText = "IF COL_LENGTH('My_Setting', 'CALDATROPerhitunganBunga') IS NULL ALTER TABLE My_Setting ADD [CALDATROPerhitunganBunga] nvarchar(50) NOT NULL Default('Bulanan')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Bit columns hold 0 or 1. Default(1) here means every existing row starts with
            ' CALDATROPembulatan = 1, while the SMS column in the next block starts at 0.
            .CommandText = "IF COL_LENGTH('My_Setting', 'CALDATROPembulatan') IS NULL ALTER TABLE My_Setting ADD [CALDATROPembulatan] bit NOT NULL Default(1)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('My_Setting', 'SMS') IS NULL ALTER TABLE My_Setting ADD [SMS] bit NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' TBS_Pajak_Min is numeric(18, 0), but TBS_Pajak and TBJ_Pajak below are numeric(18,
            ' 2) and keep two decimal places. For example, 12.345 written to an (18, 2) column is
            ' stored as 12.35.
            .CommandText = "IF COL_LENGTH('My_Setting', 'TBS_Pajak_Min') IS NULL ALTER TABLE My_Setting ADD [TBS_Pajak_Min] numeric(18, 0) NOT NULL Default(1000)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('My_Setting', 'TBS_Pajak') IS NULL ALTER TABLE My_Setting ADD [TBS_Pajak] numeric(18, 2) NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('My_Setting', 'TBJ_Pajak') IS NULL ALTER TABLE My_Setting ADD [TBJ_Pajak] numeric(18, 2) NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Kredit and Simpanan on TBL_Pengurus are NOT NULL, so the text default 'No Name' is
            ' what existing rows receive to satisfy the constraint.
            .CommandText = "IF COL_LENGTH('TBL_Pengurus', 'Kredit') IS NULL ALTER TABLE TBL_Pengurus ADD [Kredit] nvarchar(100) NOT NULL Default('No Name')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('TBL_Pengurus', 'Simpanan') IS NULL ALTER TABLE TBL_Pengurus ADD [Simpanan] nvarchar(100) NOT NULL Default('No Name')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' The Hak_Akses additions are bit columns that default to 1. Each existing row has the
            ' new column set to 1 at the moment it is added. Later inserts also get 1 unless they
            ' name the column.
            .CommandText = "IF COL_LENGTH('Hak_Akses', 'KRK') IS NULL ALTER TABLE Hak_Akses ADD [KRK] bit NOT NULL Default(1)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Hak_Akses', 'KRK_Transaksi') IS NULL ALTER TABLE Hak_Akses ADD [KRK_Transaksi] bit NOT NULL Default(1)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Hak_Akses', 'KRK_Bunga') IS NULL ALTER TABLE Hak_Akses ADD [KRK_Bunga] bit NOT NULL Default(1)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Like the other Hak_Akses blocks, this one is independent. If one column fails to
            ' add, the others are still attempted and the failure is logged.
            .CommandText = "IF COL_LENGTH('Hak_Akses', 'KRK_Pindah') IS NULL ALTER TABLE Hak_Akses ADD [KRK_Pindah] bit NOT NULL Default(1)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Hak_Akses', 'KRK_Perpanjang') IS NULL ALTER TABLE Hak_Akses ADD [KRK_Perpanjang] bit NOT NULL Default(1)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Hak_Akses', 'LKRK') IS NULL ALTER TABLE Hak_Akses ADD [LKRK] bit NOT NULL Default(1)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Hak_Akses gets its own CALDATRO bit. It is unrelated to the Settings column of the
            ' same name added earlier, because a column name only has to be unique within its
            ' table.
            .CommandText = "IF COL_LENGTH('Hak_Akses', 'CALDATRO') IS NULL ALTER TABLE Hak_Akses ADD [CALDATRO] bit NOT NULL Default(1)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Hak_Akses', 'CALDATRO_Transaksi') IS NULL ALTER TABLE Hak_Akses ADD [CALDATRO_Transaksi] bit NOT NULL Default(1)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Hak_Akses', 'CALDATRO_Bunga') IS NULL ALTER TABLE Hak_Akses ADD [CALDATRO_Bunga] bit NOT NULL Default(1)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Hak_Akses', 'CALDATRO_Pindah') IS NULL ALTER TABLE Hak_Akses ADD [CALDATRO_Pindah] bit NOT NULL Default(1)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' LTBB is the last Hak_Akses bit in this run. Edit_Bunga is added much later, with a
            ' different default and nullability.
            .CommandText = "IF COL_LENGTH('Hak_Akses', 'LTBB') IS NULL ALTER TABLE Hak_Akses ADD [LTBB] bit NOT NULL Default(1)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This block is unguarded. On the first run it creates a clustered primary key on
            ' No_Rek, which needs every No_Rek to be non-NULL and unique. On later runs the server
            ' refuses because the table already has a primary key, and the "already" filter drops
            ' that error. Failures caused by duplicates or NULLs are logged unless their text
            ' contains that word.
            .CommandText = "ALTER TABLE KRK_Nasabah  ADD CONSTRAINT PK_KRK_Nasabah PRIMARY KEY CLUSTERED (No_Rek)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' The constraint name is fixed. Constraint names must be unique within a schema, so
            ' PK_KRK_Jenis_Trx can exist only once. This key on Kode also governs the
            ' KRK_Jenis_Trx reseed near the end: two inserted rows with the same Kode would be
            ' rejected.
            .CommandText = "ALTER TABLE KRK_Jenis_Trx  ADD CONSTRAINT PK_KRK_Jenis_Trx PRIMARY KEY CLUSTERED (Kode)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' The key is on No_Trx. A clustered key orders the table's rows physically by that
            ' column, so creating it rebuilds the table and can take time on a large table.
            .CommandText = "ALTER TABLE KRK_Perpanjang  ADD CONSTRAINT PK_KRK_Perpanjang PRIMARY KEY CLUSTERED (No_Trx)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This block uses the same rerun behaviour as the other primary-key blocks. A second
            ' attempt reports that a key already exists, and that error is dropped.
            .CommandText = "ALTER TABLE KRK_Transaksi  ADD CONSTRAINT PK_KRK_Transaksi PRIMARY KEY CLUSTERED (No_Trx)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' The two CALDATRO tables get keys named after their tables, on No_Rek here and on
            ' Kode in the next block. The Jenis_Trx pairs follow the same Kode convention in both
            ' families.
            .CommandText = "ALTER TABLE CALDATRO_Nasabah  ADD CONSTRAINT PK_CALDATRO_Nasabah PRIMARY KEY CLUSTERED (No_Rek)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "ALTER TABLE CALDATRO_Jenis_Trx  ADD CONSTRAINT PK_CALDATRO_Jenis_Trx PRIMARY KEY CLUSTERED (Kode)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' CALDATRO_Transaksi's key on No_Trx is created before the Kas_ID column is added
            ' further down. The key does not involve that column, so the order between the two
            ' makes no difference.
            .CommandText = "ALTER TABLE CALDATRO_Transaksi  ADD CONSTRAINT PK_CALDATRO_Transaksi PRIMARY KEY CLUSTERED (No_Trx)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' An unguarded ALTER COLUMN runs on every pass. With the same type it succeeds and
            ' changes nothing. If any stored Pekerjaan is longer than 200 characters, the server
            ' refuses the change and the error is logged. No NULL or NOT NULL is given, so the
            ' server applies its default nullability rule instead of keeping the old setting.
            .CommandText = "ALTER TABLE TBLNasabah ALTER COLUMN [Pekerjaan] nvarchar(200)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This block reseeds a lookup table. The table is emptied and then refilled, so after
            ' a successful run it holds exactly the 13 rows below, whatever it held before.
            .CommandText = "DELETE FROM TBS_Jenis_Trx"
            .ExecuteNonQuery()
            ' An INSERT without a column list maps values by position. TBS_Jenis_Trx must
            ' therefore have exactly three columns, in this order: a code, a label, and 'Kredit'
            ' or 'Debet'. All 14 statements share one Try, so an error at any insert skips the
            ' rest and leaves only the rows inserted before it.
            .CommandText = "INSERT INTO TBS_Jenis_Trx VALUES('1001','Setoran','Kredit')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO TBS_Jenis_Trx VALUES('1002','Pemindahan Saldo','Kredit')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO TBS_Jenis_Trx VALUES('1003','Transfer In','Kredit')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO TBS_Jenis_Trx VALUES('2001','Penarikan','Debet')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO TBS_Jenis_Trx VALUES('2002','Penutupan','Debet')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO TBS_Jenis_Trx VALUES('2003','Auto Debet','Debet')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO TBS_Jenis_Trx VALUES('2004','Transfer','Debet')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO TBS_Jenis_Trx VALUES('2005','Trasnfer Antar Bank','Debet')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO TBS_Jenis_Trx VALUES('3001','Bunga Deposito','Kredit')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO TBS_Jenis_Trx VALUES('4001','Bunga','Kredit')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO TBS_Jenis_Trx VALUES('4002','Administrasi','Debet')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO TBS_Jenis_Trx VALUES('4003','Pajak Bunga','Debet')"
            .ExecuteNonQuery()
            ' This is the last row of the TBS seed. When a code is added, both the DELETE above
            ' and this list must stay in one block, or a rerun would drop the new row.
            .CommandText = "INSERT INTO TBS_Jenis_Trx VALUES('5001','E-Comerce','Debet')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Each Jurnal table gets its own block, so one table that cannot be converted does not
            ' stop the other five. Going from int to bigint keeps every existing integer value.
            .CommandText = "ALTER TABLE Jurnal_Closed ALTER COLUMN [No_Trx] bigint"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "ALTER TABLE Jurnal_Detail ALTER COLUMN [No_Trx] bigint"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "ALTER TABLE Jurnal_Detail_Temp ALTER COLUMN [No_Trx] bigint"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "ALTER TABLE Jurnal_Head ALTER COLUMN [No_Trx] bigint"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "ALTER TABLE Jurnal_PA ALTER COLUMN [No_Trx] bigint"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Jurnal_PI completes the bigint conversion of No_Trx across the six Jurnal tables.
            ' The TBS_Transaksi key that follows is independent of these conversions.
            .CommandText = "ALTER TABLE Jurnal_PI ALTER COLUMN [No_Trx] bigint"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This is the same unguarded primary-key pattern as the KRK and CALDATRO tables. After
            ' the first success, every rerun ends in an "already" message that is not logged.
            .CommandText = "ALTER TABLE TBS_Transaksi  ADD CONSTRAINT PK_TBS_Transaksi PRIMARY KEY CLUSTERED (No_Trx)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Nullable with no default, so existing TBLNasabah rows get NULL in Wil. The next two
            ' TBLNasabah columns behave the same way.
            .CommandText = "IF COL_LENGTH('TBLNasabah', 'Wil') IS NULL ALTER TABLE TBLNasabah ADD [Wil] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('TBLNasabah', 'IbuKandung') IS NULL ALTER TABLE TBLNasabah ADD [IbuKandung] nvarchar(100)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('TBLNasabah', 'AhliWaris') IS NULL ALTER TABLE TBLNasabah ADD [AhliWaris] nvarchar(100)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Sektor and Alokasi on PIUTANG_B_Nasabah are nullable text. Unlike the KRK_Nasabah
            ' Sektor added later, no UPDATE fills these two.
            .CommandText = "IF COL_LENGTH('PIUTANG_B_Nasabah', 'Sektor') IS NULL ALTER TABLE PIUTANG_B_Nasabah ADD [Sektor] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('PIUTANG_B_Nasabah', 'Alokasi') IS NULL ALTER TABLE PIUTANG_B_Nasabah ADD [Alokasi] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Auto_Perpanjang is added as a nullable bit, so existing TBJ_Nasabah rows start as
            ' NULL. The UPDATE two blocks below turns those NULLs into 1, and a block near the end
            ' converts the column to int. All three steps rely on this order.
            .CommandText = "IF COL_LENGTH('TBJ_Nasabah', 'Auto_Perpanjang') IS NULL ALTER TABLE TBJ_Nasabah ADD [Auto_Perpanjang] bit"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' The IS NOT NULL guard makes this drop run only while the column still exists, so
            ' reruns do nothing. Unlike the other handlers, this one filters on the word
            ' "Invalid": messages containing it are dropped and all others are logged.
            .CommandText = "IF COL_LENGTH('TBJ_Nasabah', 'AhliWaris') IS NOT NULL ALTER TABLE TBJ_Nasabah DROP COLUMN [AhliWaris]"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("Invalid") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This runs after the column exists, so it can fill it. The column has no default, so
            ' rows inserted without a value after this run stay NULL until the routine runs again
            ' and sets them to 1.
            .CommandText = "UPDATE TBJ_Nasabah SET Auto_Perpanjang=1 WHERE Auto_Perpanjang IS NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' smalldatetime stores dates from 1900 through 2079 to the minute. Seconds are
            ' rounded, so a Tanggal of 10:15:40 is stored as 10:16.
            .CommandText = "IF COL_LENGTH('L_K', 'Tanggal') IS NULL ALTER TABLE L_K ADD [Tanggal] smalldatetime"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Amounts are added as numeric(18, 2) NOT NULL DEFAULT(0), so existing rows read 0.00
            ' instead of NULL. The same shape is used for Asuransi here and for both columns on
            ' KRK_Nasabah.
            .CommandText = "IF COL_LENGTH('PIUTANG_B_Nasabah', 'Notaris') IS NULL ALTER TABLE PIUTANG_B_Nasabah ADD [Notaris] numeric(18, 2) NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('PIUTANG_B_Nasabah', 'Asuransi') IS NULL ALTER TABLE PIUTANG_B_Nasabah ADD [Asuransi] numeric(18, 2) NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' KRK_Nasabah gets the same Notaris and Asuransi columns as PIUTANG_B_Nasabah. Each
            ' table keeps its own values.
            .CommandText = "IF COL_LENGTH('KRK_Nasabah', 'Notaris') IS NULL ALTER TABLE KRK_Nasabah ADD [Notaris] numeric(18, 2) NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('KRK_Nasabah', 'Asuransi') IS NULL ALTER TABLE KRK_Nasabah ADD [Asuransi] numeric(18, 2) NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Materai is NOT NULL with a ten-character default, but the Notaris and Asuransi
            ' Settings columns in the next two blocks are nullable with no default. Only Materai
            ' is therefore filled on existing rows.
            .CommandText = "IF COL_LENGTH('Settings', 'Materai') IS NULL ALTER TABLE Settings ADD [Materai] nvarchar(10) NOT NULL Default('4411021004')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Settings', 'Notaris') IS NULL ALTER TABLE Settings ADD [Notaris] nvarchar(10) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' The nullable Settings columns added here start as NULL on every existing row.
            .CommandText = "IF COL_LENGTH('Settings', 'Asuransi') IS NULL ALTER TABLE Settings ADD [Asuransi] nvarchar(10) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' SandiDalsatro is a whole-number column with no default. Existing Akun_Daftar rows
            ' read NULL until something writes a value.
            .CommandText = "IF COL_LENGTH('Akun_Daftar', 'SandiDalsatro') IS NULL ALTER TABLE Akun_Daftar ADD [SandiDalsatro] numeric(18, 0) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This empties Klasifikasi before its Min, Max and JTMax columns are added and before
            ' UPDATE_Klasifikasi is called. With no rows left, those NOT NULL additions have
            ' nothing to fill. Every run deletes every row again.
            .CommandText = "DELETE FROM Klasifikasi"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Banjar and Kelihan on Wilayah are nullable text of different widths: 50 here and 100
            ' in the next block.
            .CommandText = "IF COL_LENGTH('Wilayah', 'Banjar') IS NULL ALTER TABLE Wilayah ADD [Banjar] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Wilayah', 'Kelihan') IS NULL ALTER TABLE Wilayah ADD [Kelihan] nvarchar(100) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' The Users_Web bits default to 0, unlike the Hak_Akses bits, which default to 1.
            ' Existing web users therefore start with each of these columns at 0.
            .CommandText = "IF COL_LENGTH('Users_Web', 'PB_Transaksi') IS NULL ALTER TABLE Users_Web ADD [PB_Transaksi] bit NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Users_Web', 'KRK_Transaksi') IS NULL ALTER TABLE Users_Web ADD [KRK_Transaksi] bit NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Users_Web', 'CALDATRO_Transaksi') IS NULL ALTER TABLE Users_Web ADD [CALDATRO_Transaksi] bit NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Users_Web', 'TBS_Transaksi') IS NULL ALTER TABLE Users_Web ADD [TBS_Transaksi] bit NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Each Users_Web column has its own block. A failure adding one is logged, and the
            ' rest still proceed.
            .CommandText = "IF COL_LENGTH('Users_Web', 'TBS_Register') IS NULL ALTER TABLE Users_Web ADD [TBS_Register] bit NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Users_Web', 'CALDATRO_Register') IS NULL ALTER TABLE Users_Web ADD [CALDATRO_Register] bit NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Users_Web', 'PB_Register') IS NULL ALTER TABLE Users_Web ADD [PB_Register] bit NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Jurnal_Trx is the last Users_Web bit in this run. It follows the same pattern of NOT
            ' NULL with default 0.
            .CommandText = "IF COL_LENGTH('Users_Web', 'Jurnal_Trx') IS NULL ALTER TABLE Users_Web ADD [Jurnal_Trx] bit NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' A nullable nvarchar(50) Kas_ID is now added to the transaction-related tables one
            ' table at a time. If a table does not exist, COL_LENGTH returns NULL, the ALTER
            ' itself fails, and that one error is logged while the other tables continue.
            .CommandText = "IF COL_LENGTH('PIUTANG_B_Header', 'Kas_ID') IS NULL ALTER TABLE PIUTANG_B_Header ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('PIUTANG_B_Header_Periodic', 'Kas_ID') IS NULL ALTER TABLE PIUTANG_B_Header_Periodic ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('PIUTANG_B_Nasabah', 'Kas_ID') IS NULL ALTER TABLE PIUTANG_B_Nasabah ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' T_Bunga, T_Denda and T_Lalu are nullable numeric(18,2) columns with no default.
            ' Existing PIUTANG_B_Perpanjang rows read NULL in all three.
            .CommandText = "IF COL_LENGTH('PIUTANG_B_Perpanjang', 'T_Bunga') IS NULL ALTER TABLE PIUTANG_B_Perpanjang ADD [T_Bunga] Numeric(18,2) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('PIUTANG_B_Perpanjang', 'T_Denda') IS NULL ALTER TABLE PIUTANG_B_Perpanjang ADD [T_Denda] Numeric(18,2) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('PIUTANG_B_Perpanjang', 'T_Lalu') IS NULL ALTER TABLE PIUTANG_B_Perpanjang ADD [T_Lalu] Numeric(18,2) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' PIUTANG_B_Perpanjang receives Kas_ID after its three amount columns. The order among
            ' these four blocks does not matter, because none refers to another.
            .CommandText = "IF COL_LENGTH('PIUTANG_B_Perpanjang', 'Kas_ID') IS NULL ALTER TABLE PIUTANG_B_Perpanjang ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('KRK_Transaksi', 'Kas_ID') IS NULL ALTER TABLE KRK_Transaksi ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('KRK_Transaksi_Periodic', 'Kas_ID') IS NULL ALTER TABLE KRK_Transaksi_Periodic ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('KRK_Nasabah', 'Kas_ID') IS NULL ALTER TABLE KRK_Nasabah ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('KRK_Perpanjang', 'Kas_ID') IS NULL ALTER TABLE KRK_Perpanjang ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('KRK_Perpanjang_Periodic', 'Kas_ID') IS NULL ALTER TABLE KRK_Perpanjang_Periodic ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('KRK_Transaksi', 'Kas_ID') IS NULL ALTER TABLE KRK_Transaksi ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' TBS_Transaksi already has its primary key from earlier in the routine. Adding a
            ' nullable column does not affect that key.
            .CommandText = "IF COL_LENGTH('TBS_Transaksi', 'Kas_ID') IS NULL ALTER TABLE TBS_Transaksi ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('TBS_Transaksi_Periodic', 'Kas_ID') IS NULL ALTER TABLE TBS_Transaksi_Periodic ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('CALDATRO_Transaksi', 'Kas_ID') IS NULL ALTER TABLE CALDATRO_Transaksi ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('CALDATRO_Transaksi_Periodic', 'Kas_ID') IS NULL ALTER TABLE CALDATRO_Transaksi_Periodic ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' The TBJ tables get Kas_ID in three separate blocks, so each one succeeds or fails on
            ' its own.
            .CommandText = "IF COL_LENGTH('TBJ_Nasabah', 'Kas_ID') IS NULL ALTER TABLE TBJ_Nasabah ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('TBJ_Transaksi', 'Kas_ID') IS NULL ALTER TABLE TBJ_Transaksi ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('TBJ_Transaksi_Periodic', 'Kas_ID') IS NULL ALTER TABLE TBJ_Transaksi_Periodic ADD [Kas_ID] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This replaces only the row with Kode 3 and leaves other Piutang_B_Jenis rows alone.
            ' Deleting first means the insert cannot collide with an earlier copy. The INSERT maps
            ' values by position, so the table must have exactly two columns in this order.
            .CommandText = "DELETE FROM Piutang_B_Jenis WHERE Kode=3"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO Piutang_B_Jenis VALUES('3','Anuitas')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        ' This handler differs from the rest. It shows a critical message box with the method
        ' name, UPDATE_TABLE, followed by the error text. It writes nothing to the log and waits
        ' until the user closes the box before the next block runs.
        MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' KRK_Jenis_Trx is emptied and refilled, as TBS_Jenis_Trx was. After a full run it
            ' holds these 10 rows. Codes are per table: 1002 is 'Kredit' in TBS_Jenis_Trx but
            ' 'Debet' here.
            .CommandText = "DELETE FROM KRK_Jenis_Trx"
            .ExecuteNonQuery()
            ' Kode is the primary key set earlier, so a repeated code in this list would fail. The
            ' shared Try would then skip all the inserts after it.
            .CommandText = "INSERT INTO KRK_Jenis_Trx VALUES('1000','Pembukaan','Kredit')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO KRK_Jenis_Trx VALUES('1001','Setoran','Kredit')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO KRK_Jenis_Trx VALUES('1002','Pemindahan Saldo','Debet')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO KRK_Jenis_Trx VALUES('2001','Realisasi','Debet')"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO KRK_Jenis_Trx VALUES('2002','Penutupan','Kredit')"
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
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Min, Max and JTMax are int NOT NULL DEFAULT(0). Klasifikasi was emptied above, so on
            ' that run nothing exists to receive the default. Rows added later without these
            ' values get 0.
            .CommandText = "IF COL_LENGTH('Klasifikasi', 'Min') IS NULL ALTER TABLE Klasifikasi ADD [Min] Int NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Klasifikasi', 'Max') IS NULL ALTER TABLE Klasifikasi ADD [Max] Int NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' JTMax is the last Klasifikasi column before UPDATE_Klasifikasi runs below. Any code
            ' there that uses these columns depends on all three blocks having succeeded.
            .CommandText = "IF COL_LENGTH('Klasifikasi', 'JTMax') IS NULL ALTER TABLE Klasifikasi ADD [JTMax] Int NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Each Kesehatan table gets an int Periode column defaulting to 0, so existing rows
            ' read Periode = 0.
            .CommandText = "IF COL_LENGTH('Kesehatan_AssetLalu', 'Periode') IS NULL ALTER TABLE Kesehatan_AssetLalu ADD [Periode] Int NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Kesehatan_Klasifikasi', 'Periode') IS NULL ALTER TABLE Kesehatan_Klasifikasi ADD [Periode] Int NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Kesehatan_LR', 'Periode') IS NULL ALTER TABLE Kesehatan_LR ADD [Periode] Int NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Kesehatan_Neraca', 'Periode') IS NULL ALTER TABLE Kesehatan_Neraca ADD [Periode] Int NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' A column named 431 must be bracketed in the ALTER, because an identifier that starts
            ' with a digit is not a regular identifier. COL_LENGTH takes the name as a string, so
            ' it needs no brackets. The column is nullable with no default.
            .CommandText = "IF COL_LENGTH('Kesehatan_Neraca', '431') IS NULL ALTER TABLE Kesehatan_Neraca ADD [431] numeric(18,2)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Kesehatan_Neraca', '432') IS NULL ALTER TABLE Kesehatan_Neraca ADD [432] numeric(18,2)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Permanen is a NOT NULL bit. Existing Kesehatan_AssetLalu rows get 0.
            .CommandText = "IF COL_LENGTH('Kesehatan_AssetLalu', 'Permanen') IS NULL ALTER TABLE Kesehatan_AssetLalu ADD [Permanen] bit NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    ' This call sits between Try blocks, so if UPDATE_Klasifikasi lets an exception escape,
    ' UPDATE_TABLE ends here and none of the later blocks run. It comes after Klasifikasi was
    ' emptied and its columns were attempted.
    UPDATE_Klasifikasi()
    'V.20.8
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' KRK_Nasabah.Sektor is added nullable, so existing rows get NULL until the next block
            ' fills them.
            .CommandText = "IF COL_LENGTH('KRK_Nasabah', 'Sektor') IS NULL ALTER TABLE KRK_Nasabah ADD [Sektor] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This gives every KRK_Nasabah row with no Sektor the value 'PERDAGANGAN'. Reruns
            ' touch only rows that are still NULL, including rows inserted without a Sektor since
            ' the last run.
            .CommandText = "UPDATE KRK_Nasabah SET Sektor='PERDAGANGAN' WHERE Sektor IS NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    'V.20.9
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Image holds binary data of variable length. The column is nullable with no default,
            ' so existing TBS_Nasabah rows get NULL.
            .CommandText = "IF COL_LENGTH('TBS_Nasabah', 'TTD') IS NULL ALTER TABLE TBS_Nasabah ADD [TTD] Image NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        ' ErrorCount is incremented before the message filter. It therefore counts every failure
        ' of this block, including the "already" ones that are never logged. Only this block and
        ' the next one touch ErrorCount.
        ErrorCount += 1
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Kolektor on TBS_Transaksi is nullable text. A separate block later adds a Kolektor
            ' column to the loan tables.
            .CommandText = "IF COL_LENGTH('TBS_Transaksi', 'Kolektor') IS NULL ALTER TABLE TBS_Transaksi ADD [Kolektor] nvarchar(50) NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        ErrorCount += 1
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This resize to 160 characters runs on every pass. If a stored Content is longer, the
            ' server refuses the change and the error is logged. The later resize to 320 sits in
            ' its own block and still runs.
            .CommandText = "ALTER TABLE SMS ALTER COLUMN Content nvarchar(160)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' The loop covers Sandi codes 131, 132, 133 and 134. Each pass deletes one code and
            ' inserts its label. After a successful run, each of the four codes has exactly one
            ' row, and other codes are untouched.
            For i As Integer = 131 To 134
                ' The number is concatenated into the SQL as digits. For example, i = 133 gives
                ' "DELETE FROM Sandi_Neraca WHERE Sandi=133". The trailing "" adds nothing.
                .CommandText = "DELETE FROM Sandi_Neraca WHERE Sandi=" & i & ""
                .ExecuteNonQuery()
                ' Only the insert is chosen by i. Every pass deletes first, so the row for that
                ' code is replaced rather than duplicated. An error on any pass skips the
                ' remaining passes, because the loop shares one Try.
                If i = 131 Then
                    .CommandText = "INSERT INTO Sandi_Neraca VALUES(" & i & ",'Tabungan BPD')"
                    .ExecuteNonQuery()
                ElseIf i = 132 Then
                    .CommandText = "INSERT INTO Sandi_Neraca VALUES(" & i & ",'Tabungan Bank Lain')"
                    .ExecuteNonQuery()
                ElseIf i = 133 Then
                    .CommandText = "INSERT INTO Sandi_Neraca VALUES(" & i & ",'Deposito BPD')"
                    .ExecuteNonQuery()
                ElseIf i = 134 Then
                    .CommandText = "INSERT INTO Sandi_Neraca VALUES(" & i & ",'Deposito Bank Lain')"
                    .ExecuteNonQuery()
                End If
            Next
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Pajak on both TBJ_Bunga_Auto tables is a nullable numeric(18,2). Existing rows read
            ' NULL.
            .CommandText = "IF COL_LENGTH('TBJ_Bunga_Auto', 'Pajak') IS NULL ALTER TABLE TBJ_Bunga_Auto ADD [Pajak] numeric(18,2)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('TBJ_Bunga_Auto_Periodic', 'Pajak') IS NULL ALTER TABLE TBJ_Bunga_Auto_Periodic ADD [Pajak] numeric(18,2)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Tahunan is int NOT NULL with default 0, so every existing TBJ_Nasabah row gets 0.
            .CommandText = "IF COL_LENGTH('TBJ_Nasabah', 'Tahunan') IS NULL ALTER TABLE TBJ_Nasabah ADD [Tahunan] int NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    'V.20.9.2.1
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This uses the same replace-one-row pattern as the Kode 3 block. It leaves exactly
            ' one row with Kode '4'.
            .CommandText = "DELETE FROM Piutang_B_Jenis WHERE Kode='4'"
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO Piutang_B_Jenis VALUES('4','Harian')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            ' Unlike the Kode 3 block, failures here are written to the log file, not shown in a
            ' message box.
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    'V.20.9.2.2
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This runs after the 160-character change above. When both succeed, Content ends each
            ' run at 320 characters.
            .CommandText = "ALTER TABLE SMS ALTER COLUMN [Content] nvarchar(320)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    'V.20.9.2.3
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Password is added as nullable nvarchar(255). A later block changes it to
            ' nvarchar(200) on every run, and that change is refused if any stored value is
            ' longer.
            .CommandText = "IF COL_LENGTH('TBLNasabah', 'Password') IS NULL ALTER TABLE TBLNasabah ADD [Password] nvarchar(255)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' decimal(38, 4) is the largest precision SQL Server allows, here with four decimal
            ' places. The two TBJ_Bunga_Auto tables below use two decimal places.
            .CommandText = "IF COL_LENGTH('TBJ_Nasabah', 'Splited') IS NULL ALTER TABLE TBJ_Nasabah ADD [Splited] decimal(38, 4)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('TBJ_Bunga_Auto', 'Splited') IS NULL ALTER TABLE TBJ_Bunga_Auto ADD [Splited] decimal(38, 2)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('TBJ_Bunga_Auto_Periodic', 'Splited') IS NULL ALTER TABLE TBJ_Bunga_Auto_Periodic ADD [Splited] decimal(38, 2)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This column has a default but is nullable, so existing TBS_Nasabah rows get NULL,
            ' not 0. Only rows inserted later without a value receive 0.
            .CommandText = "IF COL_LENGTH('TBS_Nasabah', 'Splited') IS NULL ALTER TABLE TBS_Nasabah ADD [Splited] decimal(38, 4) Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' The drop must come first, because SELECT INTO fails when its target table already
            ' exists. The empty Catch ignores the error when there is nothing to drop, as on a
            ' first run.
            .CommandText = "DROP Table [dbo].[TBS_Nasabah_Q_T]"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This rebuilds TBS_Nasabah_Q_T on every run as a copy of the columns and rows that
            ' TBS_Nasabah_Q returns at this moment. Failures show a message box instead of being
            ' logged. Because the copy is rebuilt, the Adm block further down adds its column
            ' again whenever the source does not already carry it.
            .CommandText = "SELECT * INTO TBS_Nasabah_Q_T FROM TBS_Nasabah_Q"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' The Administrasi_Kredit blocks have empty handlers. Any error, including a missing
            ' table, leaves no trace in the log or on screen.
            .CommandText = "IF COL_LENGTH('Administrasi_Kredit', 'Adm') IS NULL ALTER TABLE Administrasi_Kredit ADD [Adm] Numeric(18,2) NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Materai on Administrasi_Kredit is numeric(18,2) NOT NULL with default 0, so existing
            ' rows read 0.00. The Settings column of the same name is a separate column.
            .CommandText = "IF COL_LENGTH('Administrasi_Kredit', 'Materai') IS NULL ALTER TABLE Administrasi_Kredit ADD [Materai] Numeric(18,2)  NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try

        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Tab_Wajib follows the same guarded pattern. Once the column exists, the guard turns
            ' any repeat of this statement into a no-op.
            .CommandText = "IF COL_LENGTH('Administrasi_Kredit', 'Tab_Wajib') IS NULL ALTER TABLE Administrasi_Kredit ADD [Tab_Wajib] Numeric(18,2)  NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    '-------------------------------20.9.2.3.1
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Administrasi_Kredit', 'Tab_Wajib') IS NULL ALTER TABLE Administrasi_Kredit ADD [Tab_Wajib] Numeric(18,2)  NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' The default is built from the client's Date.Today, so existing rows receive the date
            ' of the first run. That same fixed date then becomes the default for later inserts.
            ' The literal is written as yyyyMMdd, which the server reads the same way whatever its
            ' date format setting. If the ADD fails, the empty Catch logs nothing.
            .CommandText = "IF COL_LENGTH('Administrasi_Kredit', 'Realisasi') IS NULL ALTER TABLE Administrasi_Kredit ADD [Realisasi] smalldatetime  NOT NULL Default('" & Date.Today.Date.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' 'PERDAGANGAN' is the same value the KRK_Nasabah Sektor fill uses. Here it comes from
            ' a column default, so it is written into existing rows at the moment of the ADD.
            .CommandText = "IF COL_LENGTH('Administrasi_Kredit', 'Sektor') IS NULL ALTER TABLE Administrasi_Kredit ADD [Sektor] nvarchar(50)  NOT NULL Default('PERDAGANGAN')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Alokasi gets the default 'MODAL KERJA' in the same way, as NOT NULL text filled into
            ' every existing row.
            .CommandText = "IF COL_LENGTH('Administrasi_Kredit', 'Alokasi') IS NULL ALTER TABLE Administrasi_Kredit ADD [Alokasi] nvarchar(50)  NOT NULL Default('MODAL KERJA')"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Administrasi_Kredit', 'Notaris') IS NULL ALTER TABLE Administrasi_Kredit ADD [Notaris] Numeric(18,2)  NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('Administrasi_Kredit', 'Asuransi') IS NULL ALTER TABLE Administrasi_Kredit ADD [Asuransi] Numeric(18,2)  NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' CALDATRO_Nasabah gets two NOT NULL bits defaulting to 0: Bunga_B1 here and
            ' Bunga_Lalu in the next block.
            .CommandText = "IF COL_LENGTH('CALDATRO_Nasabah', 'Bunga_B1') IS NULL ALTER TABLE CALDATRO_Nasabah ADD [Bunga_B1] bit  NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Because Bunga_Lalu is NOT NULL with a default, existing rows already hold 0 once the
            ' ADD succeeds. The UPDATE that follows only matters for rows that are still NULL.
            .CommandText = "IF COL_LENGTH('CALDATRO_Nasabah', 'Bunga_Lalu') IS NULL ALTER TABLE CALDATRO_Nasabah ADD [Bunga_Lalu] bit  NOT NULL Default(0)"
            .ExecuteNonQuery()
            .CommandText = "UPDATE CALDATRO_Nasabah SET Bunga_Lalu=0 WHERE Bunga_Lalu IS NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    '-----------------------------------End 20.9.2.3.1
    '------------------------------------20.9.2.4
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' TBS_SMS_Min is nullable with no default, unlike TBS_Pajak_Min, so existing
            ' My_Setting rows read NULL.
            .CommandText = "IF COL_LENGTH('My_Setting', 'TBS_SMS_Min') IS NULL ALTER TABLE My_Setting ADD [TBS_SMS_Min] Numeric(18,0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This converts the bit column added earlier to int. Bit values 0 and 1 stay 0 and 1,
            ' and NULL stays NULL. It runs on every pass and has no effect once the column is
            ' already int.
            .CommandText = "ALTER TABLE TBJ_Nasabah ALTER COLUMN [Auto_Perpanjang] int"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' TBS_Nasabah.Adm is NOT NULL with default 1, so every existing row starts at 1.
            .CommandText = "IF COL_LENGTH('TBS_Nasabah', 'Adm') IS NULL ALTER TABLE TBS_Nasabah ADD [Adm] bit NOT NULL Default(1)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This adds the same Adm column to the TBS_Nasabah_Q_T copy that was rebuilt above. It
            ' must run after that rebuild, or the next rebuild would drop it again.
            .CommandText = "IF COL_LENGTH('TBS_Nasabah_Q_T', 'Adm') IS NULL ALTER TABLE TBS_Nasabah_Q_T ADD [Adm] bit NOT NULL Default(1)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Jenis and Pengendapan on TBS_Nasabah are nullable with no default. Their handlers
            ' are empty, so failures go unrecorded.
            .CommandText = "IF COL_LENGTH('TBS_Nasabah', 'Jenis') IS NULL ALTER TABLE TBS_Nasabah ADD [Jenis] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('TBS_Nasabah', 'Pengendapan') IS NULL ALTER TABLE TBS_Nasabah ADD [Pengendapan] numeric(18, 0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Edit_Bunga is nullable with a default of 0, so existing Hak_Akses rows get NULL
            ' rather than 0. That NULL is what lets the next statement pick them out.
            .CommandText = "IF COL_LENGTH('Hak_Akses', 'Edit_Bunga') IS NULL ALTER TABLE Hak_Akses ADD [Edit_Bunga] bit default(0)"
            .ExecuteNonQuery()
            ' This copies each row's Editing value into the Edit_Bunga it just received. For
            ' example, a row with Editing = 1 ends with Edit_Bunga = 1. On reruns only rows that
            ' are still NULL are changed, and Hak_Akses must have an Editing column for the
            ' statement to succeed.
            .CommandText = "UPDATE Hak_Akses SET Edit_Bunga=Editing WHERE Edit_Bunga IS NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This widens three TBJ_Bunga_Auto columns to nvarchar(255) in one block; if the first
            ' statement fails, the other two are not tried. The No_Trx block near the end then
            ' sets No_Trx to nvarchar(50) NOT NULL, so after a full run No_Trx ends at 50
            ' characters.
            .CommandText = "ALTER TABLE TBJ_Bunga_Auto ALTER COLUMN [No_Trx] nvarchar(255)"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE TBJ_Bunga_Auto ALTER COLUMN [No_Rek] nvarchar(255)"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE TBJ_Bunga_Auto ALTER COLUMN [TBS_ID] nvarchar(255)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Penalti is added nullable with no default. The UPDATE right after it sets NULLs to
            ' 0, so existing transactions read 0.
            .CommandText = "IF COL_LENGTH('TBJ_Transaksi', 'Penalti') IS NULL ALTER TABLE TBJ_Transaksi ADD [Penalti] numeric(18,0)"
            .ExecuteNonQuery()
            .CommandText = "UPDATE TBJ_Transaksi SET Penalti=0 WHERE Penalti IS NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This repeats the add-then-fill step for the Periodic table. Each table has its own
            ' block, so one failure does not stop the other.
            .CommandText = "IF COL_LENGTH('TBJ_Transaksi_Periodic', 'Penalti') IS NULL ALTER TABLE TBJ_Transaksi_Periodic ADD [Penalti] numeric(18,0)"
            .ExecuteNonQuery()
            .CommandText = "UPDATE TBJ_Transaksi_Periodic SET Penalti=0 WHERE Penalti IS NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Kelompok is added nullable, and the next statement fills NULLs with 'UMUM'. A later
            ' insert without Kelompok stays NULL until the next run.
            .CommandText = "IF COL_LENGTH('PIUTANG_B_Nasabah', 'Kelompok') IS NULL ALTER TABLE PIUTANG_B_Nasabah ADD [Kelompok] nvarchar(50)"
            .ExecuteNonQuery()
            .CommandText = "UPDATE PIUTANG_B_Nasabah SET Kelompok='UMUM' WHERE Kelompok IS NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' The _Temp_PIUTANG_B_Nasabah table gets Kelompok and Kolektor columns, but no fill
            ' step, so existing rows there keep NULL.
            .CommandText = "IF COL_LENGTH('_Temp_PIUTANG_B_Nasabah', 'Kelompok') IS NULL ALTER TABLE _Temp_PIUTANG_B_Nasabah ADD [Kelompok] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('_Temp_PIUTANG_B_Nasabah', 'Kolektor') IS NULL ALTER TABLE _Temp_PIUTANG_B_Nasabah ADD [Kolektor] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' TBS_Rek on CALDATRO_Nasabah is nullable text with no fill step.
            .CommandText = "IF COL_LENGTH('CALDATRO_Nasabah', 'TBS_Rek') IS NULL ALTER TABLE CALDATRO_Nasabah ADD [TBS_Rek] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' TelegramID is added to both SMS and TBLNasabah as nullable nvarchar(50) in separate
            ' blocks.
            .CommandText = "IF COL_LENGTH('SMS', 'TelegramID') IS NULL ALTER TABLE SMS ADD [TelegramID] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('TBLNasabah', 'TelegramID') IS NULL ALTER TABLE TBLNasabah ADD [TelegramID] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Keterangan on CALDATRO_AutoDebet is nullable text. Its failures are logged like most
            ' blocks.
            .CommandText = "IF COL_LENGTH('CALDATRO_AutoDebet', 'Keterangan') IS NULL ALTER TABLE CALDATRO_AutoDebet ADD [Keterangan] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Five My_Setting columns are added by one command, in sequence. Each statement has
            ' its own guard, but they share a Try, so an error in one skips every statement after
            ' it. The numeric ones start at 0 on existing rows.
            .CommandText = "IF COL_LENGTH('My_Setting', 'MoPulUser') IS NULL ALTER TABLE My_Setting ADD [MoPulUser] nvarchar(255) NOT NULL DEFAULT('')"
            .ExecuteNonQuery()
            .CommandText = "IF COL_LENGTH('My_Setting', 'MoPulKey') IS NULL ALTER TABLE My_Setting ADD [MoPulKey] nvarchar(255) NOT NULL DEFAULT('')"
            .ExecuteNonQuery()
            .CommandText = "IF COL_LENGTH('My_Setting', 'PostpaidUpselling') IS NULL ALTER TABLE My_Setting ADD [PostpaidUpselling] numeric(18,0) NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
            .CommandText = "IF COL_LENGTH('My_Setting', 'PLNUpselling') IS NULL ALTER TABLE My_Setting ADD [PLNUpselling] numeric(18,0) NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
            .CommandText = "IF COL_LENGTH('My_Setting', 'PulsaUpselling') IS NULL ALTER TABLE My_Setting ADD [PulsaUpselling] numeric(18,0) NOT NULL DEFAULT(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Kolektor is added here with the same guarded, nullable pattern as on the TBS and
            ' _Temp tables.
            .CommandText = "IF COL_LENGTH('Piutang_B_Nasabah', 'Kolektor') IS NULL ALTER TABLE Piutang_B_Nasabah ADD [Kolektor] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' No_ID goes on both MoPul tables in separate blocks, as nullable text.
            .CommandText = "IF COL_LENGTH('MoPulPrepaid', 'No_ID') IS NULL ALTER TABLE MoPulPrepaid ADD [No_ID] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('MoPulPostpaid', 'No_ID') IS NULL ALTER TABLE MoPulPostpaid ADD [No_ID] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Web_ID and WA on the System table are nullable with no default, so existing rows
            ' read NULL.
            .CommandText = "IF COL_LENGTH('System', 'Web_ID') IS NULL ALTER TABLE System ADD [Web_ID] nvarchar(50)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('System', 'WA') IS NULL ALTER TABLE System ADD [WA] numeric(18,0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This changes Password to nvarchar(200) on every run. If any stored value is longer,
            ' the server refuses the change and the error is logged. The column keeps whatever
            ' width it had before.
            .CommandText = "ALTER TABLE TBLNasabah ALTER COLUMN Password nvarchar(200)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' PIN, InvalidLogin and Blocked are added to TBLNasabah in separate blocks. All three
            ' are nullable with no default, so existing customers read NULL in each.
            .CommandText = "IF COL_LENGTH('TBLNasabah', 'PIN') IS NULL ALTER TABLE TBLNasabah ADD [PIN] nvarchar(200)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('TBLNasabah', 'InvalidLogin') IS NULL ALTER TABLE TBLNasabah ADD [InvalidLogin] numeric(18,0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            .CommandText = "IF COL_LENGTH('TBLNasabah', 'Blocked') IS NULL ALTER TABLE TBLNasabah ADD [Blocked] bit"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' This sets No_Trx to nvarchar(50) NOT NULL across 22 tables in one Try, in the listed
            ' order. The first table that fails, for example one with a NULL or over-long No_Trx
            ' or one that is missing, stops all those after it, and only that error is logged.
            .CommandText = "ALTER TABLE KRK_Perpanjang ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE KRK_Perpanjang_Periodic ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE KRK_Transaksi ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE KRK_Transaksi_Periodic ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE PIUTANG_B_Header ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE PIUTANG_B_Header_Periodic ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE PIUTANG_B_Kurang ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE PIUTANG_B_Perpanjang ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE PIUTANG_B_Perpanjang_Periodic ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE TB_Header ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE TB_Header_Periodic ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE CALDATRO_Transaksi ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE CALDATRO_Transaksi_Periodic ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            ' This table name is the longest in the list. Because this statement shares the Try
            ' above, it runs only if all 13 earlier statements in the block succeeded.
            .CommandText = "ALTER TABLE CALDATRO_Transaksi_Periodic_SelectedPeriod ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE TBJ_Bunga_Auto ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE TBJ_Bunga_Auto_Periodic ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE TBJ_Transaksi ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE TBJ_Transaksi_Periodic ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE TBJ_Transaksi_Bunga ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE TBS_Transaksi ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE TBS_Transaksi_Periodic ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
            .CommandText = "ALTER TABLE TBS_Transaksi_Periodic2 ALTER COLUMN [No_Trx] nvarchar(50) NOT NULL"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' JW becomes int on every run. Any stored value that cannot convert to int makes the
            ' change fail, and the error is logged.
            .CommandText = "ALTER TABLE PIUTANG_B_Nasabah ALTER COLUMN [JW] int"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
    Try
        Dim cm As New SqlClient.SqlCommand
        With cm
            .Connection = CONN.Open
            ' Default(0) on an nvarchar column is converted to the text '0', so existing rows
            ' receive '0', while the numeric columns in this block receive 0. The six statements
            ' share one Try, so the first failure skips the rest of this last block.
            .CommandText = "IF COL_LENGTH('Settings', 'BPDBali') IS NULL ALTER TABLE Settings ADD [BPDBali] nvarchar(10) NOT NULL Default(0)"
            .ExecuteNonQuery()
            .CommandText = "IF COL_LENGTH('My_Setting', 'BPD_VA') IS NULL ALTER TABLE My_Setting ADD [BPD_VA] nvarchar(200) NOT NULL Default(0)"
            .ExecuteNonQuery()
            .CommandText = "IF COL_LENGTH('My_Setting', 'BPD_HashKey') IS NULL ALTER TABLE My_Setting ADD [BPD_HashKey] nvarchar(200) NOT NULL Default(0)"
            .ExecuteNonQuery()
            .CommandText = "IF COL_LENGTH('My_Setting', 'BPD_ByAntarRek') IS NULL ALTER TABLE My_Setting ADD [BPD_ByAntarRek] numeric(18,0) NOT NULL Default(0)"
            .ExecuteNonQuery()
            .CommandText = "IF COL_LENGTH('My_Setting', 'BPD_ByAntarBank') IS NULL ALTER TABLE My_Setting ADD [BPD_ByAntarBank] numeric(18,0) NOT NULL Default(0)"
            .ExecuteNonQuery()
            .CommandText = "IF COL_LENGTH('My_Setting', 'BPD_TransferLimit') IS NULL ALTER TABLE My_Setting ADD [BPD_TransferLimit] numeric(18,0) NOT NULL Default(0)"
            .ExecuteNonQuery()
        End With
    Catch ex As Exception
        If ex.Message.ToString.Contains("already") Then
        Else
            File.AppendAllText(FileName, String.Format("{0}{1}", Environment.NewLine, "  -" & ex.Message))
        End If
    End Try
End Sub
End Class

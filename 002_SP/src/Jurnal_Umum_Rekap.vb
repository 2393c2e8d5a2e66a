' Builds a per-account recap of journal entries for the date range in dtDari and dtSampai. The
' Refresh button first empties Jurnal_PA and Jurnal_PI. It then fills them again with unposted
' Jurnal_Detail rows: rows dated after the range go to Jurnal_PA, and rows inside it go to
' Jurnal_PI. It then stores the grouped query in strSQLDetail, loads it into the shared dataset,
' binds the grid and fills the debit and credit totals. The connection, commands, adapter and
' dataset are shared members reused by each method, and each method opens and closes CONN itself.
Imports System.Data
Imports System.Data.SqlClient

Public Class Jurnal_Umum_Rekap

    ''' <summary>
    ''' Empty until btnRefresh_Click assigns the grouped query, so SELECT_Jurnal_Detail has nothing
    ''' to run before that assignment.
    ''' </summary>
    Private strSQLDetail As String

    ''' <summary>
    ''' Both dates are sent as the pickers' selected dates, as DateTime values.
    ''' </summary>
    Public Sub SELECT_Jurnal_Detail()
        ' Loads the result into the dataset table MDT_Jurnal_Rekap. DG binds to that table by the
        ' same name, so both names must match.
        cmdJurnal_Rekap = New SqlClient.SqlCommand
        With cmdJurnal_Rekap
            Try
                .Connection = CONN.Open
                .Parameters.Clear()
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)

                .CommandText = strSQLDetail

                daJurnal_Rekap = New SqlClient.SqlDataAdapter(cmdJurnal_Rekap)
                ' Clearing before Fill stops rows from an earlier refresh from piling up under the
                ' new result.
                dsJurnal_Rekap.Clear()
                daJurnal_Rekap.Fill(dsJurnal_Rekap, "MDT_Jurnal_Rekap")
                dtJurnal_Rekap = dsJurnal_Rekap.Tables("MDT_Jurnal_Rekap")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End With
        ' Sits outside the Try, so the connection is closed whether the fill succeeded or showed
        ' an error.
        CONN.Close()
    End Sub

    Public Sub DG()
        With DGJurnal
            Try
                ' The grid binds through the dataset's view manager, and DataMember picks the
                ' table. Any binding error is silently ignored.
                .DataSource = dsJurnal_Rekap.DefaultViewManager
                .DataMember = "MDT_Jurnal_Rekap"
                .Refresh()
            Catch

            End Try
        End With
        FORMAT_DG()
        FORMAT_DG()
    End Sub

    ''' <summary>
    ''' Column indexes follow the SELECT order: 0 is KodeAkun, 1 NamaAkun, 2 Debet and 3 Kredit.
    ''' With the format "###,##0.##", 1234567.5 shows as 1,234,567.5 and zero shows as 0. If the
    ''' grid has fewer than four columns, the error is swallowed.
    ''' </summary>
    Public Sub FORMAT_DG()
        With DGJurnal
            Try
                With .Columns.Item(0)
                    .Width = 80
                End With
                With .Columns.Item(1)
                    .Width = 200
                End With
                With .Columns.Item(2)
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0.##"
                End With
                With .Columns.Item(3)
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0.##"
                End With
            Catch

            End Try
        End With
    End Sub

    Public Sub SUM_DEBET()
        ' Totals Debet over the same inclusive date range as the grid, straight from
        ' Jurnal_Detail.
        cmdSumJurnal = New SqlClient.SqlCommand
        With cmdSumJurnal
            .Connection = CONN.Open
            .CommandText = "Select Sum(Debet) From Jurnal_Detail Where Tanggal BETWEEN @Dari AND @Sampai"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Try
            Reader = cmdSumJurnal.ExecuteReader
        Catch
            ' Closes the connection before rethrowing, so a failed query does not leave it open.
            CONN.Close()
            Throw
        End Try
        txtSumDebet.Clear()
        Try
            ' SUM returns one row. When no rows match, its value is NULL, CDec throws, and the
            ' Catch shows 0 instead.
            Do While Reader.Read
                txtSumDebet.Text = Format(CDec(Reader.GetValue(0)), "###,##0.##")
            Loop
        Catch
            txtSumDebet.Text = CStr(0)
        End Try
        CONN.Close()
    End Sub

    Public Sub SUM_KREDIT()
        ' Mirrors SUM_DEBET for the Kredit column, with the same NULL-to-0 handling.
        cmdSumJurnal = New SqlClient.SqlCommand
        With cmdSumJurnal
            .Connection = CONN.Open
            .CommandText = "Select Sum(Kredit) From Jurnal_Detail Where Tanggal BETWEEN @Dari AND @Sampai"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Try
            Reader = cmdSumJurnal.ExecuteReader
        Catch
            CONN.Close()
            Throw
        End Try
        txtSumKredit.Clear()
        Try
            Do While Reader.Read
                txtSumKredit.Text = Format(CDec(Reader.GetValue(0)), "###,##0.##")
            Loop
        Catch
            txtSumKredit.Text = CStr(0)
        End Try
        CONN.Close()
    End Sub

    Public Sub DEL_PI()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            ' No WHERE clause, so every row is removed and COPY_PI starts from an empty table.
            .CommandText = "DELETE FROM Jurnal_PI "
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    Public Sub DEL_PA()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            ' Removes every row, so COPY_PA starts from an empty table.
            .CommandText = "DELETE FROM Jurnal_PA "
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    Public Sub COPY_PI()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            ' Copies only unposted rows (Posted=0) dated inside the inclusive range.
            .CommandText = "Insert Into Jurnal_PI (No_Trx,Tanggal,Idx,KodeAkun,Debet,Kredit)" & _
                           "SELECT No_Trx,Tanggal,Idx, KodeAkun,Debet, Kredit " & _
                           "FROM Jurnal_Detail " & _
                           "WHERE Posted=0 And Tanggal BETWEEN @Dari AND @Sampai"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With

    End Sub

    Public Sub COPY_PA()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            ' Only an upper bound applies. With @Sampai on the 31st, an unposted row dated the 1st
            ' of the next month is copied, and rows on or before the 31st are not.
            .CommandText = "Insert Into Jurnal_PA (No_Trx,Tanggal,Idx,KodeAkun,Debet,Kredit)" & _
                           "SELECT No_Trx,Tanggal,Idx, KodeAkun,Debet, Kredit " & _
                           "FROM Jurnal_Detail " & _
                           "WHERE Posted=0 And Tanggal> @Sampai"
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' The deletes must run before the copies, or each refresh would add duplicate rows to the
        ' staging tables.
        DEL_PA()
        DEL_PI()
        COPY_PA()
        COPY_PI()

        ' Groups by account across QJurnal_Detail with no Posted filter, so posted and unposted
        ' entries in the range are both summed. The query must be assigned before
        ' SELECT_Jurnal_Detail runs it.
        strSQLDetail = "SELECT KodeAkun,NamaAkun, SUM(Debet) AS Debet, SUM(Kredit) AS Kredit " & _
                            "FROM QJurnal_Detail " & _
                            "WHERE Tanggal Between @Dari AND @Sampai " & _
                            "GROUP BY KodeAkun, NamaAkun " & _
                            "ORDER BY KodeAkun"
        SELECT_Jurnal_Detail()
        ' Binds only after the select has refilled the dataset, so the grid shows the new recap.
        DG()
        SUM_DEBET()
        SUM_KREDIT()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub Jurnal_Umum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        ' A theme name not listed here leaves the background as the designer set it.
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If DGJurnal.RowCount > 0 Then
            ' The Report form is opened only when the grid has rows, with ReportType telling it
            ' which report to build. It is docked under MDI_Parent unless Mode is "Basic".
            ReportType = "Rekap Jurnal"
            With Report
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        Else
            MsgBox("Tidak Ada Data Untuk Dicetak.", MsgBoxStyle.Information)
        End If
    End Sub

End Class

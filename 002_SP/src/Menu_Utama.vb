' Main menu form for the Basic mode: it lays out nine buttons in a centred grid, opens the
' sub-menus, runs footer timers and loads shared settings on start. Closing the program can run a
' month-end routine that clears and rebuilds the month's Saham_Bulanan rows and the year's
' Anggota_Jasa_Tahunan rows, then offers a SQL Server backup. The month-end helpers read the
' shared Bulan and Tahun values and the per-member fields below, so those must be set before each
' helper runs.
Imports agsXMPP
Imports System.Data.SqlClient

Public Class Menu_Utama
    ''' <summary>
    ''' Form size and button width, refreshed on every resize and used only to place the button
    ''' grid.
    ''' </summary>
    Dim Main_Width As Integer
    Dim Main_Height As Integer
    Dim Control_Size As Integer

    ''' <summary>
    ''' Values of the current member row, written by PROSES_Bulan_Saham just before each
    ''' INS_Saham_Bulanan call reads them as parameters.
    ''' </summary>
    Dim NoAnggota As Integer
    Dim SP As Double
    Dim SW As Double
    Dim Jumlah As Double
    Dim Bulan_Saham As Double

    ''' <summary>
    ''' Runs a statement with no result set. Any error is shown in a message box and not rethrown,
    ''' so a caller's own Try block never sees it.
    ''' </summary>
    Sub Query(ByVal Text As String)
        Try
            Dim cmd As SqlCommand = New SqlCommand(Text, CONN.Open)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Walks every member with a nonzero NoAnggota and inserts one Saham_Bulanan row for each,
    ''' advancing the progress bar once per row. An empty result only shows a message and inserts
    ''' nothing.
    ''' </summary>
    Sub PROSES_Bulan_Saham()
        Try
            cmdBulan_Saham = New SqlCommand
            cmdBulan_Saham.Connection = CONN.Open
            cmdBulan_Saham.CommandType = CommandType.Text
            cmdBulan_Saham.CommandText = "Select * From Anggota_Daftar_Q WHERE NoAnggota<>0 Order By NoAnggota"
            daBulan_Saham = New SqlDataAdapter(cmdBulan_Saham)
            ' Clearing first keeps rows from an earlier run out of the table being filled.
            dsBulan_Saham.Clear()
            daBulan_Saham.Fill(dsBulan_Saham, "MDT_Bulan_Saham")
            CONN.Close()
            dtBulan_Saham = dsBulan_Saham.Tables("MDT_Bulan_Saham")
            If dtBulan_Saham.Rows.Count <= 0 Then
                MsgBox("No Data", MsgBoxStyle.Exclamation)
            Else
                Dim MyTotalRowCount As Integer = dtBulan_Saham.Rows.Count
                With Progress_Bar
                    .Show()
                    .PB.Maximum = MyTotalRowCount
                    .PB.Value = 0
                End With
                Me.Cursor = Cursors.WaitCursor
                For Each Row As DataRow In dtBulan_Saham.Rows
                    ' Lets the form and progress bar repaint during a long loop.
                    Application.DoEvents()
                    ' Columns are read by position, so this depends on the column order of
                    ' Anggota_Daftar_Q.
                    NoAnggota = Row(0)
                    SP = Row(3)
                    SW = Row(4)
                    Jumlah = Row(6)
                    INS_Saham_Bulanan()
                    Progress_Bar.PB.Value += 1
                Next
                Me.Cursor = Cursors.Default
                Progress_Bar.Close()
            End If
        Catch ex As Exception
            MsgBox("Program Error" & vbCrLf & Err.Description)
            CONN.Close()
        End Try
    End Sub



    ''' <summary>
    ''' Removes this month's rows first so rerunning the month-end step replaces the month instead
    ''' of duplicating it.
    ''' </summary>
    Sub DELETE_Saham_Bulanan()
        Dim sqlxt As SqlCommand = New SqlCommand

        With sqlxt
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Bulan", Bulan)
            .Parameters.AddWithValue("@Tahun", Tahun)
            .CommandText = "DELETE FROM Saham_Bulanan Where Bulan=@Bulan AND Tahun=@Tahun"
            .ExecuteNonQuery()
        End With
    End Sub

    Sub INS_Saham_Bulanan()
        Dim sqlxt As SqlCommand = New SqlCommand

        With sqlxt
            .Connection = CONN.Open
            'Memasukkan data ke tabel Saham_Bulanan
            .Parameters.AddWithValue("@Bulan", Bulan)
            .Parameters.AddWithValue("@Tahun", Tahun)
            .Parameters.AddWithValue("@NoAnggota", NoAnggota)
            .Parameters.AddWithValue("@SP", SP)
            .Parameters.AddWithValue("@SW", SW)
            .Parameters.AddWithValue("@Jumlah", Jumlah)
            ' No column list is given, so the values must match the table's column order: Bulan,
            ' Tahun, NoAnggota, SP, SW, Jumlah.
            .CommandText = "INSERT INTO Saham_Bulanan VALUES (@Bulan, @Tahun, @NoAnggota, @SP, @SW, @Jumlah)"
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Clears the year's rows so the copy that follows rebuilds them rather than adding duplicates.
    ''' </summary>
    Sub DELETE_Jasa_Tahunan()
        Dim sqlxt As SqlCommand = New SqlCommand

        With sqlxt
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Tahun", Tahun)
            .CommandText = "DELETE FROM Anggota_Jasa_Tahunan Where Tahun=@Tahun"
            .ExecuteNonQuery()
        End With
    End Sub

    Sub COPY_Jasa_Tahunan()
        Dim sqlxt As SqlCommand = New SqlCommand

        With sqlxt
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Tahun", Tahun)
            ' Copies every row of the Anggota_Jasa_Tahunan_Q view, stamping each with the current
            ' year.
            .CommandText = ("Insert Into Anggota_Jasa_Tahunan (Tahun,NoAnggota,Bunga,Denda,Jumlah)SELECT @Tahun,([Anggota_Jasa_Tahunan_Q].[NoAnggota]),([Anggota_Jasa_Tahunan_Q].[Bunga]),([Anggota_Jasa_Tahunan_Q].[Denda]),([Anggota_Jasa_Tahunan_Q].[Jumlah]) FROM Anggota_Jasa_Tahunan_Q")
            .ExecuteNonQuery()
        End With
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKeluar.Click
        Dim Date_Backup As String
        ' The month-end routine is offered only when today equals the value GetLastDayOfMonth
        ' returns for today.
        If Date.Today.Date = Fungsi.GetLastDayOfMonth(Date.Today.Date) Then
            Msg = MsgBox("Hari Ini adalah Hari Terakhir di Bulan Ini. Proses Bulan Saham?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If Msg = vbYes Then
                ' Year and month are set as formatted text, for example "2024" and "07", before
                ' any helper uses them. The order matters: delete before insert for each table.
                Tahun = Format(Date.Today, "yyyy")
                Bulan = Format(Date.Today, "MM")
                DELETE_Saham_Bulanan()
                PROSES_Bulan_Saham()
                DELETE_Jasa_Tahunan()
                COPY_Jasa_Tahunan()
            End If
        End If
        Dim Back_Up As String = My.Settings.Backup.Replace(".Bak", "")
        ' The backup name gets a day, month, year, hour and minute stamp, so two backups taken
        ' within the same minute share one file name.
        Date_Backup = Back_Up + "  " + Format(Now, "ddMMyy HH-mm") + ".Bak"
        ' OkCancel plus AbortRetryIgnore sums to the YesNoCancel button set, which is why the
        ' result is compared with Yes and Cancel.
        Msg = MsgBox("Backup Database ?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question)
        ' An existing file with the same stamped name is deleted before the backup is written.
        If Msg = MsgBoxResult.Yes AndAlso My.Computer.FileSystem.FileExists(Date_Backup) Then My.Computer.FileSystem.DeleteFile(Date_Backup)
        If Msg = MsgBoxResult.Yes Then
            Try
                ' Doubling single quotes keeps the path inside the SQL string literal.
                Query("BACKUP Database SPKSP TO DISK='" + Date_Backup.Replace("'", "''") + "' WITH FORMAT")
            Catch ex As Exception
            End Try
        ElseIf Msg = MsgBoxResult.Cancel Then
            ' Cancel returns to the menu. Yes and No both fall through and end the program, No
            ' without a backup.
            Exit Sub
        End If
        End
    End Sub

    Private Sub Main_Menu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Mode = "Basic"
        ' The company header, linked accounts, settings, cash accounts, SMS templates and database
        ' version (the one Run Database Update starts from) the screens read, as MDI_Parent loads
        ' them in Advance mode.
        MDI_Parent.GET_System()
        ' Database version as text, read before the settings routines run.
        DBVer = New SqlCommand("SELECT DB_Ver FROM Ver", CONN.Open).ExecuteScalar().ToString
        CONN.Close()
        MDI_Parent.Read_Setting()
        MDI_Parent.Read_My_Setting()
        Fungsi.SELECT_Akun_Startup()
        MDI_Parent.Read_F_SMS()
        FooterLicence.Text = Dalsatro
        FooterCopyRight.Text = "BELRAVIO Computer"
        FooterUserName.Text = Username
        FooterUserID.Text = User_ID

        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = My.Settings.FormColour
        StatusStrip.BackColor = My.Settings.FormColour
    End Sub

    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Main_Width = Me.Size.Width
        Main_Height = Me.Size.Height
        Control_Size = btnMasterData.Size.Width

        ' Buttons form a 3x3 grid centred on the form with 20-pixel gaps. For a width of 800 and
        ' buttons 100 wide, the columns start at x=230, 350 and 470; the results are converted to
        ' Integer when passed to Point.
        btnMasterData.Location = New Point(Main_Width / 2 - Control_Size / 2 - Control_Size - 20, Main_Height / 2 - Control_Size / 2 - Control_Size - 20)
        btnTransaksi.Location = New Point(Main_Width / 2 - Control_Size / 2, Main_Height / 2 - Control_Size / 2 - Control_Size - 20)
        btnTransaksiAkuntansi.Location = New Point(Main_Width / 2 + Control_Size / 2 + 20, Main_Height / 2 - Control_Size / 2 - Control_Size - 20)
        btnLaporan.Location = New Point(Main_Width / 2 - Control_Size / 2 - Control_Size - 20, Main_Height / 2 - Control_Size / 2)
        btnLaporanAkuntansi.Location = New Point(Main_Width / 2 - Control_Size / 2, Main_Height / 2 - Control_Size / 2)
        btnTools.Location = New Point(Main_Width / 2 + Control_Size / 2 + 20, Main_Height / 2 - Control_Size / 2)

        btnBantuan.Location = New Point(Main_Width / 2 - Control_Size / 2 - Control_Size - 20, Main_Height / 2 + Control_Size / 2 + 20)
        btnSwitch.Location = New Point(Main_Width / 2 - Control_Size / 2, Main_Height / 2 + Control_Size / 2 + 20)
        btnKeluar.Location = New Point(Main_Width / 2 + Control_Size / 2 + 20, Main_Height / 2 + Control_Size / 2 + 20)
    End Sub

    Private Sub btnBantuan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBantuan.Click
        Dim MyPath As String
        Dim strPath As String = Application.StartupPath.ToString
        ' The help provider gets the startup path with "\bin" replaced by "\Help", while ShowHelp
        ' opens Help\Help.chm under the startup folder itself.
        MyPath = Replace(strPath, "\bin", "\Help") + "\Help.chm"
        Hlp.HelpNamespace = MyPath
        Help.ShowHelp(Me, Application.StartupPath + "\Help\Help.chm")
    End Sub

    Private Sub Timer_Foot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Foot.Tick
        FooterLicence.Text = Dalsatro
        FooterUserName.Text = Username
        FooterUserID.Text = User_ID
        footerWeb.Text = My.Settings.Web
        ' Each tick moves the caption to the next of five fixed texts and wraps from the last back
        ' to the first. Any other text is left as is, so the cycle depends on Load setting the
        ' first caption.
        If FooterCopyRight.Text = "BELRAVIO Computer" Then
            FooterCopyRight.Text = "BELRAVIO Soft"
        ElseIf FooterCopyRight.Text = "BELRAVIO Soft" Then
            FooterCopyRight.Text = "Copyright © BELRAVIO Soft 2011"
        ElseIf FooterCopyRight.Text = "Copyright © BELRAVIO Soft 2011" Then
            FooterCopyRight.Text = "Computer Software For Integrated Business System"
        ElseIf FooterCopyRight.Text = "Computer Software For Integrated Business System" Then
            FooterCopyRight.Text = "I Torlelio Torneria, S.H."
        ElseIf FooterCopyRight.Text = "I Torlelio Torneria, S.H." Then
            FooterCopyRight.Text = "BELRAVIO Computer"
        End If
    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' Shows the weekday name followed by day, month and year as digits, and the current time
        ' converted to text by the current culture.
        FooterDate.Text = Format(Date.Today.Date, "dddd dd MM yyyy")
        footerTime.Text = Now
    End Sub

    Private Sub btnMasterData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMasterData.Click
        Menu_MasterData.Show()
    End Sub

    Private Sub btnSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwitch.Click
        ' Hands control back to the MDI parent form and records that the Advance mode is now
        ' active.
        Me.Close()
        MDI_Parent.Show()
        Mode = "Advance"
    End Sub

    Private Sub btnTransaksi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransaksi.Click
        Menu_Transaksi.Show()
    End Sub

    Private Sub lblMinimize_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblMinimize.LinkClicked
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub footerWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles footerWeb.Click
        Process.Start(My.Settings.Web)
    End Sub

    Private Sub btnTransaksiAkuntansi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransaksiAkuntansi.Click
        Menu_TransaksiAkuntansi.Show()
    End Sub

    Private Sub btnLaporan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLaporan.Click
        Menu_Laporan.Show()
    End Sub

    Private Sub btnLaporanAkuntansi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLaporanAkuntansi.Click
        Menu_LaporanAkuntansi.Show()
    End Sub

    Private Sub btnTools_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTools.Click
        Menu_Tools.Show()
    End Sub
End Class

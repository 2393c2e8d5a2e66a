' Shows journal detail rows for a date range in a grid, either as a plain journal with debit and
' credit totals or as a keyword search, depending on Jurnal_Type. btnRefresh_Click picks a query
' and stores it in strSQLDetail. SELECT_Jurnal_Detail then fills the "MDT_Jurnal" table of
' dsJurnal, and DG binds and formats DGJurnal. SUM_DEBET and SUM_KREDIT fill the total boxes from
' separate aggregate queries. The form's load handler applies the saved theme and hides whichever
' group box the current mode does not use.
Imports System.Data.SqlClient

Public Class Jurnal_Umum
   ''' <summary>
   ''' Holds the query that SELECT_Jurnal_Detail runs, so btnRefresh_Click must assign it before
   ''' that call.
   ''' </summary>
   Private strSQLDetail As String

   Sub SELECT_Jurnal_Detail()
      cmdJurnal = New SqlCommand
      With cmdJurnal
         Try
            .Connection = CONN.Open
            .Parameters.Clear()
            ' If CDate cannot parse a date text, the Catch below shows the message, and dsJurnal
            ' keeps its earlier rows because Clear has not run yet.
            .Parameters.AddWithValue("@Dari", CDate(dtDari.Text))
            .Parameters.AddWithValue("@Sampai", CDate(dtSampai.Text))
            ' The % wildcards let LIKE match the keyword anywhere, so "kas" becomes "%kas%". The
            ' plain journal query never references @Keyword.
            .Parameters.AddWithValue("@Keyword", "%" & txtKeyword.Text & "%")
            .CommandText = strSQLDetail
            daJurnal = New SqlDataAdapter(cmdJurnal)
            ' Clearing first stops a refresh from adding rows on top of the previous results in
            ' the same table.
            dsJurnal.Clear()
            daJurnal.Fill(dsJurnal, "MDT_Jurnal")
            dtJurnal = dsJurnal.Tables("MDT_Jurnal")
         Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
         End Try
         ' Sits after the Try block, so the connection is closed whether or not the fill failed.
         CONN.Close()
      End With
   End Sub

   Sub DG()
      With DGJurnal
         Try
            ' Any binding error is swallowed, so column formatting is still attempted.
            .DataSource = dsJurnal.DefaultViewManager
            .DataMember = "MDT_Jurnal"
         Catch
         End Try
      End With
      FORMAT_DG()
      FORMAT_DG()
   End Sub

   Sub FORMAT_DG()
      With DGJurnal
         Try
            ' Columns are addressed by position, so they follow the column order of
            ' QJurnal_Detail. If the grid has fewer columns, the Catch stops formatting at the
            ' first missing index.
            With .Columns(0)
               .Width = 80
            End With
            With .Columns(1)
               .Width = 70
            End With
            With .Columns(2)
               .Visible = False
            End With
            With .Columns(3)
               .Width = 70
            End With
            With .Columns(4)
               .Width = 200
            End With
            With .Columns(5)
               .Width = 100
               .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
               ' With comma grouping, 1234567.5 displays as 1,234,567.5 and 2000 as 2,000.
               .DefaultCellStyle.Format = "###,##0.##"
            End With
            With .Columns(6)
               .Width = 100
               .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
               .DefaultCellStyle.Format = "###,##0.##"
            End With
            With .Columns(7)
               .Width = 240
            End With
         Catch
         End Try
      End With
   End Sub

   Sub SUM_DEBET()
      cmdSumJurnal = New SqlCommand
      With cmdSumJurnal
         .Connection = CONN.Open
         ' Totals use only the date range, even when the grid was filtered by a keyword.
         .CommandText = "Select Sum(Debet) From Jurnal_Detail Where Tanggal BETWEEN @Dari AND @Sampai"
         .Parameters.AddWithValue("@Dari", CDate(dtDari.Text))
         .Parameters.AddWithValue("@Sampai", CDate(dtSampai.Text))
      End With
      Try
         Reader = cmdSumJurnal.ExecuteReader
      Catch
         ' Closes the connection before rethrowing, so the caller receives the original error.
         CONN.Close()
         Throw
      End Try
      txtSumDebet.Clear()
      Try
         While Reader.Read
            txtSumDebet.Text = Format(CDec(Reader.GetValue(0)), "###,##0.##")
         End While
      Catch
         ' A Sum over no matching rows yields NULL, and CDec then throws. This Catch turns that
         ' case into 0.
         txtSumDebet.Text = 0
      End Try
      CONN.Close()
   End Sub

   Sub SUM_KREDIT()
      cmdSumJurnal = New SqlCommand
      With cmdSumJurnal
         .Connection = CONN.Open
         ' Mirrors SUM_DEBET for the Kredit column.
         .CommandText = "Select Sum(Kredit) From Jurnal_Detail Where Tanggal BETWEEN @Dari AND @Sampai"
         .Parameters.AddWithValue("@Dari", CDate(dtDari.Text))
         .Parameters.AddWithValue("@Sampai", CDate(dtSampai.Text))
      End With
      Try
         Reader = cmdSumJurnal.ExecuteReader
      Catch
         CONN.Close()
         Throw
      End Try
      txtSumKredit.Clear()
      Try
         While Reader.Read
            txtSumKredit.Text = Format(CDec(Reader.GetValue(0)), "###,##0.##")
         End While
      Catch
         txtSumKredit.Text = 0
      End Try
      CONN.Close()
   End Sub

   Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
      ' "Jurnal Umum" loads rows and totals and returns. "Pencarian Transaksi" falls through to
      ' the keyword search below. Any other value does nothing.
      Select Case Jurnal_Type
         Case "Jurnal Umum"
            strSQLDetail = "Select * From QJurnal_Detail Where Tanggal BETWEEN @Dari AND @Sampai Order By No_Trx"
            SELECT_Jurnal_Detail()
            DG()
            SUM_DEBET()
            SUM_KREDIT()
            Exit Sub
         Case "Pencarian Transaksi"
         Case Else
            Exit Sub
      End Select

      strSQLDetail = "Select * From QJurnal_Detail Where Tanggal BETWEEN @Dari AND @Sampai And (KodeAkun Like @Keyword Or NamaAkun Like @Keyword Or Debet Like @Keyword Or Kredit Like @Keyword Or Keterangan Like @Keyword) Order By No_Trx"
      ' An empty keyword is never queried. Search mode does not refresh the totals.
      If txtKeyword.Text <> "" Then
         SELECT_Jurnal_Detail()
         ' The grid is rebound only when rows come back; otherwise it keeps showing the previous
         ' results.
         If dtJurnal.Rows.Count > 0 Then
            DG()
         Else
            MsgBox("Transaksi Yang Mengandung Kata " & txtKeyword.Text & " Tidak Ditemukan", MsgBoxStyle.Information)
         End If
      Else
         MsgBox("Masukkan Kata Kunci Pencarian", MsgBoxStyle.Information)
         txtKeyword.Select()
      End If
   End Sub

   Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
      Me.Close()
   End Sub

   Private Sub Jurnal_Umum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
      Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
      Me.BackColor = My.Settings.FormColour
      ' Only "Green Doted" tiles its image. An unrecognised theme name leaves the background image
      ' unchanged.
      Select Case My.Settings.Theme
         Case "Silver"
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
         Case "Light Blue"
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
         Case "Green Doted"
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
         Case "Pink"
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
         Case "Yellow"
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
         Case "Violet"
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
         Case "None"
            Me.BackgroundImage = Nothing
      End Select

      ' Each mode hides the group box it does not use.
      Select Case Jurnal_Type
         Case "Jurnal Umum"
            grpSearch.Visible = False
         Case "Pencarian Transaksi"
            grpSub.Visible = False
      End Select
   End Sub

   Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
      If DGJurnal.RowCount > 0 Then
         ' Set before Report is shown. Report is attached to MDI_Parent unless Mode is "Basic".
         ReportType = "Jurnal Umum"
         With Report
            If Mode <> "Basic" Then
               .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
         End With
      Else
         MsgBox("Tidak Ada Data Untuk Dicetak.", MsgBoxStyle.Information)
      End If
   End Sub

   Private Sub btnRekap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRekap.Click
      With Jurnal_Umum_Rekap
         If Mode <> "Basic" Then .MdiParent = MDI_Parent
         .Show()
         .Focus()
         ' The dates are copied after Show, and PerformClick then runs the recap form's refresh
         ' over the same range.
         .dtDari.Text = dtDari.Text
         .dtSampai.Text = dtSampai.Text
         .btnRefresh.PerformClick()
      End With
   End Sub
End Class

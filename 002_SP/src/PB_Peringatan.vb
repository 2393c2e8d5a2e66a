''' <summary>
''' Looks up an account by number and shows the borrower's name with principal, interest, penalty
''' and shortfall amounts, then opens a report window for printing. Pressing Enter in the account
''' box runs CEK_Nasabah and then CEK_Kurang. Each of them opens CONN, reads one row by the
''' parameterized account number, and closes CONN on both the success and the error path. The
''' principal, interest and penalty boxes parse their text into class fields on every change and
''' recompute Jumlah, so the total follows both edits and the values the lookups write. A blank
''' entry or F5 opens the customer list form instead.
''' </summary>
Public Class PB_Peringatan

    ''' <summary>
    ''' These fields hold the last parsed amounts, and Jumlah is always rebuilt from all four rather
    ''' than adjusted step by step.
    ''' </summary>
    Dim Pokok As Double = 0
    Dim Bunga As Double = 0
    Dim Denda As Double = 0
    Dim Kurang As Double = 0
    Dim Jumlah As Double = 0

    Public Sub CEK_Nasabah()
        cmdNasabah = New SqlClient.SqlCommand
        With cmdNasabah
            .Connection = CONN.Open
            .CommandText = "Select * From PIUTANG_B_Tunggakan_Bln_2 Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = cmdNasabah.ExecuteReader
                ' Only the first row is used. Writing the amount boxes here fires their
                ' TextChanged handlers, which refresh the total.
                If Reader.Read Then
                    txtNama.Text = Reader.Item("Nama_Nasabah")
                    txtPokok.Text = Format(CDec(Reader.Item("Pokok_Rp")), "###,##0")
                    txtBunga.Text = Format(CDec(Reader.Item("Bunga_Rp")), "###,##0")
                    txtDenda.Text = Format(CDec(Reader.Item("Denda")), "###,##0")
                    btnPrint.Focus()
                Else
                    ' When no account matches, the boxes are reset to "0", so the previous
                    ' customer's amounts drop out of the total.
                    txtNama.Text = ""
                    txtPokok.Text = Format(0D, "###,##0")
                    txtBunga.Text = Format(0D, "###,##0")
                    txtDenda.Text = Format(0D, "###,##0")
                    ' The F5 hint matches txtNoRek_KeyDown, which opens the search list on that
                    ' key.
                    MsgBox("Nasabah tidak ditemukan. tekan F5 untuk mencari!")
                End If
                CONN.Close()
            Catch myerror As Exception
                MessageBox.Show(myerror.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    Public Sub CEK_Kurang()
        cmdNasabah = New SqlClient.SqlCommand
        With cmdNasabah
            .Connection = CONN.Open
            .CommandText = "Select (Jumlah) From Piutang_B_Kurang_Sum Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = cmdNasabah.ExecuteReader
                ' An account with no shortfall row shows 0 instead of keeping the old value.
                If Reader.Read Then
                    txtKurang.Text = Format(CDec(Reader.Item("Jumlah")), "###,##0")
                Else
                    txtKurang.Text = Format(0D, "###,##0")
                End If
                btnPrint.Focus()
                CONN.Close()
            Catch myerror As Exception
                MessageBox.Show(myerror.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    Private Sub Periode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        txtNo_Rek.Select()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ReportType = "PB Peringatan"
        With Report_Adm
            ' Outside "Basic" mode the form is hosted inside MDI_Parent, and in "Basic" mode it
            ' opens as a separate window.
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtNoRek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then 'KeyCode
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                If My.Settings.AutoNum = True Then
                    ' For example "123" becomes "00000123". Text that is already eight or more
                    ' characters long is left unchanged.
                    Dim Str As String = txtNo_Rek.Text.ToString.PadLeft(8, "0"c)
                    txtNo_Rek.Text = Str
                End If
                ' The order matters, because CEK_Nasabah refills the main amounts before the
                ' shortfall is read.
                CEK_Nasabah()
                CEK_Kurang()
            End If
        ElseIf e.KeyCode = Keys.F5 Then 'KeyCode
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With PB_Nasabah_List
            ' The list form is tagged with its caller before it is shown.
            .Status_Form = "From Peringatan"
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub txtPokok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPokok.KeyDown
        If e.KeyCode = Keys.Enter Then 'KeyCode
            ' Enter rewrites the box from the stored value. For example, a typed 1500000 becomes
            ' "1,500,000" in the current culture, and that change re-fires TextChanged.
            txtPokok.Text = Format(CDec(Pokok), "###,##0")
        End If
    End Sub

    Private Sub txtPokok_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPokok.TextChanged
        ' An emptied box is set to "0", which fires this handler again, so the total never reads a
        ' blank.
        If txtPokok.Text = "" Then
            txtPokok.Text = 0
        End If
        ' If the text does not parse, TryParse sets Pokok to 0. Example: Pokok 1,500,000 plus
        ' Bunga 250,000 plus Denda 10,000 plus Kurang 0 gives Jumlah 1,760,000.
        Double.TryParse(txtPokok.Text, Pokok)
        Jumlah = Pokok + Bunga + Denda + Kurang
        txtJumlah.Text = Format(CDec(Jumlah), "###,##0")
    End Sub

    Private Sub txtBunga_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBunga.KeyDown
        If e.KeyCode = Keys.Enter Then 'KeyCode
            txtBunga.Text = Format(CDec(Bunga), "###,##0")
        End If
    End Sub

    Private Sub txtBunga_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBunga.TextChanged
        If txtBunga.Text = "" Then
            txtBunga.Text = 0
        End If
        ' Same pattern as the principal box: an unparsable text makes Bunga 0 before the total is
        ' rebuilt.
        Double.TryParse(txtBunga.Text, Bunga)
        Jumlah = Pokok + Bunga + Denda + Kurang
        txtJumlah.Text = Format(CDec(Jumlah), "###,##0")
    End Sub

    Private Sub txtDenda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDenda.KeyDown
        If e.KeyCode = Keys.Enter Then 'KeyCode
            txtDenda.Text = Format(CDec(Denda), "###,##0")
        End If
    End Sub

    Private Sub txtDenda_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDenda.TextChanged
        If txtDenda.Text = "" Then
            txtDenda.Text = 0
        End If
        ' Same pattern again: Denda becomes 0 when the text does not parse.
        Double.TryParse(txtDenda.Text, Denda)
        Jumlah = Pokok + Bunga + Denda + Kurang
        txtJumlah.Text = Format(CDec(Jumlah), "###,##0")
    End Sub

End Class

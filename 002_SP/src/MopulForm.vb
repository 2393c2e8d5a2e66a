' Drives the MoPul form's product picker and records a sale against an account. Each category
' button refills the shared cboTypeSource key/value list, either with fixed entries or with
' MopulPricelistPostpaid rows filtered by Type, and then rebinds cboTipe to it. The key is the
' product code and the displayed value is the name. UPDATE_Transaksi writes the transaction fields
' from the form's text boxes, using cboTipe's displayed text in the description, and clears the
' Posted flag once the write succeeds.
Imports System.Data.SqlClient

Partial Public Class MoPul
    Inherits System.Windows.Forms.Form

#Region "Method"
    ''' <summary>
    ''' Rewrites the TBS_Transaksi row whose No_Trx matches txtNo_Trx. No_Trx is both set and
    ''' matched with the same value, so the key never changes. When no row matches, the statement
    ''' affects nothing and still counts as success.
    ''' </summary>
    Public Sub UPDATE_Transaksi()
        Dim CmdTRX As New SqlCommand
        With CmdTRX
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            ' The transaction date is always today's date, not a date taken from the form.
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", "5001")
            ' These conversions run while the parameters are built, before the Try, so non-numeric
            ' text in txtHarga or txtSaldo throws to the caller instead of reaching the message
            ' box. The price goes to Debet and Kredit is fixed at zero; for example, txtHarga
            ' "25000" gives Debet 25000.
            .Parameters.AddWithValue("@Debet", Convert.ToDecimal(txtHarga.Text))
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Saldo", Convert.ToDecimal(txtSaldo.Text))
            .Parameters.AddWithValue("@Keterangan", "E-Comerce " & cboTipe.Text & "")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .CommandText = "UPDATE TBS_Transaksi SET No_Trx=@No_Trx,No_Rek=@No_Rek,Tgl_Trx=@Tgl_Trx,Kode_Trx=@Kode_trx,Debet=@Debet,Kredit=@Kredit,Saldo=@Saldo,Keterangan=@Keterangan,Jurnal_ID=@Jurnal_ID,User_ID=@User_ID WHERE No_Trx=@No_Trx"
        End With
        ' The connection is whatever CONN.Open returns, and the Finally closes it whether the
        ' update succeeds or fails.
        CmdTRX.Connection = CONN.Open
        Try
            CmdTRX.ExecuteNonQuery()
            ' Posted is reset only after the update runs without error, so a failure leaves it
            ' unchanged.
            Posted = False
        Catch E As Exception
            MsgBox("ERROR Update Transaksi " & E.Message, MsgBoxStyle.Critical)
        Finally
            CmdTRX.Connection.Close()
        End Try
       
    End Sub


#End Region

    Private Sub btnListTransaksi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListTransaksi.Click
        ' Shows the default MoPul_ListTransaksi instance as an MDI child of MDI_Parent and brings
        ' it to the front.
        With MoPul_ListTransaksi
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .BringToFront()
        End With
    End Sub
    Private Sub btnPulsaData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrabayar.Click 'Ini Tombol Prabayar, Pulsa, PLN, E-Toll
        ' Prepaid choices are fixed. Keys are the codes read back through ValueMember, and values
        ' are the captions shown.
        cboTypeSource.Clear()
        cboTypeSource.Add("PulsaData", "Pulsa/Data")
        cboTypeSource.Add("PLN", "PLN Prepaid")
        cboTypeSource.Add("E-Toll", "Mandiri E-Toll")


        With cboTipe
            ' Clearing DataSource first makes the combo drop its old binding before a new
            ' BindingSource over the refilled list is attached.
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            ' Selects the first entry so that switching category leaves a product chosen.
            .SelectedIndex = 0
        End With
    End Sub
    Private Sub btnPascaBayar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPascaBayar.Click
        cboTypeSource.Clear()

        Dim dtTemp As New DataTable()
        ' Code becomes the key and Nama becomes the caption, ordered by name.
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='pascabayar' Order By Nama ASC", dtTemp)
        For Each row As DataRow In dtTemp.Rows
            cboTypeSource.Add(row("Code"), row("Nama"))
        Next

        With cboTipe
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            ' If the query returns no rows, the list is empty and setting index 0 raises an
            ' exception.
            .SelectedIndex = 0
        End With
    End Sub
    Private Sub btnInternetTV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInternetTV.Click
        cboTypeSource.Clear()

        Dim dtTemp As New DataTable()
        ' Internet and tv rows are merged into one list sorted by name.
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='internet' OR Type='tv' Order By Nama ASC", dtTemp)
        For Each row As DataRow In dtTemp.Rows
            cboTypeSource.Add(row("Code"), row("Nama"))
        Next

        With cboTipe
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
    End Sub
    Private Sub btnFinance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinance.Click
        cboTypeSource.Clear()

        Dim dtTemp As New DataTable()
        ' Uses the same load-and-bind steps as the other postpaid buttons, limited to type
        ' finance.
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='finance' Order By Nama ASC", dtTemp)
        For Each row As DataRow In dtTemp.Rows
            cboTypeSource.Add(row("Code"), row("Nama"))
        Next

        With cboTipe
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
    End Sub
    Private Sub btnPDAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPDAM.Click
        cboTypeSource.Clear()

        Dim dtTemp As New DataTable()
        ' Uses the same load as the other postpaid buttons, limited to type pdam.
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='pdam' Order By Nama ASC", dtTemp)
        For Each row As DataRow In dtTemp.Rows
            cboTypeSource.Add(row("Code"), row("Nama"))
        Next

        With cboTipe
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
    End Sub
    Private Sub btnPBB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPBB.Click
        cboTypeSource.Clear()

        Dim dtTemp As New DataTable()
        ' Uses the same load as the other postpaid buttons, limited to type pbb.
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='pbb' Order By Nama ASC", dtTemp)
        For Each row As DataRow In dtTemp.Rows
            cboTypeSource.Add(row("Code"), row("Nama"))
        Next

        With cboTipe
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
    End Sub
End Class

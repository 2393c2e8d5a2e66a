' Shows and edits a percentage split for one deposit account. On load it copies the account
' number, deposit amount and term from TBJ_Nasabah's text boxes, then reads the stored Splited
' value from the database into txtSplited. Each edit of that box re-parses it into the Splited
' field and recomputes the monthly and total amounts. Save writes that field back to the database.
Imports System.Data.SqlClient

Public Class TBJ_Split
    Public No_Rek As String
    Public Deposito As Double
    Public JW As Integer
    Private Jumlah As Double
    Private JumlahPerBulan As Double
    Private Splited As Double

    Private Sub TBJ_Split_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        ' These fields must be set before CEK_Splited, because filling txtSplited raises
        ' TextChanged, which computes with Deposito and JW.
        No_Rek = TBJ_Nasabah.txtNo_Rek.Text
        Deposito = CDbl(TBJ_Nasabah.txtSimpanan.Text)
        JW = CInt(TBJ_Nasabah.txtJW.Text)
        CEK_Splited()
    End Sub

    Sub CEK_Splited()
        Dim CMD As New SqlCommand
        Try
            With CMD
                .Connection = CONN.Open

                .CommandText = "SELECT Splited FROM TBJ_Nasabah WHERE No_Rek=@No_Rek"
                .Parameters.AddWithValue("@No_Rek", No_Rek)
                Reader = CMD.ExecuteReader

                ' Both a missing account row and a NULL Splited show as 0.
                If Reader.Read Then
                    If Not IsDBNull(Reader.GetValue(0)) Then
                        txtSplited.Text = CStr(Reader.GetValue(0))
                    Else
                        txtSplited.Text = CStr(0)
                    End If
                Else
                    txtSplited.Text = CStr(0)
                End If
            End With
        Catch ex As Exception
            MsgBox("ERROR Read Splited " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub txtSplited_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSplited.KeyPress
        ' Only digits, the dot and backspace (code 8) pass through unchanged.
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtSplited_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSplited.TextChanged
        If txtSplited.Text = "" Then
            Splited = 0
            txtJumlah.Text = ""
            txtJumlahBulan.Text = ""
            Exit Sub
        End If

        ' Text such as "1.2.3" can still get past the key filter, so a failed parse resets the
        ' amounts the same way as an empty box.
        If Not Double.TryParse(txtSplited.Text, Splited) Then
            Splited = 0
            txtJumlah.Text = ""
            txtJumlahBulan.Text = ""
            Exit Sub
        End If
        ' For example, with Deposito 1,000,000, Splited 2.5 and JW 12, the monthly amount is
        ' 25,000 and the total is 300,000.
        Jumlah = Deposito * (Splited / 100) * JW
        JumlahPerBulan = Deposito * (Splited / 100)

        txtJumlah.Text = Format(CDec(Jumlah), "###,##0.#0")
        txtJumlahBulan.Text = Format(CDec(JumlahPerBulan), "###,##0.#0")
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim CMD As New SqlCommand

        Try
            With CMD
                .Connection = CONN.Open

                .CommandText = "UPDATE TBJ_Nasabah SET Splited=@Splited WHERE No_Rek=@No_Rek"
                ' Saves the value last parsed in TextChanged, not the box text; an empty or
                ' unreadable box leaves 0 in Splited.
                .Parameters.AddWithValue("@Splited", Splited)
                .Parameters.AddWithValue("@No_Rek", No_Rek)
                .ExecuteNonQuery()
            End With
            MsgBox("Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("ERROR Update Splited " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class

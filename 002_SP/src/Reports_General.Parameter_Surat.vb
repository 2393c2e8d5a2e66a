' Fills the named parameters of the loaded report cryRpt with text from the Surat form, and reads
' company details from the System table into variables that other code can print.
' GET_PARAMETER_SURAT must run after cryRpt is loaded and before the report is shown.
Imports System
Imports System.Drawing.Printing

Partial Public Class Reports_General
    Inherits System.Windows.Forms.Form

    Sub GET_PARAMETER_SURAT()
        ' Each of the five blocks below follows the same steps: find the parameter by name, take
        ' its CurrentValues, add one discrete value from a Surat text box, then ApplyCurrentValues
        ' so the report sees it. The new value is added to whatever current values the field
        ' already holds.
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Nomor")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Surat.txtNoSurat.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Kabupaten")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Surat.txtKabupaten.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Kota")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Surat.txtKota.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Tempat_Tanggal")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Surat.txtTempat_Tanggal.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Ketua")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Surat.txtKetua.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub

    Sub GET_System()
        cmdSystem = New SqlClient.SqlCommand
        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT (NamaPerusahaan),(Unit),(Alamat),(Tlp),(Promo) FROM System"
        End With
        ' ExecuteReader runs outside the Try, so only errors raised while reading rows reach the
        ' Catch.
        Reader = cmdSystem.ExecuteReader
        Try
            ' Each row overwrites the four variables, so with several rows the last one wins; with
            ' no rows the variables keep their earlier values.
            While Reader.Read = True
                Dalsatro = Reader.GetValue(0)
                BH = Reader.GetValue(1)
                Alamat = Reader.GetValue(2)
                Telpon = Reader.GetValue(3)
            End While
        Catch ex As Exception
            ' When reading fails, all four values become "-".
            Dalsatro = "-"
            BH = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub


End Class

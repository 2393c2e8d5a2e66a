' Copies a "from" and a "to" date from whichever filter form launched the current report into the
' loaded Crystal Reports document, as its "Dari" and "Sampai" parameters. GET_DATE_PARAMETER reads
' the class-level ReportType string to pick the source form, and writes through the class-level
' cryRpt and the cr* parameter fields, which it reassigns as it goes. It handles the two
' parameters in the same fixed order: look up the definition, take its current values, build one
' discrete value, add it, then apply it. The report must already be loaded into cryRpt and
' ReportType set before this runs, since both are read without checks.
Partial Public Class Reports_General
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigns the report's two date-range parameters from the filter form that matches ReportType,
    ''' taking the date part of each picker. It returns nothing; its only effect is on the
    ''' parameters of cryRpt.
    ''' </summary>
    Sub GET_DATE_PARAMETER()
        ' Works on cryRpt's live parameter collection, so the loaded report must define parameters
        ' named exactly "Dari" and "Sampai" for the lookups below to find them.
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues
        ' Each parameter gets its own new discrete value object, built here and filled by the
        ' Select below.
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue

        ' ReportType is compared against each label in turn. Several labels read the same form,
        ' because one filter form serves a family of reports. A label that is not listed here
        ' leaves the new discrete value without an assigned Value before it is added.
        Select Case ReportType
            Case "BS Transaksi"
                ' .Date drops the time of day, so a picker showing 15:30 on a given day passes
                ' that day at 00:00. The report therefore receives a whole-day boundary rather
                ' than the moment the user happened to pick.
                crParameterDiscreteValue.Value = BS_Transaksi_List.dtDari.Value.Date
            Case "BS Transaksi Per Nasabah"
                crParameterDiscreteValue.Value = BS_Transaksi_Per_Nasabah.dtDari.Value.Date

            ' The regional ("Wilayah") variants read the same list forms as their non-regional
            ' counterparts further down. For example, "PB Angsuran Wilayah" and "PB Angsuran" both
            ' take PB_Angsuran_List.dtDari.
            Case "PB Angsuran Wilayah"
                crParameterDiscreteValue.Value = PB_Angsuran_List.dtDari.Value.Date
            Case "KRK Transaksi Wilayah"
                crParameterDiscreteValue.Value = KRK_Transaksi_List.dtDari.Value.Date
            Case "KRK Transaksi Bunga Wilayah"
                crParameterDiscreteValue.Value = KRK_Transaksi_List.dtDari.Value.Date
            Case "TBS Transaksi Per Wilayah"
                crParameterDiscreteValue.Value = TBS_Transaksi_List.dtDari.Value.Date
            Case "TBS Bunga Per Wilayah"
                crParameterDiscreteValue.Value = TBS_Transaksi_List.dtDari.Value.Date
            Case "CALDATRO Transaksi Per Wilayah"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_List.dtDari.Value.Date
            Case "CALDATRO Bunga Per Wilayah"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_List.dtDari.Value.Date

            ' Both collective ("Kolektif") TBS reports take their start date from the
            ' per-collector form, not from TBS_Transaksi_List.
            Case "TBS Transaksi Kolektif"
                crParameterDiscreteValue.Value = TBS_Transaksi_Per_Kolektor.dtDari.Value.Date
            Case "TBS Rekap Kolektif"
                crParameterDiscreteValue.Value = TBS_Transaksi_Per_Kolektor.dtDari.Value.Date

            Case "PB Angsuran"
                crParameterDiscreteValue.Value = PB_Angsuran_List.dtDari.Value.Date
            Case "PB Angsuran Rekap Kolektor"
                crParameterDiscreteValue.Value = PB_Angsuran_List.dtDari.Value.Date
            Case "PB Angsuran Detail Kolektor"
                crParameterDiscreteValue.Value = PB_Angsuran_List.dtDari.Value.Date

            Case "TBS Transaksi"
                crParameterDiscreteValue.Value = TBS_Transaksi_List.dtDari.Value.Date
            Case "TBS Bunga"
                crParameterDiscreteValue.Value = TBS_Transaksi_List.dtDari.Value.Date
            Case "TBS Bunga Per Kolektor"
                crParameterDiscreteValue.Value = TBS_Transaksi_List.dtDari.Value.Date

            Case "TBS Transaksi Per Nasabah"
                crParameterDiscreteValue.Value = TBS_Transaksi_Per_Nasabah.dtDari.Value.Date
            Case "TBS Transaksi Per User"
                crParameterDiscreteValue.Value = TBS_Transaksi_Per_User.dtDari.Value.Date
            Case "TBS Transaksi Per Kolektor"
                crParameterDiscreteValue.Value = TBS_Transaksi_Per_Kolektor.dtDari.Value.Date
            ' "TBS Transaksi Per Kolektor2" reads TBS_Transaksi_List rather than
            ' TBS_Transaksi_Per_Kolektor, unlike the "TBS Transaksi Per Kolektor" case just above.
            ' The dates therefore come from a different form even though the labels differ only by
            ' the trailing 2.
            Case "TBS Transaksi Per Kolektor2"
                crParameterDiscreteValue.Value = TBS_Transaksi_List.dtDari.Value.Date

            ' The interest-expense report is the only TBJ case and reads TBJ_Auto_Bunga_List.
            Case "TBJ Beban Bunga"
                crParameterDiscreteValue.Value = TBJ_Auto_Bunga_List.dtDari.Value.Date

            ' All three PB Realisasi variants share the PB_Realisasi form's dates.
            Case "PB Realisasi"
                crParameterDiscreteValue.Value = PB_Realisasi.dtDari.Value.Date
            Case "PB Realisasi Kolektor"
                crParameterDiscreteValue.Value = PB_Realisasi.dtDari.Value.Date
            Case "PB Realisasi Kolektor Rekap"
                crParameterDiscreteValue.Value = PB_Realisasi.dtDari.Value.Date

            Case "PB Angsuran Per User"
                crParameterDiscreteValue.Value = PB_Angsuran_Per_User.dtDari.Value.Date

            Case "CALDATRO Transaksi"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_List.dtDari.Value.Date

            Case "CALDATRO Tagihan"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_List.dtDari.Value.Date
            Case "CALDATRO Bunga"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_List.dtDari.Value.Date
            Case "CALDATRO Bunga Per Kolektor"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_List.dtDari.Value.Date

            Case "CALDATRO Transaksi Per Nasabah"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_Per_Nasabah.dtDari.Value.Date
            Case "CALDATRO Transaksi Per User"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_Per_User.dtDari.Value.Date
            Case "CALDATRO Transaksi Per Kolektor"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_Per_Kolektor.dtDari.Value.Date
            ' As with the TBS case above, the "Kolektor2" variant reads the general
            ' CALDATRO_Transaksi_List rather than the per-collector form.
            Case "CALDATRO Transaksi Per Kolektor2"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_List.dtDari.Value.Date

            Case "KRK Transaksi"
                crParameterDiscreteValue.Value = KRK_Transaksi_List.dtDari.Value.Date
            Case "KRK Bunga"
                crParameterDiscreteValue.Value = KRK_Transaksi_List.dtDari.Value.Date
            Case "KRK Transaksi Per Nasabah"
                crParameterDiscreteValue.Value = KRK_Transaksi_Per_Nasabah.dtDari.Value.Date

            ' The KRK statement ("Rekening Koran") report has its own form, KRK_Rekening_Koran,
            ' for its date range.
            Case "KRK Rekening Koran"
                crParameterDiscreteValue.Value = KRK_Rekening_Koran.dtDari.Value.Date
            Case "KRK Transaksi Per User"
                crParameterDiscreteValue.Value = KRK_Transaksi_Per_User.dtDari.Value.Date

            Case "PB Lunas"
                crParameterDiscreteValue.Value = PB_Lunas.dtDari.Value.Date

            Case "TBS Baru"
                crParameterDiscreteValue.Value = TBS_Baru.dtDari.Value.Date
        End Select

        ' The discrete value is appended to the parameter's current-values collection. The
        ' collection is then applied on the next line, so that cryRpt uses the value when the
        ' report is rendered.
        crParameterValues.Add(crParameterDiscreteValue)
        ' Adding to the collection on the line above does not by itself update the report; this
        ' call is what binds the values to the "Dari" parameter.
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        ' The shared parameter fields are reused for the end date, so after this method returns
        ' they refer to "Sampai", not "Dari".
        crParameterFieldLocation = crParameterFieldDefinitions("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        ' A fresh discrete value is created for "Sampai" in the same way as for "Dari".
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue

        ' This Select must list the same labels, mapped to the same forms, as the one for "Dari".
        ' A report type added to only one of the two gets a value from its form for one parameter
        ' and an unassigned value for the other.
        Select Case ReportType
            Case "BS Transaksi"
                crParameterDiscreteValue.Value = BS_Transaksi_List.dtSampai.Value.Date
            Case "BS Transaksi Per Nasabah"
                crParameterDiscreteValue.Value = BS_Transaksi_Per_Nasabah.dtSampai.Value.Date

            Case "PB Angsuran Wilayah"
                crParameterDiscreteValue.Value = PB_Angsuran_List.dtSampai.Value.Date
            Case "KRK Transaksi Wilayah"
                crParameterDiscreteValue.Value = KRK_Transaksi_List.dtSampai.Value.Date
            Case "KRK Transaksi Bunga Wilayah"
                crParameterDiscreteValue.Value = KRK_Transaksi_List.dtSampai.Value.Date
            Case "TBS Transaksi Per Wilayah"
                crParameterDiscreteValue.Value = TBS_Transaksi_List.dtSampai.Value.Date
            Case "TBS Bunga Per Wilayah"
                crParameterDiscreteValue.Value = TBS_Transaksi_List.dtSampai.Value.Date
            Case "CALDATRO Transaksi Per Wilayah"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_List.dtSampai.Value.Date
            Case "CALDATRO Bunga Per Wilayah"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_List.dtSampai.Value.Date

            Case "TBS Transaksi Kolektif"
                crParameterDiscreteValue.Value = TBS_Transaksi_Per_Kolektor.dtSampai.Value.Date
            Case "TBS Rekap Kolektif"
                crParameterDiscreteValue.Value = TBS_Transaksi_Per_Kolektor.dtSampai.Value.Date

            Case "PB Angsuran"
                crParameterDiscreteValue.Value = PB_Angsuran_List.dtSampai.Value.Date
            Case "PB Angsuran Rekap Kolektor"
                crParameterDiscreteValue.Value = PB_Angsuran_List.dtSampai.Value.Date
            Case "PB Angsuran Detail Kolektor"
                crParameterDiscreteValue.Value = PB_Angsuran_List.dtSampai.Value.Date

            Case "TBS Transaksi"
                crParameterDiscreteValue.Value = TBS_Transaksi_List.dtSampai.Value.Date
            Case "TBS Bunga"
                crParameterDiscreteValue.Value = TBS_Transaksi_List.dtSampai.Value.Date
            Case "TBS Bunga Per Kolektor"
                crParameterDiscreteValue.Value = TBS_Transaksi_List.dtSampai.Value.Date

            Case "TBS Transaksi Per Nasabah"
                crParameterDiscreteValue.Value = TBS_Transaksi_Per_Nasabah.dtSampai.Value.Date
            Case "TBS Transaksi Per User"
                crParameterDiscreteValue.Value = TBS_Transaksi_Per_User.dtSampai.Value.Date
            Case "TBS Transaksi Per Kolektor"
                crParameterDiscreteValue.Value = TBS_Transaksi_Per_Kolektor.dtSampai.Value.Date
            ' The form pairing matches the "Dari" branch: TBS_Transaksi_List supplies both ends of
            ' the range for this variant.
            Case "TBS Transaksi Per Kolektor2"
                crParameterDiscreteValue.Value = TBS_Transaksi_List.dtSampai.Value.Date

            Case "TBJ Beban Bunga"
                crParameterDiscreteValue.Value = TBJ_Auto_Bunga_List.dtSampai.Value.Date

            Case "PB Realisasi"
                crParameterDiscreteValue.Value = PB_Realisasi.dtSampai.Value.Date
            Case "PB Realisasi Kolektor"
                crParameterDiscreteValue.Value = PB_Realisasi.dtSampai.Value.Date
            Case "PB Realisasi Kolektor Rekap"
                crParameterDiscreteValue.Value = PB_Realisasi.dtSampai.Value.Date

            Case "PB Angsuran Per User"
                crParameterDiscreteValue.Value = PB_Angsuran_Per_User.dtSampai.Value.Date

            Case "CALDATRO Transaksi"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_List.dtSampai.Value.Date

            Case "CALDATRO Tagihan"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_List.dtSampai.Value.Date
            Case "CALDATRO Bunga"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_List.dtSampai.Value.Date
            Case "CALDATRO Bunga Per Kolektor"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_List.dtSampai.Value.Date

            Case "CALDATRO Transaksi Per Nasabah"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_Per_Nasabah.dtSampai.Value.Date
            Case "CALDATRO Transaksi Per User"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_Per_User.dtSampai.Value.Date
            Case "CALDATRO Transaksi Per Kolektor"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_Per_Kolektor.dtSampai.Value.Date
            ' This branch also mirrors its "Dari" counterpart and reads
            ' CALDATRO_Transaksi_List.dtSampai.
            Case "CALDATRO Transaksi Per Kolektor2"
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_List.dtSampai.Value.Date

            Case "KRK Transaksi"
                crParameterDiscreteValue.Value = KRK_Transaksi_List.dtSampai.Value.Date
            Case "KRK Bunga"
                crParameterDiscreteValue.Value = KRK_Transaksi_List.dtSampai.Value.Date
            Case "KRK Transaksi Per Nasabah"
                crParameterDiscreteValue.Value = KRK_Transaksi_Per_Nasabah.dtSampai.Value.Date

            Case "KRK Rekening Koran"
                crParameterDiscreteValue.Value = KRK_Rekening_Koran.dtSampai.Value.Date
            Case "KRK Transaksi Per User"
                crParameterDiscreteValue.Value = KRK_Transaksi_Per_User.dtSampai.Value.Date

            Case "PB Lunas"
                crParameterDiscreteValue.Value = PB_Lunas.dtSampai.Value.Date

            Case "TBS Baru"
                crParameterDiscreteValue.Value = TBS_Baru.dtSampai.Value.Date
        End Select

        ' This repeats the add-then-apply sequence used for "Dari", this time for the end-date
        ' parameter.
        crParameterValues.Add(crParameterDiscreteValue)
        ' Once this call returns, both date parameters are bound on cryRpt. The end date is passed
        ' as the start of its day, because of .Date, exactly like the start date.
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub

End Class

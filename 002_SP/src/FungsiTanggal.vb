''' <summary>
''' Working dates: the current period and the server date.
''' </summary>
Module FungsiTanggal
    Public Tahun As Integer
    Public Bulan As Integer
    ''' <summary>Server date, read and kept ticking by ServerDate.</summary>
    Public SDate As Date
End Module

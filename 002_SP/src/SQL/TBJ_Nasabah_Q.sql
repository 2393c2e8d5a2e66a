CREATE VIEW TBJ_Nasabah_Q AS
SELECT TBJ_Nasabah.No_Rek, TBLNasabah.Nama_Nasabah, TBLNasabah.Alamat, TBJ_Nasabah.Suku_Bunga,
    CASE WHEN TBJ_Nasabah.Tahunan = 1 THEN '/Tahun' ELSE '/Bulan' END AS Periode,
    TBJ_Nasabah.Tgl_Simpan, TBJ_Nasabah.JW, TBJ_Nasabah.Simpanan, TBJ_Nasabah.JT, TBJ_Nasabah.Jurnal_ID,
    ISNULL(T.Jumlah, 0) AS Penarikan,
    ISNULL(TBJ_Nasabah.Simpanan, 0) - ISNULL(T.Jumlah, 0) AS Sisa,
    TBJ_Nasabah.No_ID, TBJ_Nasabah.Kas_ID, ISNULL(B.Jumlah, 0) AS Bunga_Dibayar,
    CASE WHEN M.No_Rek IS NOT NULL THEN 0
        WHEN TBJ_Nasabah.Tahunan = 1 THEN (ISNULL(TBJ_Nasabah.Simpanan, 0) - ISNULL(T.Jumlah, 0)) * TBJ_Nasabah.Suku_Bunga / 100.0 / 12
        ELSE (ISNULL(TBJ_Nasabah.Simpanan, 0) - ISNULL(T.Jumlah, 0)) * TBJ_Nasabah.Suku_Bunga / 100.0 END AS Saldo_Bunga,
    TBJ_Nasabah.TBS_Rek, TBJ_Nasabah.Data_Lama, TBJ_Nasabah.Auto_Perpanjang, TBLNasabah.Telephone,
    TBJ_Nasabah.Splited, TBJ_Nasabah.JW AS JW_Perpanjang
FROM TBJ_Nasabah
LEFT OUTER JOIN TBLNasabah ON TBJ_Nasabah.No_ID = TBLNasabah.No_ID
LEFT OUTER JOIN (SELECT No_Rek, SUM(Jumlah) AS Jumlah FROM TBJ_Transaksi GROUP BY No_Rek) T ON TBJ_Nasabah.No_Rek = T.No_Rek
LEFT OUTER JOIN (SELECT No_Rek, SUM(Jumlah) AS Jumlah FROM TBJ_Bunga_Auto GROUP BY No_Rek) B ON TBJ_Nasabah.No_Rek = B.No_Rek
LEFT OUTER JOIN (SELECT DISTINCT No_Rek FROM TBJ_Bunga_Auto WHERE DATEDIFF(month, Tgl_Trx, GETDATE()) = 0) M ON TBJ_Nasabah.No_Rek = M.No_Rek

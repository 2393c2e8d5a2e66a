CREATE VIEW PIUTANG_B_Tunggakan_Bln_2 AS
SELECT X.No_Rek, X.Nama_Nasabah, X.Pinjaman, X.Sisa, X.Jenis, X.Bunga, X.Bulan,
    DATEDIFF(day, DATEADD(month, X.Kali + 1, X.Realisasi), GETDATE()) AS Hari,
    X.Bulan * X.Pinjaman * 1.0 / X.JW AS Pokok_Rp,
    X.Bulan * X.Pinjaman * X.Bunga / 100.0 AS Bunga_Rp,
    0 AS Denda,
    X.Bulan * (X.Pinjaman * 1.0 / X.JW + X.Pinjaman * X.Bunga / 100.0) AS Jumlah
FROM (SELECT Q.No_Rek, Q.Nama_Nasabah, Q.Pinjaman, Q.Sisa, Q.Jenis, Q.Bunga, Q.JW, Q.Realisasi, ISNULL(H.Kali, 0) AS Kali,
        DATEDIFF(month, Q.Realisasi, GETDATE()) - ISNULL(H.Kali, 0) AS Bulan
    FROM PIUTANG_B_Nasabah_Q Q
    LEFT OUTER JOIN (SELECT No_Rek, COUNT(No_Trx) AS Kali FROM PIUTANG_B_Header GROUP BY No_Rek) H ON Q.No_Rek = H.No_Rek
    WHERE Q.Sisa > 0 AND Q.JW > 0) X
WHERE X.Bulan > 0

CREATE VIEW PIUTANG_B_Tunggakan_Bln_2 AS
SELECT Q.No_Rek, Q.Nama_Nasabah, Q.Pinjaman, Q.Sisa, Q.Jenis, Q.Bunga,
    DATEDIFF(month, Q.Realisasi, GETDATE()) - ISNULL(H.Kali, 0) AS Bulan,
    DATEDIFF(day, DATEADD(month, ISNULL(H.Kali, 0) + 1, Q.Realisasi), GETDATE()) AS Hari,
    (DATEDIFF(month, Q.Realisasi, GETDATE()) - ISNULL(H.Kali, 0)) * Q.Pinjaman * 1.0 / Q.JW AS Pokok_Rp,
    (DATEDIFF(month, Q.Realisasi, GETDATE()) - ISNULL(H.Kali, 0)) * Q.Pinjaman * Q.Bunga / 100.0 AS Bunga_Rp,
    0 AS Denda,
    (DATEDIFF(month, Q.Realisasi, GETDATE()) - ISNULL(H.Kali, 0)) * (Q.Pinjaman * 1.0 / Q.JW + Q.Pinjaman * Q.Bunga / 100.0) AS Jumlah
FROM PIUTANG_B_Nasabah_Q Q
LEFT OUTER JOIN (SELECT No_Rek, COUNT(No_Trx) AS Kali FROM PIUTANG_B_Header GROUP BY No_Rek) H ON Q.No_Rek = H.No_Rek
WHERE Q.Sisa > 0 AND Q.JW > 0 AND DATEDIFF(month, Q.Realisasi, GETDATE()) - ISNULL(H.Kali, 0) > 0

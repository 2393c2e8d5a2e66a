CREATE VIEW CALDATRO_Bunga_Bulanan AS
SELECT Q.No_Rek, Q.Nama, ISNULL(Q.Saldo_Awal, 0) + ISNULL(L.Saldo, 0) AS Saldo_Lalu, Q.Saldo, Q.Suku_Bunga,
    CASE WHEN MONTH(Q.Tgl_Buka) = MONTH(GETDATE()) THEN CAST((ISNULL(Q.Saldo_Awal, 0) + ISNULL(L.Saldo, 0)) * Q.Suku_Bunga / 100.0 / 100.0 AS int) * 100 ELSE 0 END AS Bunga,
    Q.JT, Q.Tgl_Buka, Q.Jenis, Q.TBS_Rek
FROM CALDATRO_Nasabah_Q Q
LEFT OUTER JOIN (SELECT No_Rek, SUM(ISNULL(Kredit, 0) - ISNULL(Debet, 0)) AS Saldo FROM CALDATRO_Transaksi
    WHERE YEAR(Tgl_Trx) * 12 + MONTH(Tgl_Trx) < YEAR(GETDATE()) * 12 + MONTH(GETDATE()) GROUP BY No_Rek) L ON Q.No_Rek = L.No_Rek
WHERE Q.Aktif = 1

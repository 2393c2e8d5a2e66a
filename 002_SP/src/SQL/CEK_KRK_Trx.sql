CREATE VIEW CEK_KRK_Trx AS
SELECT T.No_Rek, K.Nama, T.Tgl_Trx, T.Jurnal_ID, ISNULL(J.Debet, 0) AS Debet, ISNULL(J.Kredit, 0) AS Kredit,
    ISNULL(T.Debet, 0) + ISNULL(T.Kredit, 0) AS Jumlah, T.Kredit AS Pokok, T.Debet AS Bunga, T.No_Trx, T.Kode_Trx
FROM KRK_Transaksi T
LEFT OUTER JOIN KRK_Nasabah K ON T.No_Rek = K.No_Rek
LEFT OUTER JOIN (SELECT No_Trx, SUM(Debet) AS Debet, SUM(Kredit) AS Kredit FROM Jurnal_Detail GROUP BY No_Trx) J ON CAST(J.No_Trx AS nvarchar(50)) = T.Jurnal_ID

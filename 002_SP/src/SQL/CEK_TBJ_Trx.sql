CREATE VIEW CEK_TBJ_Trx AS
SELECT T.No_Rek, C.Nama_Nasabah AS Nama, T.Tgl_Trx, T.Jurnal_ID, ISNULL(J.Debet, 0) AS Debet, ISNULL(J.Kredit, 0) AS Kredit,
    T.Jumlah, T.Penalti, T.No_Trx, T.Kas_ID
FROM TBJ_Transaksi T
LEFT OUTER JOIN TBJ_Nasabah N ON T.No_Rek = N.No_Rek
LEFT OUTER JOIN TBLNasabah C ON N.No_ID = C.No_ID
LEFT OUTER JOIN (SELECT No_Trx, SUM(Debet) AS Debet, SUM(Kredit) AS Kredit FROM Jurnal_Detail GROUP BY No_Trx) J ON CAST(J.No_Trx AS nvarchar(50)) = T.Jurnal_ID

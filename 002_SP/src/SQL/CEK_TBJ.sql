CREATE VIEW CEK_TBJ AS
SELECT N.No_Rek, C.Nama_Nasabah AS Nama, N.Tgl_Simpan, N.Jurnal_ID, ISNULL(J.Debet, 0) AS Debet, ISNULL(J.Kredit, 0) AS Kredit,
    N.Simpanan AS Jumlah, N.Kas_ID
FROM TBJ_Nasabah N
LEFT OUTER JOIN TBLNasabah C ON N.No_ID = C.No_ID
LEFT OUTER JOIN (SELECT No_Trx, SUM(Debet) AS Debet, SUM(Kredit) AS Kredit FROM Jurnal_Detail GROUP BY No_Trx) J ON CAST(J.No_Trx AS nvarchar(50)) = N.Jurnal_ID
WHERE N.Data_Lama = 0

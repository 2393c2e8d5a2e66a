CREATE VIEW CEK_PBR AS
SELECT N.No_Rek, C.Nama_Nasabah AS Nama, N.Realisasi, N.Jurnal_ID, ISNULL(J.Debet, 0) AS Debet, ISNULL(J.Kredit, 0) AS Kredit,
    N.Pinjaman AS Jumlah, N.Pinjaman - ISNULL(N.Adm, 0) - ISNULL(N.Materai, 0) - ISNULL(N.Tab_Wajib, 0) - ISNULL(N.Notaris, 0) - ISNULL(N.Asuransi, 0) AS Pokok,
    N.Adm AS Provisi, N.Materai, N.Tab_Wajib, N.Notaris, N.Asuransi
FROM PIUTANG_B_Nasabah N
LEFT OUTER JOIN TBLNasabah C ON N.No_ID = C.No_ID
LEFT OUTER JOIN (SELECT No_Trx, SUM(Debet) AS Debet, SUM(Kredit) AS Kredit FROM Jurnal_Detail GROUP BY No_Trx) J ON CAST(J.No_Trx AS nvarchar(50)) = N.Jurnal_ID
WHERE N.Data_Lama = 0

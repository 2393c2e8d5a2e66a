CREATE VIEW CEK_PBH AS
SELECT H.No_Trx, C.Nama_Nasabah AS Nama, H.Tgl_Bayar, H.Jurnal_ID, ISNULL(J.Debet, 0) AS Debet, ISNULL(J.Kredit, 0) AS Kredit,
    ISNULL(H.Jumlah, 0) AS BiayaAdm, H.Pokok, H.Bunga, H.Denda, ISNULL(H.TBS_ID, '') AS TBS_ID, ISNULL(N.TBS_Rek, '') AS No_Rek, H.Jumlah
FROM PIUTANG_B_Header H
LEFT OUTER JOIN PIUTANG_B_Nasabah N ON H.No_Rek = N.No_Rek
LEFT OUTER JOIN TBLNasabah C ON N.No_ID = C.No_ID
LEFT OUTER JOIN (SELECT No_Trx, SUM(Debet) AS Debet, SUM(Kredit) AS Kredit FROM Jurnal_Detail GROUP BY No_Trx) J ON CAST(J.No_Trx AS nvarchar(50)) = H.Jurnal_ID

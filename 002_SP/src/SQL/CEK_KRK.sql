CREATE VIEW CEK_KRK AS
SELECT K.No_Rek, K.Nama, K.Tgl_Buka, K.Jurnal_ID, ISNULL(J.Debet, 0) AS Debet, ISNULL(J.Kredit, 0) AS Kredit,
    ISNULL(K.[Limit], 0) AS Jumlah, ISNULL(K.[Limit], 0) - ISNULL(K.Adm, 0) - ISNULL(K.Materai, 0) - ISNULL(K.Notaris, 0) - ISNULL(K.Asuransi, 0) AS Kredit_Bersih,
    K.Materai, K.Notaris, K.Asuransi, K.Adm
FROM KRK_Nasabah K
LEFT OUTER JOIN (SELECT No_Trx, SUM(Debet) AS Debet, SUM(Kredit) AS Kredit FROM Jurnal_Detail GROUP BY No_Trx) J ON CAST(J.No_Trx AS nvarchar(50)) = K.Jurnal_ID
WHERE K.Data_Lama = 0
